' Fills an ActiveReports section report that prints an acceptance checklist for one shipment and
' marks the answers saved for it earlier. ReportStart loads the saved checklist header and its
' answers into two Arrayset fields. It binds the checklist questions of the chosen type as the
' data source and fills the waybill and airport fields from the shipment. For each question row,
' Format looks up that row's saved answer to shade a Yes, No or N/A box, and BeforePrint then
' places the boxes and a dotted leader line against the wrapped description. The footer reuses the
' saved header for comments, date, signature image and signer, so Sys, CheckListType and
' ShipmentID must be set before the report runs.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports CommonSystem
Imports CommonDBLayer

Public Class CheckLists
    Public Sys As clsSystem
    Public CheckListType As String
    Public ShipmentID As Long
    ''' <summary>
    ''' Saved checklist header for this type and shipment, loaded in ReportStart and read by
    ''' Detail1_Format and the footer, so those handlers depend on ReportStart having run first.
    ''' </summary>
    Private m_arsCheckListsSaved As Arrayset = Nothing
    ''' <summary>
    ''' Saved answers, one row per question. Detail1_Format rewinds and scans this set again for
    ''' every detail row.
    ''' </summary>
    Private m_arsCheckListsSavedDetail As Arrayset = Nothing

    Private Sub CheckLists_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim rs As DataSet = Nothing
        Dim arsShipment As Arrayset = Nothing


        Dim strSQL As String

        strSQL = "SELECT RowID, Comments, EmployeeID, CreatedDate FROM CheckListsSaved WHERE CheckListType = '" & Utility.ApConv(Me.CheckListType) & "' AND ShipmentID = " & Me.ShipmentID
        Call Sys.objCommonDB.OpenArraySet(strSQL, Me.m_arsCheckListsSaved)
        ' Only the RowID of the current (first) saved header is used if several rows match.
        If Not m_arsCheckListsSaved.IsEmptySet Then
            strSQL = "SELECT CheckLists_RowID, chkYes, chkNo, chkNA FROM CheckListsSavedDetail WHERE CheckListsSaved_RowID = " & m_arsCheckListsSaved.DefField("RowID").Value()
        Else
            ' With no saved header, a RowID of -1 is queried so the detail Arrayset is still
            ' opened on both paths.
            strSQL = "SELECT CheckLists_RowID, chkYes, chkNo, chkNA FROM CheckListsSavedDetail WHERE CheckListsSaved_RowID = -1"
        End If
        Call Sys.objCommonDB.OpenArraySet(strSQL, Me.m_arsCheckListsSavedDetail)

        ' Ordering by ListOrder then SubOrder gives the printed sequence of questions.
        strSQL = "SELECT RowID, Section1, ListOrder, SubOrder, Description, chkYes, chkNo, chkNA, PageBreakAfter FROM CheckLists WHERE CheckListType = '" & Utility.ApConv(Me.CheckListType) & "' ORDER BY ListOrder, SubOrder"
        If Sys.objHazCommonDB.OpenDataSet(strSQL, rs, "ChecklistsData") = True Then
            rs.DataSetName = "Checklists"
            Me.DataSource = rs
            Me.DataMember = "ChecklistsData"
        End If
        ' The waybill defaults to the shipment number when it is positive, and is replaced below
        ' only by a non-blank WayBill value.
        txtWayBill.Text = IIf(ShipmentID > 0, ShipmentID, "")
        txtOrigin.Text = ""
        txtDestination.Text = ""

        strSQL = "SELECT WayBill, AirPortDep, AirPortArr FROM Shipments WHERE ShipmentID = " & ShipmentID
        If Sys.objCommonDB.OpenArraySet(strSQL, arsShipment) Then
            If arsShipment.IsEmptySet = False Then
                If Len(Trim(arsShipment.DefField("WayBill").Value())) > 0 Then
                    txtWayBill.Text = arsShipment.DefField("WayBill").Value()
                End If
                txtOrigin.Text = arsShipment.DefField("AirPortDep").Value()
                txtDestination.Text = arsShipment.DefField("AirPortArr").Value()
            End If
        End If

    End Sub

    Private Sub Detail1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.BeforePrint
        ' Each box is bottom-aligned to the description, 0.05 above its lower edge, so it sits on
        ' the last wrapped line.
        Me.chkYes.Top = Me.txtDescription.Height - Me.chkYes.Height - 0.05
        Me.chkNo.Top = Me.txtDescription.Height - Me.chkNo.Height - 0.05
        Me.chkNA.Top = Me.txtDescription.Height - Me.chkNA.Height - 0.05

        ' The measured pixel width is divided by 96 to turn it into report units at 96 dpi.
        Dim dblMeasureWidth As Double = MeasureWidth(Me.txtDescription.Text, Me.txtDescription.Font.Name, Me.txtDescription.Font.Size) / 96
        If Me.txtDescription.Height > 0.35 Then
            dblMeasureWidth -= Me.txtDescription.Width * 2
        ElseIf Me.txtDescription.Height > 0.175 Then
            dblMeasureWidth -= Me.txtDescription.Width
        End If
        Me.lneDotted.X1 = Me.txtDescription.Left + dblMeasureWidth
        ' Y2 equals Y1 so the leader is horizontal at the boxes' bottom offset.
        Me.lneDotted.Y1 = Me.txtDescription.Height - 0.05
        Me.lneDotted.Y2 = Me.lneDotted.Y1
    End Sub

    ''' <summary>
    ''' Measures the single-line rendered width of the text through the Graphics of a 1x1 bitmap,
    ''' then disposes the bitmap, font and Graphics and returns the width alone.
    ''' </summary>
    Function MeasureWidth(ByVal BannerText As String, ByVal FontName As String, ByVal FontSize As Single) As Single
        Dim bmpTemp As System.Drawing.Bitmap
        Dim fntBanner As New System.Drawing.Font(FontName, FontSize)
        Dim intBannerWidth As Single
        Dim intBannerHeight As Single
        Dim graphicsText As System.Drawing.Graphics

        ' Create a Bitmap and get the Graphics to measure the text.
        bmpTemp = New System.Drawing.Bitmap(1, 1, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        graphicsText = System.Drawing.Graphics.FromImage(bmpTemp)

        ' Return font size of text.
        Dim sz As SizeF = graphicsText.MeasureString(BannerText, fntBanner)
        intBannerWidth = sz.Width
        intBannerHeight = sz.Height

        ' Clean up.
        graphicsText.Dispose()
        bmpTemp.Dispose()
        fntBanner.Dispose()

        Return intBannerWidth
    End Function

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Me.txtListOrder.Visible = True
        ' ListOrder 3 becomes "3.", and a positive SubOrder 2 makes it "3.2". A zero SubOrder
        ' leaves "3.", and a negative one hides the number.
        Me.txtListOrder.Text = Utility.CC(Me.txtListOrder.Text) & "."
        If Utility.NC(Me.txtSubOrder.Value) > 0 Then
            Me.txtListOrder.Text &= Utility.NC(Me.txtSubOrder.Value)
        ElseIf Utility.NC(Me.txtSubOrder.Value) < 0 Then
            Me.txtListOrder.Visible = False
        End If

        ' A box shows only where the question row's flag is nonzero. Back colours are reset on
        ' every row because the controls are reused across rows, and shading would otherwise carry
        ' over.
        Me.chkYes.Visible = Utility.NC(Me.txtYes.Value) <> 0
        Me.chkYes.BackColor = Color.Transparent
        Me.chkNo.Visible = Utility.NC(Me.txtNo.Value) <> 0
        Me.chkNo.BackColor = Color.Transparent
        Me.chkNA.Visible = Utility.NC(Me.txtNA.Value) <> 0
        Me.chkNA.BackColor = Color.Transparent

        If m_arsCheckListsSaved.IsEmptySet = False Then
            ' The scan is linear from the start for each row and matches on CheckLists_RowID.
            m_arsCheckListsSavedDetail.MoveFirst()

            Do While Not m_arsCheckListsSavedDetail.EOF
                If m_arsCheckListsSavedDetail.DefField("CheckLists_RowID").Value() = Utility.NC(Me.txtCheckLists_RowID.Value) Then
                    If m_arsCheckListsSavedDetail.DefField("chkYes").Value() <> 0 Then
                        Me.chkYes.BackColor = Color.Black
                    End If

                    If m_arsCheckListsSavedDetail.DefField("chkNo").Value() <> 0 Then
                        Me.chkNo.BackColor = Color.Black
                    End If

                    ' N/A is shaded when both Yes and No are zero, whatever the saved chkNA value.
                    If m_arsCheckListsSavedDetail.DefField("chkYes").Value() = 0 And m_arsCheckListsSavedDetail.DefField("chkNo").Value() = 0 Then
                        Me.chkNA.BackColor = Color.Black
                    End If

                    Exit Do
                End If
                m_arsCheckListsSavedDetail.MoveNext()
            Loop

            ' If no saved answer matches, the loop ends at EOF and N/A is shaded, so once a
            ' checklist is saved any unanswered question prints as N/A.
            If m_arsCheckListsSavedDetail.EOF Then
                Me.chkNA.BackColor = Color.Black
            End If
        End If
        ' The dotted leader is drawn only when at least one box is shown.
        Me.lneDotted.Visible = Me.chkYes.Visible Or Me.chkNo.Visible Or Me.chkNA.Visible

        ' NewPage is reset on every row so that a page break set for one row does not apply to
        ' later rows.
        Me.Detail1.NewPage = SectionReportModel.NewPage.None
        If Utility.NC(Me.txtPageBreakAfter.Value) <> 0 Then
            Me.Detail1.NewPage = SectionReportModel.NewPage.After
        End If
    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        ' The group header collapses to zero height when the section text is blank, so questions
        ' without a section leave no gap.
        Me.GroupHeader1.CanGrow = True
        If Len(Trim(Utility.CC(Me.lblSection.Text))) = 0 Then
            Me.GroupHeader1.CanGrow = False
            Me.GroupHeader1.Height = 0
        End If
    End Sub

    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format
        Dim strSQL As String
        Dim arsCheckLists As Arrayset = Nothing
        Dim arsShipments As Arrayset = Nothing

        strSQL = "SELECT EmployeeID, EmployeeName, Airportdep FROM Shipments WHERE ShipmentID = " & ShipmentID
        If (Sys.objCommonDB.OpenArraySet(strSQL, arsShipments)) Then
            If arsShipments.IsEmptySet = False Then
                Me.lblAirportDep.Text = arsShipments.DefField("AirportDep").Value()
                Me.lblEmployee.Text = arsShipments.DefField("EmployeeName").Value()

                If m_arsCheckListsSaved.IsEmptySet = False Then
                    Me.txtComments.Text = m_arsCheckListsSaved.DefField("Comments").Value()
                    ' CreatedDate prints as a year-month-day date followed by a 12-hour time with
                    ' AM/PM.
                    Me.lblDateValue.Text = Format(m_arsCheckListsSaved.DefField("CreatedDate").Value(), "yyyy-MM-dd") & " " & Format(m_arsCheckListsSaved.DefField("CreatedDate").Value(), "hh:mm tt")
                End If

                ' ------code added to show the signature 24/2/2020------------
                If Sys.objSecurity.CompanyID = "DELTA" Or Sys.objSecurity.CompanyID = "DELTAIATA" Or Sys.g_blnSignature Then
                    ' The signature path is built from the server path, company ID and the
                    ' employee ID from GetEmployeeID. The image is shown only when a saved header
                    ' exists and the file is present.
                    If m_arsCheckListsSaved.IsEmptySet = False AndAlso System.IO.File.Exists(Sys.SWServerPath & "Company\" & Sys.objSecurity.CompanyID & "\fsig\" & GetEmployeeID(Sys, m_arsCheckListsSaved.DefField("EmployeeID").Value()) & ".jpg") Then
                        Dim imgWidth As Double = Me.imgFacsig.Width
                        Dim imgHeight As Double = Me.imgFacsig.Height
                        Dim imgNewWidth As Double = 0
                        Dim imgNewHeight As Double = 0
                        Dim ratio As Double
                        Dim g As Bitmap = CType(Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.SWServerPath & "Company\" & Sys.objSecurity.CompanyID & "\fsig\" & GetEmployeeID(Sys, m_arsCheckListsSaved.DefField("EmployeeID").Value()) & ".jpg"))), Bitmap)
                        ' Native image size in inches is pixels divided by dpi.
                        imgNewWidth = g.Width / g.HorizontalResolution
                        imgNewHeight = g.Height / g.VerticalResolution
                        ' The smaller of the two scale ratios is used, so the image fits inside
                        ' the control with its aspect kept. A 2 by 1 control and a 4 by 1 image
                        ' give ratios 0.5 and 1, so the image scales to 2 by 0.5.
                        If (imgWidth / imgNewWidth) > (imgHeight / imgNewHeight) Then
                            ratio = imgHeight / imgNewHeight
                        Else
                            ratio = imgWidth / imgNewWidth
                        End If
                        imgNewWidth = imgNewWidth * ratio
                        imgNewHeight = imgNewHeight * ratio
                        Dim bm As Bitmap = New Bitmap(CType(imgNewWidth * 200, Integer), CType(imgNewHeight * 200, Integer), System.Drawing.Imaging.PixelFormat.Format24bppRgb)
                        bm.Dispose()
                        ' The image is resampled at 200 pixels per inch, e.g. 2 by 0.5 gives 400
                        ' by 100 pixels, and SetResolution makes it print at the computed size.
                        bm = New Bitmap(g, CType(imgNewWidth * 200, Integer), CType(imgNewHeight * 200, Integer))
                        bm.SetResolution(200, 200)
                        Me.imgFacsig.Visible = True
                        Me.imgFacsig.Image = bm
                        g.Dispose()
                    End If
                End If
                '--------------28/2/2020------------------
            End If
        End If

        Dim arsEmployee As Arrayset = Nothing

        ' The signer is looked up by company and by the encrypted employee ID stored in field4. A
        ' found full name replaces the employee name taken from the shipment.
        strSQL = "SELECT fullname, title from secusers WHERE CompanyID = '" & Utility.ApConv(Sys.objSecurity.CompanyID) &
                        "' and field4 = '" & Utility.ApConv(Utility.xx_crypt(m_arsCheckListsSaved.DefField("EmployeeID").Value())) & "'"

        If Sys.objCommonDB.OpenArraySet(strSQL, arsEmployee) = True AndAlso arsEmployee.IsEmptySet = True Then
            ' Nothing to do.
        Else
            Me.lblEmployee.Text = arsEmployee.DefField("fullname").Value()
        End If
    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format
        ' The header wording depends on CheckListType. DRY ICE hides the declaration label and the
        ' second header line and uses its own introductory text.
        If Me.CheckListType = "DRY ICE" Then
            Me.lblShippersDeclForDangGoods.Visible = False
            Me.lblHeaderLine2.Visible = False
            Me.lblHeaderLine1.Text = "A checklist is required for all shipments of dangerous goods (9.1.4) to enable proper acceptance checks to be made.  The following example checklist is provided to assist shippers and carriers with the acceptance of dry ice when packaged on its own or with non-dangerous goods."
            Me.lblHeader.Text = "ACCEPTANCE CHECKLIST FOR DRY ICE (Carbon Dioxide, solid)"

        ElseIf Me.CheckListType = "NON-RADIOACTIVE-DELTA" Then
            Me.lblHeader.Text = "DANGEROUS GOODS CHECKLIST FOR A NON-RADIOACTIVE-DELTA VALVIDOR SHIPMENT"
            Me.lblShippersDeclForDangGoods.Visible = Not (Me.CheckListType = "NON-RADIOACTIVE CFR")
        Else
            ' Any other type has its value inserted into the title.
            Me.lblHeader.Text = "DANGEROUS GOODS CHECKLIST FOR A " & Me.CheckListType & " SHIPMENT"
            Me.lblShippersDeclForDangGoods.Visible = Not (Me.CheckListType = "NON-RADIOACTIVE CFR")
        End If
    End Sub

End Class
