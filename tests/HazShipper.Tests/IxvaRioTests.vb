Imports System.Reflection

Public Class IxvaRioTests

    ' Rows of RefUDFCombo under Tab_LinkID 90002; Col_ID 2 is another list the lookup must not show.
    Private Shared Function OpenList() As clsCommonDBLayer
        Dim db As New clsCommonDBLayer
        db.ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork
        db.ODBCDSName = "HazShipper"
        db.ExecuteSQL("DELETE FROM RefUDFCombo WHERE Tab_LinkID = 90002")
        db.ExecuteSQL("INSERT INTO RefUDFCombo (Tab_LinkID, Col_ID, Code, Description, SortOrder) VALUES " &
            "(90002, 1, 'A', 'Alpha', 2), (90002, 1, 'B', 'Bravo', 1), (90002, 1, 'C', 'O''Hara', 3), (90002, 2, 'D', 'O''Hagan', 0)")
        Return db
    End Function

    ' Shows column v_strShown; Code is the bound column.
    Private Shared Function NewLookup(ByVal db As clsCommonDBLayer, ByVal v_strShown As String, ByVal v_strType As String) As IxvaRio.ctlLookup
        Dim arr(1, 14) As Object
        arr(0, 0) = v_strShown : arr(0, 1) = 100 : arr(0, 2) = v_strShown : arr(0, 3) = v_strType : arr(0, 5) = "N"
        arr(1, 0) = "Code" : arr(1, 1) = 50 : arr(1, 2) = "Code" : arr(1, 3) = "C" : arr(1, 5) = "Y"
        Dim lkp As New IxvaRio.ctlLookup
        lkp.arrDefinitions = arr
        lkp.objCommonDB = db
        lkp.intDBType = 3
        lkp.FieldType = "C"
        lkp.FieldRequired = True
        lkp.DefaultOrderBy = "SortOrder"
        lkp.DefWhereClause = "RefUDFCombo.Tab_LinkID = 90002 AND RefUDFCombo.Col_ID = 1"
        Return lkp
    End Function

    <Fact>
    Public Sub LookupPicksItsKindByRowCountAndMapsBoundAndShownValues()
        Dim db = OpenList()
        Try
            ' Three rows within MaxRows: a combo in SortOrder; Value selects by Code.
            Dim lkp = NewLookup(db, "Description", "C")
            lkp.MaxRows = 5
            lkp.TableName = "RefUDFCombo"
            Dim cbo = CType(lkp.Controls("cboField"), CyleNix.ctlComboBox)
            Assert.Equal(3, cbo.Items.Count)
            lkp.Value = "C"
            Assert.Equal(2, cbo.ListIndex)
            Assert.Equal("C", lkp.Value)

            ' More rows than MaxRows: the text box shows the description of the bound code, and the
            ' text left in it gives the code back.
            lkp.MaxRows = 2
            lkp.Refresh()
            Dim txt = CType(lkp.Controls("txtField"), CyleNix.ctlTextBox)
            lkp.Value = "C"
            Assert.Equal("O'Hara", txt.Text)
            txt.Text = "Alpha"
            LeaveBox(txt)
            Assert.Equal("A", lkp.Value)
            txt.Text = "O'Hagan"
            LeaveBox(txt)
            Assert.Equal("", lkp.Value)

            ' A column flagged upper-case puts a typed letter into the text box as its capital.
            lkp.arrDefinitions(0, 6) = "Y"
            Dim eKey As New KeyPressEventArgs("a"c)
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(txt.Controls("txtTextBox"), {eKey})
            Assert.Equal("A"c, eKey.KeyChar)

            ' A numeric shown column gives the number box.
            Dim lkpNum = NewLookup(db, "SortOrder", "N")
            lkpNum.MaxRows = 2
            lkpNum.TableName = "RefUDFCombo"
            lkpNum.Value = "A"
            Assert.Equal(2.0, CType(lkpNum.Controls("dblField"), CyleNix.ctlDoubleBox).Value)

            ' Focus on the text or number box is reported with the lookup's own UniqueID.
            Dim lstFocus As New List(Of Object)
            lkp.UniqueID = 7 : lkpNum.UniqueID = 8
            AddHandler lkp.GotFocus, Sub(id) lstFocus.Add(id)
            AddHandler lkpNum.GotFocus, Sub(id) lstFocus.Add(id)
            For Each c In {txt.Controls("txtTextBox"), lkpNum.Controls("dblField").Controls("txtNumericBox")}
                GetType(Control).GetMethod("OnGotFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
            Next
            Assert.Equal("7,8", String.Join(",", lstFocus.Distinct()))

            ' The same column in the combo kind takes digits only: a typed letter never reaches it.
            lkpNum.MaxRows = 5
            lkpNum.Refresh()
            Dim e As New KeyPressEventArgs("x"c)
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lkpNum.Controls("cboField"), {e})
            Assert.True(e.Handled)
        Finally
            db.ExecuteSQL("DELETE FROM RefUDFCombo WHERE Tab_LinkID = 90002")
        End Try
    End Sub

    <Fact>
    Public Sub EllipsisSearchesWhatIsTypedWithinTheLookupsRows()
        Dim db = OpenList()
        Dim host As New Form
        Dim rows As Integer = -1
        Dim tmr As New Timer With {.Interval = 100}
        Try
            Dim lkp = NewLookup(db, "Description", "C")
            lkp.MaxRows = 2
            host.Controls.Add(lkp)
            host.Show()
            lkp.TableName = "RefUDFCombo"
            ' The search form is modal: the timer types into it, searches and picks the first row;
            ' any other window (a message box) is closed so that a fault fails instead of hanging.
            AddHandler tmr.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If f.InvokeRequired Then
                            ' Another test's window, on its own thread.
                        ElseIf TypeOf f Is IxvaRio.frmSearch And rows = -1 Then
                            CType(f.Controls("txtSearch"), CyleNix.ctlTextBox).Text = "o'h"
                            CType(f.Controls("cmdSearch"), Button).PerformClick()
                            Dim grd = CType(f.Controls("grdReference"), ListView)
                            rows = grd.Items.Count
                            If rows > 0 Then grd.Items(0).Selected = True
                            CType(f.Controls("cmdSelect"), Button).PerformClick()
                        ElseIf f IsNot host Then
                            f.Close()
                        End If
                    Next
                End Sub
            tmr.Start()
            CType(lkp.Controls("cmdElipse"), Button).PerformClick()
            Assert.Equal(1, rows)
            Assert.Equal("C", lkp.Value)
            Assert.Equal("O'Hara", CType(lkp.Controls("txtField"), CyleNix.ctlTextBox).Text)
        Finally
            tmr.Stop()
            host.Close()
            db.ExecuteSQL("DELETE FROM RefUDFCombo WHERE Tab_LinkID = 90002")
        End Try
    End Sub

    <Fact>
    Public Sub SQLDateGivesEachDatabasesFormAndApConvDoublesQuotes()
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        Dim u = GetType(IxvaRio.ctlLookup).Assembly.GetType("IxvaRio.Utility")
        Dim SQLDate = Function(t As Integer, tm As Object) CStr(u.GetMethod("SQLDate").Invoke(Nothing, {t, #3/5/2024#, tm}))
        Assert.Equal("#2024-03-05#", SQLDate(0, Nothing))
        Assert.Equal("TO_DATE('05-Mar-2024','dd-MON-yyyy')", SQLDate(1, Nothing))
        Assert.Equal("CONVERT(DateTime,'03/05/2024 14:30:00',101)", SQLDate(2, #2:30:00 PM#))
        Assert.Equal("'2024-03-05'", SQLDate(3, Nothing))
        Assert.Equal("'2024-03-05 14:30:00'", SQLDate(3, #2:30:00 PM#))
        Assert.Equal("O''Brien''s", u.GetMethod("ApConv").Invoke(Nothing, {"O'Brien's"}))
    End Sub

    ' Focus leaving the box, as the inner text box raises it.
    Private Shared Sub LeaveBox(ByVal txt As CyleNix.ctlTextBox)
        GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(txt.Controls("txtTextBox"), {EventArgs.Empty})
    End Sub

End Class
