' Column and cell kinds of the editable child grids (SetupUDFGrids builds the columns,
' Grid_BeginEdit hands each cell kind the child screen's field control). The cells edit as text;
' Grid_EndEdit passes the cell's value to the child screen's field.
Public Class TextCell
    Inherits DataGridViewTextBoxCell
    Public SWTextEditingControl As Object
End Class

Public Class DateCell
    Inherits DataGridViewTextBoxCell
    Public SWDateEditingControl As Object
End Class

Public Class NumericCell
    Inherits DataGridViewTextBoxCell
    Public SWNumericEditingControl As Object
End Class

Public Class ComboCell
    Inherits DataGridViewTextBoxCell
    Public SWComboEditingControl As Object
End Class

Public Class GridTextColumn
    Inherits DataGridViewColumn
    Public Sub New()
        MyBase.New(New TextCell)
    End Sub
End Class

Public Class GridDateColumn
    Inherits DataGridViewColumn
    Public Sub New()
        MyBase.New(New DateCell)
    End Sub
End Class

Public Class GridNumericColumn
    Inherits DataGridViewColumn
    Public Sub New()
        MyBase.New(New NumericCell)
    End Sub
End Class

Public Class GridComboColumn
    Inherits DataGridViewColumn
    Public Sub New()
        MyBase.New(New ComboCell)
    End Sub
End Class
