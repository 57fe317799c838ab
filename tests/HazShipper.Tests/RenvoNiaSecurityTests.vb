''' <summary>
''' The security tree (ctlSecurityTree with its node dialog frmText) and the groups of a node (frmSecurityGroups),
''' driven through their own buttons against the HazShipper DSN. Rows use tree type T006, node 90060 and groups
''' 90061/90062.
''' </summary>
Public Class RenvoNiaSecurityTests

    ''' <summary>Fills and accepts the next frmText dialog once it is open.</summary>
    Private Shared Sub AnswerNodeDialog(ByVal v_strTitle As String, ByVal v_strDescript As String)
        ' The call that opens the dialog does not return until the dialog closes, so the answer
        ' comes from a timer tick; ticks run on the UI thread inside the dialog's message loop,
        ' polling every 100 ms.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim frm As RenvoNia.frmText = Application.OpenForms.OfType(Of RenvoNia.frmText)().FirstOrDefault()
                                 ' Ticks before the dialog appears do nothing; the timer stops
                                 ' before the fields are filled, so one call answers exactly one
                                 ' dialog.
                                 If frm Is Nothing Then Exit Sub
                                 tmr.Stop()
                                 frm.txtTitle.Text = v_strTitle
                                 frm.txtDescript.Text = v_strDescript
                                 frm.cmdOK.PerformClick()
                             End Sub
        tmr.Start()
    End Sub

    <Fact>
    Public Sub SecurityTreeAddsAndEditsANode()
        Dim objDB As clsCommonDBLayer = RenvoNiaLoginTests.OpenHazShipper()
        ' The tree type sits encrypted in Field5; this shared tail of the WHERE clause serves the
        ' DELETEs and both SELECTs.
        Dim strWhere As String = " FROM SecNodes WHERE Field5 = '" & xx_crypt("T006") & "'"
        Dim frm As New Form
        Dim ctl As New RenvoNia.ctlSecurityTree
        Dim arr As Object = Nothing
        objDB.ExecuteSQL("DELETE" & strWhere)
        frm.Controls.Add(ctl)
        frm.Show()
        ctl.objCommonDB = objDB
        ctl.objRefCommonDB = objDB
        ctl.objSecurity = New clsSecurity With {.UserID = "SECADMIN"}
        ctl.TreeType = "T006"
        Try
            Assert.True(ctl.InitTree())
            AnswerNodeDialog("Root Six", "First text")
            ' The test expects exactly one new row, with the entered title and text and a Field2
            ' that decrypts to "0".
            ctl.AddNode(True)
            Assert.True(objDB.OpenSQL("SELECT Field3, Field4, Field2" & strWhere, arr, Nothing, False))
            ' UBound on the first dimension is the last row index, so 0 means exactly one row.
            Assert.Equal(0, UBound(arr))
            Assert.Equal("Root Six", xx_uncrypt(arr(0, 0)))
            Assert.Equal("First text", xx_uncrypt(arr(0, 1)))
            Assert.Equal("0", xx_uncrypt(arr(0, 2)))

            ' The tree is reloaded so that the node just added is listed as Nodes(0) before it is
            ' selected.
            Assert.True(ctl.InitTree())
            Dim tree As TreeView = ctl.Controls.OfType(Of TreeView)().First()
            tree.SelectedNode = tree.Nodes(0)
            AnswerNodeDialog("Root Seven", "Second text")
            ' Opening the selected node edits it; the row count stays one afterwards, so the edit
            ' updates the row rather than inserting a new one.
            ctl.Controls.OfType(Of ToolStrip)().First().Items("toolOpenNode").PerformClick()
            Assert.True(objDB.OpenSQL("SELECT Field3, Field4" & strWhere, arr, Nothing, False))
            Assert.Equal(0, UBound(arr))
            Assert.Equal("Root Seven", xx_uncrypt(arr(0, 0)))
            Assert.Equal("Second text", xx_uncrypt(arr(0, 1)))
            Assert.Equal("Root Seven", tree.Nodes(0).Text)
        Finally
            objDB.ExecuteSQL("DELETE" & strWhere)
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub GroupsOfANodeAreSavedAndReadBack()
        Dim objDB As clsCommonDBLayer = RenvoNiaLoginTests.OpenHazShipper()
        Dim frm As RenvoNia.frmSecurityGroups = Nothing
        objDB.ExecuteSQL("DELETE FROM SecGroups WHERE Field1 IN (90061, 90062)")
        ' SecAccess keys a node's groups by the node number encrypted in Field1.
        objDB.ExecuteSQL("DELETE FROM SecAccess WHERE Field1 = '" & xx_crypt(90060) & "'")
        objDB.ExecuteSQL("INSERT INTO SecGroups (Field1, Field2) VALUES (90061, '" & xx_crypt("Group Six") & "'), (90062, '" & xx_crypt("Group Two") & "')")
        Try
            frm = New RenvoNia.frmSecurityGroups With {.objCommonDB = objDB, .NodeNbr = 90060}
            frm.Show()
            ' Node 90060 starts with no groups, so nothing is on the right.
            Assert.Equal(0, frm.ctlMultiSelect1.RightListCount)
            Dim lstLeft As ListBox = frm.ctlMultiSelect1.Controls.OfType(Of ListBox)().First()
            ' Clearing first ensures only Group Six is moved by the ">" click.
            lstLeft.SelectedItems.Clear()
            lstLeft.SelectedIndex = lstLeft.FindStringExact("Group Six")
            frm.ctlMultiSelect1.Controls.OfType(Of Button)().First(Function(b) b.Text = ">").PerformClick()
            frm.Controls.OfType(Of ToolStrip)().First().Items("cmdSave").PerformClick()
            ' Closing and opening a new form makes the second check read the saved groups back
            ' from the database, not from the first form's lists.
            frm.Close()

            frm = New RenvoNia.frmSecurityGroups With {.objCommonDB = objDB, .NodeNbr = 90060}
            frm.Show()
            Assert.Equal(1, frm.ctlMultiSelect1.RightListCount)
            ' RightItemData is indexed from 1 here and carries the group number, so 90061 is Group
            ' Six.
            Assert.Equal(90061L, frm.ctlMultiSelect1.RightItemData(1))
        Finally
            If frm IsNot Nothing Then frm.Close()
            objDB.ExecuteSQL("DELETE FROM SecAccess WHERE Field1 = '" & xx_crypt(90060) & "'")
            objDB.ExecuteSQL("DELETE FROM SecGroups WHERE Field1 IN (90061, 90062)")
        End Try
    End Sub

End Class
