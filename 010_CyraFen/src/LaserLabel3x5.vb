' Prints a small laser label from rows of the PrintPaperWork table that match ChemicalID. At
' ReportStart the matching rows are loaded into a DataSet and bound as the report's data source.
' Each time the detail section formats, it queries the table again, using the bound txtChemicalID
' value, and then sets the text and visibility of the label's fields. Sys and ChemicalID must be
' assigned before the report runs. Later visibility checks in Detail1_Format override earlier
' ones, so the order of its blocks matters.
Imports GrapeCity.ActiveReports
Imports CommonSystem

Public Class LaserLabel3x5
    ''' <summary>
    ''' Both event handlers use this without a null check, so it must be set before the report
    ''' starts.
    ''' </summary>
    Public Sys As CommonSystem.clsSystem
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' This value is concatenated into the SQL text at ReportStart, so it must be set first; a
    ''' value of 42 yields "... WHERE ChemicalID = 42".
    ''' </summary>
    Public ChemicalID As Long

    ''' <summary>
    ''' When OpenDataSet returns False, no DataSource or DataMember is assigned.
    ''' </summary>
    Private Sub LaserLabel_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        Dim sql As String
        Dim ds As System.Data.DataSet = Nothing

        sql = "SELECT * FROM PrintPaperWork WHERE ChemicalID = " & ChemicalID

        If Sys.objCommonDB.OpenDataSet(sql, ds, "LaserAirBillData") Then
            ' The DataMember below must match the table name passed to OpenDataSet,
            ' "LaserAirBillData".
            ds.DataSetName = "LaserAirBill"
            Me.DataSource = ds
            Me.DataMember = "LaserAirBillData"
        End If

    End Sub

    ''' <summary>
    ''' Each detail record triggers a new query, keyed by the txtChemicalID control rather than by
    ''' ChemicalID. An empty result leaves every control as it was.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        Dim ArrPW As CommonDBLayer.Arrayset = Nothing
        Dim sql As String

        sql = "SELECT * FROM PrintPaperWork WHERE ChemicalID = " & NC(txtChemicalID.Value)
        If Sys.objCommonDB.OpenArraySet(sql, ArrPW) Then
            If Not ArrPW.IsEmptySet Then

                'Print the template name as a barcode (MDG only)

                txtTemplateName.Text = "*" & ArrPW.DefField("CustomerID").Value & "*"
                ' The asterisks are always added; whether the barcode is visible depends only on
                ' RegType being MDG.
                txtTemplateName.Visible = (ArrPW.DefField("RegType").Value = e_RegulationListID.MDG)

                'Quantity
                txtLTDQTY.Text = ArrPW.DefField("LTDQTY").Value
                ' The box is shown here but can be hidden again by the two checks below.
                txtLTDQTY.Visible = True
                'Explosive ID
                txtExplosiveID.Text = ArrPW.DefField("ExplosiveID").Value
                'Additional information
                txtAddText.Text = ""
                txtAddText.Visible = True
                ' The 173.4 text wins when both SHIP flags are set. In the third branch, And binds
                ' tighter than Or, so RegType 1 with UN1005 gives "Inhalation Hazard" even when
                ' HazardZone is "NO ZONE".
                If (ArrPW.DefField("RegType").Value = e_RegulationListID.MDG) And ArrPW.DefField("SHIP1732").Value <> 0 Then
                    txtAddText.Text = "This Package conforms to 49 CFR 173.4"
                ElseIf (ArrPW.DefField("RegType").Value = e_RegulationListID.MDG) And ArrPW.DefField("SHIP17313").Value <> 0 Then
                    txtAddText.Text = "This Package conforms to 49 CFR 173.13"
                ElseIf UCase(ArrPW.DefField("HazardZone").Value) <> "NO ZONE" And _
                    UCase(ArrPW.DefField("HazardZone").Value) <> "" And _
                    ((ArrPW.DefField("RegType").Value = 2) Or ArrPW.DefField("RegType").Value = 3) Or _
                    ((ArrPW.DefField("RegType").Value <> 2) And (ArrPW.DefField("UNNum").Value = "UN1005" Or _
                                                                 ArrPW.DefField("UNNum").Value = "UN3318")) Then
                    txtAddText.Text = "Inhalation Hazard"
                End If
                'Hide LTD qty label
                ' do not show the "LTD QTY" label for IMO limited quantity, for MDG limited quantity when USEIDLABELLTDQTY is set,
                ' or when there are no shipping papers or the package is expected
                If (((ArrPW.DefField("RegulationSet").Value = "IMO" Or ArrPW.DefField("RegType").Value = e_RegulationListID.IMO) And ArrPW.DefField("LTDQTY").Value = "LTD QTY") Or _
                    (NC(ArrPW.DefField("USEIDLABELLTDQTY").Value) <> 0 And ArrPW.DefField("RegType").Value = e_RegulationListID.MDG And ArrPW.DefField("LTDQTY").Value = "LTD QTY" And ArrPW.DefField("Exceptions").Value <> "173.309")) Or _
                    NC(ArrPW.DefField("NoShippingPapers").Value) <> 0 Or NC(ArrPW.DefField("EXPECTED").Value) <> 0 Then
                    ' Examples: IMO with "LTD QTY" hides it. MDG with USEIDLABELLTDQTY set and
                    ' "LTD QTY" hides it unless Exceptions is "173.309".
                    txtLTDQTY.Visible = False
                End If


                ' The text below is still built when this stays hidden.
                txtShippingName.Visible = (ArrPW.DefField("SHIP1732").Value = 0 And ArrPW.DefField("EXPECTED").Value = 0)

                txtShippingName.Text = ArrPW.DefField("UPSName").Value
                ' AddBasic is appended only when it is non-blank after trimming.
                If Len(Trim(ArrPW.DefField("AddBasic").Value)) > 0 Then txtShippingName.Text = txtShippingName.Text & ", " & ArrPW.DefField("AddBasic").Value
                If ArrPW.DefField("RegType").Value = e_RegulationListID.IMO Or _
                    ArrPW.DefField("UseBoxNetQty").Value <> 0 Then
                    ' When UseGrossWeight is 0 and QtyAndUnits is "5 L", this appends ", Net Qty 5
                    ' L"; any other value appends ", 5 L".
                    txtShippingName.Text = txtShippingName.Text & ", " & IIf(ArrPW.DefField("UseGrossWeight").Value = 0, "Net Qty ", "") & ArrPW.DefField("QtyAndUnits").Value
                End If
                'Remove the (suspected cat A) field from the shipping name. (just add the line here to save space on the label)
                txtShippingName.Text = Replace(txtShippingName.Text, ", (Suspected category A infectious substance)", "")

                'Lithium Batt's
                txtLithBatt.Text = ""
                ' The guard reads the bound txtNoShippingPapers1 control, not the queried row.
                If NC(txtNoShippingPapers1.Value) <> 0 Then ' Do not show lithium batt. on Lab packs, just Mixed Packs
                    If ArrPW.DefField("RegType").Value <> e_RegulationListID.IMO Or _
                        (ArrPW.DefField("RegType").Value = e_RegulationListID.IMO And _
                         (ArrPW.DefField("Country").Value = "USA" Or _
                          ArrPW.DefField("CompanyCountry").Value = "USA")) Then
                        ' LithiumSize 2 takes priority. The passenger-aircraft text needs both
                        ' LithiumSize and LithiumPosition equal to 1.
                        If ArrPW.DefField("LithiumSize").Value = 2 Then
                            'no surface transport aboard vessel
                            txtLithBatt.Text = "LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD AIRCRAFT AND VESSEL"
                        ElseIf ArrPW.DefField("LithiumSize").Value = 1 And ArrPW.DefField("LithiumPosition").Value = 1 Then
                            ' A weight in "lbs" is converted to kilograms before the comparison
                            ' with 5: 12 lbs gives 5.44 and shows the warning, while 10 lbs gives
                            ' 4.536 and does not. Any other unit is compared as is. LithiumType 1
                            ' selects the metal text; any other value selects the primary text.
                            If (ArrPW.DefField("UNNum").Value = "UN3090" Or _
                                ArrPW.DefField("UNNum").Value = "UN3480" Or _
                                ArrPW.DefField("NetWeight").Value * IIf(ArrPW.DefField("NetWeightType").Value = "lbs", 0.4536, 1) > 5) Then
                                'no air transport aboard passenger aircraft
                                If ArrPW.DefField("LithiumType").Value = 1 Then
                                    'Lithium metal batteries
                                    txtLithBatt.Text = "LITHIUM METAL BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                                Else
                                    'PRIMARY lithium batteries
                                    txtLithBatt.Text = "PRIMARY LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                                End If
                            End If
                        End If
                    End If
                End If
                'UN Number
                txtUNNum.Text = ArrPW.DefField("UNNum").Value
                ' UN3373 stays visible even when SHIP1732 or EXPECTED is set.
                txtUNNum.Visible = (UCase(ArrPW.DefField("UNNum").Value) <> "NONE" And ArrPW.DefField("SHIP1732").Value = False And ArrPW.DefField("EXPECTED").Value = 0) Or (UCase(ArrPW.DefField("UNNum").Value) = "UN3373")

                ' show "ORM-D" on labels when there is no UN number, depending on the mode
                shpORMD.Visible = False
                txtORMD.Visible = False
                ' The Ground branch also requires RegType 1, but the Air branch does not. If
                ' neither branch matches, both ORM-D controls stay hidden.
                If UCase(ArrPW.DefField("UNNum").Value) = "NONE" And (ArrPW.DefField("ModeNum").Value = e_ModeNum.Ground Or ArrPW.DefField("ModeNum").Value = e_ModeNum.Ground_Africa) And ArrPW.DefField("RegType").Value = 1 Then
                    shpORMD.Visible = True
                    txtORMD.Visible = True
                    txtORMD.Text = "ORM-D"
                ElseIf UCase(ArrPW.DefField("UNNum").Value) = "NONE" And (ArrPW.DefField("ModeNum").Value = e_ModeNum.Air Or ArrPW.DefField("ModeNum").Value = e_ModeNum.Air_Africa) Then
                    shpORMD.Visible = True
                    txtORMD.Visible = True
                    txtORMD.Text = "ORM-D AIR"
                End If

                'Show Alternate label for empty container with residual
                'show it if there are no shipping papers, or for a limited quantity shipment under reg type 3
                If ArrPW.DefField("NoShippingPapers").Value <> 0 Or (ArrPW.DefField("RegType").Value = 3 And ArrPW.DefField("LTDQTY").Value = "LTD QTY") Then
                    ' This runs last, so it overrides the visibility set by every earlier block
                    ' and forces the explosive ID to be shown.
                    txtAddText.Visible = False
                    txtLTDQTY.Visible = False
                    txtExplosiveID.Visible = True
                    txtShippingName.Visible = False
                    txtUNNum.Visible = False
                    shpORMD.Visible = False
                End If

            End If
        End If
    End Sub

End Class
