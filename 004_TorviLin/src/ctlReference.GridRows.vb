Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports IxvaRio
Imports System.Drawing.Printing
Imports ZenveTec


Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

    'Define the DataGridViewPrinter (Nested Class) as encapsulate class

    'UPGRADE_NOTE: Object arrGridProp may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
    'UPGRADE_NOTE: Object arrMasterGrids may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'

    ''' <summary>
    ''' Opens the selected row of grid Index in a modal frmRefModal. v_blnReplicate starts the
    ''' dialog in replicate mode. Afterwards the master list and grid are refreshed and the row is
    ''' reselected.
    ''' </summary>
    Private Sub OpenGridRow(ByVal Index As Integer, ByVal v_blnReplicate As Boolean)
        'UPGRADE_WARNING: Dispose has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="9B7D5ADD-D8FE-4819-A36C-6DEC3D2AE542"'
        Dim sFrmRef As frmRefModal
        Dim lngStyle As Integer
        Dim strComments As String
        Dim strNewSysRowID As Object
        Dim strFilter As String

        Dim objListItem As ListViewItem

        Dim objGrid As DataGridView
        Dim objRow As DataGridViewRow

        'UPGRADE_WARNING: Couldn't resolve default property of object objNewDefaults. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        strFilter = ""
        objRow = Nothing
        objListItem = Nothing

        ' During LOAD the request is ignored silently. Any activity other than NOACT means there
        ' are unsaved edits, so the user is told to save first.
        If Me.strActivity = "LOAD" Then
            Exit Sub
        ElseIf Me.strActivity <> "NOACT" Then
            MsgBox("Please Save Before Opening a Record!", MsgBoxStyle.Exclamation, "Selection Error")
        Else
            'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            objGrid = arrGridProp(Index, 13)

            If IsSelectedData(objGrid, objRow) = True Then
                Me.SuspendLayout()

                sFrmRef = New frmRefModal
                UpdateControls(True)

                Me.ResumeLayout()

                With sFrmRef
                    .MyIcon = Me.ParentForm.Icon
                    .objSWCommonDB = objSWCommonDB
                    .objQBCommonDB = objQBCommonDB
                    .intDBType = intDBType
                    .objRefCommonDB = objRefCommonDB
                    .objParent = Me
                    .Default2New = False
                    .Default2Replicate = v_blnReplicate
                    'UPGRADE_WARNING: Couldn't resolve default property of object arrMasterGrids().objNewDefaults. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    .objNewDefaults = GetNewDefaults(arrMasterGrids(Index, 6), arrMasterGrids(Index, 1), strFilter)
                    'UPGRADE_WARNING: Couldn't resolve default property of object objRow.Tag. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    .SysRowID = objRow.Tag
                    'UPGRADE_WARNING: Couldn't resolve default property of object ViewOnly. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    .ViewOnly = ViewOnly
                    ' Runs after GetNewDefaults, so column 10's filter is joined by AND with
                    ' whatever strFilter holds at this point.
                    If Len(arrMasterGrids(Index, 10)) > 0 Then
                        'UPGRADE_WARNING: Couldn't resolve default property of object arrMasterGrids(.). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        strFilter = arrMasterGrids(Index, 10) & IIf(strFilter <> "", " AND " & strFilter, "")
                    End If
                    .WhereClause = strFilter

                    .ExitLeft = ExitLeft
                    .HelpFile = HelpFile
                    .WildChar = WildChar
                    .UseQueryBuilder = UseQueryBuilder
                    .InitDir = InitDir
                    'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp(Index, 5). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    .HideAdd = (arrGridProp(Index, 5) = "Y")
                    'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp(Index, 5). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    .HideReplicate = (arrGridProp(Index, 6) = "Y") Or (arrGridProp(Index, 5) = "Y")
                    'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    .HideDelete = (arrGridProp(Index, 7) = "Y")
                    ' Columns 5 to 8 hold "Y" to hide Add, Replicate, Delete and Print. Replicate
                    ' is also hidden whenever Add is.
                    .HidePrint = (arrGridProp(Index, 8) = "Y")
                    .MaxRows = MaxRows
                    .UseSWFields = UseSWFields
                    .QBLevelToShow = QBLevelToShow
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

                    .CustomTabs = CustomTabs

                    'UPGRADE_WARNING: Couldn't resolve default property of object arrMasterGrids(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    .TableNumber = arrMasterGrids(Index, 0)
                    .Init()
                    .ShowDialog(Me)
                    ' Read back after the dialog closes. A replicated record may come back with a
                    ' different SysRowID, which is reselected below.
                    strNewSysRowID = sFrmRef.SysRowID
                    ' Clears the dialog's links to the database layers and this control once it
                    ' has closed.
                    .MyIcon = Nothing
                    .objSWCommonDB = Nothing
                    .objRefCommonDB = Nothing
                    .objParent = Nothing
                    .objNewDefaults = Nothing
                End With
                sFrmRef.Dispose()
                sFrmRef = Nothing

                ' The dialog may have changed data, so the selected master item is passed to
                ' Scatter and UpdateGrid before the row is reselected.
                If IsSelected(grdReference, objListItem, False) Then
                    Scatter(objListItem, True)
                    UpdateGrid(objListItem.Tag, False)
                End If

                ResetUDFGridRow(objGrid, strNewSysRowID)

                UpdateControls(False)

                'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp(Index, 4). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                ValidCol(arrGridProp(Index, 4), 3, False, 0, Nothing, False)
                ' Leaves the control enabled whatever the steps above set.
                Me.Enabled = True
            Else
                MsgBox("Please Select a Record!", MsgBoxStyle.Exclamation, "Selection Error")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reselects the row whose Tag equals v_varSysRowID and scrolls it into view. If no row
    ''' matches, nothing is selected and every row gets the Window back colour.
    ''' </summary>
    Private Sub ResetUDFGridRow(ByRef r_objGrid As DataGridView, ByVal v_varSysRowID As Object)
        Dim lngTmp As Integer
        Dim lngCurrentGrid As Integer

        ' The grid's Tag holds its row index in arrGridProp.
        lngCurrentGrid = r_objGrid.Tag

        r_objGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        With r_objGrid
            'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp(lngCurrentGrid, 22). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp(lngCurrentGrid, 0). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            If arrGridProp(lngCurrentGrid, 22) = "Y" AndAlso arrGridProp(lngCurrentGrid, 0) <> "Y" AndAlso Not ViewOnly Then
                .DefaultCellStyle.SelectionForeColor = Drawing.SystemColors.ControlText
                .DefaultCellStyle.SelectionBackColor = Drawing.SystemColors.ActiveCaption
            Else
                .DefaultCellStyle.SelectionForeColor = Drawing.SystemColors.ControlText
                .DefaultCellStyle.SelectionBackColor = Drawing.SystemColors.Control
            End If

            If .SelectedRows.Count > 0 Then
                'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp(lngCurrentGrid, 22). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp(lngCurrentGrid, 0). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If arrGridProp(lngCurrentGrid, 22) = "Y" AndAlso arrGridProp(lngCurrentGrid, 0) <> "Y" AndAlso Not ViewOnly Then
                    .SelectedRows(0).DefaultCellStyle.BackColor = Drawing.SystemColors.Window
                Else
                    .SelectedRows(0).DefaultCellStyle.BackColor = Drawing.SystemColors.Control
                    .SelectedRows(0).DefaultCellStyle.ForeColor = Drawing.SystemColors.ControlText
                End If
            End If
            ' Cleared first so that only the matching row ends up selected.
            .ClearSelection()

            For lngTmp = 0 To r_objGrid.Rows.Count - 1
                If r_objGrid.Rows(lngTmp).Tag = v_varSysRowID Then
                    .Rows(lngTmp).Selected = True
                    'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp(lngCurrentGrid, 22). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp(lngCurrentGrid, 0). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If arrGridProp(lngCurrentGrid, 22) = "Y" AndAlso arrGridProp(lngCurrentGrid, 0) <> "Y" AndAlso Not ViewOnly Then
                        .Rows(lngTmp).DefaultCellStyle.BackColor = Drawing.SystemColors.ActiveCaption
                    Else
                        .Rows(lngTmp).DefaultCellStyle.BackColor = Drawing.SystemColors.Control
                        .Rows(lngTmp).DefaultCellStyle.ForeColor = Drawing.SystemColors.ControlText
                    End If
                    ' If several rows share the SysRowID, each is selected, and the last one
                    ' decides the scroll position.
                    .FirstDisplayedScrollingRowIndex = lngTmp

                Else
                    .Rows(lngTmp).DefaultCellStyle.BackColor = Drawing.SystemColors.Window
                End If
            Next lngTmp
        End With
    End Sub
    ''' <summary>
    ''' Deletes every selected row of grid Index after one confirmation. JustBeforeDelete and
    ''' JustAfterDelete are raised for each row.
    ''' </summary>
    Public Sub DeleteChildRow(ByVal Index As Integer)
        'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Dim blnOK As Boolean
        Dim strMsg As String

        Dim lngRowIndex As Integer
        Dim lngRowCount As Integer

        Dim strSysRowID As String
        Dim lngTabNo As Long
        Dim strTabName As String
        Dim strSysRowIDName As String
        Dim strChildRowIDType As String
        Dim strSQL As String

        Dim objGrid As DataGridView
        'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp(Index, 13). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        objGrid = arrGridProp(Index, 13)

        If IsSelectedData(objGrid, Nothing) = True Then
            'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            'UPGRADE_WARNING: Couldn't resolve default property of object arrGridProp. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            If arrGridProp(Index, 7) = "Y" Then Exit Sub

            ' ResumeLayout must always follow.
            Me.SuspendLayout()

            UpdateControls(True)

            Me.ResumeLayout()

            strMsg = "Do you really want to delete all selected record(s)?"

            If MsgBox(strMsg, MsgBoxStyle.YesNo, "Delete record(s)?") = MsgBoxResult.Yes Then
                strTabName = CStr(arrMasterGrids(Index, 1))
                lngTabNo = CLng(arrMasterGrids(Index, 0))
                strSysRowIDName = CStr(arrMasterGrids(Index, 7))
                strChildRowIDType = CStr(arrMasterGrids(Index, 8))

                lngRowCount = objGrid.Rows.Count - 1
                lngRowIndex = 0
                ' Deleted rows leave the grid, so the index only moves on past unselected rows.
                ' After a RemoveAt the next row slides into the same index, and the shrinking
                ' lngRowCount keeps the bound valid. With an empty grid lngRowCount is -1 and the
                ' loop does not run.
                Do While lngRowIndex <= lngRowCount
                    If objGrid.Rows(lngRowIndex).Selected = True Then
                        blnOK = True
                        ' Each row's Tag holds its SysRowID.
                        strSysRowID = objGrid.Rows(lngRowIndex).Tag

                        ' blnOK is tested again after this event. If it comes back False, the run
                        ' stops there and rows already deleted stay deleted.
                        RaiseEvent JustBeforeDelete(lngTabNo, strSysRowIDName, strSysRowID, blnOK, Me.TableNumber)

                        If blnOK = True Then
                            'UPGRADE_WARNING: Couldn't resolve default property of object strSysRowIDType. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            strSQL = "DELETE FROM " & strTabName & _
                                         " WHERE " & strTabName & "." & strSysRowIDName & " = " & _
                                         CommonRef.SQLSysRowIDType(intDBType, objGrid.Rows(lngRowIndex).Tag, strSysRowIDType, strChildRowIDType)
                            'UPGRADE_NOTE: Give a return value to ExecuteSQL. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
                            If Not objSWCommonDB.ExecuteSQL(strSQL) Then
                                ' Stops at the first failing row. Earlier rows are already deleted
                                ' in the table and removed from the grid, with no rollback.
                                MsgBox("Table " & strTabName & " is inaccessable! Unable to Delete!", MsgBoxStyle.Exclamation, "Deletion Error")
                                UpdateControls(False)
                                ' The closing UpdateControls(False) at the end of the sub is
                                ' skipped by this exit, so it is called here first.
                                Exit Sub
                            Else
                                ' The row is removed only after its DELETE succeeds, so the grid
                                ' never drops a row that is still in the table.
                                objGrid.Rows.RemoveAt(lngRowIndex)
                                lngRowCount = lngRowCount - 1

                                ' Raised after the row has left the grid, with the same table
                                ' number, key name and SysRowID passed before the delete.
                                RaiseEvent JustAfterDelete(lngTabNo, strSysRowIDName, strSysRowID, blnOK, Me.TableNumber)
                            End If
                            'continue to next row if any
                        Else
                            UpdateControls(False)
                            Exit Sub
                        End If
                    Else
                        lngRowIndex = lngRowIndex + 1
                    End If
                Loop
                ' Shown after the loop finishes, even when every selected row has been handled.
                MsgBox("Successful Deletion!", MsgBoxStyle.Exclamation, "Delete")
                Me.Refresh()
            End If

        Else
            MsgBox("Please Select a Record!", MsgBoxStyle.Exclamation, "Selection Error")
        End If

        UpdateControls(False)
    End Sub

    ''' <summary>
    ''' Each grid button's Tag holds the grid's row index in arrGridProp and arrMasterGrids. Tag is
    ''' read late-bound.
    ''' </summary>
    Private Sub GridNew_Click(ByVal Sender As Object, ByVal e As System.EventArgs)
        AddGridRow(Sender.Tag)
    End Sub

    Private Sub GridReplicate_Click(ByVal Sender As Object, ByVal e As System.EventArgs)
        OpenGridRow(Sender.Tag, True)
    End Sub

    Private Sub GridOpen_Click(ByVal Sender As Object, ByVal e As System.EventArgs)
        OpenGridRow(Sender.Tag, False)
    End Sub

    Private Sub GridDelete_Click(ByVal Sender As Object, ByVal e As System.EventArgs)
        DeleteChildRow(Sender.Tag)
    End Sub

    Private Sub GridPrint_Click(ByVal Sender As Object, ByVal e As System.EventArgs)

        ' The title is the control's label followed by column 4 of the grid's properties.
        PrintReportSubGrid(lblTitle.Text & ":  " & arrGridProp(Sender.Tag, 4), arrGridProp(Sender.Tag, 13), True)

    End Sub

    ''' <summary>
    ''' Prints a DataGridView on the printer chosen in the dialog. Nothing is printed if the dialog
    ''' is cancelled.
    ''' </summary>
    Private Sub PrintReportSubGrid(ByVal txtTitle As String, ByVal flxGrid As DataGridView, ByVal bolPrintChild As Boolean)
        ' Records that a grid, not the ListView, is being printed.
        m_blnListView = False

        Dim MyPrintDialog As PrintDialog = New PrintDialog
        MyPrintDialog.AllowCurrentPage = False
        MyPrintDialog.AllowPrintToFile = False
        MyPrintDialog.AllowSelection = False
        MyPrintDialog.AllowSomePages = False
        MyPrintDialog.PrintToFile = False
        MyPrintDialog.ShowHelp = False
        MyPrintDialog.ShowNetwork = False

        MyPrintDialog.PrinterSettings.Copies = CType(1, Short)
        MyPrintDialog.PrinterSettings.DefaultPageSettings.Landscape = False
        Dim customPaperSize As New PaperSize("Custom Paper size", 0, 0)
        MyPrintDialog.PrinterSettings.DefaultPageSettings.PaperSize = customPaperSize
        MyPrintDialog.PrinterSettings.DefaultPageSettings.PaperSize.PaperName = "Letter"

        MyPrintDialog.UseEXDialog = True
        ' Cancelling exits before MyPrintDocument is touched, so its earlier settings remain.
        If MyPrintDialog.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If

        MyPrintDocument.DocumentName = txtTitle
        ' Copies the dialog's settings so that the chosen printer is used.
        MyPrintDocument.PrinterSettings = MyPrintDialog.PrinterSettings
        MyPrintDocument.DefaultPageSettings = MyPrintDialog.PrinterSettings.DefaultPageSettings
        ' Mono's print dialog keeps the 0 x 0 custom paper: the printer's paper of the kind it names (Letter) gives the size.
        MyPrintDocument.DefaultPageSettings.PaperSize = If(MyPrintDocument.PrinterSettings.PaperSizes.Cast(Of PaperSize).FirstOrDefault(Function(p) p.Kind.ToString = MyPrintDocument.DefaultPageSettings.PaperSize.PaperName), MyPrintDocument.DefaultPageSettings.PaperSize)
        ' Set after DefaultPageSettings is assigned, because that assignment brings in the
        ' dialog's margins. 40 is hundredths of an inch, so each margin is 0.4 inch.
        MyPrintDocument.DefaultPageSettings.Margins = New Margins(40, 40, 40, 40)

        ' Initialize the DataGridViewPrinter

        'UPGRADE_WARNING: Couldn't resolve default property of object MyPrintDocument. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        MyDataGridViewPrinter = New DataGridViewPrinter(flxGrid, MyPrintDocument, False, True, txtTitle, New Font("Tahoma", 18, FontStyle.Bold, GraphicsUnit.Point), Color.Black, True)

        'UPGRADE_WARNING: Couldn't resolve default property of object MyPrintDocument. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        MyPrintDocument.Print()
    End Sub
    ''' <summary>
    ''' Prints a ListView in the same way as PrintReportSubGrid, but with a ListViewPrinter.
    ''' </summary>
    Private Sub PrintReportGrid(ByVal txtTitle As String, ByVal flxGrid As ListView, ByVal bolPrintChild As Boolean)
        m_blnListView = True

        Dim MyPrintDialog As PrintDialog = New PrintDialog
        MyPrintDialog.AllowCurrentPage = False
        MyPrintDialog.AllowPrintToFile = False
        MyPrintDialog.AllowSelection = False
        MyPrintDialog.AllowSomePages = False
        MyPrintDialog.PrintToFile = False
        MyPrintDialog.ShowHelp = False
        MyPrintDialog.ShowNetwork = False

        MyPrintDialog.PrinterSettings.Copies = CType(1, Short)
        MyPrintDialog.PrinterSettings.DefaultPageSettings.Landscape = False
        Dim customPaperSize As New PaperSize("Custom Paper size", 0, 0)
        MyPrintDialog.PrinterSettings.DefaultPageSettings.PaperSize = customPaperSize
        MyPrintDialog.PrinterSettings.DefaultPageSettings.PaperSize.PaperName = "Letter"

        MyPrintDialog.UseEXDialog = True
        If MyPrintDialog.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If

        MyPrintDocument.DocumentName = txtTitle
        MyPrintDocument.PrinterSettings = MyPrintDialog.PrinterSettings
        MyPrintDocument.DefaultPageSettings = MyPrintDialog.PrinterSettings.DefaultPageSettings
        ' Mono's print dialog keeps the 0 x 0 custom paper: the printer's paper of the kind it names (Letter) gives the size.
        MyPrintDocument.DefaultPageSettings.PaperSize = If(MyPrintDocument.PrinterSettings.PaperSizes.Cast(Of PaperSize).FirstOrDefault(Function(p) p.Kind.ToString = MyPrintDocument.DefaultPageSettings.PaperSize.PaperName), MyPrintDocument.DefaultPageSettings.PaperSize)
        MyPrintDocument.DefaultPageSettings.Margins = New Margins(40, 40, 40, 40)

        ' Initialize the ListViewPrinter
        MyListViewPrinter = New ListViewPrinter(flxGrid, MyPrintDocument, False, True, txtTitle, New Font("Tahoma", 18, FontStyle.Bold, GraphicsUnit.Point), Color.Black, True)

        MyPrintDocument.Print()
    End Sub


End Class
