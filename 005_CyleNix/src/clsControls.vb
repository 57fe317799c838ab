''' <summary>
''' Settings shared by the edit controls: the spin buttons of the double boxes and the type-ahead
''' search of the combo box. The other members of each enum are the names the designers of the
''' other parts give the same setting.
''' </summary>
Public Class clsControls
    Public Enum SpinType
        No_Spin = 0
        Left_Spin
        Right_Spin
        None = No_Spin
        NoSpin = No_Spin
        [Nothing] = No_Spin
        DigitSpin = No_Spin
        [Double] = No_Spin
        stIntegerSpin = No_Spin
        [SHORT] = No_Spin
        [LONG] = No_Spin
        Incremental = No_Spin
        Numeric = No_Spin
        Up = No_Spin
        SPIN_DOWN = No_Spin
        ValueSpin = Right_Spin
    End Enum
    Public Enum AutoSearchType
        None = 0
        atStartsWith
        asMultiColumn
        [Nothing] = None
        asNone = None
        NoSearch = None
        NoAuto = None
        MatchNone = None
        Disabled = None
    End Enum
End Class
