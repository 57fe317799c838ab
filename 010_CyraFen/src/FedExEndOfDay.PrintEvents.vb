' Event handlers that fill in a FedEx end-of-day shipping report as its sections are formatted and
' printed. The page header and footer take the shipper details and the next end-of-day number from
' the first row of table 0 of m_objDataSet. The detail section reads the row at m_lngRow and
' builds its hazard label text from that row. The group footers sum Q values from PrintPaperWork,
' and each footer shrinks to zero height when its counts show it is not needed.
Imports System.Math
Imports CommonSystem

Partial Public Class FedExEndOfDay
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' When table 0 has no rows, only the ship date and emergency number boxes are touched.
    ''' </summary>
    Private Sub PageHeader_BeforePrint(sender As Object, e As EventArgs) Handles PageHeader.BeforePrint

        Dim objRow As DataRow

        If (m_objDataSet.Tables(0).Rows.Count > 0) Then

            objRow = m_objDataSet.Tables(0).Rows(0)

            ' Only one of the two number boxes is visible: the stored EOD number if it has text,
            ' otherwise the computed next number.
            txtFedExEODNumber.Visible = Len(Utility.CC(txtFedExEODNumber.Text)) > 0
            txtNextFedExNum.Visible = Len(Utility.CC(txtFedExEODNumber.Text)) = 0

            ' A non-blank DeptCompanyID makes the department the shipper, so every header field
            ' comes from Dept columns; otherwise Company columns are used. The next number is
            ' shown as the number, a dash, then the number Mod 7, so 1234 gives "1234-2" because
            ' 1234 = 7*176 + 2.
            If (Len(Trim(Utility.CC(objRow("DeptCompanyID")))) > 0) Then

                'Use the Department Company as the shipping company
                txtNextFedExNum.Text = Utility.NC(objRow("DeptFEDEXEODNUMBER")) & "-" & (Utility.NC(objRow("DeptFEDEXEODNUMBER")) Mod 7)
                txtCompanyName.Text = Utility.CC(objRow("DeptName"))
                txtAddress.Text = Utility.CC(objRow("DeptAdd1")) & " " & Utility.CC(objRow("DeptAdd2"))
                ' The country is added only when RegType is 2; otherwise the line keeps a trailing
                ' space.
                txtCityStateZip.Text = Utility.CC(objRow("DeptCity")) & ", " & Utility.CC(objRow("DeptState")) & "  " & Utility.CC(objRow("DeptZip")) & " " & IIf(Utility.NC(objRow("RegType")) = 2, Utility.CC(objRow("DeptCountry")), "")
                txtCompanyFedExNum.Text = Utility.CC(objRow("DeptFedExNum"))
            Else
                'Use the Company for the shipping company
                txtNextFedExNum.Text = Utility.NC(objRow("FEDEXEODNUMBER")) & "-" & (Utility.NC(objRow("FEDEXEODNUMBER")) Mod 7)

                txtCompanyName.Text = Utility.CC(objRow("CompanyName"))
                txtAddress.Text = Utility.CC(objRow("CompanyAdd1")) & " " & Utility.CC(objRow("CompanyAdd2"))                                                'From company
                txtCityStateZip.Text = Utility.CC(objRow("CompanyCity")) & ", " & Utility.CC(objRow("CompanyState")) & "  " & Utility.CC(objRow("CompanyZip")) & " " & IIf(Utility.NC(objRow("RegType")) = 2, Utility.CC(objRow("CompanyCountry")), "")                                                                'From company
                txtCompanyFedExNum.Text = Utility.CC(objRow("CompanyFedExNum"))
            End If

            ' ModeID 6 through 9 gives the UPS caption and 10 gives the FedEx caption; any other
            ' value leaves the caption as designed.
            If (Utility.NC(objRow("ModeID")) >= 6 And Utility.NC(objRow("ModeID")) <= 9) Then
                txtShipperNumber.Text = "UPS Shipper Number"
            ElseIf (Utility.NC(objRow("ModeID")) = 10) Then
                txtShipperNumber.Text = "FedEx Shipper Number"
            End If

        End If

        txtShipDate.Text = Format(txtShipDate.Value, "Short Date")
        ' Appends rather than assigns, so the box keeps its current text followed by the shipper
        ' name.
        txtEmergencyNum.Text &= ", " & txtFedExShipperName.Text

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        txtShipDate.Text = Format(txtShipDate.Value, "Short Date")
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.BeforePrint

        txtPage.Text = "Page " & Trim(txtPageNumber.Text) & " of " & Trim(txtMaxPages.Text)
        ' The name comes from the current security context held in Sys.
        txtEmployeeName.Text = Sys.objSecurity.FirstName & " " & Sys.objSecurity.LastName

    End Sub

    Private Sub Section7_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Section7.Format

        Dim objRow As DataRow
        ' m_lngRow must index an existing row of table 0.
        objRow = m_objDataSet.Tables(0).Rows(m_lngRow)

        ' CanGrow has to be reset here because a previously hidden row leaves it False.
        Section7.CanGrow = True 'Reset can grow

        'Look and see if this shipment is hidden.
        If IsMaterialHidden(Sys, objRow("ShipmentID"), objRow("ChemicalID")) = True Then
            ' Material marked hidden collapses this section to zero height.
            Section7.CanGrow = False
            Section7.Height = 0
        End If

        txtCountAndType.Visible = False
        ' Quantity and box type appear only when ShipmentCount is exactly 1, for example
        ' PackageQty 3 and BoxType Box give "3 Box".
        If (Utility.NC(objRow("ShipmentCount")) = 1) Then

            txtCountAndType.Visible = True
            txtCountAndType.Text = objRow("PackageQty") & " " & objRow("BoxType")
        End If

        ' A subsidiary label is added in parentheses after the class, so class 3 with label 8
        ' becomes "3(8)".
        If (Len(Trim(Utility.CC(txtSubsidiaryLabel.Text))) > 0) Then
            txtClass.Text = txtClass.Text & "(" & txtSubsidiaryLabel.Text & ")"
        End If

        ' Each non-blank optional value is appended after ", " in a fixed order: marine pollutant,
        ' explosive, authorization, radioactive label, extended description, then the added basic
        ' text.
        txtLabels.Text = Utility.CC(objRow("Labels"))
        If (Utility.NC(objRow("ShipMarine")) <> 0) Then
            txtLabels.Text = txtLabels.Text & ", MARINE POLLUTANT"
        End If

        If (Len(Trim(Utility.CC(objRow("ExplosiveID")))) > 0) Then
            txtLabels.Text = txtLabels.Text & ", " & Trim(Utility.CC(objRow("ExplosiveID")))
        End If

        If (Len(Trim(Utility.CC(objRow("Auth")))) > 0) Then
            txtLabels.Text = txtLabels.Text & ", " & Trim(Utility.CC(objRow("Auth")))
        End If

        If (Len(Trim(Utility.CC(objRow("RadioLabelType")))) > 0) Then
            txtLabels.Text = txtLabels.Text & ", " & Trim(Utility.CC(objRow("RadioLabelType")))
        End If

        If (Len(Trim(Utility.CC(objRow("ExtendedDesc")))) > 0) Then
            txtLabels.Text &= ", " & objRow("ExtendedDesc")
        End If

        If (Len(Trim(Utility.CC(objRow("AddBasic")))) > 0) Then
            txtLabels.Text &= ", " & objRow("AddBasic")
        End If

        If (objRow("Ship17313") <> False) Then
            ' Only this phrase checks for existing text, so it gets no leading comma when the
            ' labels are empty.
            txtLabels.Text &= IIf(Len(Trim(Utility.CC(txtLabels.Text))) > 0, ", ", "") & "This package conforms to 49 CFR 173.13"
        End If

        txtCustomerCityStateZip.Text = objRow("CITY") & ", " & objRow("State") & "  " & objRow("PostalCode") & " " & objRow("COUNTRY")

        ' The customer name is hidden when the user field has any non-blank text.
        txtCustName.Visible = Len(Trim(Utility.CC(txtUserField.Text))) = 0


    End Sub

    Private Sub grpFooter_QValue_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpFooter_QValue.Format

        Dim objSQL As String
        Dim objADOR As CommonDBLayer.Arrayset = Nothing
        Dim Status As Boolean

        ' The numeric package ID is joined into the SQL string to total the QValue of that
        ' package's rows.
        objSQL = "SELECT Sum(QValue) As SumOfQValue FROM PrintPaperWork WHERE PackageID = " & Utility.NC(txtQPackageID.Value)
        If (Sys.objCommonDB.OpenArraySet(objSQL, objADOR) = True) Then
            If (Not objADOR.IsEmptySet) Then
                ' Adds 0.05 before rounding to one decimal and caps the result at 1.0; for example
                ' a sum of 0.62 gives 0.7, and 0.97 gives 1.02, which is shown as "1.0".
                If (Utility.NC(objADOR.DefField("SumOfQValue").Value(-1)) + 0.05 > 1) Then
                    txtQValue.Text = "1.0"
                Else
                    txtQValue.Text = Round(objADOR.DefField("SumOfQValue").Value(-1) + 0.05, 1)
                End If
            End If
        End If

        Status = True
        ' The footer is shown only when RegType is 2, the overpack type is not "OverPack Used" and
        ' Required is non-zero; in all other cases it is collapsed.
        If (Utility.NC(txtQRegType.Value) = 2) Then
            Status = (Utility.CC(txtQOverPackType.Value) = "OverPack Used" Or Utility.NC(txtQRequired.Value) = 0)
        End If

        If (Status = False) Then
            grpFooter_QValue.CanGrow = True 'Reset can grow
        Else
            grpFooter_QValue.CanGrow = False
            grpFooter_QValue.Height = 0
        End If


    End Sub

    Private Sub grpFooter_OverPackID_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpFooter_OverPackID.Format

        Dim objTempString As String

        objTempString = "Overpack Used"
        ' The count is shown only above one, so 3 gives "Overpack Used x 3".
        If Utility.NC(txtNumOverPacks.Value) > 1 Then
            objTempString &= " x " & Utility.NC(txtNumOverPacks.Value)
        End If

        txtNumOverPacks.Text = objTempString

        ' Visibility depends on the overpack ID value, not on the number of overpacks.
        If (Utility.NC(txtOverPackID.Value) > 1) Then
            grpFooter_OverPackID.CanGrow = True
        Else
            grpFooter_OverPackID.CanGrow = False
            grpFooter_OverPackID.Height = 0
        End If

    End Sub

    Private Sub grpFooter_PackageID_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpFooter_PackageID.Format

        ' Carriage returns become spaces, so the type prints as a single line.
        txtOverPackType.Text = Replace(Utility.CC(txtOverPackType.Value), vbCr, " ")

        ' This footer only shows for packages with more than one shipment.
        If (Utility.NC(txtShipmentCount.Value) > 1) Then
            grpFooter_PackageID.CanGrow = True
        Else
            grpFooter_PackageID.CanGrow = False
            grpFooter_PackageID.Height = 0
        End If

    End Sub

    ''' <summary>
    ''' Repeats the header's next-number logic so the footer boxes show the same values.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format

        Dim objRow As DataRow

        If (m_objDataSet.Tables(0).Rows.Count > 0) Then

            objRow = m_objDataSet.Tables(0).Rows(0)

            txtFedExEODNumber.Visible = Len(Utility.CC(txtFedExEODNumber.Text)) > 0
            txtNextFedExNum.Visible = Len(Utility.CC(txtFedExEODNumber.Text)) = 0

            If (Len(Trim(Utility.CC(objRow("DeptCompanyID")))) > 0) Then
                txtNextFedExNum.Text = Utility.NC(objRow("DeptFEDEXEODNUMBER")) & "-" & (Utility.NC(objRow("DeptFEDEXEODNUMBER")) Mod 7)
            Else
                'Use the Company for the shipping company
                txtNextFedExNum.Text = Utility.NC(objRow("FEDEXEODNUMBER")) & "-" & (Utility.NC(objRow("FEDEXEODNUMBER")) Mod 7)
            End If

        End If

    End Sub

End Class
