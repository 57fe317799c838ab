''' <summary>
''' Holds one row of list data: an Index, an ID, nine string columns and a free ItemData object. The
''' default property maps a column number from 1 to 9 onto Column1 through Column9, so callers can
''' read or write a column by number, for example row(3) = "x" sets Column3.
''' </summary>
Public Class ListRow

    Public Property Index As Integer
    Public Property ID As Integer

    Public Property Column1 As String
    Public Property Column2 As String
    Public Property Column3 As String
    Public Property Column4 As String
    Public Property Column5 As String
    Public Property Column6 As String
    Public Property Column7 As String
    Public Property Column8 As String
    Public Property Column9 As String

    Default Public Property Column(v_intIndex As Integer) As Object
        Get
            Select Case v_intIndex
                Case 1
                    Return Column1
                Case 2
                    Return Column2
                Case 3
                    Return Column3
                Case 4
                    Return Column4
                Case 5
                    Return Column5
                Case 6
                    Return Column6
                Case 7
                    Return Column7
                Case 8
                    Return Column8
                Case 9
                    Return Column9
            End Select

            ' Any index outside 1 to 9, such as 0 or 10, falls through to here and returns the
            ' Integer -1 instead of a string, so callers must check for it.
            Return -1
        End Get
        Set(value As Object)
            ' An index outside 1 to 9 is silently ignored, and a value that CStr cannot convert
            ' throws InvalidCastException.
            Select Case v_intIndex
                Case 1
                    Column1 = CStr(value)
                Case 2
                    Column2 = CStr(value)
                Case 3
                    Column3 = CStr(value)
                Case 4
                    Column4 = CStr(value)
                Case 5
                    Column5 = CStr(value)
                Case 6
                    Column6 = CStr(value)
                Case 7
                    Column7 = CStr(value)
                Case 8
                    Column8 = CStr(value)
                Case 9
                    Column9 = CStr(value)
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The column indexer never reads or writes this field.
    ''' </summary>
    Public ItemData As Object

End Class
