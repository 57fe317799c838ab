' Formats each printed row of a shipping paper, fills in page numbering, draws page borders, adds
' a scaled signature image and appends a shipper name to the header. Detail_Format takes bound
' text boxes and rewrites them in place into the final hazard description, quantity line, packing
' instruction, UN number and class text. Because it overwrites its inputs, later steps must read
' fields that have not yet been rewritten. The page footer loads the employee's signature file and
' fits it to the image control. The header runs one query by ShipmentID.
Imports CommonDBLayer
Imports CommonSystem
Imports GrapeCity.ActiveReports

Partial Public Class LaserMultiModalPF
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Supplies the total page count that the report footer prints after "of".
    ''' </summary>
    Private WithEvents txtTotalPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        Dim dblQty As Double
        Dim strTemp As String

        ' strTemp is reused to build three separate outputs in turn: the additional description,
        ' the quantity line and the packing instruction.
        strTemp = ""

        'Remove RQ if exists in dot name. Customer does not want to see RQ
        If Left(CC(txtDOTName.Text), 2) = "RQ" Then
            ' Mid from position 4 drops "RQ" plus one separator, so "RQ Acetone" becomes
            ' "Acetone".
            txtDOTName.Text = Mid(txtDOTName.Text, 4)
        End If

        ' This matches when the primary class is "3" or any subsidiary label contains a 3, such as
        ' "8, 3".
        If CC(txtClassDOT.Text) = "3" Or InStr(CC(txtSubsidiaryLabel.Text), "3") > 0 Then
            ' A fractional flash point keeps one decimal and a whole one keeps none: 23.46 prints
            ' "(23.5°C c.c.)" and 23.0 prints "(23°C c.c.)".
            If NC(txtFlashPoint.Value) - System.Math.Round(NC(txtFlashPoint.Value), 0) <> 0 Then
                strTemp = strTemp & "(" & System.Math.Round(NC(txtFlashPoint.Value), 1) & "°C c.c.)"
            Else
                strTemp = strTemp & "(" & System.Math.Round(NC(txtFlashPoint.Value), 0) & "°C c.c.)"
            End If
        End If

        ' Each added part gets a ", " separator only when text already precedes it.
        If Len(Trim(CC(txtAddBasic.Text))) > 0 Then strTemp = strTemp & IIf(Len(strTemp) > 0, ", ", "") & txtAddBasic.Text

        ' Add "MARINE POLLUTANT"
        If NC(txtShipMarine.Value) <> 0 Or IsEnvHazAndRegulated(Sys, NC(txtChemicalID.Value)) Then strTemp = strTemp & IIf(Len(strTemp) > 0, ", ", "") & "MARINE POLLUTANT"

        ' Add LQ: Dangerous Goods in Excepted Quanitites
        If NC(txtExpected.Value) <> 0 Then strTemp = strTemp & IIf(Len(strTemp) > 0, ", ", "") & "Dangerous Goods in Excepted Quantities"

        ' Example result: "(23°C c.c.), MARINE POLLUTANT".
        txtAddBasic.Text = strTemp

        strTemp = ""

        ' vbCr puts the radioactive type description on its own line above the quantity.
        If Len(CC(txtRadioTypeDesc.Text)) > 0 Then strTemp = strTemp & txtRadioTypeDesc.Text & vbCr

        ' For a single shipment, the package count and box type come first, and " x " is added
        ' only when a quantity follows, as in "2 Drum x 55 gal".
        If NC(txtShipmentCount.Value) = 1 Then strTemp = strTemp & NC(txtPackageQty2.Value) & " " & Trim(CC(txtBoxType.Value)) & IIf(NC(txtQty.Value) > 0, " x ", "")


        If NC(txtQty.Value) = 0 And Not NC(txtClassDOT.Text) = "7" Then
            strTemp = strTemp & " Empty"
        Else
            strTemp = strTemp & CC(txtQtyAndUnits.Text)
        End If


        ' Add Batteries and Cells
        If Not NC(txtIMOShowInnerQty.Value) = 0 And (m_intRegType = 3 Or m_intRegType = 4) Then
            If Not CC(txtUNNum.Text) = "UN1845" And NC(txtLithiumBatteries.Value) = 0 And NC(txtLithiumCells.Value) = 0 And NC(txtMaterialInnerQty.Value) <> 0 Then
                ' The inner quantity text is skipped when the inner quantity is 0.
                ' Example: quantity 10 with inner quantity 4 prints ", 4x2.5" plus units.
                dblQty = NC(txtQty.Value) / NC(txtMaterialInnerQty.Value)
                strTemp = strTemp & "," & " " & NC(txtMaterialInnerQty.Value) & "x" & (System.Math.Round(dblQty, 2))
                strTemp = strTemp & CC(txtUnits.Text) & " per " & CC(txtInnerPack.Text)
            End If
            ' Dividing by 2.205 turns pounds into kilograms: 11.025 becomes "Net wt: 5 kg".
            strTemp = strTemp & ", " & "Net wt: " & System.Math.Round(NC(txtChemicalWeight.Value) / 2.205, 2) & " kg"
        End If

        ' The quantity text box is overwritten, so it holds the combined line from here on.
        txtQtyAndUnits.Text = strTemp
        strTemp = ""
        ' Only the text before the first "(" is kept, so "P001 (see note)" becomes "P001 ".
        If NC(txtRegType.Value) = 3 And Len(Trim(CC(txtIMOInstruction.Text))) > 0 Then
            If Len(txtIMOInstruction.Text) > 0 And InStr(txtIMOInstruction.Text, "(") > 0 Then
                strTemp = strTemp & Left(txtIMOInstruction.Text, InStr(txtIMOInstruction.Text, "(") - 1)
            Else
                strTemp = strTemp & txtIMOInstruction.Text
            End If
        End If
        If CC(txtClassDOT.Text) = "7" And Len(Trim(CC(txtRadioPack.Text))) > 0 Then strTemp = strTemp & IIf(strTemp.Length > 0, " ,", "") & txtRadioPack.Text

        txtIMOInstruction.Text = strTemp

        ' The RQ text is put before the UN number, giving for example "RQ, UN1090".
        If Len(CC(txtRQ.Text)) > 0 Then
            txtUNNum.Text = CC(txtRQ.Text) & ", " & CC(txtUNNum.Text)
        End If

        ' The class is rewritten last, because the earlier checks compare it with "3" and "7" and
        ' need the bare class. For example, class 3 with subsidiary 8 prints "3 (8)".
        If Len(Trim(CC(txtSubsidiaryLabel.Text))) > 0 Then
            txtClassDOT.Text = txtClassDOT.Text & " (" & txtSubsidiaryLabel.Text & ")"
        End If
    End Sub

    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format

        ' The page text is rebuilt from its own value and the total page count field.
        txtPages.Text = "3" & " " & " Page " & NC(txtPages.Value) & " of " & NC(txtTotalPageCount.Value) & " Pages"

    End Sub

    Private Sub grpPageFooter_Format(sender As Object, e As EventArgs) Handles grpPageFooter.Format

        ' Draws a vertical line on the left side of the page.
        Me.CurrentPage.DrawLine(PageSettings.Margins.Left + 0.1, PageSettings.Margins.Top + CSng(1), PageSettings.Margins.Left + 0.1, PageSettings.Margins.Top + CSng(8))
        ' Draws a vertical line on the right side of the page.
        Me.CurrentPage.DrawLine(PageSettings.Margins.Left + 7.88, PageSettings.Margins.Top + CSng(1), PageSettings.Margins.Left + 7.88, PageSettings.Margins.Top + CSng(8))


        Dim bmSig As System.Drawing.Bitmap
        Dim dblImageWidth As Double
        Dim dblImageheight As Double
        Dim dblImageWidthNow As Double
        Dim dblImageHeightNow As Double
        Dim dblScale As Double
        Dim bmNewSig As System.Drawing.Bitmap

        ' A signature is drawn only when a jpg named by the employee ID exists in the company's
        ' fsig folder.
        If Sys.objSecurity.Flags = "GARLAVIA" Or Sys.g_blnSignature = True Then
            If System.IO.File.Exists(Sys.SWServerPath & "Company\" & Sys.objSecurity.CompanyID & "\fsig\" & GetEmployeeID(Sys, txtEmployeeID.Text) & ".jpg") Then

                dblImageWidth = imgFacsig.Width
                dblImageheight = imgFacsig.Height
                dblImageWidthNow = 0
                dblImageHeightNow = 0

                ' The file bytes are decoded through a memory stream and not opened by path.
                bmSig = CType(System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.SWServerPath & "Company\" & Sys.objSecurity.CompanyID & "\fsig\" & GetEmployeeID(Sys, txtEmployeeID.Text) & ".jpg"))), System.Drawing.Bitmap)
                ' Dividing pixels by dpi gives the image size in inches, the same unit as the
                ' control.
                dblImageWidthNow = bmSig.Width / bmSig.HorizontalResolution
                dblImageHeightNow = bmSig.Height / bmSig.VerticalResolution

                'Figure out the scaling
                If CDbl(dblImageWidth / dblImageWidthNow) > CDbl(dblImageheight / dblImageHeightNow) Then
                    dblScale = CDbl(dblImageheight / dblImageHeightNow)
                Else
                    dblScale = CDbl(dblImageWidth / dblImageWidthNow)
                End If

                dblImageWidthNow = dblImageWidthNow * dblScale
                dblImageHeightNow = dblImageHeightNow * dblScale

                bmNewSig = New System.Drawing.Bitmap(CInt(System.Math.Round(dblImageWidthNow * 200, 0)), CInt(System.Math.Round(dblImageHeightNow * 200, 0)), System.Drawing.Imaging.PixelFormat.Format24bppRgb)
                bmNewSig.Dispose()

                ' The image is resampled at 200 pixels per inch, so 0.5 inch becomes 100 pixels.
                bmNewSig = New System.Drawing.Bitmap(bmSig, CInt(System.Math.Round(dblImageWidthNow * 200, 0)), CInt(System.Math.Round(dblImageHeightNow * 200, 0)))
                bmNewSig.SetResolution(200, 200)

                imgFacsig.Visible = True
                imgFacsig.Image = bmNewSig
                ' Line12 is hidden whenever the signature image is shown.
                Line12.Visible = False

                ' Only the source bitmap is disposed, because the resampled copy is still held by
                ' imgFacsig.
                bmSig.Dispose()

            End If

        End If

    End Sub

    Private Sub grpPageHeader_Format(sender As Object, e As EventArgs) Handles grpPageHeader.Format
        Dim rs1 As Arrayset = Nothing
        Dim strSQL1 As String = "SELECT PrintPaperWork2.FedExShipperName" & " FROM PrintPaperWork2 WHERE PrintPaperWork2.ShipmentID = " & ShipmentID
        If Sys.objCommonDB.OpenArraySet(strSQL1, rs1) Then
            ' The FedExShipperName value is added after Field30's existing text, separated by ",
            ' ".
            Field30.Text = CC(Field30.Text) & ", " & rs1.DefField("FedExShipperName").Value()
        End If

    End Sub

End Class
