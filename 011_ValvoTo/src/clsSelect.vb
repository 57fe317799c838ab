''' <summary>
''' Describes one column in a query's select list, covering its field, title, size, sort, aggregate,
''' digit formatting and position.
''' </summary>
Public Class clsSelect
	Public FieldID As Long
    Public m_strFieldType As String
    Public Property FieldType As String
        Get
            ' Raw codes collapse to three classes: "S" or "A" read back as "N", "D" stays "D", and
            ' any other code, including an unset one, reads "C". The raw code remains readable
            ' through m_strFieldType.
            Select Case m_strFieldType
                Case "N", "S", "A"    'INTEGER,SMALLINT, AUTOINC ...
                    Return "N"
                Case "D"
                    Return "D"
                Case Else
                    Return "C"
            End Select
        End Get
        Set(ByVal m_strFieldTypeValue As String)
            m_strFieldType = m_strFieldTypeValue
        End Set
    End Property
    Public FieldFormat As String
    Public Title As String = ""
    Public FieldName As String = ""
    Public Size As Long = 1440
    Public Sort As String = "N"
    Public Aggregate As String = ""
    Public NumChars As Integer = 0
    Public FmtIntDigits As Integer = 0
    Public FmtDecDigits As Integer = 0
    Public LeadingZeros As Boolean = False
    Public FieldOrder As Integer
End Class
