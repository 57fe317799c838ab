Imports System.Drawing.Printing

''' <summary>
''' Prints a DataGridView through a PrintDocument: call DrawDataGridView from PrintPage until it returns
''' False. Each page has the title (on the first page, or on every page with paging), the column headers
''' and as many visible rows as fit; columns keep their screen widths, scaled down to fit the page width.
''' </summary>
Public Class DataGridViewPrinter

    ''' <summary>
    ''' The grid is read afresh on every call, so column visibility, widths and rows are taken as
    ''' they stand at each page.
    ''' </summary>
    Private m_objGrid As DataGridView
    Private m_objDocument As PrintDocument
    Private m_blnCenterOnPage As Boolean
    Private m_blnWithTitle As Boolean
    Private m_strTitle As String
    Private m_objTitleFont As Font
    Private m_objTitleColor As Color
    Private m_blnWithPaging As Boolean
    ''' <summary>
    ''' Index into m_objGrid.Rows of the next row to print; it survives between calls, so each page
    ''' resumes where the previous one stopped.
    ''' </summary>
    Private m_intRow As Integer
    ''' <summary>
    ''' Page counter for the current print run: 1 on the first page, which decides whether the title
    ''' is drawn when paging is off.
    ''' </summary>
    Private m_intPage As Integer

    Public Sub New(ByVal aDataGridView As DataGridView, ByVal aPrintDocument As PrintDocument, ByVal CenterOnPage As Boolean, ByVal WithTitle As Boolean, ByVal aTitleText As String, ByVal aTitleFont As Font, ByVal aTitleColor As Color, ByVal WithPaging As Boolean)
        m_objGrid = aDataGridView
        m_objDocument = aPrintDocument
        m_blnCenterOnPage = CenterOnPage
        m_blnWithTitle = WithTitle
        m_strTitle = aTitleText
        m_objTitleFont = aTitleFont
        m_objTitleColor = aTitleColor
        m_blnWithPaging = WithPaging
        m_intRow = 0
        m_intPage = 0
    End Sub

    ''' <summary>
    ''' Draws the next page; True while rows remain for another page.
    ''' </summary>
    Public Function DrawDataGridView(ByVal g As Graphics) As Boolean
        ' Layout comes from the document's DefaultPageSettings, not from the Graphics passed in.
        Dim rctPage As Rectangle = m_objDocument.DefaultPageSettings.Bounds
        Dim objMargins As Margins = m_objDocument.DefaultPageSettings.Margins
        Dim sngLeft As Single = objMargins.Left
        Dim sngTop As Single = objMargins.Top
        Dim sngWidth As Single = rctPage.Width - objMargins.Left - objMargins.Right
        ' sngBottom is the lowest y a row may reach; the page number is drawn just below it,
        ' inside the bottom margin.
        Dim sngBottom As Single = rctPage.Height - objMargins.Bottom
        Dim colColumns As New List(Of DataGridViewColumn)
        Dim sngGridWidth As Single = 0
        Dim sngScale As Single = 1
        Dim sngRowHeight As Single
        Dim objRow As DataGridViewRow
        Dim objColumn As DataGridViewColumn

        m_intPage = m_intPage + 1
        For Each objColumn In m_objGrid.Columns
            If objColumn.Visible Then colColumns.Add(objColumn) : sngGridWidth = sngGridWidth + objColumn.Width
        Next
        ' Columns only shrink, never widen: a usable width of 650 and a grid of 800 give a scale
        ' of 0.8125, while a grid of 500 keeps scale 1.
        If sngGridWidth > sngWidth Then sngScale = sngWidth / sngGridWidth
        ' Centering uses the scaled width: with 650 usable and a 500-wide grid, left moves by (650
        ' - 500) / 2 = 75, while a scaled-down grid already fills the width and moves by 0.
        If m_blnCenterOnPage Then sngLeft = sngLeft + (sngWidth - sngGridWidth * sngScale) / 2

        If m_blnWithTitle And (m_intPage = 1 Or m_blnWithPaging) Then
            ' The title stays at the left margin even when the grid is centered.
            g.DrawString(m_strTitle, m_objTitleFont, New SolidBrush(m_objTitleColor), objMargins.Left, sngTop)
            sngTop = sngTop + g.MeasureString(m_strTitle, m_objTitleFont).Height + 4
        End If
        If m_blnWithPaging Then
            g.DrawString("Page " & m_intPage, m_objGrid.Font, Brushes.Black, objMargins.Left, sngBottom)
        End If

        ' Row height is one line of the grid font plus 4, the same for the header and every row,
        ' since cells never wrap.
        sngRowHeight = g.MeasureString("Ag", m_objGrid.Font).Height + 4
        ' Passing Nothing as the row draws the header line, which appears on every page.
        DrawCells(g, colColumns, Nothing, sngLeft, sngTop, sngScale, sngRowHeight)
        sngTop = sngTop + sngRowHeight

        Do While m_intRow < m_objGrid.Rows.Count
            objRow = m_objGrid.Rows(m_intRow)
            If objRow.Visible And Not objRow.IsNewRow Then
                sngRowHeight = g.MeasureString("Ag", m_objGrid.Font).Height + 4
                ' Returning True here leaves m_intRow on the row that did not fit, so the next
                ' call prints it first.
                If sngTop + sngRowHeight > sngBottom Then Return True
                DrawCells(g, colColumns, objRow, sngLeft, sngTop, sngScale, sngRowHeight)
                sngTop = sngTop + sngRowHeight
            End If
            ' Hidden rows and the new-row placeholder are skipped but still advance the index.
            m_intRow = m_intRow + 1
        Loop
        ' Resetting both counters lets the same instance print the grid again from the first row
        ' and page 1.
        m_intRow = 0
        m_intPage = 0
        Return False
    End Function

    ''' <summary>
    ''' One line of boxed cells: the column headers when objRow is Nothing, else the row's formatted values.
    ''' </summary>
    Private Sub DrawCells(ByVal g As Graphics, ByVal colColumns As List(Of DataGridViewColumn), ByVal objRow As DataGridViewRow, ByVal sngLeft As Single, ByVal sngTop As Single, ByVal sngScale As Single, ByVal sngHeight As Single)
        Dim objColumn As DataGridViewColumn
        Dim rctCell As RectangleF
        Dim objFormat As New StringFormat
        Dim strText As String

        ' Ellipsis trimming with NoWrap keeps each value on one line, cutting overlong text with
        ' "..." instead of spilling into the next cell.
        objFormat.Trimming = StringTrimming.EllipsisCharacter
        objFormat.FormatFlags = StringFormatFlags.NoWrap
        For Each objColumn In colColumns
            ' Cell width is the screen column width times the page scale; sngLeft is a copy, so
            ' advancing it does not move the caller's position.
            rctCell = New RectangleF(sngLeft, sngTop, objColumn.Width * sngScale, sngHeight)
            If objRow Is Nothing Then
                g.FillRectangle(Brushes.LightGray, rctCell)
                strText = objColumn.HeaderText
                objFormat.Alignment = StringAlignment.Near
            Else
                ' Cells are looked up by objColumn.Index because colColumns omits hidden columns,
                ' so its positions differ from the grid's.
                strText = CC(objRow.Cells(objColumn.Index).FormattedValue)
                ' Only MiddleRight in the column's default style prints right-aligned; every other
                ' alignment prints at the left.
                objFormat.Alignment = IIf(objColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight, StringAlignment.Far, StringAlignment.Near)
            End If
            g.DrawRectangle(Pens.Black, rctCell.X, rctCell.Y, rctCell.Width, rctCell.Height)
            g.DrawString(strText, m_objGrid.Font, Brushes.Black, rctCell, objFormat)
            sngLeft = sngLeft + rctCell.Width
        Next
    End Sub

End Class
