''' <summary>
''' The users of one security group: the left list holds the company's users outside group GroupNbr, the
''' right list its members (SecGroupUsers: Field1 xx_crypt of the group number, Field2 xx_crypt of the user's
''' UserNbr, as clsSecurity.ValidUser joins them).
''' Save rewrites the group's rows; Exit raises CommandExit. The lists fill when GroupNbr is set, so
''' objCommonDB and objSecurity are set first.
''' </summary>
Public Class ctlGroupUsers
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' This is raised only by the Exit button; the host decides what exiting means, such as closing
    ''' the form.
    ''' </summary>
    Public Event CommandExit()

    Public objCommonDB As CommonDBLayer.clsCommonDBLayer
    Public objSecurity As CommonSystem.clsSecurity

    Private m_lngGroupNbr As Long
    Private WithEvents ToolStrip1 As New ToolStrip
    Private WithEvents cmdSave As New ToolStripButton("Save")
    Private WithEvents cmdExit As New ToolStripButton("Exit")
    Friend WithEvents ctlMultiSelect1 As New VBP_MultiSelect.ctlMultiSelect

    ''' <summary>
    ''' The tool strip is added after the fill-docked list, so WinForms docks the strip first and
    ''' the list fills only the space left below it.
    ''' </summary>
    Public Sub New()
        ToolStrip1.Items.AddRange(New ToolStripItem() {cmdSave, cmdExit})
        ctlMultiSelect1.Dock = DockStyle.Fill
        Controls.Add(ctlMultiSelect1)
        Controls.Add(ToolStrip1)
        ' Save stays disabled until the multi-select reports a change, and it is disabled again
        ' after each fill or successful save.
        cmdSave.Enabled = False
    End Sub

    Public Property GroupNbr As Long
        Get
            Return m_lngGroupNbr
        End Get
        Set(ByVal Value As Long)
            m_lngGroupNbr = Value
            ' Without objCommonDB the number is only stored and the lists are not filled;
            ' FillUsers also needs objSecurity for the company.
            If Not IsNothing(objCommonDB) Then FillUsers()
        End Set
    End Property

    Public Sub FillUsers()
        Dim vntData As Object = Nothing
        Dim strSQL As String
        Dim i As Integer

        ctlMultiSelect1.ClearAll()
        strSQL = "SELECT SecUsers.Field1, SecUsers.Field4, SecGroupUsers.Field1 FROM SecUsers LEFT JOIN SecGroupUsers " & _
                 "ON SecGroupUsers.Field2 = SecUsers.Field1 AND SecGroupUsers.Field1 = ? WHERE SecUsers.CompanyID = ?"
        ' The parameters follow the order of the ? marks: the group number first, then the
        ' company.
        If objCommonDB.OpenSQL(strSQL, vntData, Nothing, False, {xx_crypt(m_lngGroupNbr), CC(objSecurity.CompanyID)}) Then
            If Not IsNothing(vntData) Then
                For i = 0 To UBound(vntData, 1)
                    ' The third column is empty when the left join found no membership row, so the
                    ' user goes to the left list. The visible name is Field4 and the ItemData is
                    ' the numeric value of Field1, both passed through xx_uncrypt.
                    If Len(CC(vntData(i, 2))) = 0 Then
                        ctlMultiSelect1.AddItemLeftBox(xx_uncrypt(CC(vntData(i, 1))), -1, Val(xx_uncrypt(CC(vntData(i, 0)))))
                    Else
                        ctlMultiSelect1.AddItemRightBox(xx_uncrypt(CC(vntData(i, 1))), -1, Val(xx_uncrypt(CC(vntData(i, 0)))))
                    End If
                Next
            End If
        Else
            MsgBox("Unable to Retrieve Users!!", MsgBoxStyle.Exclamation, "Error Message")
        End If
        ' Right after a fill the lists match the table, so there is nothing to save.
        cmdSave.Enabled = False
    End Sub

    Public Function SaveGroupUsers() As Boolean
        Dim i As Integer

        ' All of the group's rows are deleted first and rewritten from the right list. If an
        ' insert fails, the rows already written stay, and the ones not yet written are missing.
        If Not objCommonDB.ExecuteSQL("DELETE FROM SecGroupUsers WHERE Field1 = ?", xx_crypt(m_lngGroupNbr)) Then Return False
        ' RightItemData counts rows from 1, so the loop runs from 1 to RightListCount.
        For i = 1 To ctlMultiSelect1.RightListCount
            If Not objCommonDB.ExecuteSQL("INSERT INTO SecGroupUsers (Field1, Field2) VALUES (?, ?)", xx_crypt(m_lngGroupNbr), _
                                          xx_crypt(ctlMultiSelect1.RightItemData(i))) Then
                MsgBox("Unable to Add User!!", MsgBoxStyle.Critical, "Error Message")
                Return False
            End If
        Next
        cmdSave.Enabled = False
        Return True
    End Function

    Private Sub ctlMultiSelect1_Change() Handles ctlMultiSelect1.Change
        ' Any move between the lists or any reorder enables Save.
        cmdSave.Enabled = True
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        ' The result is ignored; on failure Save stays enabled, because only a successful save
        ' disables it.
        SaveGroupUsers()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExit.Click
        RaiseEvent CommandExit()
    End Sub
End Class
