''' <summary>
''' Packaging Instructions (IATA) - Fast: opens the regulation text of one IATA packing instruction, found by its code.
''' </summary>
Public Class frmPIFast
    Inherits System.Windows.Forms.Form

    Public WithEvents lblInstruction As New Label With {.Location = New Point(12, 16), .AutoSize = True, .Text = "Packing Instruction:"}
    Public WithEvents txtInstruction As New TextBox With {.Location = New Point(130, 12), .Size = New Size(120, 20)}
    Public WithEvents cmdShow As New Button With {.Location = New Point(86, 44), .Size = New Size(80, 25), .Text = "&Show"}
    Public WithEvents cmdClose As New Button With {.Location = New Point(170, 44), .Size = New Size(80, 25), .Text = "&Close"}

    Public Sub New()
        MyBase.New()
        Me.Text = "Packaging Instructions (IATA) - Fast"
        Me.ClientSize = New Size(262, 80)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.AddRange(New Control() {lblInstruction, txtInstruction, cmdShow, cmdClose})
        ' Enter shows the instruction and Esc closes the form.
        Me.AcceptButton = cmdShow
        Me.CancelButton = cmdClose
    End Sub

    Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click
        ' Blank input does nothing; otherwise the trimmed code goes to ShowIATARegs and this form
        ' stays open, so several codes can be looked up in turn.
        If Len(Trim(txtInstruction.Text)) > 0 Then HazShipment.ShowIATARegs(Sys, Trim(txtInstruction.Text))
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
