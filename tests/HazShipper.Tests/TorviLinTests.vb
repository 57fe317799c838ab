Imports System.Reflection

' The reference screen (TorviLin.ctlReference) on a screen described by Ref* rows made here:
' Tab_LinkID 94001 over the table TVLITEM (ID row id, CODE text, DESCR text, QTY number).
Public Class TorviLinTests

    ''' <summary>
    ''' Screen number of the test screen over TVLITEM; pTAB + 1 (94002) is the second screen some
    ''' tests build over TVLUSE, and DropScreen clears the Ref rows of both.
    ''' </summary>
    Private Const pTAB As Integer = 94001

    ''' <summary>
    ''' Connection to the HazShipper DSN for these tests. Unlike TestDB.OpenDB it sets no
    ''' DefNullNumeric or DefNullString, so those stay at whatever clsCommonDBLayer starts with.
    ''' </summary>
    Private Shared Function OpenDB() As clsCommonDBLayer
        Dim db As New clsCommonDBLayer
        db.ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork
        db.ODBCDSName = "HazShipper"
        Return db
    End Function

    ''' <summary>
    ''' Builds screen 94001 from scratch: the TVLITEM table with two records, and the Ref* rows that
    ''' InitReference reads to lay out the fields, the tab and the list. The three RefColumn rows
    ''' become Field rows 0, 1 and 2 (Code, Description, Quantity) as the tests use them, and the
    ''' tests count on AAA being list item 0 and BBB item 1.
    ''' </summary>
    Private Shared Sub MakeScreen(ByVal db As clsCommonDBLayer)
        ' Dropping first means a run that stopped before its Finally cannot make CREATE TABLE fail
        ' or leave a second copy of the Ref rows.
        DropScreen(db)
        db.ExecuteSQL("CREATE TABLE TVLITEM (ID INT AUTO_INCREMENT PRIMARY KEY, CODE VARCHAR(10), DESCR VARCHAR(40), QTY DOUBLE)")
        db.ExecuteSQL("INSERT INTO TVLITEM (CODE, DESCR, QTY) VALUES ('AAA', 'Acetone', 5), ('BBB', 'Benzene', 7)")
        ' ReplaceMerge 2 is the value under which ReplaceButtonFollowsReplaceMergeAfterViewOnly
        ' expects the replace button to be available; that test rewrites it to 0 to see it hidden.
        db.ExecuteSQL("INSERT INTO RefParent (Tab_LinkID, TableName, User_Reference, AutoSize, Default2Search, ReplaceMerge, UseTitle) VALUES (" & pTAB & ", 'TVLITEM', 'Test Items', 'Y', 'N', 2, 'Y')")
        ' SysRowID names ID, the auto-increment key, as the row id column of the table.
        db.ExecuteSQL("INSERT INTO RefDBSpecific (Tab_LinkID, DBType, SysRowIDType, SysRowID) VALUES (" & pTAB & ", -1, 'N', 'ID')")
        db.ExecuteSQL("INSERT INTO RefTab (Tab_LinkID, TabID, TabNumber, TabDescription) VALUES (" & pTAB & ", 1, 1, 'Main')")
        ' Quantity has CType N, and the tests set and read it through Value, while the two C
        ' fields are used through Text.
        db.ExecuteSQL("INSERT INTO RefColumn (Tab_LinkID, Col_ID, SLabel, CName, Description, CType, CReq, CProp, CCombo, Encrypt, Tab, Visible, Enabled, Reference, DefaultFocus, TabIndex) VALUES " &
            "(" & pTAB & ", 1, 'Code', 'CODE', 'Item code', 'C', 'Y', 'A', 'N', 'N', 1, 'Y', 'Y', 'N', 'Y', 1), " &
            "(" & pTAB & ", 2, 'Description', 'DESCR', 'Item name', 'C', 'N', 'E', 'N', 'N', 1, 'Y', 'Y', 'N', 'Y', 2), " &
            "(" & pTAB & ", 3, 'Quantity', 'QTY', 'Quantity', 'N', 'N', 'E', 'N', 'N', 1, 'Y', 'Y', 'N', 'Y', 3)")
        ' The list shows only Code and Description, with Sort A on Code; Quantity is reached only
        ' through the record fields.
        db.ExecuteSQL("INSERT INTO RefGrid (Tab_LinkID, Col_ID, SLabel, Sort, CSize, Link, Grid_Ref, Display, SortSearch, Link_Tab_LinkID) VALUES " &
            "(" & pTAB & ", 1, 'Code', 'A', 900, 'N', 1, 'Y', 'Y', 0), (" & pTAB & ", 2, 'Description', '', 1500, 'N', 2, 'Y', 'Y', 0)")
    End Sub

    ''' <summary>
    ''' Removes everything that MakeScreen and the tests add for screens 94001 and 94002: both
    ''' tables, their Ref* rows, and the named-search rows saved for 94001. Each statement tolerates
    ''' absent data (DROP IF EXISTS, DELETE with a WHERE), so it runs both before building and in
    ''' each test's Finally.
    ''' </summary>
    Private Shared Sub DropScreen(ByVal db As clsCommonDBLayer)
        db.ExecuteSQL("DROP TABLE IF EXISTS TVLITEM")
        db.ExecuteSQL("DROP TABLE IF EXISTS TVLUSE")
        ' RefCombo, RefDelete and RefAddLinks are filled only by single tests, but they are
        ' cleared here every time so that no test leaves its rows for the next.
        For Each t In {"RefParent", "RefDBSpecific", "RefTab", "RefColumn", "RefGrid", "RefCombo", "RefDelete", "RefAddLinks"}
            db.ExecuteSQL("DELETE FROM " & t & " WHERE Tab_LinkID IN (" & pTAB & ", " & pTAB + 1 & ")")
        Next
        ' Only 94001 gets query-builder rows here: the named search that
        ' SearchAndNamedSearchFilterTheList saves.
        db.ExecuteSQL("DELETE FROM QBWhere WHERE ScreenNum = " & pTAB)
        db.ExecuteSQL("DELETE FROM QBProperties WHERE ScreenNum = " & pTAB)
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
        ' InitReference returns True when the screen is built; UnloadForm stays False unless the
        ' screen decided to close, as the named search with no condition does further down.
        Assert.True(ref.InitReference())
        Assert.False(ref.UnloadForm)
        Return ref
    End Function

    ''' <summary>
    ''' Reads the private two-dimensional arrFieldProp by reflection. v_intRow is the field's place
    ''' in RefColumn order (0 for the first), and the entry at column 44 of that row is returned
    ''' late-bound so callers can use its Text or Value.
    ''' </summary>
    Friend Shared Function Field(ByVal ref As TorviLin.ctlReference, ByVal v_intRow As Integer) As Object
        Dim arr = GetType(TorviLin.ctlReference).GetField("arrFieldProp", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ref)
        Return arr(v_intRow, 44)
    End Function

    ''' <summary>
    ''' OpenSQL fills rs with a rows-by-columns array; the queries passed here ask for a single
    ''' value, which is read at (0, 0).
    ''' </summary>
    Private Shared Function Scalar(ByVal db As clsCommonDBLayer, ByVal v_strSQL As String) As Object
        Dim rs As Object = Nothing
        db.OpenSQL(v_strSQL, rs)
        Return IIf(IsNothing(rs), Nothing, rs(0, 0))
    End Function

    ' Answers a message box Yes; a dialog of the type v_dlgType is handed once to v_dlgAction, after
    ' the tick; any other window but the host is closed, so a fault fails instead of hanging.
    Private Shared Sub AnswerYes(ByVal host As Form, Optional ByVal v_dlgType As Type = Nothing, Optional ByVal v_dlgAction As Action(Of Form) = Nothing)
        ' Runs on every timer tick, on the UI thread, while a modal dialog runs its message loop.
        ' OpenForms is copied to a list first, because closing a form inside the loop would change
        ' the collection being enumerated.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType.Name = "MessageBoxForm" Then
                ' Setting DialogResult on a modally shown form closes it and returns that result
                ' to the ShowDialog caller, so the waiting code goes on as if Yes had been
                ' clicked.
                f.DialogResult = DialogResult.Yes
            ElseIf f.GetType Is v_dlgType Then
                ' Tag counts the ticks that have seen this dialog instance. Tick 1 hands it over;
                ' at the 100 ms interval the tests use, the 31st tick (about 3.1 seconds later)
                ' closes it if the action has not. A new dialog instance starts again from
                ' Nothing, so each one is handed over once.
                f.Tag = CInt(If(f.Tag, 0)) + 1
                If f.Tag = 1 Then f.BeginInvoke(v_dlgAction, f) Else If f.Tag > 30 Then f.Close()
            ElseIf f IsNot host Then
                ' When v_dlgType is Nothing, no form matches the ElseIf above, so every window
                ' other than the host and message boxes is closed.
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Finds the first control named v_strButton anywhere under f and clicks it; if no such control
    ''' exists, index 0 of the empty Find result throws and fails the test.
    ''' </summary>
    Private Shared Sub Click(ByVal f As Control, ByVal v_strButton As String)
        CType(f.Controls.Find(v_strButton, True)(0), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' The steps build on each other: each one starts from the table state and list selection that
    ''' the previous step left.
    ''' </summary>
    <Fact>
    Public Sub ScreenListsShowsAddsChangesTheTablesRecords()
        Dim db = OpenDB()
        Dim host As New Form
        ' A Windows Forms timer ticks on the UI thread, so it still fires while HotKeys or
        ' PerformClick is blocked in a modal dialog; that is how AnswerYes reaches dialogs that
        ' the code under test opens and waits on.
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
            ' strActivity names the screen's mode: ADD here, EDIT after Ctrl+E, and NOACT when no
            ' edit started.
            Assert.Equal("ADD", ref.strActivity)
            Field(ref, 0).Text = "CCC"
            Field(ref, 1).Text = "Chlorine"
            Field(ref, 2).Value = 3
            Assert.True(ref.SaveReference())
            Assert.Equal("Chlorine", Scalar(db, "SELECT DESCR FROM TVLITEM WHERE CODE = 'CCC'"))
            ' A count of 3 shows the list was re-read after the insert.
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
            ' The count is read right after HotKeys returns, so the question has already been
            ' answered and the row removed by then.
            Assert.Equal(0, CInt(Scalar(db, "SELECT COUNT(*) FROM TVLITEM WHERE CODE = 'AAA'")))
            Assert.Equal(2, grd.Items.Count)
            ' With more records than MaxRows, the list shows MaxRows of them.
            ref.MaxRows = 1
            ref.SilentCount = True
            ' Two records remain (BBB and the added CCC), so with MaxRows 1 the re-read list is
            ' cut to one item.
            ref.RefreshGrid()
            Assert.Equal(1, grd.Items.Count)

            ' The exit button asks the host to close, and with nothing open the screen may go.
            Dim blnExit As Boolean
            ' The lambda sets a local flag, so the assert below sees whether the toolbar click
            ' raised CommandExit.
            AddHandler ref.CommandExit, Sub() blnExit = True
            CType(ref.Controls.Find("SWToolBar", True)(0), ToolStrip).Items("cmdExit").PerformClick()
            Assert.True(blnExit)
            Assert.True(ref.OK2Exit(True))

            ' A quantity the table's check refuses: the save is not reported done (with the database
            ' quiet, as a restore leaves it) and the new record stays open.
            db.ExecuteSQL("ALTER TABLE TVLITEM ADD CHECK (QTY < 100)")
            db.Silent = True
            ref.HotKeys(Keys.A, New KeyEventArgs(Keys.A Or Keys.Control))
            Field(ref, 0).Text = "DDD"
            Field(ref, 2).Value = 500
            Assert.False(ref.SaveReference())
            Assert.Equal("ADD", ref.strActivity)
        Finally
            ' The timer is stopped first so no tick runs AnswerYes while the host closes. Closing
            ' the shown host also disposes the control on it, and DropScreen then clears the
            ' database even after a failed assert.
            tmr.Stop()
            host.Close()
            DropScreen(db)
        End Try
    End Sub

    <Fact>
    Public Sub SearchAndNamedSearchFilterTheList()
        Dim db = OpenDB()
        Dim host As New Form
        Dim tmr As New Timer With {.Interval = 100}
        Try
            MakeScreen(db)
            Dim ref = OpenScreen(db, host)
            Dim grd = CType(ref.Controls.Find("grdReference", True)(0), ListView)
            ' Ctrl+F: what is typed in the search screen filters the list.
            AddHandler tmr.Tick, Sub() AnswerYes(host, GetType(TorviLin.frmSearch), Sub(f)
                                                                                    ' Row 1 of the search is DESCR.
                                                                                    CType(f, TorviLin.frmSearch).arrSearch(1, 24).Text = "Benz"
                                                                                    Click(f, "cmdSearch")
                                                                                End Sub)
            tmr.Start()
            ref.HotKeys(Keys.F, New KeyEventArgs(Keys.F Or Keys.Control))
            ' Stopped as soon as the search is done, so no tick touches the named-search screens
            ' below.
            tmr.Stop()
            ' Only Benzene contains Benz, so one item is left: BBB.
            Assert.Equal(1, grd.Items.Count)
            Assert.Equal("BBB", Field(ref, 0).Text)

            ' A named search lists what its saved condition finds; one that gives no condition leaves
            ' nothing to list and the screen closes.
            db.ExecuteSQL("INSERT INTO QBProperties (QueryID, ScreenNum, QBTemp) VALUES ('Ace', " & pTAB & ", 0)")
            ' INSERT ... SELECT takes QBProperties_RowID from the RowID the database gave the Ace
            ' row just inserted, tying the condition (DESCR Like 'Ace%' on column 2) to that named
            ' search without reading the id back.
            db.ExecuteSQL("INSERT INTO QBWhere (ScreenNum, QBProperties_RowID, QueryType, Tab_LinkID, Col_ID, Parent_Tab_LinkID, Parent_Col_ID, ParentGrid_Tab_LinkID, ParentGrid_Col_ID, FieldType, FieldName, QBOperation, QBOperator, QBValue, BeginGroup, EndGroup, FieldOrder) " &
                "SELECT " & pTAB & ", RowID, 'S', " & pTAB & ", 2, 0, 0, 0, 0, 'C', 'DESCR', 'Like', '', 'Ace%', 0, 0, 1 FROM QBProperties WHERE QueryID = 'Ace' AND ScreenNum = " & pTAB)
            ' Ace matches Acetone only, which gives one listed item. None has no QBProperties row
            ' at all, so InitReference finds no condition and sets UnloadForm.
            For Each strName In {"Ace", "None"}
                ' Default2AdvSearch with Default2AdvSearchName makes InitReference list what the
                ' named search finds; for Ace that is one of the two records.
                Dim ref2 As New TorviLin.ctlReference With {.intDBType = 3, .objCommonDB = db, .TableNumber = pTAB, .Default2AdvSearch = True, .Default2AdvSearchName = strName}
                host.Controls.Add(ref2)
                ref2.InitReference()
                Assert.Equal(strName = "None", ref2.UnloadForm)
                If strName = "Ace" Then
                    Assert.Equal(1, CType(ref2.Controls.Find("grdReference", True)(0), ListView).Items.Count)
                End If
            Next
        Finally
            tmr.Stop()
            host.Close()
            DropScreen(db)
        End Try
    End Sub

    <Fact>
    Public Sub MergeAndReplaceCarryTheValueToTheTablesThatUseIt()
        Dim db = OpenDB()
        Dim host As New Form
        Dim tmr As New Timer With {.Interval = 100}
        Try
            MakeScreen(db)
            ' TVLUSE.ITEM looks up TVLITEM.CODE (screen 94002).
            db.ExecuteSQL("CREATE TABLE TVLUSE (ID INT, ITEM VARCHAR(10))")
            db.ExecuteSQL("INSERT INTO TVLUSE VALUES (1, 'AAA'), (2, 'BBB'), (3, 'AAA')")
            db.ExecuteSQL("INSERT INTO RefParent (Tab_LinkID, TableName, User_Reference) VALUES (" & pTAB + 1 & ", 'TVLUSE', 'Uses')")
            db.ExecuteSQL("INSERT INTO RefColumn (Tab_LinkID, Col_ID, SLabel, CName, Description, CType, CCombo, Encrypt) VALUES (" & pTAB + 1 & ", 1, 'Item', 'ITEM', 'Item', 'C', 'Y', 'N')")
            db.ExecuteSQL("INSERT INTO RefCombo (Tab_LinkID, Col_ID, Combo_Tab_LinkID, Combo_Col_ID, Add_Col_ID, Col2Bind, Combo_Ref) VALUES (" & pTAB + 1 & ", 1, " & pTAB & ", 1, 0, 'Y', 1)")
            Dim ref = OpenScreen(db, host)
            Dim grd = CType(ref.Controls.Find("grdReference", True)(0), ListView)
            ' Merge and Replace are entries in the toolbar's cmdFieldReplace drop-down.
            Dim mnu = CType(CType(ref.Controls.Find("SWToolBar", True)(0), ToolStrip).Items("cmdFieldReplace"), ToolStripDropDownItem)
            ' The lambda below captures this variable, not its value, so setting strNew to ZZZ
            ' before the replace makes the second dialog type ZZZ.
            Dim strNew As String = "BBB"
            ' Each frmReplaceMerge is a new instance with an empty Tag, so both the merge dialog
            ' and the replace dialog reach the lambda.
            AddHandler tmr.Tick, Sub() AnswerYes(host, GetType(TorviLin.frmReplaceMerge), Sub(f)
                                                                                          CType(f.Controls.Find("txtNewValue", True)(0), CyleNix.ctlTextBox).Text = strNew
                                                                                          Click(f, "cmdDoIt")
                                                                                      End Sub)
            tmr.Start()
            ' Merging AAA into BBB moves its uses to BBB and deletes AAA.
            grd.Items(0).Selected = True
            mnu.DropDownItems("cmdMerge").PerformClick()
            ' All three uses now point to BBB: rows 1 and 3 moved from AAA, and row 2 was BBB
            ' already.
            Assert.Equal("BBB,BBB,BBB", Scalar(db, "SELECT GROUP_CONCAT(ITEM ORDER BY ID) FROM TVLUSE"))
            Assert.Equal(0, CInt(Scalar(db, "SELECT COUNT(*) FROM TVLITEM WHERE CODE = 'AAA'")))
            Assert.Equal(1, grd.Items.Count)
            ' Replacing BBB by ZZZ renames it and its uses.
            strNew = "ZZZ"
            grd.Items(0).Selected = True
            mnu.DropDownItems("cmdReplace").PerformClick()
            Assert.Equal("ZZZ,ZZZ,ZZZ", Scalar(db, "SELECT GROUP_CONCAT(ITEM ORDER BY ID) FROM TVLUSE"))
            ' BBB was renamed rather than a new record added, so TVLITEM holds the single code
            ' ZZZ.
            Assert.Equal("ZZZ", Scalar(db, "SELECT GROUP_CONCAT(CODE) FROM TVLITEM"))
        Finally
            tmr.Stop()
            host.Close()
            DropScreen(db)
        End Try
    End Sub

    ' RefDelete names TVLUSE.ITEM as using the code: a code in use there is not deleted, one not in use is.
    <Fact>
    Public Sub DeleteIsRefusedWhileTheCodeIsUsedElsewhere()
        ' Item 0 is AAA, which TVLUSE row 1 uses, so the first Ctrl+D leaves both codes; item 1 is
        ' BBB, used nowhere, so the second Ctrl+D deletes it. Every question is answered Yes, so
        ' the refusal cannot come from the answer.
        Dim db = OpenDB()
        Dim host As New Form
        Dim tmr As New Timer With {.Interval = 100}
        Try
            MakeScreen(db)
            db.ExecuteSQL("CREATE TABLE TVLUSE (ID INT, ITEM VARCHAR(10))")
            db.ExecuteSQL("INSERT INTO TVLUSE VALUES (1, 'AAA')")
            db.ExecuteSQL("INSERT INTO RefDelete (Tab_LinkID, Col_ID, XRef_TableName, XRef_CName) VALUES (" & pTAB & ", 1, 'TVLUSE', 'ITEM')")
            Dim ref = OpenScreen(db, host)
            Dim grd = CType(ref.Controls.Find("grdReference", True)(0), ListView)
            AddHandler tmr.Tick, Sub() AnswerYes(host)
            tmr.Start()
            grd.Items(0).Selected = True
            ref.HotKeys(Keys.D, New KeyEventArgs(Keys.D Or Keys.Control))
            Assert.Equal("AAA,BBB", Scalar(db, "SELECT GROUP_CONCAT(CODE ORDER BY CODE) FROM TVLITEM"))
            grd.SelectedItems.Clear()
            grd.Items(1).Selected = True
            ref.HotKeys(Keys.D, New KeyEventArgs(Keys.D Or Keys.Control))
            Assert.Equal("AAA", Scalar(db, "SELECT GROUP_CONCAT(CODE) FROM TVLITEM"))
        Finally
            tmr.Stop()
            host.Close()
            DropScreen(db)
        End Try
    End Sub

    ' A screen opened over another (frmRefModal) hands its BeforeEdit to the other screen's host, whose veto stops the edit.
    <Fact>
    Public Sub BeforeEditVetoOfTheParentScreenStopsTheEditInTheScreenOverIt()
        Dim db = OpenDB()
        Dim host As New Form
        Dim dlg As TorviLin.frmRefModal = Nothing
        Try
            MakeScreen(db)
            Dim ref = OpenScreen(db, host)
            AddHandler ref.BeforeEdit, Sub(t As Long, ByRef sw As TorviLin.clsSW, ByRef ok As Boolean) ok = False
            ' The modal screen gets its own settings and ref as objParent. No BeforeEdit handler
            ' is added to the inner control, so the NOACT below can only come through ref's veto.
            dlg = New TorviLin.frmRefModal With {.objParent = ref, .objSWCommonDB = db, .objRefCommonDB = db, .intDBType = 3, .MaxRows = 1000, .TableNumber = pTAB}
            dlg.Init()
            dlg.Show()
            Dim inner = CType(dlg.Controls.Find("ctlReference1", True)(0), TorviLin.ctlReference)
            inner.HotKeys(Keys.E, New KeyEventArgs(Keys.E Or Keys.Control))
            Assert.Equal("NOACT", inner.strActivity)
        Finally
            ' dlg stays Nothing if setup failed before it was made, hence the null-conditional
            ' Dispose.
            dlg?.Dispose()
            host.Close()
            DropScreen(db)
        End Try
    End Sub

    ' Screen 94002 over TVLUSE shows, beside GRP, the description of its ITEM from TVLITEM; an added link on the same
    ' field joins TVLITEM again by GRP (as TVLITEM1). The shown description stays the ITEM's.
    <Fact>
    Public Sub ReferenceFieldShowsItsLinkTablesColumnBesideAnAddedLink()
        Dim db = OpenDB()
        Dim host As New Form
        Try
            MakeScreen(db)
            db.ExecuteSQL("CREATE TABLE TVLUSE (ID INT AUTO_INCREMENT PRIMARY KEY, ITEM VARCHAR(10), GRP VARCHAR(10))")
            db.ExecuteSQL("INSERT INTO TVLUSE (ITEM, GRP) VALUES ('AAA', 'BBB')")
            db.ExecuteSQL("INSERT INTO RefParent (Tab_LinkID, TableName, User_Reference, AutoSize, Default2Search, UseTitle) VALUES (" & pTAB + 1 & ", 'TVLUSE', 'Uses', 'Y', 'N', 'Y')")
            db.ExecuteSQL("INSERT INTO RefDBSpecific (Tab_LinkID, DBType, SysRowIDType, SysRowID) VALUES (" & pTAB + 1 & ", -1, 'N', 'ID')")
            db.ExecuteSQL("INSERT INTO RefTab (Tab_LinkID, TabID, TabNumber, TabDescription) VALUES (" & pTAB + 1 & ", 1, 1, 'Main')")
            ' Column 2, ITEM, is a reference field: Link_Tab_LinkID 94001, Link_Col_ID 1 (CODE) to
            ' match, and Link_Disp_Col_ID 2 (DESCR) to show.
            db.ExecuteSQL("INSERT INTO RefColumn (Tab_LinkID, Col_ID, SLabel, CName, Description, CType, CReq, CProp, CCombo, Encrypt, Tab, Visible, Enabled, Reference, Link_Tab_LinkID, Link_Col_ID, Link_Disp_Col_ID, TabIndex) VALUES " &
                "(" & pTAB + 1 & ", 1, 'Group', 'GRP', 'Group', 'C', 'N', 'E', 'N', 'N', 1, 'Y', 'Y', 'N', 0, 0, 0, 1), " &
                "(" & pTAB + 1 & ", 2, 'Item', 'ITEM', 'Item', 'C', 'N', 'E', 'N', 'N', 1, 'Y', 'Y', 'Y', " & pTAB & ", 1, 2, 2)")
            db.ExecuteSQL("INSERT INTO RefGrid (Tab_LinkID, Col_ID, SLabel, Sort, CSize, Link, Grid_Ref, Display, SortSearch, Link_Tab_LinkID) VALUES (" & pTAB + 1 & ", 1, 'Group', 'A', 900, 'N', 1, 'Y', 'Y', 0)")
            ' Through GRP = BBB the added link would find Benzene, while ITEM = AAA finds Acetone,
            ' so the Acetone asserted below shows that the field kept its own link.
            db.ExecuteSQL("INSERT INTO RefAddLinks (Tab_LinkID, Parent_Col_ID, Col_ID, Column_Ref, LinkType, Link_Tab_LinkID, Link_Col_ID) VALUES (" & pTAB + 1 & ", 1, 2, 1, 'C', " & pTAB & ", 1)")
            Dim ref As New TorviLin.ctlReference With {.intDBType = 2, .objCommonDB = db, .TableNumber = pTAB + 1}
            host.Controls.Add(ref)
            host.Show()
            ref.InitReference()
            ' Field row 0 is GRP and row 1 is the ITEM reference field, which shows the linked
            ' description rather than the code.
            Assert.Equal("BBB", Field(ref, 0).Text)
            Assert.Equal("Acetone", Field(ref, 1).Text)
        Finally
            host.Close()
            DropScreen(db)
        End Try
    End Sub

    ' A memo field of screen 94001 checked against a list (TVLUSE.ITEM, screen 94002) finds a value that the list holds.
    <Fact>
    Public Sub MemoCheckedAgainstAListFindsTheListsValue()
        ' Only DropScreen runs here, so screen 94001 has no RefParent or RefColumn rows;
        ' ValidComboText is given just the RefCombo row for its column 2 and the description of
        ' screen 94002.
        Dim db = OpenDB()
        Try
            DropScreen(db)
            db.ExecuteSQL("CREATE TABLE TVLUSE (ID INT, ITEM VARCHAR(40))")
            db.ExecuteSQL("INSERT INTO TVLUSE VALUES (1, 'Acetone, pure')")
            db.ExecuteSQL("INSERT INTO RefParent (Tab_LinkID, TableName, User_Reference) VALUES (" & pTAB + 1 & ", 'TVLUSE', 'Uses')")
            db.ExecuteSQL("INSERT INTO RefColumn (Tab_LinkID, Col_ID, SLabel, CName, Description, CType, CCombo, Encrypt) VALUES (" & pTAB + 1 & ", 1, 'Item', 'ITEM', 'Item', 'C', 'N', 'N')")
            db.ExecuteSQL("INSERT INTO RefCombo (Tab_LinkID, Col_ID, Combo_Tab_LinkID, Combo_Col_ID, Add_Col_ID, Col2Bind, Combo_Ref) VALUES (" & pTAB & ", 2, " & pTAB + 1 & ", 1, 0, 'Y', 1)")
            ' The stored value contains a comma and is still found as one whole value; Benzene is
            ' not in TVLUSE and is refused.
            Assert.True(TorviLin.CommonRef.ValidComboText(db, db, pTAB, 2, "Acetone, pure", "M"))
            Assert.False(TorviLin.CommonRef.ValidComboText(db, db, pTAB, 2, "Benzene", "M"))
        Finally
            DropScreen(db)
        End Try
    End Sub

    ' The replace button follows the screen's ReplaceMerge setting, also after the screen was view only.
    <Theory>
    <InlineData(0)>
    <InlineData(2)>
    Public Sub ReplaceButtonFollowsReplaceMergeAfterViewOnly(ByVal v_intReplaceMerge As Integer)
        Dim db = OpenDB()
        Dim host As New Form
        Try
            MakeScreen(db)
            db.ExecuteSQL("UPDATE RefParent SET ReplaceMerge = " & v_intReplaceMerge & " WHERE Tab_LinkID = " & pTAB)
            Dim ref = OpenScreen(db, host)
            Dim mnu = CType(ref.Controls.Find("SWToolBar", True)(0), ToolStrip).Items("cmdFieldReplace")
            ' bolViewOnly and UpdateControls are private, so the test sets the flag and reruns the
            ' toolbar update by reflection, first view only and then editable.
            Dim fld = GetType(TorviLin.ctlReference).GetField("bolViewOnly", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim upd = GetType(TorviLin.ctlReference).GetMethod("UpdateControls", BindingFlags.NonPublic Or BindingFlags.Instance)
            For Each blnViewOnly In {True, False}
                fld.SetValue(ref, blnViewOnly)
                upd.Invoke(ref, New Object() {False})
            Next
            ' After passing through view only, the button must follow the setting again: hidden
            ' for ReplaceMerge 0, available for 2.
            Assert.Equal(v_intReplaceMerge > 0, mnu.Available)
        Finally
            host.Close()
            DropScreen(db)
        End Try
    End Sub

End Class
