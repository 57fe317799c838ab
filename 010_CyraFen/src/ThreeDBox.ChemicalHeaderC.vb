' Formats one chemical group header in a section report. It reads the chemical's PrintPaperWork
' row and ShipChemical row, then sets the visibility, text and images of hazard marks, labels and
' boxes from the UN number, hazard class, transport mode and regulation type. If either query
' fails or returns no rows, the handler exits and leaves every control as it was. Near the end it
' decides whether the whole header is shown, collapsing it to zero height when not. It reads the
' class-level blnUseLTDQty and sets m_blnShowLTDQTYLabel, which other code of the class shares.
Imports GrapeCity.ActiveReports
Imports System.Math
Imports System.IO.File
Imports System.Drawing
Imports System.Drawing.Drawing2D.Matrix
Imports CommonSystem
Imports CommonDBLayer
Imports System.Drawing.Imaging
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Extensibility.FileFormat
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Export.Pdf.Section
Imports GrapeCity.ActiveReports.Document.Drawing
Partial Public Class ThreeDBox
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Format Event Handlers"

    Private Sub grpHeaderChemicalID_C_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        grpHeaderChemicalID_C.Format

        Dim arsPrintPaperWork As Arrayset = Nothing
        Dim arsShipChemical As Arrayset
        Dim strSQL As String
        Dim blnAir As Boolean
        Dim strPackGroup As String

        strSQL = "SELECT * FROM PrintPaperWork WHERE ChemicalID = " & NC(txtChemicalID.Value)

        If (Not Sys.objCommonDB.OpenArraySet(strSQL, arsPrintPaperWork) Or arsPrintPaperWork.IsEmptySet) Then
            Exit Sub
        End If

        arsShipChemical = Nothing

        ' The chemical ID is taken from the paperwork row just read, not from the textbox.
        strSQL = "SELECT ShipChemical.HazardousWaste, LithiumCells, " & "LithiumBatteries, LithiumContentCell, LithiumContentBattery" & " FROM ShipChemical WHERE ShipChemical.ChemicalID = " & NC(arsPrintPaperWork.DefField("ChemicalID").Value)

        If (Not Sys.objCommonDB.OpenArraySet(strSQL, arsShipChemical) Or arsShipChemical.IsEmptySet) Then
            Exit Sub
        End If

        ' ORM-D is shown only when the UN number is "NONE" and the class is "ORM-D". Both checks
        ' ignore case.
        lblORMD.Visible = True
        boxORMD.Visible = True

        If UCase(txtUNNum.Value) <> "NONE" Or UCase(Class1.Value) <> "ORM-D" Then
            lblORMD.Visible = False
            boxORMD.Visible = False
        End If

        lblAir.Visible = True
        ' For modes 2, 3 and 7, an item with UN "NONE" and class ORM-D drops the air label.
        If (ModeNum1.Value = 2 Or ModeNum1.Value = 3 Or ModeNum1.Value = 7) And (UCase(txtUNNum.Value) = "NONE") And (UCase(Class1.Value) = "ORM-D") Then
            lblAir.Visible = False
        End If
        ' blnAir only feeds the final decision on whether the header is shown. A zero inhalation
        ' hazard or a "NO ZONE" zone clears it.
        blnAir = True
        'For Not Bulk - If numeric values are all zero, don't display the table
        If NC(txtInhaleHazard.Value) = 0.0# Or UCase(CC(txtHazardZone.Value)) = "NO ZONE" Then
            blnAir = False
        End If

        txtExplosiveID.Visible = ((NC(txtExplosive.Value) <> 0.0#) And UCase(CC(txtExplosiveID.Value)) <> "NONE")

        boxExplosiveID.Visible = txtExplosiveID.Visible
        ' Forced hidden, so txtExWeight never counts toward the header-visibility test below.
        txtExWeight.Visible = False
        imgExWeight.Visible = txtExWeight.Visible
        txtBoxWeight.Visible = False
        If CC(txtUNNum.Text) = "UN1845" Then
            txtBoxWeight.Visible = True
        End If

        ' The comparison is case-sensitive. "YELLOW-II" gives "II", "YELLOW-III" gives "III", and
        ' anything else, empty included, gives "I".
        If txtRADIOLABELTYPE.Value = "YELLOW-II" Then
            strPackGroup = "II"
        ElseIf txtRADIOLABELTYPE.Value = "YELLOW-III" Then
            strPackGroup = "III"
        Else
            strPackGroup = "I"
        End If

        txtTransport.Visible = True
        lblTransportIndex.Visible = True
        imgTransport.Visible = True
        txtCheckRadioQuantity.Visible = True

        ' The transport index shows only for class 7 with group II or III. Class 7 with a
        ' YELLOW-III label shows it; class 7 with any other label hides it.
        If (Class1.Value <> "7" Or strPackGroup = "I") Then
            txtTransport.Visible = False
            lblTransportIndex.Visible = False
            imgTransport.Visible = False
            txtCheckRadioQuantity.Visible = False
        End If

        lblContents.Visible = True
        lblActivity.Visible = True
        txtRadioNuclide.Visible = True

        If (Class1.Value <> "7") Then
            lblContents.Visible = False
            lblActivity.Visible = False
            txtRadioNuclide.Visible = False
        End If

        lblResponsible.Visible = True
        txtEmployeeName.Visible = True
        txtCompanyPhone.Visible = True

        If (Class1.Value <> "6.2") Then
            lblResponsible.Visible = False
            txtEmployeeName.Visible = False
            txtCompanyPhone.Visible = False
        End If

        ' In support of war deptartment 3245
        imgUN32451.Visible = False

        ' The bitmap is read from disk again each time this header formats for a UN3245 row with
        ' RegType 2.
        If ((txtUNNum2.Text = "UN3245") And (txtRegType2.Value = 2)) Then
            imgUN32451.Visible = True

            ' The read throws if the bitmap is not found under ServerPathReports, and this
            ' handler does not catch it.
            imgUN32451.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\UN3245.bmp")))
        End If

        imgBlankDiamond1.Visible = False
        txtUNNum4.Visible = False
        ' For UN3373, the blank diamond and txtUNNum4 replace txtUNNum3 and the LTD QTY text.
        ' Nothing in this handler makes those two visible again.
        If txtUNNum2.Text = "UN3373" Then
            imgBlankDiamond1.Visible = True
            imgBlankDiamond1.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\BlankDiamond.bmp")))
            txtUNNum4.Visible = True
            txtUNNum3.Visible = False
            txtLTDQTY1.Visible = False
        End If
        ' This check runs after the UN3373 branch, so it overrides it. It hides every
        ' identification mark and the shipping name.
        If InStr(Fields("ExtendedDesc").Value, "LTD QTY") > 0 And txtExceptions1.Text = "173.134" Then
            imgBlankDiamond1.Visible = False
            txtUNNum4.Visible = False
            txtUNNum3.Visible = False
            txtLTDQTY1.Visible = False
            txtPSName.Visible = False
        End If

        ' Operator precedence applies here. HazardousWaste is used directly as a Boolean. The name
        ' stays visible for marine shipments, modes 2, 3 and 7, and RQ items.
        If blnUseLTDQty And txtLTDQTY1.Text = "LTD QTY" And txtUNNum2.Text <> "UN3373" And txtUNNum2.Text <> "ID8000" And
           NC(arsPrintPaperWork.DefField("ShipMarine").Value) = 0.0# And
           arsShipChemical.DefField("HazardousWaste").Value And ModeNum2.Value <> 2 And ModeNum2.Value <> 3 And ModeNum2.Value <> 7 And
            txtRQ1.Text <> "RQ" Then
            txtPSName.Visible = False
        End If

        txtNonSpillableBattery1.Visible = False
        ' The battery note needs UN2800 and a nonzero no-shipping-papers value.
        If txtUNNum2.Text = "UN2800" And NC(txtNoShippingPapers1.Value) <> 0.0# Then
            txtNonSpillableBattery1.Visible = True
        End If

        ' RegType 1 needs blnUseLTDQty. Other RegTypes need no-shipping-papers to be zero. RegType
        ' 4 never qualifies. UN2800 shows the battery note instead of setting the flag. The flag
        ' is only ever set True here, never cleared.
        If (txtLTDQTY1.Text = "LTD QTY" And txtUNNum2.Text <> "UN3373") And ((txtRegType2.Value <> 1 And (NC(txtNoShippingPapers1.Value) = 0.0#)) Or (txtRegType2.Value = 1 And blnUseLTDQty)) And (txtRegType2.Value <> 4) Then

            If txtUNNum2.Text = "UN2800" Then
                txtNonSpillableBattery1.Visible = True
            Else
                m_blnShowLTDQTYLabel = True
            End If

        End If

        'War department special will show either A1442, or UN3090
        txtA1442.Visible = (txtHazmatID2.Value = 5875)

        ' Cleared first, so lithium text from the previous chemical cannot carry over.
        txtLithium2.Text = ""

        If NC(txtNoShippingPapers1.Value) <> 0.0# Then
            'we don't want lithium printing when we just have the regulated section printing.
            If arsPrintPaperWork.DefField("RegType").Value <> 2 Or (arsPrintPaperWork.DefField("RegType").Value = 2 And (arsPrintPaperWork.DefField("Country").Value = "USA" Or arsPrintPaperWork.DefField("CompanyCountry").Value = "USA")) Then
                If (InStr("UN3090|UN3091|UN3480|UN3481", arsPrintPaperWork.DefField("UNNum").Value) > 0) Then
                    ' Net weight is turned into kilograms when the unit is "lbs". For example, 12
                    ' lbs gives 5.44 and qualifies, while 10 lbs gives 4.536 and does not. Any
                    ' other unit is used as is.
                    If (((arsPrintPaperWork.DefField("UNNum").Value = "UN3090") Or (arsPrintPaperWork.DefField("UNNum").Value = "UN3091")) And (arsPrintPaperWork.DefField("NetWeight").Value * IIf(arsPrintPaperWork.DefField("NetWeightType").Value = "lbs", 0.4536, 1)) >= 5) Then
                        If arsPrintPaperWork.DefField("LithiumType").Value = 1 Then
                            txtLithium2.Text = "LITHIUM METAL BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                        Else
                            txtLithium2.Text = "LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                        End If
                    ElseIf ((arsPrintPaperWork.DefField("UNNum").Value = "UN3480") Or (arsPrintPaperWork.DefField("UNNum").Value = "UN3481")) And (arsPrintPaperWork.DefField("NetWeight").Value * IIf(arsPrintPaperWork.DefField("NetWeightType").Value = "lbs", 0.4536, 1)) >= 5 Then
                        txtLithium2.Text = "LITHIUM ION BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD PASSENGER AIRCRAFT"
                    End If
                    'If it isn't aircraft passenger, but it is a large cell, it's forbidden
                    If (ModeNum1.Value = 1 Or ModeNum1.Value = 4 Or ModeNum1.Value = 5 Or ModeNum1.Value = 6 Or ModeNum1.Value = 8) And (arsPrintPaperWork.DefField("LithiumSize").Value = 2) Then
                        txtLithium2.Text = "LITHIUM BATTERIES - FORBIDDEN FOR TRANSPORT ABOARD AIRCRAFT AND VESSEL"
                    End If
                End If
            End If
        End If

        'Not Bulk Only Shown on 3 - Rev 4, and so on..
        If (((lblORMD.Visible Or txtLTDQTY1.Text.Length > 0 _
              And Not m_blnShowLTDQTYLabel) Or blnAir _
              Or txtExplosiveID.Visible Or txtExWeight.Visible Or txtBoxWeight.Visible _
              Or txtTransport.Visible Or lblResponsible.Visible _
              Or ((txtRegType1.Value = 2) And (UCase(txtUNNum4.Text) = "UN3373"))) _
              And Not txtNonSpillableBattery1.Visible) _
            And Not (((arsPrintPaperWork.DefField("HazmatDeclared").Value <> True And arsPrintPaperWork.DefField("RegType").Value = 2) Or
                    (arsPrintPaperWork.DefField("HazmatDeclared").Value = True And arsPrintPaperWork.DefField("RegType").Value <> 4)) _
                    And (arsPrintPaperWork.DefField("PkgRevID").Value >= 59)) Then

            ' This branch is reached only when some mark is showing and no battery note is shown.
            ' The paperwork must also not be one of the declared or RegType-2 cases with PkgRevID
            ' 59 or above. Because And binds tighter than Or, the LTD QTY text counts only while
            ' m_blnShowLTDQTYLabel is false.
            If (InStr("UN2908|UN2909|UN2910|UN2911", CC(txtUNNum2.Value)) > 0 _
                Or ((txtShipExc2.Value <> False) And InStr("UN2912|UN3321|UN3322|UN2913", CC(txtUNNum2.Value)) > 0)) Then

                ' UN2908 to UN2911 always collapse the header. UN2912, UN3321, UN3322 and UN2913
                ' collapse it only when txtShipExc2 is true. CanGrow is turned off so the zero
                ' height holds.
                grpHeaderChemicalID_C.CanGrow = False
                grpHeaderChemicalID_C.Height = 0
            Else
                grpHeaderChemicalID_C.CanGrow = True
            End If

        Else
            ' No qualifying mark, or an excluded paperwork case: the header is collapsed.
            grpHeaderChemicalID_C.CanGrow = False
            grpHeaderChemicalID_C.Height = 0
        End If

        ' This runs after the header decision, so hiding these controls for lithium rows with no
        ' shipping papers does not change whether the header shows.
        If NC(txtNoShippingPapers1.Value) <> 0.0# And (txtUNNum4.Text = "UN3090" Or txtUNNum4.Text = "UN3091" Or
            txtUNNum4.Text = "UN3480" Or txtUNNum4.Text = "UN3481") Then
            txtUNNum4.Visible = False
            txtExplosiveID.Visible = False
            boxExplosiveID.Visible = False
            lblORMD.Visible = False
            boxORMD.Visible = False
            txtPSName.Visible = False
        End If


        txt202_2.Visible = False
        ' Either the bulk or the non-bulk field equal to "202" turns on the marking.
        If CC(txtBulkShip202_2.Text) = "202" Or CC(txtNonBulk202_2.Text) = "202" Then
            txt202_2.Visible = True
        End If

        ' RQ shows only when its trimmed text is non-empty. The shipping-name check above already
        ' compared this text with "RQ".
        txtRQ1.Visible = (Len(Trim(CC(txtRQ1.Text))) > 0)

    End Sub
#End Region

End Class
