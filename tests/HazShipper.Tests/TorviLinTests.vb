Imports System.Reflection

' The reference screen (TorviLin.ctlReference) on a screen described by Ref* rows made here:
' Tab_LinkID 94001 over the table TVLITEM (ID row id, CODE text, DESCR text, QTY number).
Public Class TorviLinTests

    Private Const pTAB As Integer = 94001

    Private Shared Function OpenDB() As clsCommonDBLayer
        Dim db As New clsCommonDBLayer
        db.ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork
        db.ODBCDSName = "HazShipper"
        Return db
    End Function

    Private Shared Sub MakeScreen(ByVal db As clsCommonDBLayer)
        DropScreen(db)
        db.ExecuteSQL("CREATE TABLE TVLITEM (ID INT AUTO_INCREMENT PRIMARY KEY, CODE VARCHAR(10), DESCR VARCHAR(40), QTY DOUBLE)")
        db.ExecuteSQL("INSERT INTO TVLITEM (CODE, DESCR, QTY) VALUES ('AAA', 'Acetone', 5), ('BBB', 'Benzene', 7)")
        db.ExecuteSQL("INSERT INTO RefParent (Tab_LinkID, TableName, User_Reference, AutoSize, Default2Search, ReplaceMerge, UseTitle) VALUES (" & pTAB & ", 'TVLITEM', 'Test Items', 'Y', 'N', 2, 'Y')")
        db.ExecuteSQL("INSERT INTO RefDBSpecific (Tab_LinkID, DBType, SysRowIDType, SysRowID) VALUES (" & pTAB & ", -1, 'N', 'ID')")
        db.ExecuteSQL("INSERT INTO RefTab (Tab_LinkID, TabID, TabNumber, TabDescription) VALUES (" & pTAB & ", 1, 1, 'Main')")
        db.ExecuteSQL("INSERT INTO RefColumn (Tab_LinkID, Col_ID, SLabel, CName, Description, CType, CReq, CProp, CCombo, Encrypt, Tab, Visible, Enabled, Reference, DefaultFocus, TabIndex) VALUES " &
            "(" & pTAB & ", 1, 'Code', 'CODE', 'Item code', 'C', 'Y', 'A', 'N', 'N', 1, 'Y', 'Y', 'N', 'Y', 1), " &
            "(" & pTAB & ", 2, 'Description', 'DESCR', 'Item name', 'C', 'N', 'E', 'N', 'N', 1, 'Y', 'Y', 'N', 'Y', 2), " &
            "(" & pTAB & ", 3, 'Quantity', 'QTY', 'Quantity', 'N', 'N', 'E', 'N', 'N', 1, 'Y', 'Y', 'N', 'Y', 3)")
        db.ExecuteSQL("INSERT INTO RefGrid (Tab_LinkID, Col_ID, SLabel, Sort, CSize, Link, Grid_Ref, Display, SortSearch, Link_Tab_LinkID) VALUES " &
            "(" & pTAB & ", 1, 'Code', 'A', 900, 'N', 1, 'Y', 'Y', 0), (" & pTAB & ", 2, 'Description', '', 1500, 'N', 2, 'Y', 'Y', 0)")
    End Sub

    Private Shared Sub DropScreen(ByVal db As clsCommonDBLayer)
        db.ExecuteSQL("DROP TABLE IF EXISTS TVLITEM")
        For Each t In {"RefParent", "RefDBSpecific", "RefTab", "RefColumn", "RefGrid"}
            db.ExecuteSQL("DELETE FROM " & t & " WHERE Tab_LinkID = " & pTAB)
        Next
    End Sub

    ' The screen as the hosts (frmSW) set it up; any dialog that opens is closed by the timer unless
    ' v_dlgAction takes it.
    Private Shared Function OpenScreen(ByVal db As clsCommonDBLayer, ByVal host As Form) As TorviLin.ctlReference
        Dim ref As New TorviLin.ctlReference
        host.Controls.Add(ref)
        host.Show()
        ref.intDBType = 3
        ref.objCommonDB = db
        ref.TableNumber = pTAB
        ref.InitReference()
        Assert.False(ref.UnloadForm)
        Return ref
    End Function

    Private Shared Function Field(ByVal ref As TorviLin.ctlReference, ByVal v_intRow As Integer) As Object
        Dim arr = GetType(TorviLin.ctlReference).GetField("arrFieldProp", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ref)
        Return arr(v_intRow, 44)
    End Function

    Private Shared Function Scalar(ByVal db As clsCommonDBLayer, ByVal v_strSQL As String) As Object
        Dim rs As Object = Nothing
        db.OpenSQL(v_strSQL, rs)
        Return IIf(IsNothing(rs), Nothing, rs(0, 0))
    End Function

    ' Answers a message box Yes; any other window but the host is closed, so a fault fails
    ' instead of hanging.
    Private Shared Sub AnswerYes(ByVal host As Form)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType.Name = "MessageBoxForm" Then
                f.DialogResult = DialogResult.Yes
            ElseIf f IsNot host Then
                f.Close()
            End If
        Next
    End Sub

    <Fact>
    Public Sub ScreenListsShowsAddsChangesTheTablesRecords()
        Dim db = OpenDB()
        Dim host As New Form
        Dim tmr As New Timer With {.Interval = 100}
        Try
            MakeScreen(db)
            Dim ref = OpenScreen(db, host)
            Dim grd = CType(ref.Controls.Find("grdReference", True)(0), ListView)
            Assert.Equal(2, grd.Items.Count)
            Assert.Equal("AAA", Field(ref, 0).Text)
            ' Picking the second row shows its record.
            grd.Items(1).Selected = True
            Assert.Equal("Benzene", Field(ref, 1).Text)
            Assert.Equal(7.0, Field(ref, 2).Value)

            ' Ctrl+A starts a new record; saving inserts it and lists it.
            ref.HotKeys(Keys.A, New KeyEventArgs(Keys.A Or Keys.Control))
            Assert.Equal("ADD", ref.strActivity)
            Field(ref, 0).Text = "CCC"
            Field(ref, 1).Text = "Chlorine"
            Field(ref, 2).Value = 3
            Assert.True(ref.SaveReference())
            Assert.Equal("Chlorine", Scalar(db, "SELECT DESCR FROM TVLITEM WHERE CODE = 'CCC'"))
            Assert.Equal(3, grd.Items.Count)

            ' Ctrl+E edits the shown record; saving updates it.
            grd.SelectedItems.Clear()
            grd.Items(0).Selected = True
            ref.HotKeys(Keys.E, New KeyEventArgs(Keys.E Or Keys.Control))
            Assert.Equal("EDIT", ref.strActivity)
            Field(ref, 1).Text = "Acetone, pure"
            Assert.True(ref.SaveReference())
            Assert.Equal("Acetone, pure", Scalar(db, "SELECT DESCR FROM TVLITEM WHERE CODE = 'AAA'"))

            ' Ctrl+D deletes the selected record once the question is answered Yes.
            AddHandler tmr.Tick, Sub() AnswerYes(host)
            tmr.Start()
            ref.HotKeys(Keys.D, New KeyEventArgs(Keys.D Or Keys.Control))
            Assert.Equal(0, CInt(Scalar(db, "SELECT COUNT(*) FROM TVLITEM WHERE CODE = 'AAA'")))
            Assert.Equal(2, grd.Items.Count)

            ' The exit button asks the host to close, and with nothing open the screen may go.
            Dim blnExit As Boolean
            AddHandler ref.CommandExit, Sub() blnExit = True
            CType(ref.Controls.Find("SWToolBar", True)(0), ToolStrip).Items("cmdExit").PerformClick()
            Assert.True(blnExit)
            Assert.True(ref.OK2Exit(True))
        Finally
            tmr.Stop()
            host.Close()
            DropScreen(db)
        End Try
    End Sub

End Class
