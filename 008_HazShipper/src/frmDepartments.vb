' Dialog for picking one active department of the current company. The caller sets Sys before
' showing it, since Form_Load reads the company and database from it, and afterwards reads OK2Exit
' and Department; OK2Exit becomes True only through OK.
Imports CyraFen
Imports CommonSystem
Imports CommonDBLayer


Public Class frmDepartments
    Public Sys As clsSystem
    Public OK2Exit As Boolean

    Public Department As String

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        HelpFile.ShowHelp(Me, ToolTip1, "1021", False, False)
    End Sub


    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        OK2Exit = True
        Department = cboDepartments.Text
        Me.Close()
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strSQL As String
        Dim AS1 As Arrayset = Nothing

        ' Reset on each load so closing by Cancel or the window box leaves it False.
        OK2Exit = False
        strSQL = "SELECT Department FROM Departments " & _
                    "WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "' " & _
                        "AND Inactive = 0"
        If Sys.objCommonDB.OpenArraySet(strSQL, AS1) Then
            With AS1
                If Not .IsEmptySet Then

                    While Not .EOF
                        cboDepartments.Items.Add(.DefField("Department").Value())
                        .MoveNext()
                    End While
                    ' The first department is preselected; with no rows nothing is selected.
                    cboDepartments.SelectedIndex = 0
                End If
            End With
        End If
    End Sub

End Class
