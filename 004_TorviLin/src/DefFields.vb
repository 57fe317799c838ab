''' <summary>
''' Keeps Field objects in a VB Collection. Add builds a Field from a name and a value, stores it
''' under sKey (or with no key when sKey is empty) and returns it. Item, Count and Remove pass
''' straight through to the collection, by index or by key.
''' </summary>
Public Class DefFields
    Private mCol As Collection
    Public Function Add(ByVal FieldName As String, ByVal Value As Object, Optional sKey As String = "") As Field
        Dim objNewMember As Field
        objNewMember = New Field
        objNewMember.FieldName = FieldName
        objNewMember.Value = Value
        If Len(sKey) = 0 Then
            mCol.Add(objNewMember)
        Else
            mCol.Add(objNewMember, sKey)
        End If
        Add = objNewMember
        objNewMember = Nothing
    End Function
    Default Public ReadOnly Property Item(vntIndexKey As Object) As Field
        Get
            Item = mCol.Item(vntIndexKey)
        End Get
    End Property
    Public ReadOnly Property Count() As Long
        Get
            Count = mCol.Count
        End Get
    End Property
    Public Sub Remove(vntIndexKey As Object)
        mCol.Remove(vntIndexKey)
    End Sub
    Public Sub New()
        mCol = New Collection
    End Sub
End Class
