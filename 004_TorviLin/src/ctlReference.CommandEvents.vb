' Connects the reference control's toolbar buttons, sub-grid context-menu items and print menu
' entries to the routines that do the work. It also declares the delegate signatures for the
' events the control raises to its host. The sub-grid commands read a grid index from ctlCheck.Tag
' and use it as the first subscript into arrGridProp and arrMasterGrids, so the Tag must hold the
' index of the sub-grid the command is meant for. Multi-page printing runs through
' MyPrintDocument's PrintPage, which asks either the list-view printer or the grid printer to draw
' one page per call. A small comparer at the end orders ListView items by the text of a single
' column.
Imports System.Drawing
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Imports ValvoTo
Imports ZenveTec

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Many of these signatures carry ByRef flags, such as r_blnContinueWithEdit, bolOK2Delete,
    ''' OK2Merge and r_blnLock, which a handler can set to change or stop what the control does
    ''' next. The clsSW parameters that are ByRef also let a handler replace the object, not just
    ''' change it.
    ''' </summary>
    Public Delegate Sub AfterLetterAddEventHandler(ByVal v_lngTableNumber As Long, ByVal v_lngLetterID As Long, ByVal v_strRowID As String)
    Public Delegate Sub BeforeEditEventHandler(ByVal lngTableNumber As Long, ByRef r_objSW As clsSW, ByRef r_blnContinueWithEdit As Boolean)
    Public Delegate Sub BeforeNewEventHandler(ByVal lngTableNumber As Long, ByRef r_objSW As clsSW, ByVal v_blnReplicate As Boolean)
    Public Delegate Sub ButtonClickEventHandler(ByVal lngTableNumber As Long, ByVal strColumnName As String, ByRef r_objSW As clsSW)
    Public Delegate Sub ChangeBasePropertiesEventHandler(ByVal v_lngTableNumber As Long, ByRef r_arrFieldProp As Object, ByVal v_blnFields As Boolean, ByVal v_blnGrids As Boolean)
    Public Delegate Sub ChangeMainGridEventHandler(ByVal v_lngTableNumber As Long, ByRef r_arrGridColumns As Object)
    Public Delegate Sub CheckForAddOnTheFlyEventHandler(ByVal v_lngTableNumber As Long, ByRef OK2Add As Boolean)
    Public Delegate Sub CheckForLookupEventHandler(ByVal v_lngTableNumber As Long, ByRef OK2ForLookup As Boolean, ByRef r_blnReadOnly As Boolean)
    Public Delegate Sub CommandExitEventHandler()
    Public Delegate Sub DefaultSearchEventHandler(ByVal lngTableNumber As Long, ByRef arrSearch As Object)
    Public Delegate Sub ExtraButtonClickEventHandler(ByVal lngTableNumber As Long, ByVal strFieldKey As String, ByVal strFieldKeyType As String, ByVal varValue As Object, ByVal r_objSW As clsSW)
    Public Delegate Sub FillUDFGridEventHandler(ByVal v_lngTableNumber As Long, ByVal v_strGridName As String, ByRef r_objSW As clsSW, ByRef r_arrdata As Object)
    Public Delegate Sub FillingOfGridEventHandler(ByVal v_lngTableNumber As Long, ByVal v_strGridName As String, ByVal v_strFieldName As String, ByRef r_objItem As Object, ByRef r_varValue As Object)

    ''' <summary>
    ''' The members have explicit values 0 and 1, so any stored or compared number keeps its meaning
    ''' even if the members are reordered.
    ''' </summary>
    Public Enum HourFormatType
        Format12Hour = 0
        Format24Hour = 1
    End Enum

    Public Delegate Sub JustAfterDeleteEventHandler(ByVal lngTableNumber As Long, ByVal strFieldKey As String, ByVal strKey As String, ByRef bolOK2Delete As Boolean, ByVal v_lngParentTableNumber As Long)
    Public Delegate Sub JustAfterSaveEventHandler(ByVal lngTableNumber As Long, ByRef r_objSW As clsSW, ByVal strActivity As String)
    Public Delegate Sub JustBeforeCancelEventHandler(ByVal lngTableNumber As Long, ByRef r_objSW As clsSW, ByVal strActivity As String)
    Public Delegate Sub JustBeforeDeleteEventHandler(ByVal lngTableNumber As Long, ByVal strFieldKey As String, ByVal strKey As String, ByRef bolOK2Delete As Boolean, ByVal v_lngParentTableNumber As Long)
    Public Delegate Sub JustBeforeImportOfEachRecordEventHandler(ByVal lngTableNumber As Long, ByRef r_objSW As clsSW, ByRef r_blnContinueWithImportOfThisRecord As Boolean)
    Public Delegate Sub JustBeforeLetterMergeEventHandler(ByVal v_lngTableNumber As Long, ByVal v_lngLetterID As Long, ByVal v_strRowID As String, ByVal v_strLetterSubject As String, ByVal v_strLetterBody As String, ByVal v_blnEMail As Boolean, ByVal v_blnPrint As Boolean, ByVal v_blnFirstTime As Boolean)
    Public Delegate Sub JustBeforeLockEventHandler(ByVal lngTableNumber As Long, ByRef r_objSW As clsSW, ByVal strActivity As String, ByRef r_blnLock As Boolean)
    Public Delegate Sub JustBeforeMergeEventHandler(ByVal lngTableNumber As Long, ByVal strFieldKey As String, ByVal strKey As String, ByVal OriginalValue As Object, ByVal NewValue As Object, ByRef OK2Merge As Boolean)
    Public Delegate Sub JustBeforeReplaceEventHandler(ByVal lngTableNumber As Long, ByVal strFieldKey As String, ByVal strKey As String, ByVal OriginalValue As Object, ByVal NewValue As Object, ByRef OK2Merge As Boolean)
    Public Delegate Sub JustBeforeSaveEventHandler(ByVal lngTableNumber As Long, ByRef r_objSW As clsSW, ByVal strActivity As String)
    Public Delegate Sub LoadAfterInitEventHandler(ByVal lngTableNumber As Long, ByRef r_objSW As clsSW)
    ''' <summary>
    ''' Every parameter is ByRef, including the table number, so a handler can set the table,
    ''' defaults, title, init object and custom merge fields that the control uses afterwards.
    ''' </summary>
    Public Delegate Sub LoadEventHandler(ByRef r_lngTableNumber As Long, ByRef r_objNewDefaults As DefFields, ByRef r_Title As String, ByRef r_objSWInit As clsSWInit, ByRef r_colCustomMergeFields As Collection)
    Public Delegate Sub ReCalcEventHandler(ByVal lngTableNumber As Long, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByRef r_objSW As clsSW, ByVal strActivity As String)
    Public Delegate Sub SWGotFocusEventHandler(ByVal lngTableNumber As Long, ByVal strColumnName As String, ByRef r_objSW As clsSW, ByVal strActivity As String)
    Public Delegate Sub ShowHelpEventHandler(ByVal v_strHelpFile As String, ByVal v_lngHelpContextID As Long)
    Public Delegate Sub SpinChangeEventHandler(ByVal lngTableNumber As Long, ByVal strColumnName As String, ByRef r_objSW As clsSW, ByVal blnSpinUp As Boolean)
    Public Delegate Sub UnLoadEventHandler(ByVal v_lngTableNumber As Long, ByRef r_objSW As clsSW, ByRef r_blnContinueWithUnload As Boolean)
    Public Delegate Sub ValidInputEventHandler(ByVal lngTableNumber As Long, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByRef r_objSW As clsSW, ByRef bolValid As Boolean, ByVal strActivity As String)

    ''' <summary>
    ''' Does nothing when ctlCheck is Nothing; otherwise it passes ctlCheck's Tag to FieldAttributes
    ''' with True as the second argument.
    ''' </summary>
    Private Sub GridAttr_Properties_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles GridAttr_Properties.Click

        If IsNothing(ctlCheck) = False Then
            FieldAttributes(ctlCheck.Tag, True)
        End If
    End Sub

    Private Sub GridAttr_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles GridAttr_Add.Click

        Dim Index As Integer

        ' Tag is an Object, so this assignment depends on a late conversion to Integer, and a Tag
        ' that is not numeric throws here.
        Index = ctlCheck.Tag
        AddGridRow(Index)
    End Sub

    Private Sub GridAttr_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles GridAttr_Delete.Click

        Dim Index As Integer

        Index = ctlCheck.Tag
        DeleteChildRow(Index)
    End Sub

    Private Sub GridAttr_Open_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles GridAttr_Open.Click

        Dim Index As Integer

        Index = ctlCheck.Tag
        OpenGridRow(Index, False)
    End Sub

    Private Sub GridAttr_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles GridAttr_Print.Click

        Dim Index As Integer

        Index = ctlCheck.Tag
        ' The report title joins the control title, two spaces and the selected tab's caption,
        ' e.g. "Orders:  Lines". Slot 13 of arrGridProp holds the sub-grid itself, the same slot
        ' SaveUDFGridCoord reads as a DataGridView.
        PrintReportSubGrid(Me.lblTitle.Text & ":  " & _
                            Me.tabReference.TabPages.Item(Me.tabReference.SelectedIndex).Text, _
                           arrGridProp(Index, 13), True)
    End Sub

    Private Sub GridAttr_Replicate_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles GridAttr_Replicate.Click

        Dim Index As Integer

        Index = ctlCheck.Tag
        ' Differs from GridAttr_Open only in passing True instead of False as OpenGridRow's second
        ' argument.
        OpenGridRow(Index, True)
    End Sub

    Private Sub GridAttr_SaveGridCoord_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles GridAttr_SaveGridCoord.Click

        Dim Index As Integer
        Index = ctlCheck.Tag
        SaveUDFGridCoord(Index)
    End Sub

    ''' <summary>
    ''' Writes the current on-screen width of each column of one user-defined sub-grid back to
    ''' RefGridsFields. Each row is matched by table number, the grid id in slot 15 of
    ''' arrMasterGrids, and the child column id and column reference held in columns 2 and 3 of the
    ''' column table in slot 9.
    ''' </summary>
    Private Sub SaveUDFGridCoord(Index As Integer)

        Dim arrUDFColumns As Object
        Dim i As Integer
        Dim intMax As Integer
        Dim objUDFGrid As DataGridView
        Dim strSQL As String

        arrUDFColumns = arrMasterGrids(Index, 9)
        objUDFGrid = arrGridProp(Index, 13)

        ' UBound of dimension 1 is the last row index of the column table, so a table with rows 0
        ' to 2 sends three UPDATE statements.
        intMax = UBound(arrUDFColumns, 1)
        ' Column table row i is taken to be grid column i + 1 because the grid's first column is
        ' skipped; for example, row 0 saves the width of Columns(1).
        For i = 0 To intMax
            'Save width
            strSQL = "UPDATE RefGridsFields SET CSize = " & CStr(Pixel2Twips(objUDFGrid.Columns(i + 1).Width)) & " " & _
                     "WHERE Tab_LinkID = " & CStr(TableNumber) & " AND Grid_ID = " & _
                     arrMasterGrids(Index, 15) & _
                     " AND " & "Child_Col_ID = " & arrUDFColumns(i, 2) & _
                     " AND " & "Column_Ref = " & arrUDFColumns(i, 3)
            ' The first failed UPDATE ends the loop, and rows already written keep their new
            ' widths; the message has Err.Description appended with no separator.
            If objRefCommonDB.ExecuteSQL(strSQL) = False Then
                MsgBox("Unable to save Grid Coordinates!" & Err.Description, vbCritical, "Screen Wizard")
                Exit Sub
            End If
        Next i
        ' Reached only when every UPDATE succeeded, including the case of an empty column table.
        MsgBox("Grid Coordinates Saved!", vbExclamation)
    End Sub

    Private Sub cmdQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuery.Click
        QueryBuilder()
    End Sub

    Private Sub cmdAdvFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvFind.Click
        AdvancedFind()
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ShowRefHelp()
    End Sub

    Private Sub cmdAdd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd2.Click
        AddReference(False)
    End Sub

    ''' <summary>
    ''' Handles only the main part of the split button; the drop-down entries below call the same
    ''' routines directly. HidePrint switches the button from printing the grid list to printing the
    ''' whole parent form.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.ButtonClick
        If HidePrint = True Then
            'using the name of this application, display print selection box
            Call PrintSW.PrintForm(Me.lblTitle.Text, Me.ParentForm, False)
        Else
            'Print grid list
            PrintReportGrid(Me.lblTitle.Text, grdReference, False)
        End If
    End Sub

    Private Sub PrintListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintListToolStripMenuItem.Click
        PrintReportGrid(Me.lblTitle.Text, grdReference, False)
    End Sub

    ''' <summary>
    ''' Same call as Print Window except that the third argument is True.
    ''' </summary>
    Private Sub PrintScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintScreenToolStripMenuItem.Click
        'using the name of this application, dispaly print selection box
        Call PrintSW.PrintForm(Me.lblTitle.Text, Me.ParentForm, True)
    End Sub

    Private Sub PrintWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintWindowToolStripMenuItem.Click
        'using the name of this application, dispaly print selection box
        Call PrintSW.PrintForm(Me.lblTitle.Text, Me.ParentForm, False)
    End Sub

    Private Sub MyPrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles MyPrintDocument.PrintPage
        Dim HasMorePages As Boolean
        ' Mono draws a printed page's text in points and its lines and boxes in hundredths of an inch: both are
        ' taken in points and scaled to hundredths, so the text stays in its cells.
        e.Graphics.PageUnit = GraphicsUnit.Point : e.Graphics.ScaleTransform(0.72F, 0.72F)
        ' m_blnListView decides which printer object owns the pagination state; each
        ' DrawDataGridView call draws one page and reports whether more remain.
        If m_blnListView Then
            HasMorePages = MyListViewPrinter.DrawDataGridView(e.Graphics)
        Else
            HasMorePages = MyDataGridViewPrinter.DrawDataGridView(e.Graphics)
        End If
        ' e.HasMorePages is only ever set to True here, which makes the print document raise
        ' PrintPage again for the next page; leaving it False ends the job.
        If HasMorePages = True Then
            e.HasMorePages = True
        End If
    End Sub

    Private Sub cmdReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReplace.Click
        ' ReplaceMerge takes 1 for replace and 2 for merge; the toolbar Field Replace button below
        ' also passes 1.
        ReplaceMerge(1)
    End Sub

    Private Sub cmdMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMerge.Click
        ReplaceMerge(2)
    End Sub

    Private Sub cmdFieldReplace_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFieldReplace.ButtonClick
        'toolbar - replace around
        ReplaceMerge(1)
    End Sub

    Private Sub FieldAttr_Lookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FieldAttr_Lookup.Click

    End Sub

    Private Sub cmdExtra_Click(sender As Object, e As System.EventArgs) Handles cmdExtra.Click
        ExtraClick()
    End Sub

    ''' <summary>
    ''' Acts only when a row is selected in grdReference; it then calls ValidCol with an empty
    ''' column name, and otherwise it warns the user and does nothing else.
    ''' </summary>
    Private Sub ExtraClick()

        Dim lvwMyItem As ListViewItem

        lvwMyItem = Nothing
        ' lvwMyItem starts as Nothing and is handed to IsSelected, which decides whether the extra
        ' action runs.
        If IsSelected(grdReference, lvwMyItem, False) = True Then
            ValidCol("", 11, False, 0, Nothing, Nothing)
        Else
            MsgBox("Please select a row!!", vbExclamation, "Select Error")
        End If
    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        ImportData()
    End Sub
End Class

''' <summary>
''' Orders ListView items by the text of one subitem, column 0 by default. Every item compared must
''' have a subitem at that index.
''' </summary>
Friend Class ListViewItemComparer
    Implements IComparer

    Private col As Integer

    Public Sub New()
        col = 0
    End Sub

    Public Sub New(ByVal column As Integer)
        col = column
    End Sub

    ''' <summary>
    ''' String.Compare compares the text as strings, not numbers, so "10" sorts before "9"; numeric
    ''' columns only order correctly if their text is padded to equal length.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
           Implements IComparer.Compare

        Return [String].Compare(CType(x, ListViewItem).SubItems(col).Text, _
                                CType(y, ListViewItem).SubItems(col).Text)
    End Function
End Class
