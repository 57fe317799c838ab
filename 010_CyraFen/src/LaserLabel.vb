' Builds a shipping label report for one chemical from the PrintPaperWork table. When the report
' starts, it loads that chemical's rows as its bound data. For each detail band it queries the
' table again, using the band's bound chemical ID, and uses the returned fields to set the text
' and visibility of the label's address, hazard, quantity and marking controls. Sys and ChemicalID
' must be assigned before the report runs, because both handlers read them. Controls keep their
' settings from one band to the next, so each band resets or reassigns them before applying its
' conditions.
Imports CommonDBLayer
Imports CommonSystem

Public Class LaserLabel
    ''' <summary>
    ''' Provides the database object that both handlers use for their queries, so it must be set
    ''' before the report starts.
    ''' </summary>
    Public Sys As clsSystem
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Filters the startup query. Its value is joined into the SQL text, and it stays 0 if never
    ''' assigned.
    ''' </summary>
    Public ChemicalID As Long

    ''' <summary>
    ''' If OpenDataSet fails, no data source is bound and the report has no detail rows to format.
    ''' </summary>
    Private Sub LaserLabel_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim mds As DataSet = Nothing
        Dim mSQL As String
        mSQL = "SELECT * FROM PrintPaperWork WHERE ChemicalID = " & ChemicalID
        ' The table name passed here must match the DataMember set below, or the binding finds no
        ' table.
        If Sys.objCommonDB.OpenDataSet(mSQL, mds, "LaserAirBillData") Then
            mds.DataSetName = "LaserAirBill"
            Me.DataSource = mds
            Me.DataMember = "LaserAirBillData"
        End If
    End Sub
    ''' <summary>
    ''' If the per-band query fails or returns no rows, nothing is changed, and every control keeps
    ''' whatever the previous band left in it.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim LaserLabelSet As Arrayset = Nothing
        Dim mSQL As String

        ' Uses the chemical ID bound to the current band rather than the ChemicalID field, passed
        ' through NC before it is joined into the SQL.
        mSQL = "SELECT * FROM PrintPaperWork WHERE ChemicalID = " & NC(Me.txtChemicalID.Value)

        If Sys.objCommonDB.OpenArraySet(mSQL, LaserLabelSet) Then
            If Not LaserLabelSet.IsEmptySet Then
                ' The customer ID is wrapped in asterisks and shown only for RegType 1.
                Me.txtTemplateName.Text = "*" & LaserLabelSet.DefField("CustomerID").Value & "*"
                Me.txtTemplateName.Visible = (LaserLabelSet.DefField("RegType").Value = 1)
                Me.txtLTDQTY.Text = LaserLabelSet.DefField("LTDQTY").Value
                Me.txtLTDQTY.Visible = True 'Reset
                Me.txtExplosiveID.Text = LaserLabelSet.DefField("ExplosiveID").Value
                Me.txtAddText.Text = "" 'Reset
                Me.txtAddText.Visible = True 'Reset

                'Add SHIP1732 Warning if applicable
                If (LaserLabelSet.DefField("RegType").Value = 1) And (LaserLabelSet.DefField("SHIP1732").Value <> 0) Then
                    ' SHIP1732 is tested before SHIP17313, so a RegType 1 row with both flags set
                    ' gets only the 173.4 text.
                    Me.txtAddText.Text = "This Package conforms to 49 CFR 173.4"
                ElseIf (LaserLabelSet.DefField("RegType").Value = 1) And (LaserLabelSet.DefField("SHIP17313").Value <> 0) Then
                    Me.txtAddText.Text = "This Package conforms to 49 CFR 173.13"
                Else
                    ' And binds tighter than Or, so this reads as (zone neither "NO ZONE" nor
                    ' blank, and RegType 2 or 3) Or (RegType not 2 and UN number UN1005 or
                    ' UN3318). For example, RegType 1 with UN1005 and zone "NO ZONE" still gets
                    ' the inhalation text.
                    If UCase(LaserLabelSet.DefField("HazardZone").Value) <> "NO ZONE" And UCase(LaserLabelSet.DefField("HazardZone").Value) <> "" And (LaserLabelSet.DefField("RegType").Value = 2 Or LaserLabelSet.DefField("RegType").Value = 3) Or (LaserLabelSet.DefField("RegType").Value <> 2 And (LaserLabelSet.DefField("UNNum").Value = "UN1005" Or LaserLabelSet.DefField("UNNum").Value = "UN3318")) Then    'Otherwise, if it IS INHALATION, add that
                        Me.txtAddText.Text = "Inhalation Hazard"
                    End If
                End If

                ' Any one of four groups hides the limited-quantity text: an IMO or RegType 2 row
                ' marked "LTD QTY"; RegType 1 with USEIDLABELLTDQTY set, "LTD QTY" and an
                ' exception other than 173.309; a NoShippingPapers flag; or an EXPECTED flag.
                If ((LaserLabelSet.DefField("RegulationSet").Value = "IMO" Or LaserLabelSet.DefField("RegType").Value = 2) And LaserLabelSet.DefField("LTDQTY").Value = "LTD QTY") Or
           (NC(LaserLabelSet.DefField("USEIDLABELLTDQTY").Value) <> 0 And LaserLabelSet.DefField("RegType").Value = 1 And LaserLabelSet.DefField("LTDQTY").Value = "LTD QTY" And LaserLabelSet.DefField("Exceptions").Value <> "173.309") Or
           (NC(LaserLabelSet.DefField("NoShippingPapers").Value) <> 0) Or
           (NC(LaserLabelSet.DefField("EXPECTED").Value) <> 0) Then
                    Me.txtLTDQTY.Visible = False
                End If

                ' The shipping name is hidden whenever SHIP1732 or EXPECTED is nonzero.
                Me.txtShippingName.Visible = (LaserLabelSet.DefField("SHIP1732").Value = 0) And (LaserLabelSet.DefField("EXPECTED").Value = 0)

                Me.txtShippingName.Text = LaserLabelSet.DefField("UPSName").Value

                If Len(Trim(LaserLabelSet.DefField("AddBasic").Value)) > 0 Then
                    Me.txtShippingName.Text = Me.txtShippingName.Text & ", " & LaserLabelSet.DefField("AddBasic").Value
                End If

                ' Builds the name as UPSName, then ", AddBasic" if that is non-blank, then the
                ' quantity. For example, "X" with AddBasic "Y", UseGrossWeight 0 and QtyAndUnits
                ' "2 L" gives "X, Y, Net Qty 2 L". A nonzero UseGrossWeight drops the "Net Qty "
                ' prefix.
                If LaserLabelSet.DefField("RegType").Value = 2 Or LaserLabelSet.DefField("UseBoxNetQty").Value <> 0 Then
                    Me.txtShippingName.Text = Me.txtShippingName.Text & ", " & IIf(LaserLabelSet.DefField("UseGrossWeight").Value = 0, "Net Qty ", "") & LaserLabelSet.DefField("QtyAndUnits").Value
                End If
                ' Runs after all the appends, so the phrase is removed wherever it landed in the
                ' assembled text.
                Me.txtShippingName.Text = Replace(Me.txtShippingName.Text, ", (Suspected category A infectious substance)", "")

                Me.txtLithBatt.Text = "" 'Reset

                ' The lithium text depends on the bound txtNoShippingPapers1 control, not on the
                ' queried row's NoShippingPapers field.
                If NC(Me.txtNoShippingPapers1.Value) Then
                    If LaserLabelSet.DefField("RegType").Value <> 2 Or (LaserLabelSet.DefField("RegType").Value = 2 And (LaserLabelSet.DefField("Country").Value = "USA" Or LaserLabelSet.DefField("CompanyCountry").Value = "USA")) Then 'Don't print on IATA labels
                        If LaserLabelSet.DefField("LithiumSize").Value = 2 Then
                            Me.txtLithBatt.Text = "LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD AIRCRAFT AND VESSEL"
                        ElseIf (LaserLabelSet.DefField("LithiumSize").Value = 1 And LaserLabelSet.DefField("LithiumPosition").Value = 1) Then
                            ' The net weight is converted to kilograms when NetWeightType is "lbs"
                            ' and compared with 5. For example, 12 lbs gives 5.44, which
                            ' qualifies, while 10 lbs gives 4.54, which qualifies only for UN3090
                            ' or UN3480.
                            If LaserLabelSet.DefField("UNNum").Value = "UN3090" Or LaserLabelSet.DefField("UNNum").Value = "UN3480" Or (LaserLabelSet.DefField("NetWeight").Value * IIf(LaserLabelSet.DefField("NetWeightType").Value = "lbs", 0.4536, 1)) > 5 Then
                                If LaserLabelSet.DefField("LithiumType").Value = 1 Then
                                    Me.txtLithBatt.Text = "LITHIUM METAL BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                                Else
                                    Me.txtLithBatt.Text = "PRIMARY LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                                End If
                            End If
                        End If
                    End If
                End If

                Me.txtUNNum.Text = LaserLabelSet.DefField("UNNum").Value
                ' The UN number shows when it is not NONE and neither SHIP1732 nor EXPECTED is
                ' set. UN3373 always shows, whatever those flags hold.
                Me.txtUNNum.Visible = ((UCase(LaserLabelSet.DefField("UNNum").Value) <> "NONE") And LaserLabelSet.DefField("SHIP1732").Value = False And LaserLabelSet.DefField("EXPECTED").Value = 0) Or (UCase(LaserLabelSet.DefField("UNNum").Value) = "UN3373")
                Me.shpORMD.Visible = False 'Reset
                Me.txtORMD.Visible = False 'Reset

                ' Only rows with UN number NONE get a marking. ModeNum 5 or 6 with RegType 1 gives
                ' "ORM-D". ModeNum 7 or 2 gives "ORM-D AIR" for any RegType, including RegType 1
                ' rows with other modes.
                If UCase(LaserLabelSet.DefField("UNNum").Value) = "NONE" And (LaserLabelSet.DefField("ModeNum").Value = 5 Or LaserLabelSet.DefField("ModeNum").Value = 6) And LaserLabelSet.DefField("RegType").Value = 1 Then
                    Me.shpORMD.Visible = True
                    Me.txtORMD.Visible = True
                    Me.txtORMD.Text = "ORM-D"
                Else
                    If UCase(LaserLabelSet.DefField("UNNum").Value) = "NONE" And (LaserLabelSet.DefField("ModeNum").Value = 7 Or LaserLabelSet.DefField("ModeNum").Value = 2) Then
                        Me.shpORMD.Visible = True
                        Me.txtORMD.Visible = True
                        Me.txtORMD.Text = "ORM-D AIR"
                    End If
                End If
                'Last, but not least:
                If LaserLabelSet.DefField("NoShippingPapers").Value <> 0 Or (LaserLabelSet.DefField("RegType").Value = 3 And LaserLabelSet.DefField("LTDQTY").Value = "LTD QTY") Then
                    ' This block runs last so that it overrides every visibility set above. It
                    ' applies when there are no shipping papers, or for a RegType 3
                    ' limited-quantity row.
                    Me.txtAddText.Visible = False
                    Me.txtLTDQTY.Visible = False
                    Me.txtExplosiveID.Visible = True 'if no shipper print the explosive identifier number if available.
                    Me.txtShippingName.Visible = False
                    Me.txtUNNum.Visible = False
                    Me.shpORMD.Visible = False
                End If

                ' Uses the department's address when DeptCompanyID is non-blank, otherwise the
                ' company's. In both cases the second address line is omitted when blank, and the
                ' country is appended only for RegType 2.
                If Len(Trim(CC(LaserLabelSet.DefField("DeptCompanyID").Value))) > 0 Then
                    Me.lblFrom.Text = LaserLabelSet.DefField("DeptName").Value & vbNewLine &
                                      LaserLabelSet.DefField("EmployeeName").Value & vbNewLine &
                                      LaserLabelSet.DefField("DeptAdd1").Value & vbNewLine &
                                      IIf(Len(Trim(CC(LaserLabelSet.DefField("DeptAdd2").Value))) > 0, LaserLabelSet.DefField("DeptAdd2").Value & vbNewLine, "") &
                                      LaserLabelSet.DefField("DeptCity").Value & ", " & LaserLabelSet.DefField("DeptState").Value & "  " & LaserLabelSet.DefField("DeptZip").Value & " " & IIf(LaserLabelSet.DefField("RegType").Value = 2, LaserLabelSet.DefField("DeptCountry").Value, "") & vbNewLine &
                                      LaserLabelSet.DefField("DeptPhone").Value
                Else
                    Me.lblFrom.Text = LaserLabelSet.DefField("CompanyName").Value & vbNewLine &
                                      LaserLabelSet.DefField("EmployeeName").Value & vbNewLine &
                                      LaserLabelSet.DefField("CompanyAdd1").Value & vbNewLine &
                                      IIf(Len(Trim(CC(LaserLabelSet.DefField("CompanyAdd2").Value))) > 0, LaserLabelSet.DefField("CompanyAdd2").Value & vbNewLine, "") &
                                      LaserLabelSet.DefField("CompanyCity").Value & ", " & LaserLabelSet.DefField("CompanyState").Value & "  " & LaserLabelSet.DefField("CompanyZip").Value & " " & IIf(LaserLabelSet.DefField("RegType").Value = 2, LaserLabelSet.DefField("CompanyCountry").Value, "") & vbNewLine &
                                      LaserLabelSet.DefField("CompanyPhone").Value
                End If
                ' Joins the recipient's first and last names and trims the result, so a missing
                ' first name leaves no leading space. Unlike the sender, the country is always
                ' appended here, whatever the RegType.
                Me.lblTo.Text = LaserLabelSet.DefField("Name").Value & vbNewLine &
                                Trim(RTrim(CC(LaserLabelSet.DefField("CustomerFirstName").Value)) & " " & CC(LaserLabelSet.DefField("CustomerLastName").Value)) & vbNewLine &
                                CC(LaserLabelSet.DefField("Address").Value) & vbNewLine &
                                IIf(Len(Trim(CC(LaserLabelSet.DefField("Address2").Value))) > 0, CC(LaserLabelSet.DefField("Address2").Value) & vbNewLine, "") &
                                CC(LaserLabelSet.DefField("Citystatezip").Value) & " " & CC(LaserLabelSet.DefField("COUNTRY").Value) & vbNewLine &
                                CC(LaserLabelSet.DefField("PhoneNumber").Value)
            End If
        End If
    End Sub
End Class
