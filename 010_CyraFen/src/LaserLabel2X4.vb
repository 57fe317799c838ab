' Builds a shipping label for one chemical from the PrintPaperWork table. ReportStart binds the
' report to the rows whose ChemicalID matches the public field. Detail1_Format then queries the
' same table again for each detail, using the chemical ID shown in txtChemicalID. From that row it
' sets the regulatory notices, the shipping name, the UN number, the ORM-D box, the lithium
' battery warning and the sender and recipient blocks. Sys and ChemicalID must be assigned before
' the report runs, because both handlers read them.
Imports CommonDBLayer
Imports CommonSystem
Imports GrapeCity.ActiveReports

Public Class LaserLabel2X4
    ''' <summary>
    ''' Supplies objCommonDB, which both handlers use to run their queries.
    ''' </summary>
    Public Sys As clsSystem
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Appended straight into the ReportStart query text, so it decides which rows the report is
    ''' bound to.
    ''' </summary>
    Public ChemicalID As Long

    ''' <summary>
    ''' If OpenDataSet returns False, no data source is assigned and the report has no bound rows.
    ''' </summary>
    Private Sub LaserLabel_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Dim records As DataSet = Nothing

        Dim SQL As String

        SQL = "SELECT * FROM PrintPaperWork " & _
        "WHERE ChemicalID = " & ChemicalID
        'Add the data to the data environment
        If Sys.objCommonDB.OpenDataSet(SQL, records, "LaserAirBillData") Then
            records.DataSetName = "LaserAirBill"
            Me.DataSource = records
            ' Must match the table name passed to OpenDataSet above, or the fields would not bind.
            Me.DataMember = "LaserAirBillData"
        End If

    End Sub

    ''' <summary>
    ''' Reads field values through DefField. If the query fails or returns no rows, no control is
    ''' changed.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim rs As Arrayset = Nothing
        Dim SQL As String


        SQL = "SELECT * FROM PrintPaperWork " &
        "WHERE ChemicalID = " & Utility.NC(txtChemicalID.Value)

        If Sys.objCommonDB.OpenArraySet(SQL, rs) Then

            If Not rs.IsEmptySet Then
                ' The customer ID is wrapped in asterisks, and the text is shown only when RegType
                ' is 1.
                txtTemplateName.Text = "*" & rs.DefField("CustomerID").Value & "*"
                txtTemplateName.Visible = rs.DefField("RegType").Value = 1
                txtLTDQTY.Text = rs.DefField("LTDQTY").Value
                txtExplosiveID.Text = rs.DefField("ExplosiveID").Value

                ' Resets these before the branches below, so text or hiding left from an earlier
                ' detail does not carry over.
                txtAddText.Text = ""
                txtAddText.Visible = True
                txtLTDQTY.Visible = True

                ' The 173.4 check comes first, so a RegType 1 row with both SHIP1732 and SHIP17313
                ' set gets the 173.4 text.
                If rs.DefField("RegType").Value = 1 And rs.DefField("SHIP1732").Value <> 0 Then
                    txtAddText.Text = "This Package conforms to 49 CFR 173.4"
                ElseIf rs.DefField("RegType").Value = 1 And rs.DefField("SHIP17313").Value <> 0 Then
                    txtAddText.Text = "This Package conforms to 49 CFR 173.13"
                ElseIf UCase(rs.DefField("HazardZone").Value) <> "NO ZONE" And
                UCase(rs.DefField("HazardZone").Value) <> "" And
                (rs.DefField("RegType").Value = 2 Or rs.DefField("RegType").Value = 3) _
                Or (rs.DefField("RegType").Value <> 2 And
                (rs.DefField("UNNum").Value = "UN1005" Or
                rs.DefField("UNNum").Value = "UN3318")) Then
                    ' And binds tighter than Or. This is reached for a real hazard zone with
                    ' RegType 2 or 3, or for RegType other than 2 with UN1005 or UN3318. For
                    ' example, RegType 1 with UN1005 and neither ship flag set lands here.
                    txtAddText.Text = "Inhalation Hazard"
                End If

                ' Four alternatives hide the limited quantity text: (IMO or RegType 2) with "LTD
                ' QTY"; USEIDLABELLTDQTY set with RegType 1, "LTD QTY" and Exceptions not 173.309;
                ' NoShippingPapers set; or EXPECTED set.
                If (rs.DefField("RegulationSet").Value = "IMO" Or rs.DefField("RegType").Value = 2) _
                And rs.DefField("LTDQTY").Value = "LTD QTY" _
                Or Utility.NC(rs.DefField("USEIDLABELLTDQTY").Value) <> 0 And rs.DefField("RegType").Value = 1 _
                And rs.DefField("LTDQTY").Value = "LTD QTY" And rs.DefField("Exceptions").Value <> "173.309" _
                Or Utility.NC(rs.DefField("NoShippingPapers").Value) <> 0 _
                Or Utility.NC(rs.DefField("EXPECTED").Value) <> 0 Then
                    txtLTDQTY.Visible = False
                End If

                ' Shown only when SHIP1732 and EXPECTED are both zero.
                txtShippingName.Visible = rs.DefField("SHIP1732").Value = 0 And rs.DefField("EXPECTED").Value = 0
                txtShippingName.Text = rs.DefField("UPSName").Value
                If Len(Trim(rs.DefField("AddBasic").Value)) > 0 Then
                    txtShippingName.Text = txtShippingName.Text & ", " & rs.DefField("AddBasic").Value
                End If
                ' The prefix "Net Qty " is added only when UseGrossWeight is 0. For example,
                ' QtyAndUnits "5 L" appends ", Net Qty 5 L".
                If rs.DefField("RegType").Value = 2 _
                Or rs.DefField("UseBoxNetQty").Value <> 0 Then
                    txtShippingName.Text = txtShippingName.Text & ", " & _
                    IIf(rs.DefField("UseGrossWeight").Value = 0, "Net Qty ", "") & rs.DefField("QtyAndUnits").Value
                End If

                ' Strips this phrase if it arrived through AddBasic or UPSName.
                txtShippingName.Text = Replace(txtShippingName.Text, ", (Suspected category A infectious substance)", "")

                txtLithBatt.Text = ""
                ' The empty branch leaves txtLithBatt blank whenever txtNoShippingPapers1 is zero.
                If Utility.NC(txtNoShippingPapers1.Value) = 0 Then

                Else
                    ' Covers RegType other than 2, or RegType 2 when either the customer or the
                    ' company country is USA.
                    If (rs.DefField("RegType").Value <> 2 Or (rs.DefField("RegType").Value = 2 _
                    And (rs.DefField("Country").Value = "USA" Or rs.DefField("CompanyCountry").Value = "USA"))) Then
                        If rs.DefField("LithiumSize").Value = 2 Then
                            txtLithBatt.Text = "LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD AIRCRAFT AND VESSEL"
                        ElseIf rs.DefField("LithiumSize").Value = 1 And rs.DefField("LithiumPosition").Value = 1 Then
                            If (rs.DefField("UNNum").Value = "UN3090" Or rs.DefField("UNNum").Value = "UN3480") _
                            Or (rs.DefField("NetWeight").Value * IIf(rs.DefField("NetWeightType").Value = "lbs", 0.4536, 1) > 5) Then
                                ' LithiumType 1 selects the metal wording, and any other value
                                ' selects the primary wording.
                                If rs.DefField("LithiumType").Value = 1 Then
                                    txtLithBatt.Text = "LITHIUM METAL BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                                Else
                                    txtLithBatt.Text = "PRIMARY LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                                End If
                            End If
                        End If
                    End If
                End If
                txtUNNum.Text = rs.DefField("UNNum").Value
                ' The Or makes UN3373 visible regardless of SHIP1732 or EXPECTED. Other numbers
                ' need a value other than NONE, SHIP1732 False and EXPECTED 0.
                txtUNNum.Visible = UCase(rs.DefField("UNNum").Value) <> "NONE" And rs.DefField("SHIP1732").Value = False And rs.DefField("EXPECTED").Value = 0 _
                Or UCase(rs.DefField("UNNum").Value) = "UN3373"

                ' Hidden by default, so the box appears only when one of the branches below
                ' matches.
                shpORMD.Visible = False
                txtORMD.Visible = False

                ' The ground variant needs RegType 1 with ModeNum 5 or 6. The air variant below
                ' needs ModeNum 7 or 2 and any RegType.
                If UCase(rs.DefField("UNNum").Value) = "NONE" And (rs.DefField("ModeNum").Value = 5 Or rs.DefField("ModeNum").Value = 6) And rs.DefField("RegType").Value = 1 Then
                    shpORMD.Visible = True
                    txtORMD.Visible = True
                    txtORMD.Text = "ORM-D"
                ElseIf UCase(rs.DefField("UNNum").Value) = "NONE" And (rs.DefField("ModeNum").Value = 7 Or rs.DefField("ModeNum").Value = 2) Then
                    shpORMD.Visible = True
                    txtORMD.Visible = True
                    txtORMD.Text = "ORM-D AIR"
                End If

                ' Runs after all earlier visibility settings, so it overrides them. Among these
                ' controls, only the explosive ID stays shown.
                If rs.DefField("NoShippingPapers").Value <> 0 Or (rs.DefField("RegType").Value = 3 And rs.DefField("LTDQTY").Value = "LTD QTY") Then
                    txtAddText.Visible = False
                    txtLTDQTY.Visible = False
                    txtExplosiveID.Visible = True
                    txtShippingName.Visible = False
                    txtUNNum.Visible = False
                    shpORMD.Visible = False
                End If


                ' The department address is used when DeptCompanyID is non-blank, and otherwise
                ' the company address. In both cases the second address line is dropped when
                ' blank, and the country is added only for RegType 2.
                If Len(Trim(Utility.CC(rs.DefField("DeptCompanyID").Value))) > 0 Then
                    lblFrom.Text = rs.DefField("DeptName").Value & Chr(13) & Chr(10) _
                    & rs.DefField("EmployeeName").Value & Chr(13) & Chr(10) _
                    & rs.DefField("DeptAdd1").Value & Chr(13) & Chr(10) _
                    & IIf(Len(Trim(Utility.CC(rs.DefField("DeptAdd2").Value))) > 0, _
                    rs.DefField("DeptAdd2").Value & Chr(13) & Chr(10), "") _
                    & rs.DefField("DeptCity").Value & ", " & rs.DefField("DeptState").Value _
                    & "  " & rs.DefField("DeptZip").Value & " " & IIf(rs.DefField("RegType").Value = 2, rs.DefField("DeptCountry").Value, "") _
                    & Chr(13) & Chr(10) & rs.DefField("DeptPhone").Value
                Else
                    lblFrom.Text = rs.DefField("CompanyName").Value & Chr(13) & Chr(10) _
                    & rs.DefField("EmployeeName").Value & Chr(13) & Chr(10) _
                    & rs.DefField("CompanyAdd1").Value & Chr(13) & Chr(10) _
                    & IIf(Len(Trim(Utility.CC(rs.DefField("CompanyAdd2").Value))) > 0, _
                    rs.DefField("CompanyAdd2").Value & Chr(13) & Chr(10), "") _
                    & rs.DefField("CompanyCity").Value & ", " & rs.DefField("CompanyState").Value _
                    & "  " & rs.DefField("CompanyZip").Value & " " & IIf(rs.DefField("RegType").Value = 2, rs.DefField("CompanyCountry").Value, "") _
                    & Chr(13) & Chr(10) & rs.DefField("CompanyPhone").Value
                End If
                ' The recipient block lists the name, then first name, last name and phone trimmed
                ' as one line, then the address, an optional Address2, and city-state-zip followed
                ' by the country.
                lblTo.Text = rs.DefField("Name").Value & Chr(13) & Chr(10) _
                & Trim(RTrim(Utility.CC(rs.DefField("CustomerFirstName").Value)) & " " & Utility.CC(rs.DefField("CustomerLastName").Value) & "  " _
                & Utility.CC(rs.DefField("PhoneNumber").Value)) _
                & Chr(13) & Chr(10) & Utility.CC(rs.DefField("Address").Value) _
                & Chr(13) & Chr(10) & IIf(Len(Trim(Utility.CC(rs.DefField("Address2").Value))) > 0, _
                Utility.CC(rs.DefField("Address2").Value) & Chr(13) & Chr(10), "") _
                & Utility.CC(rs.DefField("Citystatezip").Value) & " " _
                & Utility.CC(rs.DefField("COUNTRY").Value)
            End If
        End If
    End Sub
End Class
