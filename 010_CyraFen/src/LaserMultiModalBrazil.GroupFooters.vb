' Fills in a section report's shipper, consignee and signer text for each record, and decides for
' each group footer whether it prints or collapses. FetchData runs for each record, builds its
' text from the current fields and stores RegType in m_intRegType. The package and overpack
' footers read m_intRegType later to decide whether gross weights show. Each footer's Format
' handler first turns CanGrow back on, then collapses the section to a zero or near-zero height
' when its bound values say it does not apply. The two overpack weight footers total rows of
' PrintPaperWork for the current OverPackID through Sys.objCommonDB.
Imports CommonDBLayer
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section

Partial Public Class LaserMultiModalBrazil
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' These footers and controls are declared WithEvents so the Format handlers below can attach
    ''' to them through their Handles clauses.
    ''' </summary>
    Private WithEvents grpOverPackIDFooterD As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents txtOverPackNetWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents grpOverPackIDFooterC As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents grpOverPackIDFooterB As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents grpOverPackIDFooterA As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents grpPackageIDFooterC As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents grpPackageIDFooterB As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents txtPackageGrossWeight As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtNumOverPacks As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents grpPackageIDFooterA As GrapeCity.ActiveReports.SectionReportModel.GroupFooter

    Private Sub LaserMultiModalBrazil_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        'Add each of these field names to the report query,
        'You can then use the fields as if present in the dataset.
        With Me
            ' The value is kept in a field because the footer Format handlers read m_intRegType
            ' after this event has run, to decide whether gross weights are shown.
            m_intRegType = Utility.NC(Fields("RegType").Value)
            ' For RegType 3 only, txtDOTName is bound to the ShippingName field. Any other RegType
            ' leaves its binding as it was.
            If Utility.NC(Fields("RegType").Value) = 3 Then
                txtDOTName.DataField = "ShippingName"
            End If

            'Company or Department header info
            If Len(Trim(Utility.CC(Fields("DeptCompanyID").Value))) > 0 Then

                'Print company information based on if the user is a regular or departmental user
                txtShipper.Text = Utility.CC(Fields("DeptName").Value) & vbCrLf
                txtShipper.Text = txtShipper.Text & Utility.CC(Fields("DeptAdd1").Value) & " " & Utility.CC(Fields("DeptAdd2").Value) & vbCrLf
                ' The country is appended only when RegType is 2. Otherwise an empty string is
                ' added, so the line ends with the ZIP and a trailing space.
                txtShipper.Text = txtShipper.Text & Utility.CC(Fields("DeptCity").Value) & ", " & Utility.CC(Fields("DeptState").Value) & "  " _
                                & Utility.CC(Fields("DeptZip").Value) & " " & IIf(Utility.NC(Fields("RegType").Value) = 2, Utility.CC(Fields("DeptCountry").Value), "") & vbCrLf
                txtShipper.Text = txtShipper.Text & Utility.CC(Fields("DeptPhone").Value)

                'Company Name
                txtCompanyName.Text = Utility.CC(Fields("DeptName").Value)

                'Place and Date
                txtPlaceAndDate.Text = Utility.CC(Fields("DeptCity").Value) & ", " & Utility.CC(Fields("DeptState").Value) & "  " _
                                     & Utility.CC(Fields("DeptZip").Value) & " " & IIf(Utility.NC(Fields("RegType").Value) = 2, Utility.CC(Fields("DeptCountry").Value), "") & " " _
                                     & Format(Now(), "yyyy-MM-dd") & vbCrLf
            Else

                'Print company information based on if the user is a regular or departmental user
                txtShipper.Text = Utility.CC(Fields("CompanyName").Value) & vbCrLf
                txtShipper.Text = txtShipper.Text & Utility.CC(Fields("CompanyAdd1").Value) & " " & Utility.CC(Fields("CompanyAdd2").Value) & vbCrLf
                txtShipper.Text = txtShipper.Text & Utility.CC(Fields("CompanyCity").Value) & ", " & Utility.CC(Fields("CompanyState").Value) & "  " _
                                & Utility.CC(Fields("CompanyZip").Value) & " " & IIf(Utility.NC(Fields("RegType").Value) = 2, Utility.CC(Fields("CompanyCountry").Value), "") & vbCrLf
                txtShipper.Text = txtShipper.Text & Utility.CC(Fields("CompanyPhone").Value)

                'Company Name
                txtCompanyName.Text = Utility.CC(Fields("CompanyName").Value)

                'Place and Date
                txtPlaceAndDate.Text = Utility.CC(Fields("CompanyCity").Value) & ", " & Utility.CC(Fields("CompanyState").Value) & "  " _
                                     & Utility.CC(Fields("CompanyZip").Value) & " " & IIf(Utility.NC(Fields("RegType").Value) = 2, Utility.CC(Fields("CompanyCountry").Value), "") & " " _
                                     & Format(Now(), "yyyy-MM-dd") & vbCrLf
            End If

            txtConsignee.Text = Utility.CC(Fields("Name").Value) & vbCrLf
            ' The outer Trim removes the leading space left when the first name is empty. For
            ' example, an empty first name, "Ruiz" and "555" give "Ruiz  555".
            txtConsignee.Text = txtConsignee.Text & Trim(RTrim(Utility.CC(Fields("CustomerFirstName").Value)) & " " & Utility.CC(Fields("CustomerLastName").Value) & "  " & Utility.CC(Fields("PhoneNumber").Value)) & vbCrLf
            txtConsignee.Text = txtConsignee.Text & Utility.CC(Fields("Address").Value) & " " & Utility.CC(Fields("Address2").Value) & vbCrLf
            txtConsignee.Text = txtConsignee.Text & Utility.CC(Fields("CITY").Value) & ", " & Utility.CC(Fields("State").Value) & "  " _
            & Utility.CC(Fields("PostalCode").Value) & " " & Utility.CC(Fields("COUNTRY").Value)

            ' The passenger mark is hidden for RegType 2 when AirCargo is 0, and for RegType 1
            ' when ModeNum is not 3. With the mirrored rule on txtCargo, exactly one of the two
            ' marks shows for RegType 1 or 2, and both show for any other RegType.
            txtPassenger.Visible = If((Utility.NC(Fields("AirCargo").Value) = 0 And Utility.NC(Fields("RegType").Value) = 2) Or (Utility.NC(Fields("ModeNum").Value) <> 3 And Utility.NC(Fields("RegType").Value) = 1), False, True)

            txtCargo.Visible = If((Utility.NC(Fields("AirCargo").Value) <> 0 And Utility.NC(Fields("RegType").Value) = 2) Or (Utility.NC(Fields("ModeNum").Value) = 3 And Utility.NC(Fields("RegType").Value) = 1), False, True)

            ' The place line above always uses today's date in yyyy-MM-dd form, not a date from
            ' the data.
            txtEmployeeNameTitle.Text = Trim(Utility.CC(Fields("EmployeeName").Value)) & " / " & Utility.CC(Fields("EMPLOYEETITLE").Value)

        End With
    End Sub

    ''' <summary>
    ''' CanGrow is restored first so a footer collapsed for an earlier group can grow again for the
    ''' next one. The same pattern opens every footer handler below.
    ''' </summary>
    Private Sub grpPackageIDFooterA_Format(sender As Object, e As System.EventArgs) Handles grpPackageIDFooterA.Format
        grpPackageIDFooterA.CanGrow = True
        ' A shipment count of exactly 1 suppresses this footer. Any other count, including 0, lets
        ' it print.
        If Utility.NC(txtShipmentCount2.Value) = 1 Then
            grpPackageIDFooterA.CanGrow = False
            grpPackageIDFooterA.Height = 0.0
        End If
    End Sub

    Private Sub grpPackageIDFooterB_Format(sender As Object, e As System.EventArgs) Handles grpPackageIDFooterB.Format
        grpPackageIDFooterB.CanGrow = True
        ' The footer is suppressed when the class is "6.2", when the overpack type text matches
        ' "OverPack Used" exactly, or when txtQRequired is 0.
        If Utility.CC(txtClass2.Value) = "6.2" Or Utility.CC(txtOverPackType2.Value) = "OverPack Used" Or Utility.NC(txtQRequired.Value) = 0 Then
            grpPackageIDFooterB.CanGrow = False
            grpPackageIDFooterB.Height = 0.0
        Else
            ' The Q value is raised by 0.05 and rounded to one decimal, then appended to the
            ' existing txtSumOfQ text. For example, 0.42 becomes 0.47 and is shown as 0.5, while
            ' 0.97 would exceed 1 and is shown as "1.0".
            If txtQValue.Value + 0.05 > 1 Then
                txtSumOfQ.Text = txtSumOfQ.Text & "1.0"
            ElseIf txtQValue.Value > 0 And txtQValue.Value < 0.05 Then
                txtQValue.Value = 0.05
                txtSumOfQ.Text = txtSumOfQ.Text & "" & Math.Round(txtQValue.Value + 0.05, 1)
            Else
                txtSumOfQ.Text = txtSumOfQ.Text & "" & Math.Round(txtQValue.Value + 0.05, 1)
            End If
        End If
    End Sub

    Private Sub grpPackageIDFooterC_Format(sender As Object, e As System.EventArgs) Handles grpPackageIDFooterC.Format
        grpPackageIDFooterC.CanGrow = True
        ' An overpack ID greater than 1 suppresses this footer entirely, so the per-package gross
        ' weight below only prints when the ID is 0 or 1.
        If (Utility.NC(txtOverPackID.Value)) > 1 Then
            grpPackageIDFooterC.CanGrow = False
            grpPackageIDFooterC.Height = 0.0
        Else
            ' The total is quantity times gross weight, rounded to two places. For example, 4
            ' packages at 2.5 give "Total gross wt: 10 kg".
            txtPackageGrossWeight.Text = "Total gross wt: " & Math.Round((Utility.NC(txtPackageQty.Value) * Utility.NC(txtGrossWeight.Value)), 2) & " kg"
            txtPackageGrossWeight.Visible = If(Utility.NC(txtIMOShowGrossWeight.Value) <> 0 And (m_intRegType = 3 Or m_intRegType = 4), True, False)
            ' The section is collapsed to 0.01 unless RegType is 3 or 4 and the flag is set.
            If Utility.NC(txtIMOShowGrossWeight.Value) = 0 Or (m_intRegType <> 3 And m_intRegType <> 4) Then
                grpPackageIDFooterC.CanGrow = False
                grpPackageIDFooterC.Height = 0.01
            End If
        End If
    End Sub

    Private Sub grpOverPackIDFooterA_Format(sender As Object, e As System.EventArgs) Handles grpOverPackIDFooterA.Format
        grpOverPackIDFooterA.CanGrow = True
        ' An overpack ID of 0 collapses the footer. Otherwise the overpack line is written over
        ' txtNumOverPacks's own text.
        If Utility.NC(txtOverPackID2.Value) = 0 Then
            grpOverPackIDFooterA.CanGrow = False
            grpOverPackIDFooterA.Height = 0.0
        Else
            Dim strOverPack As String = "Overpack Used"
            ' The count is added only above 1. For example, 3 gives "Overpack Used x 3", while 1
            ' leaves "Overpack Used".
            If Utility.NC(txtNumOverPacks.Value) > 1 Then
                strOverPack = strOverPack & " x " & Utility.NC(txtNumOverPacks.Value)
            End If
            txtNumOverPacks.Text = strOverPack
        End If
    End Sub

    Private Sub grpOverPackIDFooterB_Format(sender As Object, e As System.EventArgs) Handles grpOverPackIDFooterB.Format
        grpOverPackIDFooterB.CanGrow = True
        ' Both a non-zero overpack ID and non-empty marking text are needed for this footer to
        ' print.
        If Utility.NC(txtOverPackID3.Value) = 0 Or Len(Utility.CC(txtOverPackMarkings.Text)) = 0 Then
            grpOverPackIDFooterB.CanGrow = False
            grpOverPackIDFooterB.Height = 0.0
        Else
        End If
    End Sub
    Private Sub grpOverPackIDFooterC_Format(sender As Object, e As System.EventArgs) Handles grpOverPackIDFooterC.Format
        Dim strOverPackNetWt As String = ""
        Dim objArrayset As Arrayset = Nothing

        grpOverPackIDFooterC.CanGrow = True
        If Utility.NC(txtOverPackID4.Value) = 0 Or Len(Utility.CC(txtOverPackMarkings4.Text)) = 0 Then
            grpOverPackIDFooterC.CanGrow = False
            grpOverPackIDFooterC.Height = 0.0
        Else
            Dim strSQL As String
            ' txtUseGrossWeight selects the formula. Non-zero totals quantity times gross weight.
            ' Zero totals quantity times inner quantity times chemical weight.
            If Utility.NC(txtUseGrossWeight.Value) <> 0 Then
                strSQL = "SELECT Sum(PackageQty * GrossWeight) As OverPackNetWeight FROM PrintPaperWork WHERE OverPackID = " & Utility.NC(txtOverPackID4.Value)
            Else
                strSQL = "SELECT Sum(PackageQty * MaterialInnerQty * ChemicalWeight) As OverPackNetWeight FROM PrintPaperWork WHERE OverPackID = " & Utility.NC(txtOverPackID4.Value)
            End If
            ' If the query fails or returns no rows, strOverPackNetWt stays empty and
            ' txtOverPackNetWeight is cleared on the line after these checks.
            If Sys.objCommonDB.OpenArraySet(strSQL, objArrayset) Then
                If Not objArrayset.IsEmptySet() Then
                    If Utility.NC(txtUseGrossWeight.Value) <> 0 Then
                        'Format over pack net weight to 3 digits just to lighten the weight added by the overpack packing
                        If Utility.NC(txtNumOverPacks.Value) = 1 Then
                            strOverPackNetWt = "Total net quantity " & Math.Round(objArrayset.DefField("OverPackNetWeight").Value, 3) & " kg G"
                        ElseIf Utility.NC(txtNumOverPacks.Value) > 1 Then
                            strOverPackNetWt = "Total quantity per overpack " & Math.Round(objArrayset.DefField("OverPackNetWeight").Value, 3) & " kg G"
                        End If
                    Else
                        If Utility.NC(txtNumOverPacks.Value) = 1 Then
                            ' In the non-gross path the sum is divided by 2.205 before rounding to
                            ' three places. For example, a sum of 22.05 prints "Total net quantity
                            ' 10 kg", with no trailing G.
                            strOverPackNetWt = "Total net quantity " & Math.Round(objArrayset.DefField("OverPackNetWeight").Value / 2.205, 3) & " kg"
                        ElseIf Utility.NC(txtNumOverPacks.Value) > 1 Then
                            strOverPackNetWt = "Total quantity per overpack " & Math.Round(objArrayset.DefField("OverPackNetWeight").Value / 2.205, 3) & " kg"
                        End If
                    End If
                End If
            End If
            txtOverPackNetWeight.Text = strOverPackNetWt
        End If
    End Sub

    Private Sub grpOverPackIDFooterD_Format(sender As Object, e As EventArgs) Handles grpOverPackIDFooterD.Format
        Dim objArrayset As Arrayset = Nothing
        Dim strOverPackNetWt As String = ""
        grpOverPackIDFooterD.CanGrow = True
        ' An overpack ID of 0 collapses this footer, so no query runs.
        If Utility.NC(txtOverPackID5.Value) = 0 Then
            grpOverPackIDFooterD.CanGrow = False
            grpOverPackIDFooterD.Height = 0.0
        Else
            'Print total gross weight for this overpack
            Dim strSQL As String = "SELECT Sum(PackageQty * GrossWeight) As TotalGrossWeight FROM PrintPaperWork WHERE OverPackID = " & Utility.NC(txtOverPackID5.Value)
            If Sys.objCommonDB.OpenArraySet(strSQL, objArrayset) Then
                If Not objArrayset.IsEmptySet() Then
                    ' Unlike footer C, this total is printed without rounding and has no quantity
                    ' wording for the number of overpacks.
                    strOverPackNetWt = "Total gross wt " & objArrayset.DefField("TotalGrossWeight").Value & " kg"
                End If
            End If
            txtTotalGrossWeight.Text = strOverPackNetWt
            ' The total is visible only when txtIMOShowGrossWeight2 is non-zero and the stored
            ' RegType is 3 or 4. This is the same test the package gross weight footer applies.
            txtTotalGrossWeight.Visible = If(Utility.NC(txtIMOShowGrossWeight2.Value) <> 0 And (m_intRegType = 3 Or m_intRegType = 4), True, False)
        End If
    End Sub
End Class
