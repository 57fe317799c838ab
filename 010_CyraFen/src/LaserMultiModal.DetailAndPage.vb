' Formats a multi-modal dangerous-goods shipping document: each section's Format or BeforePrint
' handler rewrites its bound text boxes just before the section is laid out. Detail rows rebuild
' their description, quantity and instruction text. The overpack group footer queries a total
' gross weight. The report footer scales an employee signature image into its box. The page header
' appends a shipper name and sets the page counter, and the page footer draws two vertical rules.
' The handlers share the `m_intRegType`, `Sys` and `ShipmentID` members.
Option Strict Off
Option Explicit On
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Imports CommonDBLayer
Imports CommonSystem
Imports System.IO
Imports System.Drawing.Imaging
Imports System
Imports System.Linq
Imports System.Text.RegularExpressions
Imports GrapeCity.ActiveReports.Export.Pdf
Partial Public Class LaserMultiModal
    Inherits GrapeCity.ActiveReports.SectionReport

  Private WithEvents grpOverPackIDFooterD As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
  Private WithEvents txtTotalPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox

  ''' <summary>
  ''' The footer is collapsed to zero height when no overpack ID is bound. Otherwise it sums
  ''' NumOverPacks × PackageQty × GrossWeight, for example 2 × 3 × 1.5 = 9 kg, over distinct rows
  ''' for that overpack. The GROUP BY in the subquery keeps repeated identical rows from being
  ''' counted twice.
  ''' </summary>
  Private Sub grpOverPackIDFooterD_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpOverPackIDFooterD.Format
    Dim aryYYY As CommonDBLayer.Arrayset = Nothing
    Dim strGrossWT As String = ""

    grpOverPackIDFooterD.CanGrow = True
    If NC(txtOverPackID5.Value) = 0 Then
      grpOverPackIDFooterD.CanGrow = False
      grpOverPackIDFooterD.Height = 0
      Exit Sub
    End If

    Dim SqlString As String = "SELECT Sum(NumOverPacks * PackageQty * GrossWeight) As TotalGrossWeight " &
                              "FROM (SELECT NumOverPacks, PackageQty, GrossWeight, PackageID " &
                              "FROM PrintPaperWork " &
                              "WHERE OverPackID = " & NC(txtOverPackID5.Value) & " " &
                              "GROUP BY NumOverPacks, PackageQty, GrossWeight, PackageID) Temp"
    If Sys.objCommonDB.OpenArraySet(SqlString, aryYYY) Then
      ' When the query fails or returns no rows, the text stays empty.
      If Not aryYYY.IsEmptySet Then strGrossWT = "Total gross wt " & aryYYY.DefField("TotalGrossWeight").Value(-1) & " kg"
    End If

    txtTotalGrossWeight.Text = strGrossWT
    ' The total is shown only when the show-gross-weight flag is set and the regulation type is 3
    ' or 4.
    txtTotalGrossWeight.Visible = (NC(txtIMOShowGrossWeight2.Value) <> 0 _
                                  And (m_intRegType = 3 Or m_intRegType = 4))


  End Sub

  ''' <summary>
  ''' Rewrites txtAddBasic, txtQtyAndUnits and txtIMOInstruction from the bound fields, reusing one
  ''' builder string. txtClassDOT is compared with "3" and "7" before its subsidiary suffix is
  ''' appended at the end. Moving that append earlier would make those comparisons fail.
  ''' </summary>
  Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
    Dim strAddBasic As String = ""
    Dim Punctuation As Double

    ' A name beginning with "RQ" loses its first three characters, the two letters and the
    ' character after them.
    If Left(Utility.CC(txtDOTName.Text), 2) = "RQ" Then txtDOTName.Text = Mid(txtDOTName.Text, 4)

    If Utility.CC(txtClassDOT.Text) = "3" Or
       InStr(Utility.CC(txtSubsidiaryLabel.Text), "3") > 0 Then
      ' A fractional flash point prints with one decimal and a whole one with none: 23.5 gives
      ' "(23.5°C c.c.)" and 23 gives "(23°C c.c.)".
      If NC(txtFlashPoint.Value) - Math.Round(NC(txtFlashPoint.Value), 0) <> 0 Then
        strAddBasic = strAddBasic & "(" & Math.Round(NC(txtFlashPoint.Value), 1) & "°C c.c.)"
      Else
        strAddBasic = strAddBasic & "(" & Math.Round(NC(txtFlashPoint.Value), 0) & "°C c.c.)"
      End If
    End If
    ' Each added phrase is preceded by ", " only when earlier text exists.
    If Len(Trim(Utility.CC(txtAddBasic.Text))) > 0 Then strAddBasic = strAddBasic & IIf(Len(strAddBasic) > 0, ", ", "") & txtAddBasic.Text
    If NC(txtShipMarine.Value) <> 0 _
    Or CyraFen.IsEnvHazAndRegulated(Sys, NC(txtChemicalID.Value)) Then strAddBasic = strAddBasic & IIf(Len(strAddBasic) > 0, ", ", "") & "MARINE POLLUTANT"
    If NC(txtExpected.Value) <> 0 Then strAddBasic = strAddBasic & IIf(Len(strAddBasic) > 0, ", ", "") & "Dangerous Goods in Excepted Quantities"

    txtAddBasic.Text = strAddBasic
    '-------------------------------------------------------------------------------------------------------
    ' Start Qty, Label PackingGroup stuff
    strAddBasic = ""
    If Len(Utility.CC(txtRadioTypeDesc.Text)) > 0 Then
      strAddBasic = strAddBasic & txtRadioTypeDesc.Text & vbCr
    End If
    ' A single shipment starts with the package count and box type, such as "2 Drum", plus " x "
    ' when a quantity follows.
    If NC(txtShipmentCount.Value) = 1 Then
      strAddBasic = strAddBasic & NC(txtPackageQty2.Value) & " " & Trim(Utility.CC(txtBoxType.Value)) &
                    IIf(NC(txtQty.Value) > 0, " x ", "")
    End If

    ' A zero quantity prints " Empty" unless the class is "7".
    If NC(txtQty.Value) = 0 And Utility.NC(txtClassDOT.Text) <> "7" Then
      strAddBasic = strAddBasic & " Empty"
    Else
      strAddBasic = strAddBasic & CC(txtQtyAndUnits.Text)
    End If

    '--------------------------------------------------------------------------------------------------------
    'additional information for CAN regs for each sub package
    If NC(txtIMOShowInnerQty.Value) <> 0 _
   And (m_intRegType = 3 Or m_intRegType = 4) Then

      ' The per-inner-pack breakdown is skipped for UN1845, for lithium batteries or cells, and
      ' when no inner quantity is set.
      If Utility.CC(txtUNNum.Text) <> "UN1845" And
            NC(txtLithiumBatteries.Value) = 0 And
            NC(txtLithiumCells.Value) = 0 And
            NC(txtMaterialInnerQty.Value) <> 0 Then
        ' The division is guarded by the nonzero inner-quantity check. With qty 10 and inner qty 4
        ' this appends ", 4x2.5" followed by the units and " per " plus the inner pack text.
        Punctuation = NC(txtQty.Value) / NC(txtMaterialInnerQty.Value)
        strAddBasic = strAddBasic & ", " & NC(txtMaterialInnerQty.Value) & "x" & Math.Round(Punctuation, 2)
        strAddBasic = strAddBasic & CC(txtUnits.Text) & " per " & CC(txtInnerPack.Text)
      End If

      ' Chemical weight is divided by 2.205, converting pounds to kilograms: 22.05 gives "Net wt:
      ' 10 kg".
      strAddBasic = strAddBasic & ", Net wt: " & Math.Round(NC(txtChemicalWeight.Value) / 2.205, 2) & " kg"

    End If

    txtQtyAndUnits.Text = strAddBasic

    'Start Instructions stuff
    strAddBasic = ""
    ' This test reads the bound txtRegType field, not m_intRegType. Only the text before the first
    ' "(" is kept, so "Y341 (note)" becomes "Y341 ".
    If NC(txtRegType.Value) = 3 And
       Len(Trim(Utility.CC(txtIMOInstruction.Text))) > 0 Then
      If Len(txtIMOInstruction.Text) > 0 And InStr(txtIMOInstruction.Text, "(") > 0 Then
        strAddBasic = strAddBasic & Left(txtIMOInstruction.Text, InStr(txtIMOInstruction.Text, "(") - 1)
      Else
        strAddBasic = strAddBasic & txtIMOInstruction.Text
      End If
    End If

    If Utility.CC(txtClassDOT.Text) = "7" And Len(Trim(Utility.CC(txtRadioPack.Text))) > 0 Then
      ' The radioactive packing text is joined with " ," when an instruction precedes it.
      strAddBasic = strAddBasic & IIf(strAddBasic.Length > 0, " ,", "") & txtRadioPack.Text
    End If

    txtIMOInstruction.Text = strAddBasic

    ' A non-empty RQ value is prefixed to the UN number, giving the form "RQ, UN1234".
    If Len(Utility.CC(txtRQ.Text)) > 0 Then txtUNNum.Text = Utility.CC(txtRQ.Text) & ", " & Utility.CC(txtUNNum.Text)
    If Len(Trim(Utility.CC(txtSubsidiaryLabel.Text))) > 0 Then txtClassDOT.Text &= " (" & txtSubsidiaryLabel.Text & ")"
  End Sub

  ''' <summary>
  ''' The signature is shown only for the matching security flag or when signatures are enabled. It
  ''' is read from fsig\&lt;employee ID&gt;.jpg under the company folder.
  ''' </summary>
  Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format
    If Sys.objSecurity.Flags = "GARLAVIA" Or Sys.g_blnSignature Then
      Dim objBitmap As System.Drawing.Bitmap
      Dim ImageWidth As Double
      Dim ImageHeight As Double
      Dim RectangleWidth As Double
      Dim RectangleHeight As Double
      Dim ZoomRatio As Double
      Dim resizedBMP As System.Drawing.Bitmap

      '*** Show Employee Signature ***
      If System.IO.File.Exists(Sys.SWServerPath & "Company\" & Sys.objSecurity.CompanyID & "\fsig\" & GetEmployeeID(Sys, txtEmployeeID.Text) & ".jpg") Then
        RectangleWidth = imgFacsig.Width
        RectangleHeight = imgFacsig.Height
        ImageWidth = 0
        ImageHeight = 0
        ' File.ReadAllBytes closes the file before decoding, so the image is decoded from memory.
        objBitmap = CType(System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.SWServerPath & "Company\" & Sys.objSecurity.CompanyID & "\fsig\" & GetEmployeeID(Sys, txtEmployeeID.Text) & ".jpg"))), System.Drawing.Bitmap)
        ImageWidth = objBitmap.Width / objBitmap.HorizontalResolution	 'Inches
        ImageHeight = objBitmap.Height / objBitmap.VerticalResolution	 'Inches
        ' The smaller of the width and height ratios is used so the image fits the box with its
        ' aspect ratio kept. For a 2×0.5 in box and a 3×0.5 in image, the ratios are 0.667 and 1,
        ' giving 2×0.333 in.
        If RectangleWidth / ImageWidth > RectangleHeight / ImageHeight Then ZoomRatio = (RectangleHeight / ImageHeight) Else ZoomRatio = (RectangleWidth / ImageWidth)
        ImageWidth = ImageWidth * ZoomRatio
        ImageHeight = ImageHeight * ZoomRatio

        resizedBMP = New System.Drawing.Bitmap(CInt(Math.Round(ImageWidth * 200, 0)), CInt(Math.Round(ImageHeight * 200, 0)), PixelFormat.Format24bppRgb) '200dpi
        resizedBMP.Dispose()

        ' Inches are turned into pixels at 200 per inch, so 2 in becomes 400 px. SetResolution
        ' keeps the printed size equal to the computed inches.
        resizedBMP = New System.Drawing.Bitmap(objBitmap, CInt((Math.Round(ImageWidth * 200, 0))), CInt(Math.Round(ImageHeight * 200, 0))) '200dpi
        resizedBMP.SetResolution(200, 200) '200dpi
        imgFacsig.Visible = True
        imgFacsig.Image = resizedBMP

        ' The signature line is hidden only when an image is placed.
        Line12.Visible = False 'Makes the line no longer visible once the image is present
        objBitmap.Dispose()

      End If

    End If
  End Sub

  Private Sub grpPageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpPageFooter.Format
    ' Draws vertical rules 0.1 in and 7.88 in right of the left margin, running from 1 in to 10.25
    ' in below the top margin.
    Me.CurrentPage.DrawLine(Me.PageSettings.Margins.Left + 0.1, Me.PageSettings.Margins.Top + 1.0!, Me.PageSettings.Margins.Left + 0.1, Me.PageSettings.Margins.Top + (10.25))
    Me.CurrentPage.DrawLine(Me.PageSettings.Margins.Left + (7.88), Me.PageSettings.Margins.Top + 1.0!, Me.PageSettings.Margins.Left + (7.88), Me.PageSettings.Margins.Top + (10.25))
  End Sub

  Private Sub grpPageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpPageHeader.Format
    Dim aryAdditionalData As CommonDBLayer.Arrayset = Nothing
    Dim strSqlString As String

    ' The shipper name is appended to Field30 after ", ". When the query fails, Field30 is left
    ' unchanged.
    strSqlString = "SELECT PrintPaperWork2.FedExShipperName " &
                   "FROM PrintPaperWork2 " &
                   "WHERE PrintPaperWork2.ShipmentID = " & ShipmentID

    If Sys.objCommonDB.OpenArraySet(strSqlString, aryAdditionalData) Then
      Field30.Text = CC(Field30.Text) & ", " & aryAdditionalData.DefField("FedExShipperName").Value(-1)
    End If


  End Sub

  Private Sub grpPageHeader_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpPageHeader.BeforePrint
    ' Produces "3  Page n of m Pages" from the bound page and total-page values, with the leading
    ' "3" written literally.
    txtPages.Text = "3  Page " & NC(txtPages.Value) & " of " & NC(txtTotalPageCount.Value) & " Pages"
  End Sub

End Class
