' Gives the user control a print document whose events can be handled through Handles clauses.
Partial Public Class ctlReference
	Inherits System.Windows.Forms.UserControl

	''' <summary>
	''' Nothing until assigned; each assignment moves the Handles-bound handlers to the new
	''' document.
	''' </summary>
	Private WithEvents MyPrintDocument As System.Drawing.Printing.PrintDocument

End Class
