' One entry of SWField.TabEnabled / TabVisible (clsBoolean) and of SWField.TabCaption (clsCaption):
' the screen handlers read and set Value per tab page.
Public Class clsBoolean
    Public Value As Boolean
End Class

Public Class clsCaption
    Public Value As String
End Class
