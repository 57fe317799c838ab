' Collects a template name and notes: Save copies both text boxes into the public fields and
' closes, while Cancel closes without writing them, so callers read the fields after the form
' closes.
Option Strict Off
Option Explicit On
Partial Public Class frmTemplate
    Inherits System.Windows.Forms.Form
    Public TemplateName As String
    Public TemplateNotes As String
    ''' <summary>
    ''' Leaves both fields at their earlier values, discarding anything typed.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        ShowHelp(Me, ToolTip1, "1039", False, False)
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        TemplateNotes = txtTemplateNotes.Text
        TemplateName = txtTemplateName.Text
        Me.Close()
    End Sub
End Class
