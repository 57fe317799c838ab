' Fills a label report for one chemical record from the PrintPaperWork table. ReportStart runs
' first and binds the report to the rows whose ChemicalID matches the public ChemicalID field, so
' the caller must set Sys and ChemicalID before the report runs. For each detail row,
' Detail1_Format queries the same table again using the bound txtChemicalID value. From that row's
' fields it sets text and visibility for the marking text, shipping name, UN number, lithium
' warning, ORM-D box, and sender and recipient blocks. Later steps in that handler override
' visibility set by earlier ones.
Imports CommonSystem
Imports System.Windows.Forms
Imports System.Data
Public Class LaserLabelUPS
    ''' <summary>
    ''' Database access object; both handlers call through it, so it must be assigned before the
    ''' report starts.
    ''' </summary>
    Public Sys As clsSystem
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Selects which PrintPaperWork rows ReportStart binds the report to.
    ''' </summary>
    Public ChemicalID As Long
    Private Sub LaserLabel_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim mSql As String
        Dim mDS As DataSet = Nothing

        mSql = "SELECT * FROM PrintPaperWork WHERE ChemicalID = " & CStr(ChemicalID)

        ' The report is bound only when the query succeeds; otherwise DataSource stays unset. The
        ' table name passed here must match the DataMember set below.
        If (Sys.objCommonDB.OpenDataSet(mSql, mDS, "LaserAirBillData")) Then
            mDS.DataSetName = "LaserAirBill"
            DataSource = mDS
            DataMember = "LaserAirBillData"
        End If
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim mySql As String
        Dim myArr As CommonDBLayer.Arrayset = Nothing

        ' Re-reads the record using the bound txtChemicalID field rather than the ChemicalID
        ' property, so each detail row is formatted from its own record.
        mySql = "SELECT * FROM PrintPaperWork WHERE ChemicalID = " & CStr(Utility.NC(Me.txtChemicalID.Value))
        If Sys.objCommonDB.OpenArraySet(mySql, myArr) = True Then
            If myArr.IsEmptySet() = False Then

                txtTemplateName.Text = "*" & myArr.DefField("CustomerID").Value & "*"

                ' Hide Template Name if Count=1 Else Show it
                txtTemplateName.Visible = (myArr.DefField("RegType").Value() = 1)

                ' LTDQTY text starts visible each row; the checks further down may hide it.
                txtLTDQTY.Text = CStr(myArr.DefField("LTDQTY").Value())
                txtLTDQTY.Visible = True
                Me.txtExplosiveID.Text = CStr(myArr.DefField("ExplosiveID").Value())
                ' Cleared on every row so text from a previous detail row does not carry over when
                ' no branch below sets it.
                txtAddText.Text = ""
                txtAddText.Visible = True
                ' Both conformance texts need RegType 1, and the 173.4 wording takes priority: if
                ' both SHIP flags are set, only the first branch runs.
                If myArr.DefField("RegType").Value = 1 And myArr.DefField("SHIP1732").Value() <> 0 Then
                    txtAddText.Text = "This Package conforms to 49 CFR 173.4"
                ElseIf myArr.DefField("RegType").Value = 1 And myArr.DefField("SHIP17313").Value() <> 0 Then
                    txtAddText.Text = "This Package conforms to 49 CFR 173.13"
                Else
                    ' Ignore Zones for Domestic HazMats 11/21/2019
                    If UCase(myArr.DefField("HazardZone").Value()) <> "NO ZONE" And UCase(myArr.DefField("HazardZone").Value()) <> "" And (myArr.DefField("RegType").Value = 2 Or myArr.DefField("RegType").Value = 3) Or (myArr.DefField("RegType").Value <> 2 And (myArr.DefField("UNNum").Value = "UN1005" Or myArr.DefField("UNNum").Value = "UN3318")) Then
                        ' Reached when RegType is 2 or 3 with a HazardZone that is neither blank
                        ' nor NO ZONE. Because And binds tighter than Or, it is also reached when
                        ' RegType is not 2 and UNNum is UN1005 or UN3318, whatever the zone.
                        txtAddText.Text = "Inhalation Hazard"
                    End If
                End If

                'One Used if they are Ltd Qty and Exception to HazMat or no shipping papers required.
                If ((myArr.DefField("RegulationSet").Value = "IMO" Or myArr.DefField("RegType").Value = 2) And myArr.DefField("LTDQTY").Value = "LTD QTY") Or (Utility.NC(myArr.DefField("USEIDLABELLTDQTY").Value()) <> 0 And myArr.DefField("RegType").Value = 1 And myArr.DefField("LTDQTY").Value = "LTD QTY" And myArr.DefField("Exceptions").Value <> "173.309") Or Utility.NC(myArr.DefField("NoShippingPapers").Value()) <> 0 Or Utility.NC(myArr.DefField("EXPECTED").Value()) <> 0 Then
                    txtLTDQTY.Visible = False
                End If

                ' Shown only when SHIP1732 and EXPECTED are both zero; the NoShippingPapers check
                ' further down may hide it again.
                txtShippingName.Visible = (myArr.DefField("SHIP1732").Value() = 0 And myArr.DefField("EXPECTED").Value() = 0)

                txtShippingName.Text = myArr.DefField("UPSName").Value

                If Len(Trim(myArr.DefField("AddBasic").Value)) > 0 Then
                    txtShippingName.Text &= ", " & myArr.DefField("AddBasic").Value
                End If

                ' Appends the quantity for RegType 2 or when UseBoxNetQty is set. The "Net Qty "
                ' prefix is dropped when UseGrossWeight is nonzero, giving for example ", Net Qty
                ' 4 L" versus ", 4 L".
                If myArr.DefField("RegType").Value = 2 Or myArr.DefField("UseBoxNetQty").Value() <> 0 Then
                    txtShippingName.Text &= ", " & IIf(myArr.DefField("UseGrossWeight").Value() = 0, "Net Qty ", "") & myArr.DefField("QtyAndUnits").Value()
                End If

                ' added because of special item (CHLORHEXIDINE) that we sell normal even though it has "suspected category A infectious substance in name" (instead of the  real change code 002)
                txtShippingName.Text = Replace(txtShippingName.Text, ", (Suspected category A infectious substance)", "")

                'Code Added for Lithium Battery
                txtLithBatt.Text = ""

                ' Lithium wording is considered only when the bound txtNoShippingPapers1 field is
                ' nonzero, and then only for a RegType other than 2, or RegType 2 with a USA
                ' country or company country.
                If Utility.NC(Me.txtNoShippingPapers1.Value) <> 0 Then
                    If myArr.DefField("RegType").Value() <> 2 Or (myArr.DefField("RegType").Value() = 2 And (myArr.DefField("Country").Value() = "USA" Or myArr.DefField("CompanyCountry").Value() = "USA")) Then
                        If myArr.DefField("LithiumSize").Value() = 2 Then
                            txtLithBatt.Text = "LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD AIRCRAFT AND VESSEL"
                        ElseIf myArr.DefField("LithiumSize").Value() = 1 And myArr.DefField("LithiumPosition").Value() = 1 Then
                            ' Batteries Restrictions do not apply when packed with equipment. 6/21/07
                            If myArr.DefField("UNNum").Value() = "UN3090" Or myArr.DefField("UNNum").Value() = "UN3480" Or myArr.DefField("NetWeight").Value() * IIf(myArr.DefField("NetWeightType").Value() = "lbs", 0.4536, 1) > 5 Then
                                ' Reached for UN3090, UN3480, or a net weight over 5 after
                                ' converting pounds by 0.4536. For example, 12 lbs gives 5.44 and
                                ' qualifies, while 5 in any other unit does not.
                                If myArr.DefField("LithiumType").Value() = 1 Then
                                    txtLithBatt.Text = "LITHIUM METAL BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                                Else
                                    ' Don't differentiate between Lithium Battery and Metal Batteries - Just say Primary Lithium Battery. 9/8/2016
                                    txtLithBatt.Text = "PRIMARY LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                                End If
                            End If
                        End If
                    End If
                End If

                txtUNNum.Text = myArr.DefField("UNNum").Value
                ' Because And binds tighter than Or, UN3373 shows the number even when SHIP1732 or
                ' EXPECTED is set. Any other number needs a UNNum other than NONE and both flags
                ' clear.
                txtUNNum.Visible = (UCase(myArr.DefField("UNNum").Value) <> "NONE" And myArr.DefField("SHIP1732").Value() = False And myArr.DefField("EXPECTED").Value() = 0 Or UCase(myArr.DefField("UNNum").Value) = "UN3373")

                ' The ORM-D shape and text start hidden. They appear when UNNum is NONE and either
                ' ModeNum is 5 or 6 with RegType 1, or ModeNum is 7 or 2 for the AIR text; the
                ' first branch wins.
                shpORMD.Visible = False
                txtORMD.Visible = False
                If UCase(myArr.DefField("UNNum").Value) = "NONE" And (myArr.DefField("ModeNum").Value() = 5 Or myArr.DefField("ModeNum").Value() = 6) And myArr.DefField("RegType").Value = 1 Then
                    shpORMD.Visible = True
                    txtORMD.Visible = True
                    txtORMD.Text = "ORM-D"
                ElseIf UCase(myArr.DefField("UNNum").Value) = "NONE" And (myArr.DefField("ModeNum").Value() = 7 Or myArr.DefField("ModeNum").Value() = 2) Then
                    shpORMD.Visible = True
                    txtORMD.Visible = True
                    txtORMD.Text = "ORM-D AIR"
                End If

                ' Runs after all earlier visibility settings so that it overrides them. With
                ' NoShippingPapers set, or RegType 3 marked LTD QTY, these controls are hidden and
                ' the explosive ID is shown; txtORMD is not touched here.
                If myArr.DefField("NoShippingPapers").Value() <> 0 Or (myArr.DefField("RegType").Value() = 3 And myArr.DefField("LTDQTY").Value = "LTD QTY") Then
                    txtAddText.Visible = False
                    txtLTDQTY.Visible = False
                    txtExplosiveID.Visible = True
                    txtShippingName.Visible = False
                    txtUNNum.Visible = False
                    shpORMD.Visible = False
                End If

                ' Sender block uses the department fields when DeptCompanyID is non-blank and the
                ' company fields otherwise. The second address line and its break appear only when
                ' non-blank, and the country is added only for RegType 2.
                If Len(Trim(Utility.CC(myArr.DefField("DeptCompanyID").Value))) > 0 Then
                    lblFrom.Text = myArr.DefField("DeptName").Value & vbCrLf & myArr.DefField("EmployeeName").Value & "  " & myArr.DefField("DeptPhone").Value & vbCrLf & myArr.DefField("DeptAdd1").Value & vbCrLf & IIf(Len(Trim(Utility.CC(myArr.DefField("DeptAdd2").Value))) > 0, myArr.DefField("DeptAdd2").Value & vbCrLf, "") & myArr.DefField("DeptCity").Value & ", " & myArr.DefField("DeptState").Value & "  " & myArr.DefField("DeptZip").Value & " " & IIf(myArr.DefField("RegType").Value = 2, myArr.DefField("DeptCountry").Value, "") & vbCrLf & myArr.DefField("DeptPhone").Value
                Else
                    lblFrom.Text = myArr.DefField("CompanyName").Value & vbCrLf & myArr.DefField("EmployeeName").Value & "  " & myArr.DefField("CompanyPhone").Value & vbCrLf & myArr.DefField("CompanyAdd1").Value & vbCrLf & IIf(Len(Trim(Utility.CC(myArr.DefField("CompanyAdd2").Value))) > 0, myArr.DefField("CompanyAdd2").Value & vbCrLf, "") & myArr.DefField("CompanyCity").Value & ", " & myArr.DefField("CompanyState").Value & "  " & myArr.DefField("CompanyZip").Value & " " & IIf(myArr.DefField("RegType").Value = 2, myArr.DefField("CompanyCountry").Value, "") & vbCrLf & myArr.DefField("CompanyPhone").Value
                End If

                ' Recipient block. Names and phone are joined and then trimmed, so a missing first
                ' name leaves no leading space. Address2 and its line break are skipped when
                ' blank.
                lblTo.Text = myArr.DefField("Name").Value & vbCrLf & Trim(RTrim(Utility.CC(myArr.DefField("CustomerFirstName").Value)) & " " & Utility.CC(myArr.DefField("CustomerLastName").Value) & "  " & Utility.CC(myArr.DefField("PhoneNumber").Value)) & vbCrLf & Utility.CC(myArr.DefField("Address").Value) & vbCrLf & IIf(Len(Trim(Utility.CC(myArr.DefField("Address2").Value))) > 0, Utility.CC(myArr.DefField("Address2").Value) & vbCrLf, "") & Utility.CC(myArr.DefField("Citystatezip").Value) & " " & Utility.CC(myArr.DefField("COUNTRY").Value)

            End If
        End If
    End Sub
End Class
