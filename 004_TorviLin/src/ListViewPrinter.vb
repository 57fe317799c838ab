' Prints a ListView's column headers and items as a bordered table across the pages of a
' PrintDocument. The constructor copies the options and the page geometry. DrawDataGridView draws
' one page per call: Calculate measures once, DrawHeader draws the page number, title and header
' row, then DrawRows draws items until the page is full. Calculate splits the columns into bands
' that fit the printable width, and every row is printed once for each band. A True result means
' another page is needed. CurrentRow and PageNumber are Shared, so every instance shares and
' resets the same print progress.
Imports System.Drawing.Printing
Public Class ListViewPrinter
    ''' <summary>
    ''' The ListView being printed; only its columns, items, font, colors and GridLines setting are
    ''' read.
    ''' </summary>
    Private TheDataGridView As System.Windows.Forms.ListView
    Private ThePrintDocument As System.Drawing.Printing.PrintDocument
    Private IsCenterOnPage As Boolean
    Private IsWithTitle As Boolean
    Private TheTitleText As String
    Private TheTitleFont As Font
    Private TheTitleColor As Color
    Private IsWithPaging As Boolean
    Sub New(ByVal aDataGridView As ListView, ByVal aPrintDocument As PrintDocument, _
            ByVal CenterOnPage As Boolean, ByVal WithTitle As Boolean, _
            ByVal aTitleText As String, ByVal aTitleFont As Font, _
            ByVal aTitleColor As Color, ByVal WithPaging As Boolean)
        TheDataGridView = aDataGridView
        ThePrintDocument = aPrintDocument
        IsCenterOnPage = CenterOnPage
        IsWithTitle = WithTitle
        TheTitleText = aTitleText
        TheTitleFont = aTitleFont
        TheTitleColor = aTitleColor
        IsWithPaging = WithPaging
        ' PageNumber and CurrentRow are Shared, so constructing any printer restarts the page
        ' count and row position for all instances.
        PageNumber = 0

        ' PaperSize always reports portrait dimensions, so in landscape the two are swapped and
        ' PageWidth stays the horizontal extent that is compared with the column widths.
        If ThePrintDocument.DefaultPageSettings.Landscape = False Then
            PageWidth = ThePrintDocument.DefaultPageSettings.PaperSize.Width
            PageHeight = ThePrintDocument.DefaultPageSettings.PaperSize.Height
        Else
            PageHeight = ThePrintDocument.DefaultPageSettings.PaperSize.Width
            PageWidth = ThePrintDocument.DefaultPageSettings.PaperSize.Height
        End If

        LeftMargin = ThePrintDocument.DefaultPageSettings.Margins.Left
        TopMargin = ThePrintDocument.DefaultPageSettings.Margins.Top
        RightMargin = ThePrintDocument.DefaultPageSettings.Margins.Right
        BottomMargin = ThePrintDocument.DefaultPageSettings.Margins.Bottom
        CurrentRow = 0
    End Sub
    ''' <summary>
    ''' Shared item index where the next DrawRows call resumes; it is rewound to 0 after each band.
    ''' </summary>
    Private Shared CurrentRow As Integer
    ''' <summary>
    ''' Shared count of printed pages; DrawHeader raises it only when paging is on, and DrawRows
    ''' resets it after the last band.
    ''' </summary>
    Private Shared PageNumber As Integer
    Private PageWidth As Integer
    Private PageHeight As Integer
    Private LeftMargin As Integer
    Private TopMargin As Integer
    Private RightMargin As Integer
    Private BottomMargin As Integer
    ''' <summary>
    ''' Vertical drawing position on the current page; DrawHeader sets it back to TopMargin on each
    ''' page.
    ''' </summary>
    Private CurrentY As Single
    Private RowHeaderHeight As Single
    ''' <summary>
    ''' Calculate appends one height per item for each column, so this holds columns times items
    ''' entries. DrawRows reads only index CurrentRow. Every entry measures the same sample string
    ''' in the list font, so all entries are equal.
    ''' </summary>
    Private RowsHeight As List(Of Single) = New List(Of Single)
    ''' <summary>
    ''' Per-column width, indexed by column number, including hidden columns.
    ''' </summary>
    Private ColumnsWidth As List(Of Single) = New List(Of Single)
    ''' <summary>
    ''' Sum of the widths of the visible columns only.
    ''' </summary>
    Private TheDataGridViewWidth As Single
    ''' <summary>
    ''' Measures every column and then groups the columns into page-wide bands; the bands and widths
    ''' are kept for all later pages and runs.
    ''' </summary>
    Private Sub Calculate(ByVal g As Graphics)
        ' Skipped once the bands have been calculated.
        If mColumnPoints.Count <> 0 Then Exit Sub
        Dim TheSize As New SizeF
        Dim vCellSize As New SizeF
        TheDataGridViewWidth = 0

        Dim TheHeaderCellSize As Single
        Dim I As Integer
        Dim J As Integer
        Dim TheHeaderFont As Font
        Dim TheCellFont As Font
        ' Each column's width is the widest of its header text and all of its cell texts in the
        ' list font. RowHeaderHeight ends up as the height of the last column's header text.
        For J = 0 To TheDataGridView.Columns.Count - 1
            TheHeaderFont = TheDataGridView.Font
            TheSize = g.MeasureString(TheDataGridView.Columns(J).Text, TheHeaderFont)
            TheHeaderCellSize = TheSize.Width
            RowHeaderHeight = TheSize.Height
            For I = 0 To TheDataGridView.Items.Count - 1
                TheCellFont = TheDataGridView.Font
                ' Measuring a fixed sample string gives one line height for the font, whatever the
                ' cell holds.
                vCellSize = g.MeasureString("Anything", TheCellFont)
                RowsHeight.Add(vCellSize.Height)

                TheSize = g.MeasureString(CellText(I, J), _
                    TheCellFont)
                ' keep the biggest cell size (width) in the column
                If TheSize.Width > TheHeaderCellSize Then _
                    TheHeaderCellSize = TheSize.Width
            Next
            ' A column 3 pixels wide or less counts as hidden. Its width is still recorded so that
            ' ColumnsWidth stays indexed by column number, but it adds nothing to the total and is
            ' skipped when drawing.
            If TheDataGridView.Columns.Item(J).Width > 3 Then _
                TheDataGridViewWidth += TheHeaderCellSize
            ColumnsWidth.Add(TheHeaderCellSize)
        Next

        Dim mStartIndex As Integer
        Dim mEndIndex As Integer

        ' mStartIndex becomes the first visible column, or stays 0 if none is visible.
        mStartIndex = 0
        For I = 0 To TheDataGridView.Columns.Count - 1
            If TheDataGridView.Columns.Item(I).Width > 3 Then
                mStartIndex = I
                Exit For
            End If
        Next
        ' mEndIndex is one past the last visible column, or Columns.Count if none is visible.
        mEndIndex = TheDataGridView.Columns.Count
        For I = TheDataGridView.Columns.Count - 1 To 0 Step -1
            If TheDataGridView.Columns.Item(I).Width > 3 Then
                mEndIndex = I + 1
                Exit For
            End If
        Next

        Dim mCurrentWidth As Single
        mCurrentWidth = TheDataGridViewWidth
        Dim mMaxWidth As Single
        mMaxWidth = PageWidth - LeftMargin - RightMargin
        ' Columns are split only when the visible total exceeds the printable width. Otherwise
        ' there is a single band from the first to the last visible column.
        If TheDataGridViewWidth > mMaxWidth Then
            mCurrentWidth = 0
            For I = 0 To TheDataGridView.Columns.Count - 1
                If TheDataGridView.Columns.Item(I).Width > 3 Then
                    mCurrentWidth += ColumnsWidth(I)
                    ' Columns are added greedily until one overflows; the band closes before that
                    ' column, and a new band starts with it. The I > mStartIndex test lets a
                    ' single column wider than the page form its own band instead of an empty one.
                    ' Example: printable width 700 and widths 300, 300, 200 give a band {0,2} of
                    ' width 600, then a band {2,3} of width 200.
                    If mCurrentWidth > mMaxWidth AndAlso I > mStartIndex Then
                        mCurrentWidth -= ColumnsWidth(I)
                        mColumnPoints.Add(New Integer() {mStartIndex, mEndIndex})
                        mColumnPointsWidth.Add(mCurrentWidth)
                        mStartIndex = I
                        mCurrentWidth = ColumnsWidth(I)
                    End If
                End If
                ' Hidden columns leave the width alone but still move the exclusive end forward.
                mEndIndex = I + 1
            Next
        End If
        ' The open band is always stored, so there is at least one band; with no columns at all it
        ' is {0,0} with width 0.
        mColumnPoints.Add(New Integer() {mStartIndex, mEndIndex})
        mColumnPointsWidth.Add(mCurrentWidth)
        mColumnPoint = 0
    End Sub
    ''' <summary>
    ''' Index of the band being printed; mColumnPoints holds {first, one-past-last} column pairs and
    ''' mColumnPointsWidth holds their visible widths at the same index.
    ''' </summary>
    Private mColumnPoint As Integer
    Private mColumnPoints As List(Of Integer()) = New List(Of Integer())
    Private mColumnPointsWidth As List(Of Single) = New List(Of Single)
    ''' <summary>
    ''' In a ListView, SubItems(0) is the item's own text, so column 0 prints the item text. A
    ''' column beyond the item's subitems prints as empty.
    ''' </summary>
    Private Function CellText(ByVal Row As Integer, ByVal Column As Integer) As String
        If Column >= TheDataGridView.Items(Row).SubItems.Count Then Return ""
        Return TheDataGridView.Items(Row).SubItems(Column).Text
    End Function
    ''' <summary>
    ''' Draws, from the top margin down, the optional page number and title and then the header row
    ''' of the current band, leaving CurrentY below them for DrawRows.
    ''' </summary>
    Private Sub DrawHeader(g As Graphics)
        CurrentY = TopMargin
        Dim HeaderCellSize As Single
        ' print the page number
        If IsWithPaging = True Then
            PageNumber += 1
            Dim PageNumText As String
            PageNumText = "Page " & PageNumber.ToString
            Dim PageNumStringFormat As New StringFormat()
            PageNumStringFormat.Trimming = StringTrimming.Word
            PageNumStringFormat.FormatFlags = StringFormatFlags.NoWrap _
                Or StringFormatFlags.LineLimit Or StringFormatFlags.NoClip
            PageNumStringFormat.Alignment = StringAlignment.Far
            ' The page-number font is created and disposed on each page.
            Dim PageNumFont As New Font("Tahoma", 8, FontStyle.Regular, GraphicsUnit.Point)
            Dim PageNumRect As New RectangleF(LeftMargin, CurrentY, _
                PageWidth - RightMargin - LeftMargin, _
                g.MeasureString(PageNumText, PageNumFont).Height)
            g.DrawString(PageNumText, PageNumFont, Brushes.Black, _
                PageNumRect, PageNumStringFormat)
            CurrentY += g.MeasureString(PageNumText, PageNumFont).Height
            PageNumFont.Dispose()
            PageNumStringFormat.Dispose()
        End If

        ' print the title
        If IsWithTitle = True Then
            Dim TitleStringFormat As New StringFormat()
            TitleStringFormat.Trimming = StringTrimming.Word
            TitleStringFormat.FormatFlags = StringFormatFlags.NoWrap _
                Or StringFormatFlags.LineLimit Or StringFormatFlags.NoClip
            ' The title is centered or left-aligned across the full printable width, not just the
            ' band.
            If IsCenterOnPage Then TitleStringFormat.Alignment = StringAlignment.Center _
            Else TitleStringFormat.Alignment = StringAlignment.Near
            Dim TitleRect As New RectangleF(LeftMargin, CurrentY, _
                PageWidth - RightMargin - LeftMargin, _
                g.MeasureString(TheTitleText, TheTitleFont).Height)
            Dim TitleBrush As New SolidBrush(TheTitleColor)
            g.DrawString(TheTitleText, TheTitleFont, TitleBrush, _
                TitleRect, TitleStringFormat)
            CurrentY += g.MeasureString(TheTitleText, TheTitleFont).Height
            TitleBrush.Dispose()
            TitleStringFormat.Dispose()
        End If
        Dim CurrentX As Single
        CurrentX = LeftMargin
        ' Centering shifts the band right by half of the unused printable width. Example:
        ' printable width 700 and band width 600 give LeftMargin + 50.
        If IsCenterOnPage Then CurrentX += (PageWidth - RightMargin - LeftMargin - mColumnPointsWidth.Item(mColumnPoint)) / 2
        Dim TheForeColor As Color
        TheForeColor = Me.TheDataGridView.ForeColor
        If TheForeColor.IsEmpty = True Then TheForeColor = Me.TheDataGridView.ForeColor
        Dim CellBrush = New SolidBrush(TheForeColor)
        Dim TheBackColor As Color
        ' The header strip uses the system control color, not the list's BackColor.
        TheBackColor = SystemColors.Control
        Dim CellBackBrush = New SolidBrush(TheBackColor)
        Dim cellPen As Pen = New Pen(Color.Black, 1)
        Dim TheHeaderFont As Font
        TheHeaderFont = Me.TheDataGridView.Font
        Dim rect As New RectangleF(CurrentX, CurrentY, mColumnPointsWidth(mColumnPoint), RowHeaderHeight)
        g.FillRectangle(CellBackBrush, rect)
        Dim CellStringFormat As New StringFormat()
        CellStringFormat.Trimming = StringTrimming.Word
        CellStringFormat.FormatFlags = StringFormatFlags.NoWrap _
            Or StringFormatFlags.LineLimit Or StringFormatFlags.NoClip

        ' GetValue(0) and GetValue(1) give the band's first column and its exclusive end.
        For j As Integer = mColumnPoints.Item(mColumnPoint).GetValue(0) To mColumnPoints.Item(mColumnPoint).GetValue(1) - 1
            ' Skipping hidden columns keeps CurrentX moving only by visible widths, which matches
            ' mColumnPointsWidth.
            If TheDataGridView.Columns(j).Width <= 3 Then Continue For
            HeaderCellSize = ColumnsWidth(j)
            If TheDataGridView.Columns(j).TextAlign = HorizontalAlignment.Right Then
                CellStringFormat.Alignment = StringAlignment.Far
            ElseIf TheDataGridView.Columns(j).TextAlign = HorizontalAlignment.Center Then
                CellStringFormat.Alignment = StringAlignment.Center
            Else
                CellStringFormat.Alignment = StringAlignment.Near
            End If
            Dim CellRect As New RectangleF(CurrentX, CurrentY, _
                HeaderCellSize, RowHeaderHeight)
            g.DrawString(TheDataGridView.Columns(j).Text, TheHeaderFont, _
                CellBrush, CellRect, CellStringFormat)
            ' Header borders appear only when the ListView shows grid lines; DrawRows always draws
            ' gray cell borders.
            If TheDataGridView.GridLines = True Then
                g.DrawRectangle(cellPen, CurrentX, CurrentY, _
                    HeaderCellSize, RowHeaderHeight)
            End If
            CurrentX += HeaderCellSize
        Next
        CurrentY += RowHeaderHeight
        CellBrush.Dispose()
        CellBackBrush.Dispose()
        cellPen.Dispose()
        CellStringFormat.Dispose()
    End Sub
    ''' <summary>
    ''' Draws rows of the current band from CurrentRow on. It returns True if the page filled before
    ''' the rows ran out, or if more bands remain; it returns False only after the last row of the
    ''' last band.
    ''' </summary>
    Private Function DrawRows(g As Graphics) As Boolean
        Dim TheCellFont As Font
        Dim Pen1 As Pen = New Pen(Color.Gray, 1)
        Dim CellSize As Single
        Dim CellStringFormat As New StringFormat()
        CellStringFormat.Trimming = StringTrimming.Word
        CellStringFormat.FormatFlags = StringFormatFlags.NoWrap _
            Or StringFormatFlags.LineLimit
        While CurrentRow < TheDataGridView.Items.Count
            TheCellFont = Me.TheDataGridView.Font

            Dim TheForeColor As Color
            TheForeColor = Me.TheDataGridView.ForeColor
            Dim CellBrush = New SolidBrush(TheForeColor)
            Dim TheBackColor As Color
            TheBackColor = Me.TheDataGridView.BackColor
            Dim CellBackBrush = New SolidBrush(TheBackColor)
            ' Both background brushes use the list BackColor, so even and odd rows get the same
            ' fill.
            Dim AlternatingCellBackBrush = New SolidBrush(TheBackColor)
            Dim CurrentX As Single
            CurrentX = LeftMargin
            If IsCenterOnPage Then CurrentX += (PageWidth - RightMargin - LeftMargin - mColumnPointsWidth.Item(mColumnPoint)) / 2
            Dim rect As New RectangleF(CurrentX, CurrentY, _
                        mColumnPointsWidth(mColumnPoint), RowsHeight(CurrentRow))
            If CurrentRow Mod 2 = 0 Then
                g.FillRectangle(CellBackBrush, rect)
            Else
                g.FillRectangle(AlternatingCellBackBrush, rect)
            End If

            For J As Integer = mColumnPoints.Item(mColumnPoint).GetValue(0) To mColumnPoints.Item(mColumnPoint).GetValue(1) - 1
                If TheDataGridView.Columns(J).Width <= 3 Then Continue For
                If TheDataGridView.Columns(J).TextAlign = HorizontalAlignment.Right Then
                    CellStringFormat.Alignment = StringAlignment.Far
                ElseIf TheDataGridView.Columns(J).TextAlign = HorizontalAlignment.Center Then
                    CellStringFormat.Alignment = StringAlignment.Center
                Else
                    CellStringFormat.Alignment = StringAlignment.Near
                End If
                CellSize = ColumnsWidth(J)
                Dim cellRect As New RectangleF(CurrentX, CurrentY, CellSize, RowsHeight(CurrentRow))
                g.DrawString(CellText(CurrentRow, J), _
                    TheCellFont, CellBrush, cellRect, CellStringFormat)
                g.DrawRectangle(Pen1, CurrentX, CurrentY, CellSize, RowsHeight(CurrentRow))
                CurrentX += CellSize
            Next
            CellBrush.Dispose()
            CellBackBrush.Dispose()
            AlternatingCellBackBrush.Dispose()
            CurrentY += RowsHeight(CurrentRow)

            ' The page-full test runs after the row is drawn, so the row that crosses the limit is
            ' printed and the next page starts after it. Example: PageHeight 1100 with margins of
            ' 100 gives a limit of 900.
            If CInt(CurrentY) > (PageHeight - TopMargin - BottomMargin) Then
                CurrentRow += 1
                Pen1.Dispose()
                CellStringFormat.Dispose()
                Return True
            End If
            CurrentRow += 1
        End While
        Pen1.Dispose()
        CellStringFormat.Dispose()
        ' All rows are done for this band, so the rows are rewound and the next band begins; its
        ' columns then start on a new page.
        CurrentRow = 0
        mColumnPoint += 1
        ' After the last band, the band index and page count are reset and False ends the job. The
        ' measured bands are kept, so a later run draws without measuring again.
        If mColumnPoint = mColumnPoints.Count Then
            mColumnPoint = 0
            PageNumber = 0
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Call once per page with that page's Graphics; the first call's Graphics does all the
    ''' measuring. The result says whether more pages follow.
    ''' </summary>
    Public Function DrawDataGridView(ByVal g As Graphics) As Boolean

        Calculate(g)


        DrawHeader(g)
        Return DrawRows(g)
    End Function
End Class
