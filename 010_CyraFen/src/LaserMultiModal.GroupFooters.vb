' Fills a multi-record shipping-paper report and shows or hides its package and overpack group
' footers per record. FetchData runs for each record: it stores RegType in m_intRegType and builds
' the shipper, consignee, signer and place/date text from that record's fields. Each footer's
' Format handler then looks at values already bound in its section and either shrinks the section
' to no height or fills in derived text. grpPackageIDFooterC reads m_intRegType, so it depends on
' FetchData having run for the current record first. grpOverPackIDFooterC runs its own database
' query to total an overpack's weight.
Imports System.Drawing.Printing
Imports CommonSystem
Imports CommonDBLayer

Partial Public Class LaserMultiModal
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Holds the designer DataField of txtDOTName, captured once so it can be restored after a
    ''' RegType 3 record swaps it out.
    ''' </summary>
    Private m_strDOTNameDataField As String = Nothing

    Private Sub LaserMultiModal_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        'changed to use flag rather than fields so this will work with new multi records report
        m_intRegType = CInt(Utility.NC(Fields("RegType").Value))

        ' Captured only on the first fetch, before any swap, so later records with other RegTypes
        ' restore the original field and don't keep "ShippingName".
        If m_strDOTNameDataField Is Nothing Then
            m_strDOTNameDataField = txtDOTName.DataField
        End If

        If Utility.NC(Fields("RegType").Value) = 3 Then
            txtDOTName.DataField = "ShippingName"
        Else
            txtDOTName.DataField = m_strDOTNameDataField
        End If

        'changed to understand who the regulatory body is and format the shipper label correctly
        If Len(Trim(Utility.CC(Fields("DeptCompanyID").Value))) > 0 Then
            txtShipper.Text = Utility.CC(Fields("DeptName").Value) & vbCrLf
            txtShipper.Text &= Utility.CC(Fields("DeptAdd1").Value) & IIf(Len(Trim(Utility.CC(Fields("DeptAdd2").Value))) > 0, ", " & Utility.CC(Fields("DeptAdd2").Value), "") & vbCrLf
            txtShipper.Text &= Utility.CC(Fields("DeptCity").Value) & ", " & Utility.CC(Fields("DeptState").Value) & "  " & Utility.CC(Fields("DeptZip").Value) & " " & IIf(Utility.NC(Fields("RegType").Value) = 2, Utility.CC(Fields("DeptCountry").Value), "") & vbCrLf
            txtShipper.Text &= Utility.CC(Fields("DeptPhone").Value)

            ' Under the "BEAVER" flag the shipper block still shows the department, but the
            ' company name and place/date lines use company fields.
            If Sys.objSecurity.Flags <> "BEAVER" Then
                txtCompanyName.Text = Utility.CC(Fields("DeptName").Value)
                txtPlaceAndDate.Text = Utility.CC(Fields("DeptCity").Value) & ", " & Utility.CC(Fields("DeptState").Value) & "  " & Utility.CC(Fields("DeptZip").Value) & " " & IIf(Utility.NC(Fields("RegType").Value) = 2, Utility.CC(Fields("DeptCountry").Value), "") & " " & Format(Now, "yyyy-MM-dd") & vbCrLf
            Else
                txtCompanyName.Text = Utility.CC(Fields("CompanyName").Value)
                txtPlaceAndDate.Text = Utility.CC(Fields("CompanyCity").Value) & ", " & Utility.CC(Fields("CompanyState").Value) & "  " & Utility.CC(Fields("CompanyZip").Value) & " " & IIf(Utility.NC(Fields("RegType").Value) = 2, Utility.CC(Fields("CompanyCountry").Value), "") & " " & Format(Now, "yyyy-MM-dd") & vbCrLf
            End If

        Else
            txtShipper.Text = Utility.CC(Fields("CompanyName").Value) & vbCrLf
            txtShipper.Text &= Utility.CC(Fields("CompanyAdd1").Value) & IIf(Len(Trim(Utility.CC(Fields("CompanyAdd2").Value))) > 0, ", " & Utility.CC(Fields("CompanyAdd2").Value), "") & vbCrLf
            txtShipper.Text &= Utility.CC(Fields("CompanyCity").Value) & ", " & Utility.CC(Fields("CompanyState").Value) & "  " & Utility.CC(Fields("CompanyZip").Value) & " " & IIf(Utility.NC(Fields("RegType").Value) = 2, Utility.CC(Fields("CompanyCountry").Value), "") & vbCrLf
            txtShipper.Text &= Utility.CC(Fields("CompanyPhone").Value)

            txtCompanyName.Text = Utility.CC(Fields("CompanyName").Value)
            txtPlaceAndDate.Text = Utility.CC(Fields("CompanyCity").Value) & ", " & Utility.CC(Fields("CompanyState").Value) & "  " & Utility.CC(Fields("CompanyZip").Value) & " " & IIf(Utility.NC(Fields("RegType").Value) = 2, Utility.CC(Fields("CompanyCountry").Value), "") & " " & Format(Now, "yyyy-MM-dd") & vbCrLf
        End If

        txtConsignee.Text = Utility.CC(Fields("Name").Value) & vbCrLf
        ' Trimming the whole line removes the gaps left by a blank first name or phone number.
        txtConsignee.Text &= Trim(RTrim(Utility.CC(Fields("CustomerFirstName").Value)) & " " & Utility.CC(Fields("CustomerLastName").Value) & "  " & Utility.CC(Fields("PhoneNumber").Value)) & vbCrLf
        txtConsignee.Text &= Utility.CC(Fields("Address").Value) & " " & Utility.CC(Fields("Address2").Value) & vbCrLf
        txtConsignee.Text &= Utility.CC(Fields("CITY").Value) & ", " & Utility.CC(Fields("State").Value) & "  " & Utility.CC(Fields("PostalCode").Value) & " " & Utility.CC(Fields("COUNTRY").Value)


        ' And binds tighter than Or, so passenger is hidden for (AirCargo 0 and RegType 2) or
        ' (ModeNum not 3 and RegType 1). With RegType 1 or 2 exactly one of passenger and cargo is
        ' shown; any other RegType shows both. For example, RegType 1 with ModeNum 3 shows
        ' passenger only.
        txtPassenger.Visible = Not ((Utility.NC(Fields("AirCargo").Value) = 0) And (Utility.NC(Fields("RegType").Value) = 2) Or (Not (Utility.NC(Fields("ModeNum").Value) = 3) And (Utility.NC(Fields("RegType").Value) = 1)))
        txtCargo.Visible = Not (Not (Utility.NC(Fields("AirCargo").Value) = 0) And (Utility.NC(Fields("RegType").Value) = 2) Or (Utility.NC(Fields("ModeNum").Value) = 3 And Utility.NC(Fields("RegType").Value) = 1))


        txtEmployeeNameTitle.Text = Trim(Utility.CC(Fields("EmployeeName").Value)) & " / " & Utility.CC(Fields("EMPLOYEETITLE").Value)
    End Sub

    ''' <summary>
    ''' CanGrow is set back to True on every call because a collapse on an earlier group would
    ''' otherwise carry over to later ones.
    ''' </summary>
    Private Sub grpPackageIDFooterA_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpPackageIDFooterA.Format
        grpPackageIDFooterA.CanGrow = True

        ' Shown only when the shipment count is not 1.
        If Utility.NC(txtShipmentCount2.Value) = 1 Then
            grpPackageIDFooterA.CanGrow = False
            grpPackageIDFooterA.Height = 0
        End If
    End Sub

    Private Sub grpPackageIDFooterB_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpPackageIDFooterB.Format

        grpPackageIDFooterB.CanGrow = True

        ' Collapsed for class 6.2, when an overpack is used, or when no Q value is required.
        ' Otherwise a Q value is appended to txtSumOfQ.
        If Utility.CC(txtClass2.Value) = "6.2" Or Utility.CC(txtOverPackType2.Value) = "OverPack Used" Or Utility.NC(txtQRequired.Value) = 0 Then
            grpPackageIDFooterB.CanGrow = False
            grpPackageIDFooterB.Height = 0
        Else

            ' Adds 0.05 and rounds to one decimal, capped at "1.0". For example, 0.96 + 0.05 =
            ' 1.01 gives "1.0", and 0.33 + 0.05 = 0.38 gives "0.4".
            If (txtQValue.Value + 0.05 > 1) Then
                txtSumOfQ.Text &= "1.0"
            Else
                ' A small positive value is raised to 0.05 first, so 0.02 becomes 0.05 + 0.05 =
                ' 0.1 and is shown as "0.1", never "0.0".
                If txtQValue.Value > 0.0 And txtQValue.Value < 0.05 Then
                    txtQValue.Value = 0.05
                End If
                txtSumOfQ.Text &= "" & Math.Round(txtQValue.Value + 0.05, 1)
            End If
        End If
    End Sub

    Private Sub grpPackageIDFooterC_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpPackageIDFooterC.Format
        grpPackageIDFooterC.CanGrow = True

        ' Packages inside an overpack with an ID above 1 get no per-package gross-weight footer.
        If Utility.NC(txtOverPackID.Value) > 1 Then
            grpPackageIDFooterC.CanGrow = False
            grpPackageIDFooterC.Height = 0
        Else
            ' Line total is quantity times unit gross weight, rounded to two places. For example,
            ' 4 × 2.5 gives "Total gross wt: 10 kg".
            txtPackageGrossWeight.Text = "Total gross wt: " & Math.Round((Utility.NC(txtPackageQty.Value) * Utility.NC(txtGrossWeight.Value)), 2) & " kg"
            ' m_intRegType comes from FetchData for the current record.
            txtPackageGrossWeight.Visible = Not (Utility.NC(txtIMOShowGrossWeight.Value) = 0) And (m_intRegType = 3 Or m_intRegType = 4)
            If Utility.NC(txtIMOShowGrossWeight.Value) = 0 Or (m_intRegType <> 3 And m_intRegType <> 4) Then
                grpPackageIDFooterC.CanGrow = False
                ' The section collapses unless the gross-weight flag is set and RegType is 3 or 4.
                grpPackageIDFooterC.Height = 0.01
            End If

        End If
    End Sub


    Private Sub grpOverPackIDFooterA_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpOverPackIDFooterA.Format

        grpOverPackIDFooterA.CanGrow = True

        ' An overpack ID of 0 means the package has no overpack, so the section is hidden.
        If Utility.NC(txtOverPackID2.Value) = 0 Then
            grpOverPackIDFooterA.CanGrow = False
            grpOverPackIDFooterA.Height = 0
        Else
            Dim strString As String

            strString = "Overpack Used"

            ' The count suffix appears only for more than one overpack. For example, 3 gives
            ' "Overpack Used x 3".
            If Utility.NC(txtNumOverPacks.Value) > 1 Then
                strString &= " x " & Utility.NC(txtNumOverPacks.Value)
            End If

            txtNumOverPacks.Text = strString
        End If

    End Sub

    Private Sub grpOverPackIDFooterB_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpOverPackIDFooterB.Format
        grpOverPackIDFooterB.CanGrow = True

        ' Hidden when there is no overpack or no markings text to print.
        If Utility.NC(txtOverPackID3.Value) = 0 Or Len(Utility.CC(txtOverPackMarkings.Text)) = 0 Then
            grpOverPackIDFooterB.CanGrow = False
            grpOverPackIDFooterB.Height = 0
        Else

        End If

    End Sub

    Private Sub grpOverPackIDFooterC_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpOverPackIDFooterC.Format

        Dim strSQL As String
        Dim ldst As Arrayset
        Dim strWeight As String

        strWeight = ""
        ldst = Nothing

        grpOverPackIDFooterC.CanGrow = True

        ' Collapsed unless the row has an overpack and markings. Otherwise the overpack's contents
        ' are totaled across all PrintPaperWork rows with that OverPackID.
        If Utility.NC(txtOverPackID4.Value) = 0 Or Len(Utility.CC(txtOverPackMarkings4.Text)) = 0 Then
            grpOverPackIDFooterC.CanGrow = False
            grpOverPackIDFooterC.Height = 0
        Else
            ' A nonzero gross-weight flag sums quantity × gross weight. Otherwise the total is
            ' quantity × inner quantity × chemical weight, which is divided by 2.205 below.
            If Utility.NC(txtUseGrossWeight.Value) <> 0 Then
                strSQL = "SELECT Sum(PackageQty * GrossWeight) As OverPackNetWeight FROM PrintPaperWork WHERE OverPackID = " & Utility.NC(txtOverPackID4.Value)
            Else
                strSQL = "SELECT Sum(PackageQty * MaterialInnerQty * ChemicalWeight) As OverPackNetWeight FROM PrintPaperWork WHERE OverPackID = " & Utility.NC(txtOverPackID4.Value)
            End If

            If Sys.objCommonDB.OpenArraySet(strSQL, ldst) Then
                ' If the query fails or returns no rows, strWeight stays empty and the label is
                ' cleared.
                If Not ldst.IsEmptySet() Then

                    If Utility.NC(txtUseGrossWeight.Value) <> 0 Then
                        ' The wording depends on the overpack count. A count of 0 or less leaves
                        ' the text empty.
                        If Utility.NC(txtNumOverPacks.Value) = 1 Then
                            strWeight = "Total net quantity " & Math.Round(ldst.DefField("OverPackNetWeight").Value, 3) & " kg G"
                        ElseIf Utility.NC(txtNumOverPacks.Value) > 1 Then
                            strWeight = "Total quantity per overpack " & Math.Round(ldst.DefField("OverPackNetWeight").Value, 3) & " kg G"
                        End If
                    Else
                        If Utility.NC(txtNumOverPacks.Value) = 1 Then
                            ' Net total divided by 2.205 and rounded to three places. For example,
                            ' a total of 22.05 prints "Total net quantity 10 kg".
                            strWeight = "Total net quantity " & Math.Round(ldst.DefField("OverPackNetWeight").Value / 2.205, 3) & " kg"
                        ElseIf Utility.NC(txtNumOverPacks.Value) > 1 Then
                            strWeight = "Total quantity per overpack " & Math.Round(ldst.DefField("OverPackNetWeight").Value / 2.205, 3) & " kg"
                        End If
                    End If
                End If
            End If
            txtOverPackNetWeight.Text = strWeight
        End If

    End Sub

End Class
