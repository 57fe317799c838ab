' A plain stand-in for the reporting engine, written from its callers: Run raises the report's own events in
' their order over its DataSource and keeps, page by page, the text each control held when its section was
' formatted. No layout, no drawing.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class SectionReport
    Inherits Component
    Implements ISupportInitialize

    Public Class FetchEventArgs
        Inherits EventArgs
        Public EOF As Boolean = True
    End Class

    Public Class Field
        Public Name As String
        Public Value As Object
    End Class

    Public Class FieldCollection
        Private ReadOnly m_colFields As New Dictionary(Of String, Field)(StringComparer.OrdinalIgnoreCase)
        Default Public ReadOnly Property Item(ByVal name As String) As Field
            Get
                Return m_colFields(name)
            End Get
        End Property
        Public Sub Add(ByVal name As String)
            If Not m_colFields.ContainsKey(name) Then m_colFields.Add(name, New Field With {.Name = name})
        End Sub
        Public Function Contains(ByVal name As String) As Boolean
            Return name IsNot Nothing AndAlso m_colFields.ContainsKey(name)
        End Function
        Friend Function Values() As Dictionary(Of String, Object)
            Return m_colFields.Values.ToDictionary(Function(f) f.Name, Function(f) f.Value)
        End Function
        Friend Sub SetValues(ByVal values As Dictionary(Of String, Object))
            For Each kv In values
                m_colFields(kv.Key).Value = kv.Value
            Next
        End Sub
    End Class

    Public Event ReportStart(ByVal sender As Object, ByVal e As EventArgs)
    Public Event DataInitialize(ByVal sender As Object, ByVal e As EventArgs)
    Public Event FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs)
    Public Event ReportEnd(ByVal sender As Object, ByVal e As EventArgs)

    Public DataSource As Object
    Public DataMember As String = ""
    Public MasterReport As Boolean
    ''' <summary>
    ''' PrintWidth, Watermark and PageSettings are kept but never read by Run here, so they change
    ''' no output, unlike the library, which lays out and prints its pages by them.
    ''' </summary>
    Public PrintWidth As Single
    Public Watermark As Image
    Public ReadOnly Fields As New FieldCollection
    Public ReadOnly Sections As New List(Of Section)
    Public ReadOnly StyleSheet As New List(Of DDCssLib.StyleSheetRule)
    Public ReadOnly PageSettings As New Document.Section.PageSettings
    Public Document As New Document.SectionDocument

    Private m_dicSums As New Dictionary(Of TextBox, Double)
    Private m_dicGroupPage As New Dictionary(Of String, Integer)
    Private m_lstTotalPages As New List(Of Document.Page.Entry)
    Private m_lstOwnPages As New List(Of Document.Page)

    Public ReadOnly Property CurrentPage As Document.Page
        Get
            Return Document.Pages(Document.Pages.Count - 1)
        End Get
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub
    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Public Sub Run(Optional ByVal syncDocument As Boolean = True)
        ' Pages that other code added to this document stay; those of an earlier run go.
        Document.Pages.RemoveAll(Function(p) m_lstOwnPages.Contains(p))
        m_lstOwnPages.Clear()
        m_dicSums.Clear() : m_dicGroupPage.Clear() : m_lstTotalPages.Clear()
        RaiseEvent ReportStart(Me, EventArgs.Empty)
        Dim tblData As DataTable = Nothing
        ' Only a DataSet or a DataTable is read here. Any other DataSource, such as a DataView or
        ' a data reader, leaves the report unbound, so rows come only from FetchData handlers that
        ' set EOF to False, unlike the library, which binds those sources as well.
        If TypeOf DataSource Is DataSet Then
            Dim ds As DataSet = DataSource
            tblData = If(ds.Tables.Contains(DataMember), ds.Tables(DataMember), ds.Tables(0))
        ElseIf TypeOf DataSource Is DataTable Then
            tblData = DataSource
        End If
        If tblData IsNot Nothing Then
            For Each col As DataColumn In tblData.Columns
                Fields.Add(col.ColumnName)
            Next
        End If
        RaiseEvent DataInitialize(Me, EventArgs.Empty)

        Dim lstHeaders = Sections.OfType(Of GroupHeader)().ToList()
        Dim lstFooters = Sections.OfType(Of GroupFooter)().Reverse().ToList()
        Dim lngRow As Integer = 0
        Dim fnFetch = Function() As Boolean
                          Dim e As New FetchEventArgs
                          If tblData IsNot Nothing Then
                              If lngRow >= tblData.Rows.Count Then Return False
                              For Each col As DataColumn In tblData.Columns
                                  Fields(col.ColumnName).Value = tblData.Rows(lngRow)(col)
                              Next
                              e.EOF = False
                          End If
                          lngRow += 1
                          RaiseEvent FetchData(Me, e)
                          Return Not e.EOF
                      End Function

        ' The first row is fetched before the headers are formatted, so that their bound controls show it.
        Dim blnMore As Boolean = fnFetch()
        If Sections.Count > 0 Then NewPage()
        FormatSection(Sections.OfType(Of ReportHeader)().FirstOrDefault())
        Dim lstLast As List(Of Object) = Nothing
        Do While blnMore
            Dim lstKeys = lstHeaders.Select(Function(h) FieldValue(h.DataField)).ToList()
            Dim intFirst = If(lstLast Is Nothing, 0, Enumerable.Range(0, lstKeys.Count).Concat({lstKeys.Count}).First(Function(i) i = lstKeys.Count OrElse Not Equals(lstKeys(i), lstLast(i))))
            For i = intFirst To lstHeaders.Count - 1
                m_dicGroupPage(lstHeaders(i).Name) = m_lstOwnPages.Count
                For Each txt In m_dicSums.Keys.ToList()
                    If txt.SummaryType = SummaryType.SubTotal AndAlso txt.SummaryGroup = lstHeaders(i).Name Then m_dicSums(txt) = 0
                Next
                FormatSection(lstHeaders(i))
            Next
            For Each txt In AllTextBoxes().Where(Function(t) t.SummaryType = SummaryType.GrandTotal OrElse t.SummaryType = SummaryType.SubTotal)
                Dim dblSum As Double = 0
                m_dicSums.TryGetValue(txt, dblSum)
                Dim objValue = FieldValue(txt.DataField)
                m_dicSums(txt) = dblSum + If(IsNumeric(objValue), CDbl(objValue), 0)
            Next
            For Each sec In Sections.OfType(Of Detail)()
                FormatSection(sec)
            Next
            lstLast = lstKeys
            Dim dicRow = Fields.Values()
            blnMore = fnFetch()
            Dim dicNext = Fields.Values()
            Dim lstNextKeys = lstHeaders.Select(Function(h) FieldValue(h.DataField)).ToList()
            Fields.SetValues(dicRow)
            For i = lstHeaders.Count - 1 To 0 Step -1
                If Not blnMore OrElse Enumerable.Range(0, i + 1).Any(Function(k) Not Equals(lstNextKeys(k), lstLast(k))) Then
                    If i < lstFooters.Count Then FormatSection(lstFooters(i))
                End If
            Next
            If blnMore Then Fields.SetValues(dicNext)
        Loop
        FormatSection(Sections.OfType(Of ReportFooter)().FirstOrDefault())
        FormatSection(Sections.OfType(Of PageFooter)().FirstOrDefault())
        For Each entry In m_lstTotalPages
            entry.Text = CStr(m_lstOwnPages.Count)
        Next
        RaiseEvent ReportEnd(Me, EventArgs.Empty)
    End Sub

    Private Function FieldValue(ByVal name As String) As Object
        Return If(Fields.Contains(name), Fields(name).Value, Nothing)
    End Function

    Private Function AllTextBoxes() As IEnumerable(Of TextBox)
        Return Sections.SelectMany(Function(s) s.Controls.OfType(Of TextBox)())
    End Function

    Private Sub NewPage()
        m_lstOwnPages.Add(New Document.Page)
        Document.Pages.Add(m_lstOwnPages.Last())
        FormatSection(Sections.OfType(Of PageHeader)().FirstOrDefault())
    End Sub

    ' Binds the section's controls to the current row, raises Format and BeforePrint, and keeps the text.
    Private Sub FormatSection(ByVal sec As Section)
        If sec Is Nothing Then Exit Sub
        If (sec.NewPage = SectionReportModel.NewPage.Before OrElse sec.NewPage = SectionReportModel.NewPage.BeforeAfter) AndAlso CurrentPage.Lines.Count > 0 Then EndPage()
        For Each txt In sec.Controls.OfType(Of TextBox)()
            Select Case txt.SummaryType
                Case SummaryType.GrandTotal, SummaryType.SubTotal
                    Dim dblSum As Double = 0
                    m_dicSums.TryGetValue(txt, dblSum)
                    txt.Value = dblSum
                Case SummaryType.PageCount
                    ' The page number, or the total as far as it is known (the pages so far: later pages
                    ' come only from NewPage breaks that the rows still to come may set).
                    If txt.SummaryRunning = SummaryRunning.Group Then
                        txt.Value = m_lstOwnPages.Count - If(m_dicGroupPage.ContainsKey(txt.SummaryGroup), m_dicGroupPage(txt.SummaryGroup), 1) + 1
                    Else
                        txt.Value = m_lstOwnPages.Count
                    End If
                Case Else
                    If Fields.Contains(txt.DataField) Then txt.Value = Fields(txt.DataField).Value
            End Select
        Next
        For Each bar In sec.Controls.OfType(Of Barcode)().Where(Function(b) Fields.Contains(b.DataField))
            bar.Text = Convert.ToString(Fields(bar.DataField).Value)
        Next
        sec.RaiseFormat()
        If Not sec.Visible Then Exit Sub
        ' A section with no height that may not grow prints nothing.
        For Each ctl In sec.Controls.Where(Function(c) c.Visible AndAlso (sec.CanGrow OrElse sec.Height > 0))
            Dim strText As String = If(TypeOf ctl Is TextBox, DirectCast(ctl, TextBox).Text, If(TypeOf ctl Is Barcode, DirectCast(ctl, Barcode).Text, Nothing))
            If String.IsNullOrEmpty(strText) Then Continue For
            Dim entry As New Document.Page.Entry With {.Text = strText}
            CurrentPage.Lines.Add(entry)
            If TypeOf ctl Is TextBox AndAlso DirectCast(ctl, TextBox).SummaryType = SummaryType.PageCount AndAlso DirectCast(ctl, TextBox).SummaryRunning = SummaryRunning.None Then m_lstTotalPages.Add(entry)
        Next
        If sec.NewPage = SectionReportModel.NewPage.After OrElse sec.NewPage = SectionReportModel.NewPage.BeforeAfter Then EndPage()
    End Sub

    Private Sub EndPage()
        FormatSection(Sections.OfType(Of PageFooter)().FirstOrDefault())
        NewPage()
    End Sub
