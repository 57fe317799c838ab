' Handles the wizard's Exit button: it closes the form at once when the step counter marks the
' final step, and otherwise asks the user to confirm before closing.
Option Strict On
Option Explicit On


Imports CommonSystem.ComboBoxMonitor
Imports CommonSystem.StateEnum
Imports CommonSystem.CommonValidation
Imports CommonDBLayer.DataError
Imports CommonDBLayer.ConnectionInfo
Imports CyleNix
Imports RenvoNia
Imports Haz_Shipment
Imports TorviLin

Partial Friend Class frmBackupRestoreWizard
    Inherits System.Windows.Forms.Form

    Private Sub cmdExit_Click( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles cmdExit.Click
        Dim strMsg As String

        ' Only a position of 5 is treated as finished; every other value of m_intPos takes the
        ' confirmation branch.
        If m_intPos = 5 Then
            strMsg = "This Concludes the Haz-Shipper Backup/Restore Wizard." & Environment.NewLine & Environment.NewLine & _
                "Thank you for choosing Haz-Shipper!"
            MsgBox(strMsg, MsgBoxStyle.Exclamation, "Haz-Shipper Backup/Restore Wizard")
            Me.Close()
        Else
            strMsg = "The Haz-Shipper Backup/Restore Wizard has not finished importing your previous version of Haz-Shipper." & _
                Environment.NewLine & Environment.NewLine & _
                "Are you sure you want to close the wizard?"
            ' Answering No skips Close, so the form stays open at its current step.
            If MsgBox(strMsg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Haz-Shipper Backup/Restore Wizard") = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub

End Class
