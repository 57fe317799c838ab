''' <summary>
''' Prompt that beeps when loaded and, on closing, leaves the choice in AddRecord: True after
''' cmdAdd, False after cmdExit, otherwise its prior value.
''' </summary>
Public Class frmDeleteQuestion
    Public AddRecord As Boolean

    Private Sub cmdAdd_Click(sender As System.Object, e As System.EventArgs) Handles cmdAdd.Click
        AddRecord = True
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(sender As System.Object, e As System.EventArgs) Handles cmdExit.Click
        AddRecord = False
        Me.Close()
    End Sub

    Private Sub frmDeleteQuestion_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Beep()
    End Sub
End Class
