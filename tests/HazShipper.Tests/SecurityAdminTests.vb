''' <summary>
''' Security and administration from the main window's menu: the Groups screen's Assign Users button (frmGroupUsers with
''' ctlGroupUsers) and File > Purge Shipments (frmPurge). Rows use group 90211 and shipments 90213-90215.
''' </summary>
Public Class SecurityAdminTests

    ''' <summary>Runs v_objAnswer on each idle turn of the message loop while v_objAct runs (modal forms included).</summary>
    Friend Shared Sub WhileAnswering(ByVal v_objAnswer As Action, ByVal v_objAct As Action)
        ' Application.Idle fires whenever the message loop empties, including loops run by modal
        ' forms, so v_objAnswer can drive dialogs that v_objAct opens and waits on. It runs on
        ' many turns, so callers guard it with flags.
        Dim objIdle As EventHandler = Sub() v_objAnswer()
        AddHandler Application.Idle, objIdle
        Try
            v_objAct()
        Finally
            ' The handler is removed in Finally so answering never leaks into later tests.
            RemoveHandler Application.Idle, objIdle
        End Try
    End Sub

    ''' <summary>Clicks the button of that caption on the visible message box or form that shows one.</summary>
    Private Shared Function ClickButton(ByVal v_strText As String) As Boolean
        ' OpenForms is copied first because a click can close or open forms while the loop runs.
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            ' Mnemonic ampersands are dropped, so "&Yes" matches "Yes".
            Dim cmd = frmOpen.Controls.OfType(Of Button)().FirstOrDefault(Function(o) o.Text.Replace("&", "") = v_strText)
            ' Hidden forms are skipped, so only a button the user could see gets clicked.
            If cmd IsNot Nothing AndAlso frmOpen.Visible Then
                cmd.PerformClick()
                Return True
            End If
        Next
        Return False
    End Function

    <Fact>
    Public Sub AssignUsersOnTheGroupsScreenPutsAUserInTheSelectedGroup()
        ' The group number is stored encrypted; the same value serves as a parameter and inside
        ' literal SQL below.
        Dim strGroup As String = xx_crypt("90211")
        Dim frmMain As mdiMain = StartTests.Start("ADMIN")
        Dim objDB As clsCommonDBLayer = ProjectMain.objCommonDB
        Dim strLeft As String = Nothing
        ' Group members are deleted before the group row itself.
        objDB.ExecuteSQL("DELETE FROM SecGroupUsers WHERE Field1 = ?", strGroup)
        objDB.ExecuteSQL("DELETE FROM SecGroups WHERE Field1 = ?", strGroup)
        objDB.ExecuteSQL("INSERT INTO SecGroups (Field1, Field2) VALUES (?, ?)", strGroup, xx_crypt("Test Packers"))
        Try
            ' An MDI child loads only in a shown main window; Start has logged in, so its first showing skips the login.
            GetType(mdiMain).GetField("m_blnFirstTime", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frmMain, False)
            frmMain.Show()
            StartTests.MenuItem(frmMain.SOLLETROMenuStrip.Items, "&Security", "&Groups").PerformClick()
            Dim frmGroups As Form = frmMain.MdiChildren.OfType(Of Haz_Shipment.frmSW)().Single()
            Dim ctlRef As Control = frmGroups.Controls("CtlReference1")
            Dim grd As ListView = ctlRef.Controls.Find("grdReference", True).OfType(Of ListView)().First()
            ' The grid's item Tags hold RowIDs, so the seeded group is found by its RowID, not by
            ' its caption.
            Dim lngRowID As Object = ReadValue(objDB, "SELECT RowID FROM SecGroups WHERE Field1 = '" & strGroup & "'")
            grd.SelectedItems.Clear()
            ' Single throws unless exactly one row matches, which also checks that the seeded
            ' group is listed once.
            grd.Items.Cast(Of ListViewItem)().Single(Function(o) CStr(o.Tag) = CStr(lngRowID)).Selected = True

            WhileAnswering(Sub()
                               Dim frm As frmGroupUsers = Application.OpenForms.OfType(Of frmGroupUsers)().FirstOrDefault()
                               ' Once strLeft is set, later idle turns do nothing, so the user is
                               ' moved and saved only once.
                               If frm Is Nothing OrElse Not frm.Visible OrElse strLeft IsNot Nothing Then Exit Sub
                               Dim ctlMulti As Control = frm.CtlGroupUsers1.Controls.OfType(Of RenvoNia.VBP_MultiSelect.ctlMultiSelect)().First()
                               Dim lstLeft As ListBox = ctlMulti.Controls.OfType(Of ListBox)().First()
                               ' A user outside the group stands on the left.
                               strLeft = String.Join(",", lstLeft.Items.Cast(Of Object)().Select(Function(o) lstLeft.GetItemText(o)))
                               lstLeft.SelectedItems.Clear()
                               lstLeft.SelectedIndex = lstLeft.FindStringExact("SHIPPER")
                               ctlMulti.Controls.OfType(Of Button)().First(Function(b) b.Text = ">").PerformClick()
                               Dim tls As ToolStrip = frm.CtlGroupUsers1.Controls.OfType(Of ToolStrip)().First()
                               tls.Items.Cast(Of ToolStripItem)().First(Function(o) o.Text = "Save").PerformClick()
                               ' Exit closes frmGroupUsers, which lets the cmdExtra click below
                               ' return.
                               tls.Items.Cast(Of ToolStripItem)().First(Function(o) o.Text = "Exit").PerformClick()
                           End Sub,
                           Sub() ctlRef.Controls.Find("SWToolBar", True).OfType(Of ToolStrip)().First().Items("cmdExtra").PerformClick())

            ' Before the move, ADMIN and SHIPPER were both outside the new group.
            Assert.Equal("ADMIN,SHIPPER", strLeft)
            ' The test expects SHIPPER's row to carry its user number, 2, encrypted.
            Assert.Equal(xx_crypt("2"), ReadValue(objDB, "SELECT Field2 FROM SecGroupUsers WHERE Field1 = '" & strGroup & "'"))
        Finally
            objDB.ExecuteSQL("DELETE FROM SecGroupUsers WHERE Field1 = ?", strGroup)
            objDB.ExecuteSQL("DELETE FROM SecGroups WHERE Field1 = ?", strGroup)
            frmMain.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PurgeShipmentsRemovesTheShipmentsShippedBeforeTheDateWithTheirPackagesAndMaterials()
        Dim frmMain As mdiMain = StartTests.Start("ADMIN")
        Dim objDB As clsCommonDBLayer = ProjectMain.objCommonDB
        Dim blnPurged As Boolean = False
        ' strIDs limits every delete and count to the three seeded shipments.
        Const strIDs As String = " WHERE ShipmentID IN (90213, 90214, 90215)"
        ' Packages and materials are deleted before their shipments.
        For Each strTable As String In {"ShipPackage", "ShipChemical", "Shipments"}
            objDB.ExecuteSQL("DELETE FROM " & strTable & strIDs)
        Next
        ' The cutoff is 1990-01-01: 90213 and 90214 fall before it and 90215 falls on it, so only
        ' 90215 should survive, which means the purge is strictly before the date.
        objDB.ExecuteSQL("INSERT INTO Shipments (ShipmentID, CompanyID, Template, ShipDate) VALUES " &
                         "(90213, '1', 0, '1980-01-02'), (90214, '1', 0, '1989-12-31'), (90215, '1', 0, '1990-01-01')")
        objDB.ExecuteSQL("INSERT INTO ShipPackage (ShipmentID, CompanyID) VALUES (90213, '1'), (90214, '1'), (90215, '1')")
        objDB.ExecuteSQL("INSERT INTO ShipChemical (ShipmentID) VALUES (90213), (90214), (90215)")
        Try
            WhileAnswering(Sub()
                               Dim frm As frmPurge = Application.OpenForms.OfType(Of frmPurge)().FirstOrDefault()
                               ' blnPurged makes the date be set and Purge be clicked only once;
                               ' later idle turns press Yes on the confirmation, or OK when no Yes
                               ' button is showing.
                               If frm IsNot Nothing AndAlso frm.Visible AndAlso Not blnPurged Then
                                   blnPurged = True
                                   frm.dtpDate.Value = #1/1/1990#
                                   frm.cmdPurge.PerformClick()
                               ElseIf blnPurged AndAlso Not ClickButton("Yes") Then
                                   ClickButton("OK")
                               End If
                           End Sub,
                           Sub() StartTests.MenuItem(frmMain.SOLLETROMenuStrip.Items, "&File", "&Purge Shipments").PerformClick())

            For Each strTable As String In {"ShipPackage", "ShipChemical", "Shipments"}
                ' One row left per table, and a maximum of 90215, shows the purge removed the
                ' older shipments with their packages and materials and kept the one on the cutoff
                ' date.
                Assert.Equal(1, CInt(ReadValue(objDB, "SELECT COUNT(*) FROM " & strTable & strIDs)))
                Assert.Equal(90215, CInt(ReadValue(objDB, "SELECT MAX(ShipmentID) FROM " & strTable & strIDs)))
            Next
        Finally
            For Each strTable As String In {"ShipPackage", "ShipChemical", "Shipments"}
                objDB.ExecuteSQL("DELETE FROM " & strTable & strIDs)
            Next
            ' The main window is disposed here, after the cleanup deletes.
            frmMain.Dispose()
        End Try
    End Sub

End Class