End Class

Public Module PrintExtension
    ' Hands the document's text, page by page, to the printer dialog's document.
    Public Function Print(ByVal document As Document.SectionDocument, ByVal showPrintDialog As Boolean, ByVal showPrintProgressDialog As Boolean) As Boolean
        Dim dlg As New PrintDialog With {.Document = New System.Drawing.Printing.PrintDocument, .UseEXDialog = True}
        dlg.Document.PrinterSettings = document.Printer.PrinterSettings
        If showPrintDialog AndAlso dlg.ShowDialog() <> DialogResult.OK Then Return False
        Dim intPage As Integer = 0
        Dim intLine As Integer = 0
        ' A page's lines that do not fit on one sheet go on over the next sheets.
        AddHandler dlg.Document.PrintPage, Sub(sender, e)
                                               ' Mono draws printed text in points and the page's bounds in hundredths of an inch: both in points, scaled, and a line measured in the same units.
                                               e.Graphics.PageUnit = GraphicsUnit.Point : e.Graphics.ScaleTransform(0.72F, 0.72F)
                                               Dim astrLines As String() = document.Pages(intPage).ToString().Replace(vbCr, "").Split(CChar(vbLf))
                                               Dim intFit As Integer = Math.Max(1, CInt(Math.Floor(e.MarginBounds.Height / e.Graphics.MeasureString("X", SystemFonts.DefaultFont).Height)))
                                               Dim strText As String = String.Join(vbCrLf, astrLines.Skip(intLine).Take(intFit))
                                               e.Graphics.DrawString(strText, SystemFonts.DefaultFont, Brushes.Black, e.MarginBounds, New StringFormat(StringFormatFlags.NoWrap))
                                               intLine += intFit
                                               If intLine >= astrLines.Length Then intPage += 1 : intLine = 0
                                               e.HasMorePages = intPage < document.Pages.Count
                                           End Sub
        If document.Pages.Count > 0 Then dlg.Document.Print()
        Return True
    End Function
End Module
