' Builds and opens a modal form for adding a row to a child grid, seeded with values taken from
' the parent record's current controls. AddGridRow runs only when strActivity is "NOACT". It
' passes the grid's parent-filter array and child table name to GetNewDefaults, which reads each
' matching parent field's control and returns a DefFields set of defaults. Through its ByRef
' argument, GetNewDefaults also returns an AND-joined WHERE clause. AddGridRow puts the grid's own
' filter in front of that clause, configures frmRefModal with database handles, settings and
' per-grid hide flags, shows it, then refreshes the selected row and restores the controls.
Imports VB = Microsoft.VisualBasic

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

    Private m_TableNumber As Long

    ''' <summary>
    ''' Each row of arrParentFilter pairs a parent field name (column 0) with a child column name
    ''' (column 1). A parent field is used only when its arrFieldProp row has "N" in column 16 and
    ''' the same name in column 0. Its control is taken from column 44 and cast by the type code in
    ''' column 1. A Nothing filter gives an empty DefFields and an empty clause.
    ''' </summary>
    Private Function GetNewDefaults(ByVal arrParentFilter As Object, ByVal strChildTableName As String, ByRef strWhereClause As String) As DefFields

        Dim intOriginMax As Integer
        Dim intOriginCount As Integer
        Dim intFieldCount As Integer
        Dim intChildcount As Integer
        Dim objCheck As CheckBox
        Dim objDateBox As CyleNix.ctlDateBox
        Dim objDoubleBox As CyleNix.ctlDoubleBox
        Dim objLookup As IxvaRio.ctlLookup
        Dim objMemo As CyleNix.ctlMemo
        Dim objTextBox As CyleNix.clsTextBox
        Dim objNewDefaults As New DefFields
        Dim objField As New Field

        ' Cleared first because the value is passed ByRef and every branch below only appends to
        ' it.
        strWhereClause = ""

        If Not IsNothing(arrParentFilter) Then
            ' UBound without a dimension gives the upper bound of the first dimension, so this
            ' counts filter rows, not columns.
            intOriginMax = UBound(arrParentFilter)
            For intOriginCount = 0 To intOriginMax
                intChildcount = UBound(arrFieldProp)
                For intFieldCount = 0 To intChildcount
                    If arrFieldProp(intFieldCount, 16) = "N" Then
                        If arrFieldProp(intFieldCount, 0) = arrParentFilter(intOriginCount, 0) Then

                            Select Case arrFieldProp(intFieldCount, 1)
                                Case "M"
                                    objMemo = arrFieldProp(intFieldCount, 44)
                                    objNewDefaults.Add(arrParentFilter(intOriginCount, 1), objMemo.Text, "")
                                    ' Memo values are always quoted with each apostrophe doubled,
                                    ' so O'Neil becomes 'O''Neil'.
                                    strWhereClause = strWhereClause & strChildTableName & "." &
                                        arrParentFilter(intOriginCount, 1) & " = '" & Replace(objMemo.Text, "'", "''") & "' AND "
                                Case "C"
                                    ' Column 9 equal to "Y" selects the lookup branch, where
                                    ' column 44 is cast to ctlLookup instead of a text box.
                                    If arrFieldProp(intFieldCount, 9) <> "Y" Then
                                        objTextBox = arrFieldProp(intFieldCount, 44)
                                        objNewDefaults.Add(arrParentFilter(intOriginCount, 1), objTextBox.Text, "")
                                        ' Text-box values are formatted by SQLFieldType using the
                                        ' type code and columns 12 and 26, while the lookup branch
                                        ' below quotes its value itself.
                                        strWhereClause = strWhereClause & strChildTableName & "." &
                                            arrParentFilter(intOriginCount, 1) & " = " & SQLFieldType(objTextBox.Text, arrFieldProp(intFieldCount, 1),
                                                arrFieldProp(intFieldCount, 12), arrFieldProp(intFieldCount, 26),
                                                intDBType, Nothing, "N", "") & " AND "
                                    Else
                                        objLookup = arrFieldProp(intFieldCount, 44)
                                        objNewDefaults.Add(arrParentFilter(intOriginCount, 1), objLookup.Value(False), "")
                                        strWhereClause = strWhereClause & strChildTableName & "." &
                                            arrParentFilter(intOriginCount, 1) & " = " & "'" & Replace(CStr(objLookup.Value(False)), "'", "''") & "' AND "
                                    End If
                                Case "D"
                                    objDateBox = arrFieldProp(intFieldCount, 44)
                                    objNewDefaults.Add(arrParentFilter(intOriginCount, 1), objDateBox.Value, "")
                                    strWhereClause = strWhereClause & strChildTableName & "." &
                                        arrParentFilter(intOriginCount, 1) & " = "
                                    strWhereClause = strWhereClause & SQLFieldType(objDateBox.Value, arrFieldProp(intFieldCount, 1),
                                        arrFieldProp(intFieldCount, 12), arrFieldProp(intFieldCount, 26),
                                        intDBType, Nothing, "N", "") & " AND "
                                Case "N", "S", "A"
                                    If arrFieldProp(intFieldCount, 9) <> "Y" Then
                                        objDoubleBox = arrFieldProp(intFieldCount, 44)
                                        objNewDefaults.Add(arrParentFilter(intOriginCount, 1), objDoubleBox.Value, "")
                                        ' The double-box value is concatenated as it is, with no
                                        ' quoting, unlike the numeric lookup branch, which goes
                                        ' through SQLFieldType.
                                        strWhereClause = strWhereClause & strChildTableName & "." &
                                            arrParentFilter(intOriginCount, 1) & " = " & objDoubleBox.Value & " AND "
                                    Else
                                        objLookup = arrFieldProp(intFieldCount, 44)
                                        objNewDefaults.Add(arrParentFilter(intOriginCount, 1), objLookup.Value(False), "")
                                        strWhereClause = strWhereClause & strChildTableName & "." &
                                            arrParentFilter(intOriginCount, 1) & " = " & SQLFieldType(objLookup.Value(False), arrFieldProp(intFieldCount, 1),
                                                arrFieldProp(intFieldCount, 12), arrFieldProp(intFieldCount, 26),
                                                intDBType, Nothing, "N", "") & " AND "
                                    End If
                                Case "B"
                                    objCheck = arrFieldProp(intFieldCount, 44)
                                    ' The default keeps the Boolean itself, but the clause
                                    ' compares against 'Y' or 'N'.
                                    objNewDefaults.Add(arrParentFilter(intOriginCount, 1), objCheck.Checked, "")
                                    strWhereClause = strWhereClause & strChildTableName & "." &
                                        arrParentFilter(intOriginCount, 1) & " = " & "'" & IIf(objCheck.Checked, "Y", "N") & "' AND "
                            End Select
                        End If
                    End If
                Next
            Next intOriginCount
        End If

        ' Every appended term ends in " AND ", so the last five characters are dropped: "T.A = 1
        ' AND " (12 characters) becomes "T.A = 1" (7). When nothing matched, the clause stays
        ' empty and Left is never reached.
        If strWhereClause <> "" Then strWhereClause = VB.Left(strWhereClause, Len(strWhereClause) - 5)
        GetNewDefaults = objNewDefaults
        objNewDefaults = Nothing
        objField = Nothing

    End Function

    ''' <summary>
    ''' Index is the row in arrMasterGrids and arrGridProp describing the child grid. When
    ''' strActivity is anything but "NOACT", the user is only told to save first.
    ''' </summary>
    Private Sub AddGridRow(ByVal Index As Integer)

        Dim objForm As frmRefModal
        Dim strWhere As String
        Dim objItem As ListViewItem

        strWhere = ""
        objItem = Nothing

        If strActivity = "NOACT" Then
            objForm = New frmRefModal
            ' Layout is suspended while the controls change state. Errors from either call are
            ' ignored so that UpdateControls always runs.
            On Error Resume Next
            Me.SuspendLayout()
            On Error GoTo 0
            ' Matched by UpdateControls(False) once the dialog has closed.
            UpdateControls(True)
            On Error Resume Next
            Me.ResumeLayout()
            On Error GoTo 0
            With objForm
                .MyIcon = Me.ParentForm.Icon
                .objParent = Me
                .objSWCommonDB = objSWCommonDB
                .objQBCommonDB = objQBCommonDB

                .intDBType = intDBType
                .objRefCommonDB = objRefCommonDB
                .Default2New = True
                ' strWhere is filled here through the ByRef argument, so this call must come
                ' before the grid filter is merged in on the next lines.
                .objNewDefaults = GetNewDefaults(arrMasterGrids(Index, 6), arrMasterGrids(Index, 1), strWhere)
                If Len(arrMasterGrids(Index, 10)) > 0 Then
                    ' The grid's own filter in column 10 comes first. With "X = 1" and a generated
                    ' "T.A = 2", WhereClause becomes "X = 1 AND T.A = 2". With no generated
                    ' clause, it is just "X = 1".
                    strWhere = arrMasterGrids(Index, 10) & IIf(strWhere <> "", " AND " & strWhere, "")
                End If
                .WhereClause = strWhere
                .ExitLeft = Me.ExitLeft
                .HelpFile = HelpFile
                .WildChar = WildChar
                .UseQueryBuilder = UseQueryBuilder
                .InitDir = InitDir
                .MaxRows = MaxRows
                .UseSWFields = UseSWFields
                .QBLevelToShow = QBLevelToShow

                .HideAdd = (arrGridProp(Index, 5) = "Y")
                ' Replicate is also hidden whenever Add is hidden (column 5).
                .HideReplicate = ((arrGridProp(Index, 6) = "Y") Or (arrGridProp(Index, 5) = "Y"))
                .HideDelete = (arrGridProp(Index, 7) = "Y")
                .HidePrint = (arrGridProp(Index, 8) = "Y")
                .SilentCount = SilentCount
                .SilentSort = SilentSort
                .StationID = StationID
                .FirstName = FirstName
                .LastName = LastName
                .MailLogonUI = MailLogonUI
                .MailPassword = MailPassword
                .MailToCol_ID = MailToCol_ID
                .MailUserName = MailUserName
                .Flags = Flags
                .CustomTabs = Me.CustomTabs
                .TableNumber = arrMasterGrids(Index, 0)
                ' Init is called only after every property is set, and ShowDialog blocks until the
                ' user closes the form.
                .Init()
                .ShowDialog(Me)
                ' After the dialog returns, the form's references to this control, the icon, the
                ' databases and the defaults are cleared before it is disposed.
                .MyIcon = Nothing
                .objSWCommonDB = Nothing
                .objRefCommonDB = Nothing
                .objParent = Nothing
                .objNewDefaults = Nothing
            End With
            objForm.Dispose()
            objForm = Nothing

            ' The selected row in grdReference, if any, is scattered again and passed to
            ' UpdateGrid by its Tag.
            If IsSelected(grdReference, objItem, False) Then
                Scatter(objItem, True)
                UpdateGrid(objItem.Tag, False)
            End If

            UpdateControls(False)
            ValidCol(arrGridProp(Index, 4), 3, False, 0, Nothing, False)

            Enabled = True
        Else
            MsgBox("Please Save Before Adding a Row!", MsgBoxStyle.Exclamation, "Selection Error")
        End If

    End Sub

End Class
