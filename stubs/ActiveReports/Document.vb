' A plain stand-in for the reporting engine, written from its callers: the document keeps each page's text;
' the PDF export writes those lines as plain text; the viewer shows them.
Imports System.Drawing.Printing
Imports System.IO

Namespace Document
    Public Class Page
        Public Class Entry
            Public Text As String
        End Class
        Public ReadOnly Lines As New List(Of Entry)
        ''' <summary>
        ''' The body is empty, so no line is drawn or kept, unlike the library, whose pages draw the
        ''' line.
        ''' </summary>
        Public Sub DrawLine(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
        End Sub
        Public Overrides Function ToString() As String
            Return String.Join(vbCrLf, Lines.Select(Function(l) l.Text))
        End Function
    End Class

    Public Class Printer
        Private m_objSettings As PrinterSettings
        Public PaperSize As PaperSize
        Public ReadOnly Property PrinterSettings As PrinterSettings
            Get
                If m_objSettings Is Nothing Then m_objSettings = New PrinterSettings
                Return m_objSettings
            End Get
        End Property
        Public Property PrinterName As String
            Get
                Return If(m_objSettings Is Nothing, "", PrinterSettings.PrinterName)
            End Get
            Set(value As String)
                If value <> "" OrElse m_objSettings IsNot Nothing Then PrinterSettings.PrinterName = value
            End Set
        End Property
    End Class

    Public Class SectionDocument
        Public ReadOnly Pages As New List(Of Page)
        Public ReadOnly Printer As New Printer
        Public Overrides Function ToString() As String
            Return String.Join(vbCrLf & vbFormFeed & vbCrLf, Pages.Select(Function(p) p.ToString()))
        End Function
    End Class

    Namespace Section
        Public Enum PageOrientation
            [Default]
            Portrait
            Landscape
        End Enum
        Public Class Margins
            Public Top As Single = 1, Left As Single = 1, Right As Single = 1, Bottom As Single = 1
        End Class
        Public Class PageSettings
            Public ReadOnly Margins As New Margins
            Public PaperHeight As Single = 11, PaperWidth As Single = 8.5!, Gutter As Single
            Public PaperKind As PaperKind = PaperKind.Letter
            Public PaperName As String
            Public PaperSource As PaperSourceKind
            Public DefaultPaperSize As Boolean = True
            Public Orientation As PageOrientation
        End Class
    End Namespace
End Namespace

Namespace Export.Pdf.Section
    Public Class PdfExport
        Public Sub Export(ByVal document As Document.SectionDocument, ByVal stream As Stream)
            Dim bytes = System.Text.Encoding.UTF8.GetBytes(document.ToString())
            stream.Write(bytes, 0, bytes.Length)
        End Sub
    End Class
End Namespace

Namespace Viewer.Win
    ' Shows the document's text in a read-only box.
    Public Class Viewer
        Inherits System.Windows.Forms.TextBox
        Private m_objDocument As Document.SectionDocument
        Public Sub New()
            Multiline = True : [ReadOnly] = True : ScrollBars = System.Windows.Forms.ScrollBars.Both
        End Sub
        Public Property Document As Document.SectionDocument
            Get
                Return m_objDocument
            End Get
            Set(value As Document.SectionDocument)
                m_objDocument = value
                Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property
    End Class
End Namespace

Namespace Global.DDCssLib
    Public Class StyleSheetRule
        Public Css, Name, Parent As String
        Public Sub New(ByVal css As String, ByVal name As String, Optional ByVal parent As String = "")
            Me.Css = css : Me.Name = name : Me.Parent = parent
        End Sub
    End Class
End Namespace
