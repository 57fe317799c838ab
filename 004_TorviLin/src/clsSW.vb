' Two plain settings holders. clsSW carries a window's title, position, size, flags and a
' collection of SWField items, and clsSWInit carries startup options such as which buttons to hide
' and a WhereClause string.
Option Strict Off
Option Explicit On

Public Class clsSW
	
	Public Fields As Collection
	Public RefreshGrid As Boolean
	Public UseLetters As Boolean
	Public Activity As String
	Public Top As Long
	Public Left As Long
	Public Width As Long
	Public Height As Long
	Public ViewOnly As Boolean
	Public Title As String

	''' <summary>
	''' As the default property, it lets an instance be indexed directly, returning the SWField
	''' stored in Fields under a 1-based position or a string key.
	''' </summary>
	Default Public ReadOnly Property DefField(ByVal Index As Object) As SWField
		Get
			DefField = Fields.Item(Index)
		End Get
	End Property

    Public Sub New()

        RefreshGrid = False
		
		' Fields is created here so that indexing works right after construction.
		Fields = New Collection
        Top = 0
        Left = 0
        Width = 0
        Height = 0
    End Sub
End Class
Public Class clsSWInit
    Public FormOnly As Boolean
	Public HideAdd As Boolean
	Public HideDelete As Boolean
	Public HidePrint As Boolean
	Public HideReplicate As Boolean
	Public UseImport As Boolean
	Public UseLetters As Boolean
	Public ViewOnly As Boolean
	Public WhereClause As String
	Public Top As Long
	Public Left As Long
	Public Width As Long
	Public Height As Long
	
    Public Sub New()
        Top = 0
        Left = 0
        Width = 0
        Height = 0
        FormOnly = False

    End Sub
End Class
