Option Explicit On

Imports CommonDBLayer
Imports System.Drawing.Printing

Public Class frmQuery

    Public objSWCommonDB As CommonDBLayer.clsCommonDBLayer
    Public colSelect As Collection
    Public arrData As Object
    Public TableNumber As Long

    Private pintLastX As Integer
    Private pintLastY As Integer
    Private pbolDragging As Boolean = False
    Public m_arsQBProperties As CommonDBLayer.Arrayset
    Private m_intCopies As Integer = 1

    Private m_lngBordersHorizontal As Long
    Private m_lngBordersVertical As Long
    Private MyDataGridViewPrinter As DataGridViewPrinter


    ' PRINTING
    Private Sub PageSetup()
        Dim frmSetup As frmPageSetup
        frmSetup = New frmPageSetup()
        With frmSetup
            .m_arsQBProperties = m_arsQBProperties
            .Copies = m_intCopies
            .ShowDialog()
            ' Copies and properties are taken back only when the setup form reports OK2Save. The
            ' title follows the possibly changed heading.
            If .OK2Save Then
                m_intCopies = .Copies
                m_arsQBProperties = .m_arsQBProperties
                Me.Text = CStr(m_arsQBProperties.DefField("Heading").Value())
            End If
        End With
    End Sub

    'PRINTING
    Private Function SetupThePrinting(ByVal v_strTitle As String, ByVal v_intCopies As Integer, _
                                      ByVal v_blnLandScape As Boolean, ByVal v_strPaperName As String) As Boolean

        Dim MyPrintDialog As New PrintDialog()
        Dim CustomPaper As PaperSize
        ' Only a cancelled dialog returns False.
        SetupThePrinting = True
        MyPrintDialog.AllowCurrentPage = False
        MyPrintDialog.AllowPrintToFile = False
        MyPrintDialog.AllowSelection = False
        MyPrintDialog.AllowSomePages = False
        MyPrintDialog.PrintToFile = False
        MyPrintDialog.ShowHelp = False
        MyPrintDialog.ShowNetwork = False

        ' Sets the number of copies on the Printer Settings.
        MyPrintDialog.PrinterSettings.Copies = CShort(v_intCopies)
        ' Landscape is used whenever the stored PageOrient is anything but "P".
        MyPrintDialog.PrinterSettings.DefaultPageSettings.Landscape = v_blnLandScape

        ' Defines paper size and sets up a custom paper size.
        CustomPaper = New PaperSize("Custom Paper size", 0, 0)
        ' The paper is chosen by name: "Letter" when PageSize is "L", otherwise "Legal".
        MyPrintDialog.PrinterSettings.DefaultPageSettings.PaperSize = CustomPaper
        MyPrintDialog.PrinterSettings.DefaultPageSettings.PaperSize.PaperName = v_strPaperName

        ' Determines whether to print or not print.
        If MyPrintDialog.ShowDialog() <> DialogResult.OK Then
            SetupThePrinting = False
        Else
            MyPrintDocument.DocumentName = v_strTitle
            ' Sets the printer settings according to print dialog.
            MyPrintDocument.PrinterSettings = MyPrintDialog.PrinterSettings


            ' Sets the page settings of the Print Document according to print
            ' dialog.
            MyPrintDocument.DefaultPageSettings = MyPrintDialog.PrinterSettings.DefaultPageSettings
            MyPrintDocument.DefaultPageSettings.Landscape = v_blnLandScape
            ' The dialog keeps only a 0 x 0 custom paper: the printer's paper of the stored kind (Letter or Legal) gives the size.
            MyPrintDocument.DefaultPageSettings.PaperSize = If(MyPrintDocument.PrinterSettings.PaperSizes.Cast(Of PaperSize).FirstOrDefault(Function(p) p.Kind.ToString = v_strPaperName), MyPrintDocument.DefaultPageSettings.PaperSize)
            ' Margins are set after copying the dialog page settings, so they override any margins
            ' chosen there.
            MyPrintDocument.DefaultPageSettings.Margins = _
                          New Margins(40, 40, 40, 40)

            ' Sets the font to be used to print the DataGrid.
            MyDataGridViewPrinter = New DataGridViewPrinter(Me.flxQuery, MyPrintDocument, _
                                        False, True, v_strTitle, _
                                        New Font("Tahoma", 18, FontStyle.Bold, GraphicsUnit.Point), _
                                        Color.Black, True)
        End If

    End Function

    'PRINTING
    Private Sub PrintReport(ByVal v_strTitle As String)
        'Allow user to choose printer and setup
        If SetupThePrinting(v_strTitle, m_intCopies, _
                        m_arsQBProperties.DefField("PageOrient").Value() <> "P", IIf(m_arsQBProperties.DefField("PageSize").Value() = "L", "Letter", "Legal")) Then
            ' Initialize the MyDataGridViewPrinter object then print.
            MyPrintDocument.Print()
        End If
    End Sub

    ' Administrates the DataGrid printing.
    Private Sub MyPrintDocument_PrintPage(ByVal sender As Object, _
                       ByVal e As PrintPageEventArgs) _
                       Handles MyPrintDocument.PrintPage
        ' DrawDataGridView returns True while rows remain for another page; leaving HasMorePages
        ' False ends the job. MyDataGridViewPrinter is only created after the print dialog is
        ' confirmed, so this handler relies on Print being called only from that path.
        ' Mono draws a printed page's text in points and its lines and boxes in hundredths of an inch: both are
        ' taken in points and scaled to hundredths, so the text stays in its cells.
        e.Graphics.PageUnit = GraphicsUnit.Point : e.Graphics.ScaleTransform(0.72F, 0.72F)
        If MyDataGridViewPrinter.DrawDataGridView(e.Graphics) Then
            e.HasMorePages = True
        End If
    End Sub

    Private Sub ResetWidth()

    End Sub

    Private Sub Form_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim lngCntRow2 As Integer
        Dim lngCntCol2 As Integer
        Dim lngColCnt As Integer

        Dim lngRowCnt As Integer
        Dim strTmp As String

        Dim c2Width As Integer
        Dim tmpColumn As DataGridViewColumn
        Dim tmpRow As DataGridViewRow

        ' m_arsQBProperties, colSelect and arrData must be assigned before the form loads.
        Me.Text = CStr(m_arsQBProperties.DefField("Heading").Value())

        ' The fallback border sizes are used by Form_Resize to fit the grid.
        If Not GetBorders(Me, m_lngBordersHorizontal, m_lngBordersVertical) Then
            m_lngBordersHorizontal = 7
            m_lngBordersVertical = 25
        End If

        With Me.flxQuery

            'clear the rows and columns
            .Rows.Clear()
            ' The four designer columns are discarded; the grid is rebuilt from colSelect.
            .Columns.Clear()

            'Set the column widths
            lngColCnt = Me.colSelect.Count
            For lngCntCol2 = 1 To lngColCnt

                If (Me.colSelect(lngCntCol2).Size >= 975 And Me.colSelect(lngCntCol2).Size <= 1025) And Not IsNothing(Me.arrData) Then
                    strTmp = "" & Me.arrData(0, lngCntCol2 - 1)
                    If Len(Me.colSelect(lngCntCol2).Title) > Len("" & Me.arrData(0, lngCntCol2 - 1)) Then
                        strTmp = Me.colSelect(lngCntCol2).Title
                    End If
                End If

                tmpColumn = New DataGridViewColumn
                tmpColumn.HeaderText = Me.colSelect(lngCntCol2).Title
                ' Size goes through Twips2Pixel here and comes back through Pixel2Twips on close,
                ' so the two conversions must stay inverse or widths drift on each open.
                tmpColumn.Width = Twips2Pixel(Me.colSelect(lngCntCol2).Size)
                tmpColumn.CellTemplate = New DataGridViewTextBoxCell
                ' FieldType "N" is right-aligned; every other type is left-aligned.
                If Me.colSelect(lngCntCol2).FieldType = "N" Then
                    tmpColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Else
                    tmpColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End If
                .Columns.Add(tmpColumn)

            Next

            'Now put the data in the grid
            If Not IsNothing(Me.arrData) Then
                lngColCnt = UBound(Me.arrData, 1)
                lngRowCnt = UBound(Me.arrData, 2)
                ' The first dimension of arrData indexes rows and the second indexes fields. Row 0
                ' is shown as data too.
                For lngCntRow2 = 0 To lngColCnt
                    tmpRow = New DataGridViewRow
                    ' The row height is fixed because users cannot resize rows. It is at least the font's height
                    ' with the cell's borders and padding, which Mono needs to draw the text at all.
                    tmpRow.Height = Math.Max(17, Me.flxQuery.Font.Height + 5)
                    tmpRow.CreateCells(Me.flxQuery)
                    tmpRow.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
                    For c2Width = 0 To lngRowCnt
                        ' Nothing values leave the cell empty and skip formatting.
                        If Not IsNothing(Me.arrData(lngCntRow2, c2Width)) Then
                            ' colSelect is 1-based while cells are 0-based. arrData must have no
                            ' more fields than colSelect has entries.
                            If (Len(Me.colSelect(c2Width + 1).FieldFormat) > 0) Then
                                tmpRow.Cells(c2Width).Value = Format(Me.arrData(lngCntRow2, c2Width), CStr(Me.colSelect(c2Width + 1).FieldFormat))
                            Else
                                tmpRow.Cells(c2Width).Value = Me.arrData(lngCntRow2, c2Width)
                            End If
                        End If
                    Next
                    Me.flxQuery.Rows.Add(tmpRow)
                Next lngCntRow2
            End If

        End With

    End Sub

    Private Sub Form_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize

        Me.ToolStrip1.SetBounds(0, 0, Me.Width - 125, Me.ToolStrip1.Height)
        ' This keeps the grid from getting a zero or negative height when the form is shrunk.
        If Me.Height - m_lngBordersVertical - Me.ToolStrip1.Height > 0 Then
            Me.flxQuery.SetBounds(0, Me.ToolStrip1.Height, Me.Width - (m_lngBordersHorizontal * 2), Me.Height - m_lngBordersVertical - Me.ToolStrip1.Height)
        End If

    End Sub

    Private Sub Form_Unload(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        Dim lngCount As Integer

        With Me.flxQuery

            For lngCount = 1 To Me.colSelect.Count
                ' Columns are matched by creation index, not DisplayIndex, so each entry gets back
                ' the width of its own column even if the user dragged it elsewhere. FieldOrder
                ' becomes the collection position.
                Me.colSelect(lngCount).Size = Pixel2Twips(Me.flxQuery.Columns(lngCount - 1).Width)
                Me.colSelect(lngCount).FieldOrder = lngCount
            Next

        End With

    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdPrint_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrint.Click

        Call PrintReport(CStr(m_arsQBProperties.DefField("Heading").Value()))

    End Sub

    Private Sub cmdProperties_Click(sender As System.Object, e As System.EventArgs) Handles cmdProperties.Click

        Call PageSetup()

    End Sub

    Private Sub cmdReset_Click(sender As System.Object, e As System.EventArgs) Handles cmdReset.Click

        Call ResetWidth()

    End Sub
End Class
