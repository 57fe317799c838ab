' Lists the saved queries for one screen and lets the user open, delete or rename one. Load builds
' SQL from TableNumber and SearchOnly, runs it through objQBCommonDB, and fills lstQuery with
' items whose Text is the query ID and whose Value is the row ID. Opening passes that row ID back
' to QBParent, while delete and rename act on the database row and the list item together. The
' caller must set TableNumber, objQBCommonDB and SearchOnly before the form loads, and QBParent
' before OK is pressed.
Imports CommonDBLayer

Public Class frmOpenQuery

    '********************************************************************************************************
    'Description:       Open Named (or Search) Queries.
    '
    'Parameters:
    '
    'Returns:
    '
    'Modification history:
    '
    ' Date      Reason
    ' 18/05/07  Fix for "Searching did not re-execute Search" when selecting multiple Named Searches
    '           (see cmdOK_Click() & Common.SearchType().
    '********************************************************************************************************
    Public TableNumber As Long
    ''' <summary>
    ''' Used for the load query, the rename update and the delete, so a Nothing here fails on Load.
    ''' </summary>
    Public objQBCommonDB As clsCommonDBLayer
    Public SearchOnly As Boolean    '#2968 - Show only Named Searches if this is True

    ''' <summary>
    ''' Receives the chosen query in cmdOK_Click.
    ''' </summary>
    Public QBParent As ctlQueryBuilder

    Private Sub frmOpenQuery_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'Fill the listbox with named (or save) queries
        Dim strSQL As String
        Dim rsTemp As Object = Nothing
        Dim QueryCount As Integer
        Dim Counter As Integer
        Dim objListBoxItem As clsListBoxItem

        If SearchOnly Then
            Text = "Select a Named Search"
        Else
            Text = "Select a Query"
        End If

        ' Rows with a nonzero QBTemp are left out, and DISTINCT gives one entry per QueryID and
        ' RowID pair.
        strSQL = "SELECT DISTINCT QueryID, RowID FROM QBProperties WHERE ScreenNum = " & TableNumber & " AND (QBTemp = 0 OR QBTemp Is Null)"
        If SearchOnly Then
            strSQL = strSQL & " AND QueryType = 'S'"     '#2968 - only Named Searches
        Else
            strSQL = strSQL & " AND (QueryType = 'N' OR QueryType Is Null)"     'Only Named queries
        End If
        strSQL = strSQL & " ORDER BY QueryID"

        ' On failure the sub leaves before the list is cleared or filled.
        If Not objQBCommonDB.OpenSQL(strSQL, rsTemp, Nothing, False) Then
            Exit Sub
        End If

        lstQuery.Items.Clear()

        If Not IsNothing(rsTemp) Then
            ' rsTemp is read as a two-dimensional array of rows by columns, with column 0 as
            ' QueryID and column 1 as RowID. With 3 rows, UBound gives 2, so the loop runs over
            ' rows 0 to 2. A Nothing result adds no items.
            QueryCount = UBound(rsTemp, 1)
            For Counter = 0 To QueryCount
                objListBoxItem = New clsListBoxItem
                'UPGRADE_WARNING: Couldn't resolve default property of object rsTemp(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                objListBoxItem.Text = rsTemp(Counter, 0)
                'UPGRADE_WARNING: Couldn't resolve default property of object rsTemp(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                objListBoxItem.Value = rsTemp(Counter, 1)
                lstQuery.Items.Add(objListBoxItem)
            Next
        End If

    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        Dim objListBoxItem As clsListBoxItem

        If lstQuery.SelectedItems.Count > 0 Then
            ' Only the first selected item is used.
            objListBoxItem = lstQuery.SelectedItems(0)
            ' Select and Where are restored from the same row ID before QueryName is set, so both
            ' parts are in place when that assignment re-executes the search.
            QBParent.RestoreSelect(objListBoxItem.Value)
            QBParent.RestoreWhere(objListBoxItem.Value)     '#2968
            QBParent.QueryName = objListBoxItem.Text      '#2968 - moved here as assignment flags strSearchQueryID <> -1 & reExecutes Search.
            Me.Close()
        Else
            MsgBox("Please Select a Query!", MsgBoxStyle.OkOnly, "Query Builder")
        End If

    End Sub

    Private Sub lstQuery_DoubleClick(sender As Object, e As System.EventArgs) Handles lstQuery.DoubleClick
        ' A double-click follows the same path as OK, including the prompt when nothing is
        ' selected.
        cmdOK_Click(sender, e)
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        Dim objListBoxItem As clsListBoxItem
        Dim DialogResult As MsgBoxResult

        If lstQuery.SelectedItems.Count > 0 Then
            If lstQuery.SelectedItems.Count > 0 Then
                objListBoxItem = lstQuery.SelectedItems(0)
                DialogResult = MsgBox("Delete Query - " & objListBoxItem.Text & "?", MsgBoxStyle.YesNo, "Query Builder")
                If DialogResult = MsgBoxResult.Yes Then
                    ' The stored query is removed by screen number and row ID, then the list item
                    ' is dropped so the list matches the table.
                    CommonQuery.RemoveQuery(objQBCommonDB, TableNumber, objListBoxItem.Value)
                    lstQuery.Items.Remove(objListBoxItem)
                End If
            End If
        Else
            MsgBox("Please Select a Query!", MsgBoxStyle.OkOnly, "Query Builder")
        End If

    End Sub

    Private Sub cmdRename_Click(sender As System.Object, e As System.EventArgs) Handles cmdRename.Click
        Dim objListBoxItem As clsListBoxItem
        Dim vntResponse As Object
        Dim strSQL As String
        If lstQuery.SelectedItems.Count > 0 Then
            If lstQuery.SelectedItems.Count > 0 Then
                objListBoxItem = lstQuery.SelectedItems(0)
                vntResponse = InputBox("New Name:", "Rename: " & objListBoxItem.Text, objListBoxItem.Text)
                ' A blank or all-space name leaves both the item and the database unchanged.
                If Len(Trim(vntResponse)) > 0 Then
                    objListBoxItem.Text = vntResponse
                    ' The new name goes through Utility.ApConv before it is placed in the quoted
                    ' literal, and the row is matched on the item's Value.
                    strSQL = "UPDATE QBProperties SET QueryID = '" & Utility.ApConv(vntResponse) & "' WHERE RowID = " & objListBoxItem.Value
                    objQBCommonDB.ExecuteSQL(strSQL)
                    ' Writing the item back into its slot lets the list show the changed Text.
                    lstQuery.Items.Item(lstQuery.SelectedIndex) = objListBoxItem
                End If

            End If
        Else
            MsgBox("Please Select a Query!", MsgBoxStyle.OkOnly, "Query Builder")
        End If
    End Sub


End Class
