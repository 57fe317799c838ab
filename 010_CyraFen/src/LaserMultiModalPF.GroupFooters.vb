' Fills per-record text on a section report and shows, hides or collapses its package and overpack
' group footers. The FetchData handler builds the shipper, consignee, signer and place-and-date
' blocks from the current record, choosing between department and company address fields. It also
' stores the record's RegType in m_intRegType. The footer Format handlers later read that stored
' value, along with values already bound into their own text boxes, to decide what to print. A
' footer with nothing to print has CanGrow turned off and its height set to zero or near zero. Two
' overpack footers total weights by querying PrintPaperWork for their overpack ID.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports CommonDBLayer
Imports CommonSystem
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Drawing.Printing

Partial Public Class LaserMultiModalPF
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Events"

    Private Sub LaserMultiModal_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData

        ' This is kept in a field because the group footer handlers below cannot read Fields
        ' directly. They test it for values 3 and 4 to decide whether gross-weight lines show.
        m_intRegType = NC(Fields("RegType").Value)

        ' For RegType 3 only, txtDOTName is rebound to ShippingName for this record; other types
        ' keep the control's existing binding.
        If NC(Fields("RegType").Value) = 3 Then txtDOTName.DataField = "ShippingName"

        ' A department address is used when DeptCompanyID is non-blank after trimming; otherwise
        ' the else branch falls back to the company address.
        If Len(Trim(CC(Fields("DeptCompanyID").Value))) > 0 Then
            txtShipper.Text = CC(Fields("DeptName").Value) & vbNewLine
            With txtShipper
                .Text += CC(Fields("DeptAdd1").Value) & " " & CC(Fields("DeptAdd2").Value) & vbNewLine
                ' The country is appended only for RegType 2. For other types the line ends with
                ' the zip, a space and an empty string.
                .Text += CC(Fields("DeptCity").Value) & ", " & CC(Fields("DeptState").Value) & "  " & CC(Fields("DeptZip").Value) & " " & IIf(NC(Fields("RegType").Value) = 2, CC(Fields("DeptCountry").Value), "") & vbNewLine
                .Text += CC(Fields("DeptPhone").Value)
            End With
            ' Only the signer name and place line depend on this flag; the shipper block above
            ' stays the department's either way.
            If Sys.objSecurity.Flags <> "BEAVER" Then
                txtCompanyName.Text = CC(Fields("DeptName").Value)
                ' The date part is the time of printing, formatted yyyy-MM-dd, not a value from
                ' the record.
                txtPlaceAndDate.Text = CC(Fields("DeptCity").Value) & ", " & CC(Fields("DeptState").Value) & "  " & CC(Fields("DeptZip").Value) & " " & IIf(NC(Fields("RegType").Value) = 2, CC(Fields("DeptCountry").Value), "") & " " & Format(Now(), "yyyy-MM-dd") & vbNewLine

            Else

                txtCompanyName.Text = CC(Fields("CompanyName").Value)
                txtPlaceAndDate.Text = CC(Fields("CompanyCity").Value) & ", " & CC(Fields("CompanyState").Value) & "  " & CC(Fields("CompanyZip").Value) & " " & IIf(NC(Fields("RegType").Value) = 2, CC(Fields("CompanyCountry").Value), "") & " " & Format(Now(), "yyyy-MM-dd") & vbNewLine
            End If
        Else
            txtShipper.Text = CC(Fields("CompanyName").Value) & vbNewLine
            With txtShipper
                .Text += CC(Fields("CompanyAdd1").Value) & " " & CC(Fields("CompanyAdd2").Value) & vbNewLine
                .Text += CC(Fields("CompanyCity").Value) & ", " & CC(Fields("CompanyState").Value) & "  " & CC(Fields("CompanyZip").Value) & " " & IIf(NC(Fields("RegType").Value) = 2, CC(Fields("CompanyCountry").Value), "") & vbNewLine
                .Text += CC(Fields("CompanyPhone").Value)
            End With

            txtCompanyName.Text = CC(Fields("CompanyName").Value)
            txtPlaceAndDate.Text = CC(Fields("CompanyCity").Value) & ", " & CC(Fields("CompanyState").Value) & "  " & CC(Fields("CompanyZip").Value) & " " & IIf(NC(Fields("RegType").Value) = 2, CC(Fields("CompanyCountry").Value), "") & " " & Format(Now(), "yyyy-MM-dd") & vbNewLine
        End If

        txtConsignee.Text = CC(Fields("Name").Value) & vbNewLine
        With txtConsignee
            ' RTrim drops trailing spaces from the first name, and the outer Trim cleans the
            ' edges. With a blank first name, " Smith  555" becomes "Smith  555".
            .Text += Trim(RTrim(CC(Fields("CustomerFirstName").Value)) & " " & CC(Fields("CustomerLastName").Value) & "  " & CC(Fields("PhoneNumber").Value)) & vbNewLine
            .Text += CC(Fields("Address").Value) & " " & CC(Fields("Address2").Value) & vbNewLine
            .Text += CC(Fields("CITY").Value) & ", " & CC(Fields("State").Value) & "  " & CC(Fields("PostalCode").Value) & " " & CC(Fields("COUNTRY").Value)
        End With
        ' VB And/Or evaluate every operand. The passenger box is hidden for RegType 2 with
        ' AirCargo 0, or for RegType 1 with ModeNum not 3. With any other RegType it stays
        ' visible.
        txtPassenger.Visible = Not ((NC(Fields("AirCargo").Value) = 0 And NC(Fields("RegType").Value) = 2) Or (NC(Fields("ModeNum").Value) <> 3 And NC(Fields("RegType").Value) = 1))
        ' This is the mirror of the line above: cargo is hidden for RegType 2 with AirCargo
        ' non-zero, or for RegType 1 with ModeNum 3. So for types 1 and 2 exactly one of the two
        ' boxes shows.
        txtCargo.Visible = Not ((NC(Fields("AirCargo").Value) <> 0 And NC(Fields("RegType").Value) = 2) Or (NC(Fields("ModeNum").Value) = 3 And NC(Fields("RegType").Value) = 1))
        txtEmployeeNameTitle.Text = Trim(CC(Fields("EmployeeName").Value)) & " / " & CC(Fields("EMPLOYEETITLE").Value)
    End Sub

