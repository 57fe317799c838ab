' A plain stand-in for the reporting engine, written from its callers: sections and controls hold what the
' report's code sets; SectionReport.Run formats them. No layout, no drawing.
Imports System.ComponentModel
Imports System.IO

Namespace SectionReportModel
    Public Enum SummaryType
        None
        GrandTotal
        SubTotal
        PageCount
    End Enum
    Public Enum SummaryRunning
        None
        Group
        All
    End Enum
    Public Enum NewPage
        None
        Before
        After
        BeforeAfter
    End Enum
    Public Enum LineStyle
        Solid
        Dash
        Dot
    End Enum
    Public Enum BarCodeStyle
        None
        Code39
    End Enum
    Public Enum SizeModes
        Clip
        Stretch
        Zoom
    End Enum

    Public Class Section
        Public Name As String
        Public Height As Single
        Public CanGrow As Boolean = True
        Public CanShrink As Boolean
        Public KeepTogether As Boolean
        Public Visible As Boolean = True
        Public BackColor As Color
        Public NewPage As NewPage
        Public ReadOnly Controls As New ControlCollection
        Public Event Format(ByVal sender As Object, ByVal e As EventArgs)
        Public Event BeforePrint(ByVal sender As Object, ByVal e As EventArgs)

        ''' <summary>
        ''' Format and BeforePrint are raised back to back here, with no layout between them. In
        ''' ActiveReports the section is formatted after Format, where CanGrow and CanShrink take
        ''' effect, and BeforePrint comes only after that.
        ''' </summary>
        Friend Sub RaiseFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
            RaiseEvent BeforePrint(Me, EventArgs.Empty)
        End Sub
    End Class
    Public Class ControlCollection
        Inherits List(Of ARControl)
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ARControl
            Get
                Return Find(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class
    Public Class Detail
        Inherits Section
        Public ColumnSpacing As Single
    End Class
    Public Class PageHeader
        Inherits Section
    End Class
    Public Class PageFooter
        Inherits Section
    End Class
    Public Class ReportHeader
        Inherits Section
    End Class
    Public Class ReportFooter
        Inherits Section
        Public PrintAtBottom As Boolean
    End Class
    Public Class GroupHeader
        Inherits Section
        Public DataField As String = ""
    End Class
    Public Class GroupFooter
        Inherits Section
    End Class

    Public Class ARControl
        Implements ISupportInitialize
        Public Name As String
        Public Left, Top, Width, Height As Single
        Public Visible As Boolean = True
        Public DataField As String = ""
        Public Tag As Object
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' Text and Value: a value set or bound shows through OutputFormat; text set stands as the value.
    Public Class TextBox
        Inherits ARControl
        Private m_strText As String = ""
        Private m_objValue As Object
        Private m_objFont As Font
        Public Style As String = ""
        Public CanGrow As Boolean = True
        Public CanShrink As Boolean
        Public OutputFormat As String = ""
        Public HyperLink As String
        Public SummaryType As SummaryType
        Public SummaryRunning As SummaryRunning
        Public SummaryGroup As String = ""
        Public Property Text As String
            Get
                Return m_strText
            End Get
            Set(value As String)
                m_strText = If(value, "")
                m_objValue = m_strText
            End Set
        End Property
        Public Property Value As Object
            Get
                Return m_objValue
            End Get
            Set(value As Object)
                m_objValue = value
                If value Is Nothing OrElse IsDBNull(value) Then
                    m_strText = ""
                ElseIf OutputFormat <> "" AndAlso (IsNumeric(value) OrElse TypeOf value Is Date) Then
                    m_strText = Microsoft.VisualBasic.Format(value, OutputFormat)
                Else
                    m_strText = CStr(value)
                End If
            End Set
        End Property
        Public Property Font As Font
            Get
                If m_objFont Is Nothing Then m_objFont = New Font("Arial", 10)
                Return m_objFont
            End Get
            Set(value As Font)
                m_objFont = value
            End Set
        End Property
    End Class
    Public Class Label
        Inherits TextBox
    End Class

    Public Class Line
        Inherits ARControl
        Public X1, Y1, X2, Y2, LineWeight As Single
        Public LineColor As Color
        Public LineStyle As LineStyle
        Public AnchorBottom As Boolean
    End Class
    Public Class Shape
        Inherits ARControl
        Public BackColor, LineColor As Color
        Public LineWeight As Single
        Public LineStyle As LineStyle
        Public RoundingRadius As Controls.CornersRadius
    End Class
    Public Class Picture
        Inherits ARControl
        Public Image As Image
        Public ImageData As Stream
        Public SizeMode As SizeModes
        Public BackColor, LineColor As Color
        Public LineWeight As Single
        Public HyperLink As String
    End Class
    Public Class Barcode
        Inherits ARControl
        Public Text As String = ""
        Public Style As BarCodeStyle
        Public Font As Font
        Public ReadOnly QRCode As New QRCodeOptions
        Public QuietZoneLeft, QuietZoneRight, QuietZoneTop, QuietZoneBottom As Single
        Public Class QRCodeOptions
            Public Version As Integer
            Public EncodingCodePage As Long
        End Class
    End Class
End Namespace

Namespace Controls
    Public Class CornersRadius
        Public Radius As Single
        ''' <summary>
        ''' Only the first radius is kept in this stub and the per-corner arguments are ignored,
        ''' whereas the library's CornersRadius keeps a radius for each corner.
        ''' </summary>
        Public Sub New(ByVal r As Single, Optional ByVal topLeft As Single? = Nothing, Optional ByVal topRight As Single? = Nothing, Optional ByVal bottomRight As Single? = Nothing, Optional ByVal bottomLeft As Single? = Nothing)
            Radius = r
        End Sub
    End Class
End Namespace

Namespace Data
    Public Class XMLDataSource
        Public FileURL As String
        Public RecordsetPattern As String
    End Class
End Namespace
