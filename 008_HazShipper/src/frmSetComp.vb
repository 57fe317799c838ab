' Lets the user pick a type code from a list that depends on Explosive, with the current CompType
' preselected. OK writes the selection back to CompType; Cancel leaves it unchanged. Text
' comparison makes the match below case-insensitive, so "x" matches "X".
Option Compare Text
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmSetComp

    Public CompType As String
    Public Explosive As Boolean

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Me.CompType = Me.cboType.SelectedItem
        Me.Close()

    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim iIdx As Integer

        With Me.cboType

            .Items.Add(" ")
            .Items.Add("X")

            If Me.Explosive Then

                .Items.Add("1")
                .Items.Add("2")
                .Items.Add("3")
                .Items.Add("4/5")
                .Items.Add("6")

            Else

                .Items.Add("0")

            End If

            ' On a match, Exit For leaves iIdx at the matching position.
            For iIdx = 0 To cboType.Items.Count - 1

                If cboType.Items(iIdx) = Me.CompType Then

                    cboType.SelectedIndex = iIdx
                    Exit For

                End If

            Next

            ' With no match the loop ends with iIdx equal to Count. For example, with Explosive
            ' false and CompType "5", the three items give iIdx 3 > 2, so the blank entry is
            ' selected.
            If iIdx > cboType.Items.Count - 1 Then
                cboType.SelectedIndex = 0
            End If

        End With

    End Sub

End Class
