''' <summary>
''' Holds one query-builder field's attributes as public fields, all as strings apart from the IDs.
''' Its table link and column IDs, parent pair and parent-grid pair match the keys GetFldID takes,
''' and a second parent-grid pair sits beside them.
''' </summary>
Public Class clsQBField

    Public Tab_LinkID As Long
    Public Col_ID As Long
    Public Category As String
    Public FieldDesc As String
    Public Description As String
    Public CCombo As String
    Public FieldType As String
    Public ScreenType As String
    Public Parent_Tab_LinkID As Long
    Public Parent_Col_ID As Long
    Public ParentGrid_Tab_LinkID As Long
    Public ParentGrid_Col_ID As Long
    Public CheckType As String
    Public Grid_ID As Long
    Public ParentGrid_Tab_LinkID2 As Long
    Public ParentGrid_Col_ID2 As Long
    Public Encrypt As String
    Public SuperEncrypt As String
    Public CCNo As String
End Class
