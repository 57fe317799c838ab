''' <summary>
''' No logic here; text and progress are set only through the public Label and ProgressBar1.
''' </summary>
Public Class frmMessage

End Class
