''' <summary>
''' Holds three integer constants, 0 to 2, and the RegTypeType enumeration the forms pass along.
''' </summary>
Public Module Utility
    Public Const pACCESS As Integer = 0
    Public Const pORACLE As Integer = 1
    Public Const pSQLSERVER As Integer = 2

    Public Enum RegTypeType
        CFR = 1
        IATA = 2
        IMO = 3
    End Enum
End Module
