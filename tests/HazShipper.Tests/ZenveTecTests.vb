Imports System.Reflection
Imports ZenveTec

''' <summary>
''' The quick search (012 ctlSearch) as a named-search panel: what is typed in its boxes becomes the
''' WHERE clause (GetWhereFromQuickSearch). The lookup row lists RefUDFCombo rows of Tab_LinkID 91201.
''' </summary>
Public Class ZenveTecTests

    ''' <summary>
    ''' Builds one 30-column row of the search array: every column starts as an empty string, then
    ''' the field name goes in columns 0 and 11, the search type in 4, the data type in 5, the table
    ''' alias in 12 and the position i + 1 in 21.
    ''' </summary>
    Private Shared Sub SetRow(ByVal arr As Object, ByVal i As Integer, ByVal strName As String, ByVal strType As String, ByVal strSearchType As String, Optional ByVal strCombo As String = "N")
        For j = 0 To 29
            arr(i, j) = ""
        Next
        arr(i, 0) = strName : arr(i, 4) = strSearchType : arr(i, 5) = strType : arr(i, 8) = 30 : arr(i, 11) = strName
        arr(i, 12) = "T012Cust" : arr(i, 13) = "N" : arr(i, 14) = "N" : arr(i, 15) = "Y" : arr(i, 16) = "N" : arr(i, 17) = "N"
        arr(i, 21) = i + 1 : arr(i, 22) = strCombo
    End Sub

    <Fact>
    Public Sub QuickSearchWhereFollowsWhatIsTypedForEachKindOfField()
        Dim db As New clsCommonDBLayer
        db.ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork
        db.ODBCDSName = "HazShipper"
        ' Deleting first keeps a rerun from duplicating rows, and the Finally block clears them
        ' again even when an assertion fails.
        db.ExecuteSQL("DELETE FROM RefUDFCombo WHERE Tab_LinkID = 91201")
        Assert.True(db.ExecuteSQL("INSERT INTO RefUDFCombo (Tab_LinkID, Col_ID, Code, Description, SortOrder) VALUES (91201, 4, 'N', 'North', 1), (91201, 4, 'S', 'South', 2)"))
        Try
            Dim arr(3, 29) As Object
            SetRow(arr, 0, "NAME", "C", "L")
            SetRow(arr, 1, "CUSTID", "N", "E")
            SetRow(arr, 2, "SINCE", "D", "E")
            SetRow(arr, 3, "REGION", "C", "E", "Y")
            Dim ctl As New ctlSearch
            With ctl
                .objRefCommonDB = db
                .objSWCommonDB = db
                .intDBType = 2
                .TableNumber = 91201
                .MaxRows = 100
                .SearchOnly = True
                .arrSearch = arr
                .ShowSearch()
            End With
            ' After ShowSearch, columns 24 and 25 of each row hold the input controls, so values
            ' are typed through Text or Value rather than stored as strings.
            arr(0, 24).Text = "A_B"
            arr(1, 24).Text = "5"
            arr(1, 25).Text = "10"
            arr(2, 24).Value = New Date(2024, 3, 1)
            arr(2, 25).Value = New Date(2024, 3, 31)
            arr(3, 24).Value = "S"
            ' cmdSearch_Click is a private event handler, so it is invoked by reflection with a
            ' null sender.
            GetType(ctlSearch).GetMethod("cmdSearch_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, New Object() {Nothing, EventArgs.Empty})

            Assert.True(ctl.OK2Search)
            ' The Like row turns "A_B" into 'A[_]B%', escaping the underscore and adding a
            ' trailing wildcard. The range 5 to 10 becomes >= 5 AND <= 10. Dates are written as
            ' MM/dd/yyyy inside CONVERT(DateTime, ..., 101).
            Assert.Equal("(T012Cust.NAME Like 'A[_]B%' AND T012Cust.CUSTID >= 5 AND T012Cust.CUSTID <= 10 AND " &
                         "T012Cust.SINCE >= CONVERT(DateTime,'03/01/2024',101) AND T012Cust.SINCE <= CONVERT(DateTime,'03/31/2024',101) AND " &
                         "T012Cust.REGION = 'S')", ctl.WhereClause)

            ' Search-all text switches to OR and searches any part of the text rows (the lookup row too).
            arr(1, 24).Text = "" : arr(1, 25).Text = ""
            ' The range boxes are emptied so that only the search-all text feeds the next clause.
            arr(2, 24).Value = Nothing : arr(2, 25).Value = Nothing
            ctl.Controls("txtSearchAll").Text = "ke"
            GetType(ctlSearch).GetMethod("cmdSearch_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, New Object() {Nothing, EventArgs.Empty})
            ' Only the text rows NAME and REGION appear; the numeric CUSTID and date SINCE rows
            ' are left out.
            Assert.Equal("(T012Cust.NAME Like '%ke%' OR T012Cust.REGION Like '%ke%')", ctl.WhereClause)

            ' Start of Field picked on a shown row whose range holds text is refused with a message: Exact Match stays.
            Dim cboType As Object = arr(0, 26)
            ' Exact Match is chosen first, so text can be placed in the range box before the
            ' switch is tried.
            cboType.ListIndex = 0
            arr(0, 25).Text = "Zed"
            Dim lstTitles As New List(Of String)
            ' The first lambda closes each visible message box that has no result yet, recording
            ' its title, while the second makes the refused choice.
            SecurityAdminTests.WhileAnswering(Sub()
                                                  For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                                      If frmOpen.GetType().Name = "MessageBoxForm" AndAlso frmOpen.Visible AndAlso frmOpen.DialogResult = DialogResult.None Then
                                                          lstTitles.Add(frmOpen.Text)
                                                          frmOpen.DialogResult = DialogResult.OK
                                                      End If
                                                  Next
                                              End Sub, Sub() cboType.ListIndex = 1)
            Assert.Equal({"Search Error"}, lstTitles)
            ' The combo still carries item data 0, which shows the refused choice left the earlier
            ' type in place.
            Assert.Equal(0, cboType.ItemData(cboType.ListIndex))
        Finally
            db.ExecuteSQL("DELETE FROM RefUDFCombo WHERE Tab_LinkID = 91201")
        End Try
    End Sub

    <Fact>
    Public Sub QuickSearchJoinsAnEmptyConditionLikeTheOtherLines()
        Dim arr(1, 29) As Object
        SetRow(arr, 0, "NAME", "C", "N")
        SetRow(arr, 1, "CUSTID", "N", "E")
        arr(1, 1) = "5"
        ' The "N" search type with no value yields Is Null OR = '', wrapped in its own
        ' parentheses; with True as the last argument the lines are joined by OR.
        Assert.Equal("((T012Cust.NAME Is Null OR T012Cust.NAME = '') OR T012Cust.CUSTID = 5)", GetWhereFromQuickSearch(2, arr, True))
    End Sub

End Class
