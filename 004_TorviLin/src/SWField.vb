''' <summary>
''' Holds per-field settings in public fields: appearance, text, default and SQL strings, grid
''' permissions, tab collections, position and size. The constructor sets Index to -1. Each instance
''' gets its own empty TabEnabled, TabVisible and TabCaption collections. Container_Col_ID and
''' Container_Tab store values in private fields, and their setters set ContainerChanged to True
''' only when the new value differs from the stored one. Because both start at 0, the first nonzero
''' assignment raises the flag, and nothing in the class clears it again.
''' </summary>
Public Class SWField
    Public Index As Integer
    Public BackColor As System.Drawing.Color
    Public Changed As Boolean
    Public ColColor As System.Drawing.Color
    Public ComboData As Object
    Public CursorPosition As Long
    Public DefWhereClause As String
    Public DefaultValue As String
    Public Enabled As Boolean
    Public FieldType As String
    Public Font As System.Drawing.Font
    Public ForeColor As System.Drawing.Color
    Public GridSQLWhere As String
    Public GridAddEnabled As Boolean
    Public GridReplicateEnabled As Boolean
    Public GridEditEnabled As Boolean
    Public GridDeleteEnabled As Boolean
    Public GridPrintEnabled As Boolean
    Public Label As String
    Public Lookup As Object
    Public Name As String
    Public PasswordChar As String = ""
    Public PreviousTab As Integer
    Public Required As Boolean
    Public SetFocus As Boolean
    Public TabEnabled As New Collection
    Public TabVisible As New Collection
    Public TabCaption As New Collection
    Public TabsPerRow As Integer
    Public Tabs As Integer
    Public Value As Object
    Public Value2Insert As String
    Public Visible As Boolean
    Public Top As Long
    Public Left As Long
    Public Height As Long
    Public Width As Long
    Private m_lngContainer_Col_ID As Long
    Private m_intContainer_Tab As Integer
    Public ContainerChanged As Boolean = False
    Public Property Container_Col_ID As Long
        Get
            Container_Col_ID = m_lngContainer_Col_ID
        End Get
        Set(value As Long)
            If m_lngContainer_Col_ID <> value Then
                ContainerChanged = True
            End If
            m_lngContainer_Col_ID = value
        End Set
    End Property

    Public Property Container_Tab As Integer
        Get
            Container_Tab = m_intContainer_Tab
        End Get
        Set(value As Integer)
            If m_intContainer_Tab <> value Then
                ContainerChanged = True
            End If
            m_intContainer_Tab = value
        End Set
    End Property

    Public Sub New()
        Index = -1
    End Sub
End Class
