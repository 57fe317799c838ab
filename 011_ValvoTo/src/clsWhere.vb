''' <summary>
''' Describes one condition in a query's where clause, covering its field, operation, operator,
''' value, grouping flags and date options.
''' </summary>
Public Class clsWhere

    Public FieldID As Long = 0
    Public m_strFieldType As String = ""
    Public Property FieldType As String
        Get
            ' Unlike clsSelect, this getter keeps "B" and "M" as separate classes. "A" reads back
            ' as "N", and the default "" reads as "C".
            Select Case m_strFieldType
                Case "N", "S", "A"    'INTEGER,SMALLINT, AUTOINC ...
                    Return "N"
                Case "D"
                    Return "D"
                Case "B"
                    Return "B"
                Case "M"
                    Return "M"
                Case Else
                    Return "C"
            End Select
        End Get
        Set(ByVal m_strFieldTypeValue As String)
            m_strFieldType = m_strFieldTypeValue
        End Set
    End Property
    Public FieldName As String = ""
    Public Operation As String = ""
    Public Operator_ As String = ""
    Public Value As Object = ""
    Public BeginGroup As Boolean = False
    Public EndGroup As Boolean = False
    Public CheckType As String = "N"
    Public CurrDatePlus As Boolean = False
    Public DateType As String = ""
End Class
