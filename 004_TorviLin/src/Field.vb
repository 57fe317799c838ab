''' <summary>
''' Holds one named value as two public fields, FieldName and Value.
''' </summary>
Public Class Field
    Public FieldName As String
    Public Value As Object
End Class
