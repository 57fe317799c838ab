' Hosts a security tree control that fills the whole form. On load it gives the control the shared
' database and security objects from ProjectMain and sets the "MISC" tree type before InitTree
' builds the tree. The form closes when the control raises its exit command.
Option Strict Off
Option Explicit On
Public Class frmMiscSecurityTree

    Private Sub ctlSecurityTree1_CommandExit() Handles CtlSecurityTree1.CommandExit
        Me.Close()
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With CtlSecurityTree1
            .objCommonDB = ProjectMain.objCommonDB
            .objRefCommonDB = ProjectMain.objRefCommonDB
            .objSecurity = ProjectMain.objSecurity
            .TreeType = "MISC"
            .InitTree()
        End With
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    End Sub

    Private Sub Form_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        With CtlSecurityTree1
            ' The control is pinned to the origin and sized to the client area, so it still fills
            ' the form after the maximize in Load.
            .Top = 0
            .Left = 0
            .Height = Me.ClientSize.Height
            .Width = Me.ClientSize.Width
        End With
    End Sub
End Class