#End Region
#Region "Group Footers"
    Private Sub grpPackageIDFooterA_Format(sender As Object, e As EventArgs) Handles grpPackageIDFooterA.Format
        ' CanGrow is reset to True on every format because an earlier group may have set it False.
        grpPackageIDFooterA.CanGrow = True
        If NC(txtShipmentCount2.Value) = 1 Then
            grpPackageIDFooterA.CanGrow = False
            grpPackageIDFooterA.Height = 0
        End If
    End Sub
    Private Sub grpPackageIDFooterB_Format(sender As Object, e As EventArgs) Handles grpPackageIDFooterB.Format
        grpPackageIDFooterB.CanGrow = True
        ' The footer collapses for class "6.2", when an overpack is used, or when no Q value is
        ' required.
        If CC(txtClass2.Value) = "6.2" Or CC(txtOverPackType2.Value) = "OverPack Used" Or NC(txtQRequired.Value) = 0 Then
            grpPackageIDFooterB.CanGrow = False
            grpPackageIDFooterB.Height = 0
            Exit Sub
        End If

        ' Text is appended, not replaced. A Q of 0.97 plus 0.05 exceeds 1, so "1.0" is written. A
        ' Q of 0.33 gives Round(0.38, 1), which is 0.4.
        If txtQValue.Value + 0.05 > 1 Then
            txtSumOfQ.Text += "1.0"
        Else
            ' A small positive Q is raised to 0.05 first, so 0.02 prints as Round(0.10, 1), which
            ' is 0.1.
            If txtQValue.Value > 0 And txtQValue.Value < 0.05 Then
                txtQValue.Value = 0.05
            End If

            txtSumOfQ.Text += "" & Math.Round(txtQValue.Value + 0.05, 1)
        End If
    End Sub
    Private Sub grpPackageIDFooterC_Format(sender As Object, e As EventArgs) Handles grpPackageIDFooterC.Format
        grpPackageIDFooterC.CanGrow = True
        If NC(txtOverPackID.Value) > 1 Then
            grpPackageIDFooterC.CanGrow = False
            grpPackageIDFooterC.Height = 0
        Else

            ' Example: a quantity of 4 with a gross weight of 2.5 gives "Total gross wt: 10 kg",
            ' rounded to two decimals.
            txtPackageGrossWeight.Text = "Total gross wt: " & Math.Round(NC(txtPackageQty.Value) * NC(txtGrossWeight.Value), 2) & " kg"

            txtPackageGrossWeight.Visible = (NC(txtIMOShowGrossWeight.Value) <> 0) And (m_intRegType = 3 Or m_intRegType = 4)
            If NC(txtIMOShowGrossWeight.Value) = 0 Or Not (m_intRegType = 3 Or m_intRegType = 4) Then
                grpPackageIDFooterC.CanGrow = False
                ' The section is shrunk to a near-zero height rather than to 0 while the
                ' gross-weight line is hidden.
                grpPackageIDFooterC.Height = 0.01
            End If

        End If
    End Sub

    Private Sub grpOverPackIDFooterA_Format(sender As Object, e As EventArgs) Handles grpOverPackIDFooterA.Format
        grpOverPackIDFooterA.CanGrow = True
        ' An overpack ID of 0 means the group has no overpack, so the footer collapses.
        If NC(txtOverPackID2.Value) = 0 Then
            grpOverPackIDFooterA.CanGrow = False
            grpOverPackIDFooterA.Height = 0
        Else
            Dim strTemp As String = "Overpack Used"
            If NC(txtNumOverPacks.Value) > 1 Then
                ' Example: 3 overpacks give "Overpack Used x 3". A count of 1 or less leaves the
                ' bare label.
                strTemp += " x " & NC(txtNumOverPacks.Value)
            End If
            txtNumOverPacks.Text = strTemp
        End If
    End Sub
    Private Sub grpOverPackIDFooterB_Format(sender As Object, e As EventArgs) Handles grpOverPackIDFooterB.Format
        grpOverPackIDFooterB.CanGrow = True
        If NC(txtOverPackID3.Value) = 0 Or Len(CC(txtOverPackMarkings.Text)) = 0 Then
            grpOverPackIDFooterB.CanGrow = False
            grpOverPackIDFooterB.Height = 0
        Else

        End If
    End Sub
    Private Sub grpOverPackIDFooterC_Format(sender As Object, e As EventArgs) Handles grpOverPackIDFooterC.Format
        Dim strTemp As String = ""
        Dim arrTemp As Arrayset = Nothing
        grpOverPackIDFooterC.CanGrow = True
        If NC(txtOverPackID4.Value) = 0 Or Len(CC(txtOverPackMarkings4.Text)) = 0 Then
            grpOverPackIDFooterC.CanGrow = False
            grpOverPackIDFooterC.Height = 0
        Else
            Dim strSQL As String
            If NC(txtUseGrossWeight.Value) Then
                ' A non-zero txtUseGrossWeight selects the gross-weight sum. The other query
                ' multiplies quantity, inner quantity and chemical weight.
                strSQL = "SELECT Sum(PackageQty * GrossWeight) As OverPackNetWeight FROM PrintPaperWork WHERE OverPackID = " & NC(txtOverPackID4.Value)
            Else
                strSQL = "SELECT Sum(PackageQty * MaterialInnerQty * ChemicalWeight) As OverPackNetWeight FROM PrintPaperWork WHERE OverPackID = " & NC(txtOverPackID4.Value)
            End If
            ' If the query fails or returns no rows, strTemp stays empty and the label below is
            ' blanked.
            If Sys.objCommonDB.OpenArraySet(strSQL, arrTemp) = True Then
                If arrTemp.IsEmptySet = False Then
                    If NC(txtUseGrossWeight.Value) Then
                        If NC(txtNumOverPacks.Value) = 1 Then
                            ' The sum is rounded to three places, so 12.34567 prints as "Total net
                            ' quantity 12.346 kg G".
                            strTemp = "Total net quantity " & Math.Round(arrTemp.DefField("OverPackNetWeight").Value, 3) & " kg G"
                        ElseIf NC(txtNumOverPacks.Value) > 1 Then
                            strTemp = "Total quantity per overpack " & Math.Round(arrTemp.DefField("OverPackNetWeight").Value, 3) & " kg G"
                        End If
                    Else
                        ' In the non-gross branch the queried sum is not printed; the existing
                        ' txtOverPackQty text is used instead. An overpack count of 0 or less
                        ' leaves strTemp empty.
                        If NC(txtNumOverPacks.Value) = 1 Then
                            strTemp = "Total net quantity " & CC(txtOverPackQty.Text)
                        ElseIf NC(txtNumOverPacks.Value) > 1 Then
                            strTemp = "Total quantity per overpack " & CC(txtOverPackQty.Text)
                        End If
                    End If
                End If
            End If
            txtOverPackNetWeight.Text = strTemp
        End If
    End Sub
    Private Sub grpOverPackIDFooterD_Format(sender As Object, e As EventArgs) Handles grpOverPackIDFooterD.Format
        Dim strTemp As String = ""
        Dim arrTemp As Arrayset = Nothing
        grpOverPackIDFooterD.CanGrow = True
        If NC(txtOverPackID5.Value) = 0 Then
            grpOverPackIDFooterD.CanGrow = False
            grpOverPackIDFooterD.Height = 0
        Else
            ' The inner GROUP BY keeps each distinct package row once, so several rows for one
            ' package are not counted twice. Example: 2 overpacks × 3 packages × 1.5 kg gives 9,
            ' printed unrounded.
            Dim strSQL As String = "SELECT Sum(NumOverPacks * PackageQty * GrossWeight) As TotalGrossWeight FROM (SELECT NumOverPacks, PackageQty, GrossWeight, PackageID FROM PrintPaperWork WHERE OverPackID = " & NC(txtOverPackID5.Value) & " GROUP BY NumOverPacks, PackageQty, GrossWeight, PackageID) Temp"
            If Sys.objCommonDB.OpenArraySet(strSQL, arrTemp) = True Then
                If arrTemp.IsEmptySet = False Then
                    strTemp = "Total gross wt " & arrTemp.DefField("TotalGrossWeight").Value & " kg"
                End If
            End If
            txtTotalGrossWeight.Text = strTemp
            ' The total is filled in regardless, but it is only visible for RegType 3 or 4 with
            ' the IMO gross-weight flag set.
            txtTotalGrossWeight.Visible = (NC(txtIMOShowGrossWeight2.Value) <> 0) And (m_intRegType = 3 Or m_intRegType = 4)
        End If
    End Sub


#End Region

End Class
