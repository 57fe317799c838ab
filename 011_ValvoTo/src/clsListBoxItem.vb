''' <summary>
''' Pairs display text with a Long value, and ToString returns the text.
''' </summary>
Public Class clsListBoxItem
	Public Text As String = ""
	Public Value As Long

	Public Overrides Function ToString() As String
		Return Text
	End Function
End Class
