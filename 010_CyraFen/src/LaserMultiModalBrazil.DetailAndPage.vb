' Formats a multimodal dangerous-goods report with Portuguese captions, one hazardous material per
' detail row. It binds the rows at report start, then rewrites bound text boxes into combined
' display strings in the detail section. The page footer draws vertical border lines and can place
' a scaled signature image, and the report footer writes a page-count line. Detail_Format reads
' several boxes before it overwrites them, so its steps must stay in this order.
Imports CommonSystem
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports CommonDBLayer

Partial Public Class LaserMultiModalBrazil
	Inherits GrapeCity.ActiveReports.SectionReport

	Private WithEvents txtTotalPageCount As SectionReportModel.TextBox

	Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

		Dim strAddBasic As String = ""

		' Mid from position 4 drops the "RQ" and the character after it, so "RQ Acetone" becomes
		' "Acetone".
		If Left(Utility.CC(txtDOTName.Text), 2) = "RQ" Then
			txtDOTName.Text = Mid(txtDOTName.Text, 4)
		End If

		' The flash point is added for class 3, either as the primary class or within the
		' subsidiary text. A value of 23.47 is not whole, so it prints as "(23.5°C c.c.)", while
		' 23.0 prints as "(23°C c.c.)".
		If CC(txtClassDOT.Text) = "3" Or InStr(CC(txtSubsidiaryLabel.Text), "3") > 0 Then
			If NC(txtFlashPoint.Value) - Math.Round(NC(txtFlashPoint.Value), 0) <> 0 Then
				strAddBasic += "(" & Math.Round(NC(txtFlashPoint.Value), 1) & "°C c.c.)" ' flash point
			Else
				strAddBasic += "(" & Math.Round(NC(txtFlashPoint.Value), 0) & "°C c.c.)" ' flash point
			End If
		End If

		If Len(Trim(CC(txtAddBasic.Text))) > 0 Then
			' Each later item adds ", " only when text already precedes it, so the combined string
			' never starts with a comma.
			strAddBasic = strAddBasic & IIf(Len(strAddBasic) > 0, ", ", "") & txtAddBasic.Text
		End If

		'If Marine Pollutant field is 0 check "Flag Hazardous to environment"
		If NC(txtShipMarine.Value) <> 0 Or IsEnvHazAndRegulated(Sys, NC(txtChemicalID.Value)) Then
			strAddBasic = strAddBasic & IIf(Len(strAddBasic) > 0, ", ", "") & "MARINE POLLUTANT (Poluente Marinho)"
		End If

		If NC(txtExpected.Value) <> 0 Then
			strAddBasic = strAddBasic & IIf(Len(strAddBasic) > 0, ", ", "") & "Dangerous Goods in Excepted Quantities"
		End If

		txtAddBasic.Text = strAddBasic

		' The same buffer is reused to build the quantity line once the extra-description text has
		' been stored.
		strAddBasic = ""
		If Len(CC(txtRadioTypeDesc.Text)) > 0 Then
			strAddBasic += txtRadioTypeDesc.Text & vbCr
		End If

		If NC(txtShipmentCount.Value) = 1 Then
			' For a single shipment, 2 packages of "Box" with a quantity of 5 gives "2 Box x ",
			' and the quantity text follows.
			strAddBasic = strAddBasic & NC(txtPackageQty2.Value) & " " & Trim(CC(txtBoxType.Value)) & IIf(NC(txtQty.Value) > 0, " x ", "")
		End If

		If NC(txtQty.Value) = 0 And NC(txtClassDOT.Text) <> "7" Then
			strAddBasic += " Empty"
		Else
			strAddBasic += CC(txtQtyAndUnits.Text)
		End If

		If NC(txtIMOShowInnerQty.Value) <> 0 And (m_intRegType = 3 Or m_intRegType = 4) Then
			Dim dblQty As Double

			If CC(txtUNNum.Text) <> "UN1845" And NC(txtLithiumBatteries.Value) = 0 And NC(txtLithiumCells.Value) = 0 And NC(txtMaterialInnerQty.Value) <> 0 Then
				' For example, a quantity of 10 with an inner quantity of 4 gives 2.5, which
				' appends ", 4x2.5" followed by the units and the inner pack.
				dblQty = NC(txtQty.Value) / NC(txtMaterialInnerQty.Value)
				strAddBasic += ", " & NC(txtMaterialInnerQty.Value) & "x" & Math.Round(dblQty, 2)
				strAddBasic += CC(txtUnits.Text) & " per " & CC(txtInnerPack.Text)
			End If

			' Dividing by 2.205 converts pounds to kilograms, so 22.05 gives "10 kg". The net
			' weight is added even when the inner breakdown above is skipped.
			strAddBasic += ", Net wt (Peso Líquido): " & Math.Round(NC(txtChemicalWeight.Value) / 2.205, 2) & " kg"

		End If

		txtQtyAndUnits.Text = strAddBasic

		strAddBasic = ""

		If NC(txtRegType.Value) = 3 And Len(Trim(CC(txtIMOInstruction.Text))) > 0 Then
			If Len(txtIMOInstruction.Text) > 0 And InStr(txtIMOInstruction.Text, "(") > 0 Then
				' Only the text before the first "(" is kept, so "P001 (note)" becomes "P001 "
				' with its trailing space.
				strAddBasic += Left(txtIMOInstruction.Text, InStr(txtIMOInstruction.Text, "(") - 1)
			Else
				strAddBasic += txtIMOInstruction.Text
			End If
		End If

		If CC(txtClassDOT.Text) = "7" And Len(Trim(CC(txtRadioPack.Text))) > 0 Then
			strAddBasic = strAddBasic & IIf(strAddBasic.Length > 0, " ,", "") & txtRadioPack.Text
		End If

		txtIMOInstruction.Text = strAddBasic

		' The RQ prefix is added only here, so the earlier "UN1845" comparison sees the bare UN
		' number.
		If Len(CC(txtRQ.Text)) > 0 Then
			txtUNNum.Text = CC(txtRQ.Text) & ", " & CC(txtUNNum.Text)
		End If

		If Len(Trim(CC(txtSubsidiaryLabel.Text))) > 0 Then
			' The subsidiary class is appended last because the earlier checks compare txtClassDOT
			' exactly against "3" and "7".
			txtClassDOT.Text += " (" & txtSubsidiaryLabel.Text & ")"
		End If

	End Sub

	Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format
		txtPages.Text = "3  Page " & NC(txtPages.Value) & " of " & NC(txtTotalPageCount.Value) & " Pages"
	End Sub

	Private Sub grpPageFooter_Format(sender As Object, e As EventArgs) Handles grpPageFooter.Format
		' Two vertical lines are drawn, at 0.1 and 7.88 report units from the left margin, each
		' running from 1 to 8 units below the top margin.
		CurrentPage.DrawLine(PageSettings.Margins.Left + 0.1, PageSettings.Margins.Top + 1, PageSettings.Margins.Left + 0.1, PageSettings.Margins.Top + 8)
		CurrentPage.DrawLine(PageSettings.Margins.Left + 7.88, PageSettings.Margins.Top + 1, PageSettings.Margins.Left + 7.88, PageSettings.Margins.Top + 8)

		If Sys.objSecurity.Flags = "GARLAVIA" Or Sys.g_blnSignature = True Then
			Dim destWidth As Double
			Dim destHeight As Double
			Dim width As Double
			Dim height As Double

			Dim srcImg As Bitmap
			Dim dstImg As Bitmap
			Dim ratio As Double

			' If no signature file exists for the employee, imgFacsig and Line12 keep their
			' designed visibility.
			If System.IO.File.Exists(Sys.SWServerPath & "Company\" & Sys.objSecurity.CompanyID & "\fsig\" & GetEmployeeID(Sys, txtEmployeeID.Text) & ".jpg") Then
				destWidth = imgFacsig.Width
				destHeight = imgFacsig.Height
				width = 0
				height = 0
				srcImg = Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.SWServerPath & "Company\" & Sys.objSecurity.CompanyID & "\fsig\" & GetEmployeeID(Sys, txtEmployeeID.Text) & ".jpg")))
				width = srcImg.Width / srcImg.HorizontalResolution
				height = srcImg.Height / srcImg.VerticalResolution
				' Pixels divided by DPI give inches. The smaller scale factor is chosen so the
				' image fits the box and keeps its aspect ratio: a 2x1 inch image in a 1x1 box
				' takes 0.5 and becomes 1x0.5.
				If (destWidth / width) > (destHeight / height) Then
					ratio = destHeight / height
				Else
					ratio = destWidth / width
				End If
				width = width * ratio
				height = height * ratio

				dstImg = New Bitmap(CInt(Math.Round(width * 200, 0)), CInt(Math.Round(height * 200, 0)), Imaging.PixelFormat.Format24bppRgb)
				dstImg.Dispose()

				' Resampling at 200 DPI turns 1x0.5 inches into 200x100 pixels, and SetResolution
				' keeps the printed size unchanged.
				dstImg = New Bitmap(srcImg, CInt(Math.Round(width * 200, 0)), CInt(Math.Round(height * 200, 0)))
				dstImg.SetResolution(200, 200)
				imgFacsig.Visible = True
				imgFacsig.Image = dstImg
				Line12.Visible = False
				srcImg.Dispose()
			End If
		End If

	End Sub

	''' <summary>
	''' No piece bound the report to its rows: this binds the shipment's PrintPaperWork rows with the PrintPaperWork2
	''' columns it prints, in the order of its sibling LaserMultiModal, for FetchData and the group footers.
	''' </summary>
	Private Sub LaserMultiModalBrazil_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
		Dim objData As DataSet = Nothing
		Dim SQL As String = "SELECT PrintPaperWork.*, PrintPaperWork.Class As ClassDOT, PrintPaperWork2.MULTI2, PrintPaperWork2.MULTI5, " &
			"PrintPaperWork2.MULTI10, PrintPaperWork2.MULTI11, PrintPaperWork2.MULTI12, PrintPaperWork2.MULTI13, PrintPaperWork2.MULTI15, " &
			"PrintPaperWork2.MULTI16, PrintPaperWork2.MULTI17, PrintPaperWork2.MULTI18, PrintPaperWork2.MULTI19, PrintPaperWork2.MULTI201, " &
			"PrintPaperWork2.MULTI202, PrintPaperWork2.MULTI203, PrintPaperWork2.MULTI211, PrintPaperWork2.MULTI212, " &
			"PrintPaperWork2.IMOShowInnerQty, PrintPaperWork2.IMOShowGrossWeight, PrintPaperWork2.InnerPack " &
			"FROM PrintPaperWork INNER JOIN PrintPaperWork2 ON PrintPaperWork2.ChemicalID = PrintPaperWork.ChemicalID " &
			"WHERE PrintPaperWork.ShipmentID = ? ORDER BY PrintPaperWork.ShipmentID, PrintPaperWork.OverPackID DESC, PrintPaperWork.PackageID, PrintPaperWork.ChemicalID"
		' ShipmentID fills the "?" parameter. The data source is assigned only when OpenDataSet
		' reports success.
		If Sys.objCommonDB.OpenDataSet(SQL, objData, "ReportData", ShipmentID) Then
			Me.DataSource = objData
			Me.DataMember = "ReportData"
		End If
	End Sub

End Class
