' Hosts a security tree control in menu mode that fills the form. On load, the control receives
' the shared database and security objects from ProjectMain before its tree is built. The
' control's exit command closes the form, and on close the user is told if the control's Redraw
' flag is set.
Option Explicit On

Public Class frmSecurityTree

    Private Sub ctlSecurityTree1_CommandExit() Handles CtlSecurityTree1.CommandExit

        Me.Close()

    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objCtl As RenvoNia.ctlSecurityTree
        objCtl = Me.CtlSecurityTree1

        With objCtl
            .objCommonDB = ProjectMain.objCommonDB
            .objRefCommonDB = ProjectMain.objRefCommonDB
            .objSecurity = ProjectMain.objSecurity
            .TreeType = "MENU"
            ' Called only after both databases, the security object and the tree type are
            ' assigned.
            .InitTree()
        End With

        objCtl = Nothing

        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub Form_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        Dim objCtl As RenvoNia.ctlSecurityTree
        objCtl = Me.CtlSecurityTree1

        With objCtl

            .Top = 0
            .Left = 0

            .Height = Me.ClientSize.Height
            .Width = Me.ClientSize.Width
        End With

        objCtl = Nothing
    End Sub

    Private Sub Form_Unload(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Only a notice is shown here; the redraw itself is not started.
        If Me.CtlSecurityTree1.Redraw = True Then
            MsgBox("Next time the program restarts the menu will be redrawn.", MsgBoxStyle.Information, "Information")
        End If

    End Sub

End Class
