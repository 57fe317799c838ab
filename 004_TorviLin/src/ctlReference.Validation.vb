Imports System.Drawing.Printing

Imports CommonDBLayer
Imports CyleNix
Imports IxvaRio
Imports ZenveTec
Imports ValvoTo

Partial Public Class ctlReference
    Inherits UserControl

    ''' <summary>
    ''' Builds a snapshot of every gathered field, each grid, the main tab and the detail status
    ''' into sw. It then raises the handler event chosen by intValidType and writes back every entry
    ''' the handlers marked Changed. Returns True unless an edit, unload or validation handler
    ''' clears its flag. r_arrdata and r_blnLock are passed by reference to the fill-grid and
    ''' before-lock handlers so they can hand results back.
    ''' </summary>
    Private Function ValidCol(ByVal strColumnName As String, ByVal intValidType As Integer, Optional v_blnSpinUp As Boolean = False, Optional v_intPreviousTab As Integer = 0, Optional ByRef r_arrdata As Object = Nothing, Optional ByRef r_blnLock As Boolean = False) As Boolean
        ' arrLookups and arrDefinitions are typed Object so each can hold a two-dimensional array.
        ' During the snapshot, arrDefinitions is the three-column copy built for a lookup. During
        ' the write-back, it is the control's own definition array being updated. arrLookups holds
        ' the copy a handler hands back.
        Dim arrLookups As Object
        Dim arrDefinitions As Object
        Dim blnShowAll As Boolean
        Dim blnApplyFilter As Boolean
        Dim blnRefresh As Boolean
        Dim Ctrl As Control
        Dim intColLoop As Integer
        Dim intDefLoop As Integer
        Dim intRowLoop As Integer
        Dim intExtCtrlLoop As Integer
        ' DataRow and lvwItem start as Nothing. They are passed to IsSelectedData and IsSelected
        ' and read only after those calls return True, so the starting Nothing is never read.
        Dim DataRow As DataGridViewRow = Nothing
        Dim Item As clsBoolean
        ' blnValidateRow carries the veto for BeforeEdit and UnLoad. It is set to True just before
        ' each of those events is raised and read straight after.
        Dim blnValidateRow As Boolean
        Dim intColCount As Integer
        Dim intColIndex As Integer
        Dim intCols As Integer
        Dim intLoop As Integer
        Dim lvwItem As ListViewItem = Nothing
        Dim intGRow As Integer
        Dim intGCol As Integer
        Dim SWField As SWField
        Dim tabTab As TabControl
        Dim tabPage As TabPage
        Dim Col As clsTextBox
        Dim chkBox As CheckBox
        Dim grdRef As DataGridView
        Dim tsi As ToolStripItem
        ' strCurrentActivity holds the user's strActivity across each temporary switch to LOAD in
        ' the write-back, so the switch can be undone after the lookup refresh or assignment.
        Dim strCurrentActivity As String
        ' A new sw is built on every call, so no Changed flag or handler setting carries over from
        ' an earlier call. Only what the write-back copies into arrFieldProp, arrGridProp,
        ' m_colTabsEnabled, m_colTabsVisible, bolViewOnly and lblTitle reaches the next call.
        Dim sw As New clsSW

        ' RefreshGrid starts False, so the grid reload or deferred-refresh flag at the end happens
        ' only when a handler sets it.
        sw.RefreshGrid = False
        sw.UseLetters = UseLetters
        ' ViewOnly and Title are recorded here and compared with sw again after the handlers run.
        ' A difference is the only way a handler changes the view-only mode or the title.
        sw.Activity = strActivity
        sw.ViewOnly = bolViewOnly
        sw.Title = lblTitle.Text

        ' ParentForm is Nothing when the control is not on a form. Errors are ignored here so that
        ' case only leaves the position and size unset in sw.
        On Error Resume Next
        sw.Top = ParentForm.Top
        sw.Left = ParentForm.Left
        sw.Width = ParentForm.Width
        sw.Height = ParentForm.Height
        ' Normal error handling resumes here. An exception anywhere in the snapshot, the raised
        ' events or the write-back therefore goes to the caller instead of being passed over.
        On Error GoTo 0

        ' Stays True unless the edit, unload or validation branch replaces it.
        ValidCol = True

        '' Fill Controls into SWControls array
        intColCount = UBound(arrFieldProp)
        For intColIndex = 0 To intColCount
            ' Only rows that have a control in column 44 and "N" in column 16 are handed to the
            ' handlers.
            If IsNothing(arrFieldProp(intColIndex, 44)) = False Then
                If arrFieldProp(intColIndex, 16) = "N" Then
                    ' Column 1 holds the field's type code. A row with any code not listed below
                    ' adds no entry, so handlers never see it and the write-back cannot reach it.
                    Select Case arrFieldProp(intColIndex, 1)
                        Case "F"
                            ' For type F, column 44 is read as a plain Control, so any control
                            ' kind works. Its Text is treated as the field's label.
                            Ctrl = arrFieldProp(intColIndex, 44)
                            ' Each entry is a fresh SWField, so nothing set on the previous row's
                            ' entry can leak into this one.
                            SWField = New SWField()
                            SWField.Index = intColIndex
                            ' The control's Tag is used as its row in arrFieldProp, so Tag must
                            ' hold the index of the row that owns the control. Index keeps
                            ' intColIndex, which the write-back uses to find the control again.
                            SWField.Name = arrFieldProp(Ctrl.Tag, 0)
                            ' An F field carries no Value. Its Label is the control's own Text,
                            ' and the write-back puts Label back into Text, so the text returns
                            ' unchanged unless a handler edits it.
                            SWField.Label = Ctrl.Text
                            SWField.FieldType = arrFieldProp(Ctrl.Tag, 1)
                            ' F fields report column 30 directly, without the column 15 and column
                            ' 4 conditions applied to entry fields further down.
                            SWField.Enabled = arrFieldProp(Ctrl.Tag, 30)
                            SWField.Lookup = Nothing
                            ' Every entry starts with Changed False. The write-back applies only
                            ' the entries a handler switches to True, whatever else the handler
                            ' altered.
                            SWField.Changed = False
                            SWField.ColColor = Ctrl.BackColor
                            SWField.BackColor = Ctrl.BackColor
                            SWField.SetFocus = False
                            ' Reported visible when the control is visible or column 18 is "Y". A
                            ' field hidden only because its container is not shown therefore still
                            ' counts as visible.
                            SWField.Visible = Ctrl.Visible Or arrFieldProp(Ctrl.Tag, 18) = "Y"
                            ' Container_Col_ID and Container_Tab come from columns 38 and 39 and
                            ' are written back to the same columns. A handler's change to them is
                            ' therefore kept in arrFieldProp for later calls.
                            SWField.Container_Col_ID = arrFieldProp(Ctrl.Tag, 38)
                            SWField.Container_Tab = arrFieldProp(Ctrl.Tag, 39)
                            SWField.ContainerChanged = False
                            SWField.Top = Ctrl.Top
                            SWField.Left = Ctrl.Left
                            SWField.Width = Ctrl.Width
                            SWField.Height = Ctrl.Height
                            SWField.Font = Ctrl.Font
                            ' Each entry is added under its name, which is how handlers and the
                            ' grid match in the write-back find it.
                            sw.Fields.Add(SWField, SWField.Name)

                        Case "T"
                            ' A T row's control is a TabControl. Its entry carries the selected
                            ' page, the per-page captions and the per-page enabled and visible
                            ' lists, but no Label.
                            tabTab = arrFieldProp(intColIndex, 44)

                            SWField = New SWField()
                            SWField.Index = intColIndex
                            SWField.Name = arrFieldProp(tabTab.Tag, 0)
                            ' Tab numbers handed to handlers are 1-based: with the second page
                            ' selected, SelectedIndex is 1 and Value is 2. PreviousTab is shifted
                            ' the same way.
                            SWField.Value = tabTab.SelectedIndex + 1
                            SWField.FieldType = arrFieldProp(tabTab.Tag, 1)
                            ' v_intPreviousTab is a 0-based page index from the caller. The
                            ' default 0 is therefore reported as PreviousTab 1, the first page; a
                            ' caller passing 2 gives PreviousTab 3.
                            SWField.PreviousTab = v_intPreviousTab + 1
                            SWField.Enabled = tabTab.Enabled
                            SWField.Lookup = Nothing
                            SWField.Changed = False
                            SWField.ColColor = tabTab.BackColor
                            SWField.BackColor = tabTab.BackColor
                            SWField.SetFocus = False
                            ' The per-page enabled and visible lists start as all True and are
                            ' stored in columns 48 and 49 on first use. Later calls hand the
                            ' stored lists to the handlers instead of rebuilding them.
                            If IsNothing(arrFieldProp(intColIndex, 48)) = True Then
                                ' The bound is TabPages.Count - 1, so a TabControl with no pages
                                ' gives an empty list and the loop body never runs.
                                For intLoop = 0 To tabTab.TabPages.Count - 1
                                    Item = New clsBoolean()
                                    Item.Value = True
                                    SWField.TabEnabled.Add(Item)
                                Next
                                ' Column 48 keeps the list built here. The write-back stores the
                                ' handler's list back into it, so page settings a handler changed
                                ' are what later snapshots send.
                                arrFieldProp(intColIndex, 48) = SWField.TabEnabled
                            Else
                                SWField.TabEnabled = arrFieldProp(intColIndex, 48)
                            End If
                            If IsNothing(arrFieldProp(intColIndex, 49)) = True Then
                                For intLoop = 0 To tabTab.TabPages.Count - 1
                                    Item = New clsBoolean()
                                    Item.Value = True
                                    SWField.TabVisible.Add(Item)
                                Next
                                arrFieldProp(intColIndex, 49) = SWField.TabVisible
                            Else
                                SWField.TabVisible = arrFieldProp(intColIndex, 49)
                            End If
                            ' Captions are rebuilt from the pages on every call, unlike the
                            ' enabled and visible lists.
                            For intLoop = 0 To tabTab.TabPages.Count - 1
                                Dim objCaption As New clsCaption()
                                objCaption.Value = tabTab.TabPages.Item(intLoop).Text

                                ' Captions are added in page order. The write-back relies on this
                                ' order when it assigns them back to the pages by position.
                                SWField.TabCaption.Add(objCaption)
                            Next
                            SWField.Visible = tabTab.Visible Or arrFieldProp(tabTab.Tag, 18) = "Y"
                            SWField.Container_Col_ID = arrFieldProp(tabTab.Tag, 38)
                            SWField.Container_Tab = arrFieldProp(tabTab.Tag, 39)
                            SWField.ContainerChanged = False
                            SWField.Font = tabTab.Font
                            ' Tabs tells handlers how many pages exist. That is the length each of
                            ' the caption, enabled and visible lists must keep.
                            SWField.Tabs = tabTab.TabPages.Count
                            SWField.Top = tabTab.Top
                            SWField.Left = tabTab.Left
                            SWField.Width = tabTab.Width
                            SWField.Height = tabTab.Height
                            sw.Fields.Add(SWField, SWField.Name)

                        Case "C"
                            ' Column 9 "Y" marks a lookup field backed by ctlLookup; any other
                            ' value means a clsTextBox. The write-back tests the same column, so
                            ' both passes must see the same flag for the control to be read as the
                            ' right type.
                            If arrFieldProp(intColIndex, 9) = "Y" Then
                                Dim ctlLookup As IxvaRio.ctlLookup

                                ' Like every field control, the lookup's Tag must be its own row
                                ' number, because every setting below is read through Tag.
                                ctlLookup = arrFieldProp(intColIndex, 44)

                                SWField = New SWField()
                                SWField.Index = intColIndex
                                SWField.Name = arrFieldProp(ctlLookup.Tag, 0)
                                ' The lookup reports its selected Value, not its displayed text.
                                ' The write-back compares and assigns the same Value property.
                                SWField.Value = ctlLookup.Value

                                SWField.FieldType = arrFieldProp(ctlLookup.Tag, 1)

                                ' Reported enabled only when column 15 is "Y", column 30 is true,
                                ' and column 4 is not "A" unless adding or loading. Example: a
                                ' field with "A" in column 4 shows as disabled while strActivity
                                ' is EDIT, even if columns 15 and 30 allow it.
                                SWField.Enabled = arrFieldProp(ctlLookup.Tag, 15) = "Y" And arrFieldProp(ctlLookup.Tag, 30) And (arrFieldProp(ctlLookup.Tag, 4) <> "A" Or
                                            strActivity = "ADD" Or
                                            strActivity = "LOAD")
                                SWField.Changed = False
                                SWField.ForeColor = ctlLookup.ForeColor
                                SWField.ColColor = ctlLookup.BackColor
                                SWField.BackColor = ctlLookup.BackColor
                                SWField.SetFocus = False
                                SWField.Visible = ctlLookup.Visible Or arrFieldProp(ctlLookup.Tag, 18) = "Y"

                                ' Column 45 holds the field's separate label control when there is
                                ' one. Without it, Label keeps SWField's default, and ReSetLabel
                                ' later receives that default.
                                If IsNothing(arrFieldProp(intColIndex, 45)) = False Then
                                    SWField.Label = arrFieldProp(intColIndex, 45).Text
                                End If

                                SWField.Container_Col_ID = arrFieldProp(ctlLookup.Tag, 38)
                                SWField.Container_Tab = arrFieldProp(ctlLookup.Tag, 39)
                                SWField.ContainerChanged = False
                                SWField.Font = ctlLookup.Font
                                SWField.Top = ctlLookup.Top
                                SWField.Left = ctlLookup.Left
                                SWField.Width = ctlLookup.Width
                                SWField.Height = ctlLookup.Height

                                ' UBound gives the last row of the control's definition array, so
                                ' the copy gets exactly one row per definition. Example: four
                                ' definitions give UBound 3 and a copy with rows 0 to 3.
                                intExtCtrlLoop = UBound(ctlLookup.arrDefinitions)
                                ' Handlers get a three-column copy. Column 0 is the definition's
                                ' key, column 2 comes from the control's column 3, and column 1
                                ' starts empty. A handler sets column 1 to push a value into that
                                ' definition.
                                ReDim arrDefinitions(intExtCtrlLoop, 2)
                                For intCols = 0 To intExtCtrlLoop
                                    arrDefinitions(intCols, 0) = ctlLookup.arrDefinitions(intCols, 0)
                                    arrDefinitions(intCols, 2) = ctlLookup.arrDefinitions(intCols, 3)
                                    arrDefinitions(intCols, 1) = Nothing
                                Next

                                SWField.Lookup = arrDefinitions
                                ' DefWhereClause is copied so the write-back can compare it with
                                ' the control's clause and reload the lookup only when a handler
                                ' changed it.
                                SWField.DefWhereClause = ctlLookup.DefWhereClause
                                SWField.ComboData = Nothing
                                sw.Fields.Add(SWField, SWField.Name)

                            Else
                                'no lookup
                                Col = arrFieldProp(intColIndex, 44)

                                SWField = New SWField()
                                SWField.Index = intColIndex
                                SWField.Name = arrFieldProp(Col.Tag, 0)
                                SWField.Value = Col.Text
                                SWField.FieldType = arrFieldProp(Col.Tag, 1)
                                SWField.Enabled = arrFieldProp(Col.Tag, 15) = "Y" And arrFieldProp(Col.Tag, 30) And (arrFieldProp(Col.Tag, 4) <> "A" Or
                                            strActivity = "ADD" Or
                                            strActivity = "LOAD")
                                SWField.Lookup = Nothing
                                SWField.Changed = False
                                SWField.ColColor = Col.BackColor
                                SWField.BackColor = Col.BackColor
                                SWField.ForeColor = Col.ForeColor
                                ' PasswordChar is sent so a handler can change the masking. The
                                ' write-back assigns it back to the text box.
                                SWField.PasswordChar = Col.PasswordChar
                                SWField.SetFocus = False
                                SWField.Visible = Col.Visible Or arrFieldProp(Col.Tag, 18) = "Y"

                                If IsNothing(arrFieldProp(intColIndex, 45)) = False Then
                                    SWField.Label = arrFieldProp(intColIndex, 45).Text
                                End If

                                ' CursorPosition keeps the caret so an insert can go back to it;
                                ' Value2Insert starts empty and only a handler fills it.
                                SWField.CursorPosition = Col.SelStart
                                SWField.Value2Insert = ""

                                SWField.Container_Col_ID = arrFieldProp(Col.Tag, 38)
                                SWField.Container_Tab = arrFieldProp(Col.Tag, 39)
                                SWField.ContainerChanged = False
                                SWField.Top = Col.Top
                                SWField.Left = Col.Left
                                SWField.Width = Col.Width
                                SWField.Height = Col.Height
                                SWField.Font = Col.Font
                                sw.Fields.Add(SWField, SWField.Name)

                            End If

                        Case "D"
                            Dim dtm As CyleNix.ctlDateBox

                            ' Type D holds a date box. Its Value is passed as it is, and the
                            ' write-back compares and assigns Value the same way.
                            dtm = arrFieldProp(intColIndex, 44)

                            SWField = New SWField()
                            SWField.Index = intColIndex
                            SWField.Name = arrFieldProp(dtm.Tag, 0)
                            SWField.Value = dtm.Value
                            SWField.FieldType = arrFieldProp(dtm.Tag, 1)
                            SWField.Enabled = arrFieldProp(dtm.Tag, 15) = "Y" And arrFieldProp(dtm.Tag, 30) And (arrFieldProp(dtm.Tag, 4) <> "A" Or
                                            strActivity = "ADD" Or
                                            strActivity = "LOAD")
                            SWField.Lookup = Nothing
                            SWField.Changed = False
                            SWField.ColColor = dtm.BackColor
                            SWField.BackColor = dtm.BackColor
                            SWField.ForeColor = dtm.ForeColor
                            SWField.SetFocus = False
                            SWField.Visible = dtm.Visible Or arrFieldProp(dtm.Tag, 18) = "Y"

                            If IsNothing(arrFieldProp(intColIndex, 45)) = False Then
                                SWField.Label = arrFieldProp(intColIndex, 45).Text
                            End If

                            SWField.Container_Col_ID = arrFieldProp(dtm.Tag, 38)
                            SWField.Container_Tab = arrFieldProp(dtm.Tag, 39)
                            SWField.ContainerChanged = False
                            SWField.Top = dtm.Top
                            SWField.Left = dtm.Left
                            SWField.Width = dtm.Width
                            SWField.Height = dtm.Height
                            SWField.Font = dtm.Font
                            sw.Fields.Add(SWField, SWField.Name)

                        ' N, S and A share one path: a lookup when column 9 is "Y", otherwise a
                        ' double box. The write-back groups the same three codes, so adding a code
                        ' here also needs it there.
                        Case "N", "S", "A"
                            If arrFieldProp(intColIndex, 9) = "Y" Then
                                'lookup
                                Dim ctlLookup As IxvaRio.ctlLookup

                                ctlLookup = arrFieldProp(intColIndex, 44)

                                SWField = New SWField()
                                SWField.Index = intColIndex
                                SWField.Name = arrFieldProp(ctlLookup.Tag, 0)
                                SWField.Value = ctlLookup.Value
                                SWField.FieldType = arrFieldProp(ctlLookup.Tag, 1)
                                SWField.Enabled = arrFieldProp(ctlLookup.Tag, 15) = "Y" And arrFieldProp(ctlLookup.Tag, 30) And (arrFieldProp(ctlLookup.Tag, 4) <> "A" Or
                                            strActivity = "ADD" Or
                                            strActivity = "LOAD")
                                SWField.Changed = False
                                SWField.ForeColor = ctlLookup.ForeColor
                                SWField.ColColor = ctlLookup.BackColor
                                SWField.BackColor = ctlLookup.BackColor
                                SWField.SetFocus = False
                                SWField.Visible = ctlLookup.Visible Or arrFieldProp(ctlLookup.Tag, 18) = "Y"

                                If IsNothing(arrFieldProp(intColIndex, 45)) = False Then
                                    SWField.Label = arrFieldProp(intColIndex, 45).Text
                                End If

                                SWField.Container_Col_ID = arrFieldProp(ctlLookup.Tag, 38)
                                SWField.Container_Tab = arrFieldProp(ctlLookup.Tag, 39)
                                SWField.ContainerChanged = False
                                SWField.Font = ctlLookup.Font
                                SWField.Top = ctlLookup.Top
                                SWField.Left = ctlLookup.Left
                                SWField.Width = ctlLookup.Width
                                SWField.Height = ctlLookup.Height
                                intExtCtrlLoop = UBound(ctlLookup.arrDefinitions)
                                ' This is the same three-column copy as for type C lookups. The
                                ' write-back matches it back to the control's definitions by key,
                                ' not by row position.
                                ReDim arrDefinitions(intExtCtrlLoop, 2)
                                For intCols = 0 To intExtCtrlLoop
                                    arrDefinitions(intCols, 0) = ctlLookup.arrDefinitions(intCols, 0)
                                    arrDefinitions(intCols, 2) = ctlLookup.arrDefinitions(intCols, 3)
                                    arrDefinitions(intCols, 1) = Nothing
                                Next

                                SWField.Lookup = arrDefinitions
                                SWField.DefWhereClause = ctlLookup.DefWhereClause
                                SWField.ComboData = Nothing

                                sw.Fields.Add(SWField, SWField.Name)
                            Else
                                'no lookup
                                Dim dblBox As CyleNix.ctlDoubleBox

                                ' The double box reports its numeric Value. The write-back
                                ' compares that number with Val of whatever the handler returns.
                                dblBox = arrFieldProp(intColIndex, 44)

                                SWField = New SWField()
                                SWField.Index = intColIndex
                                SWField.Name = arrFieldProp(dblBox.Tag, 0)
                                SWField.Value = dblBox.Value
                                SWField.FieldType = arrFieldProp(dblBox.Tag, 1)
                                SWField.Enabled = arrFieldProp(dblBox.Tag, 15) = "Y" And arrFieldProp(dblBox.Tag, 30) And (arrFieldProp(dblBox.Tag, 4) <> "A" Or
                                            strActivity = "ADD" Or
                                            strActivity = "LOAD")

                                SWField.Lookup = Nothing
                                SWField.Changed = False
                                SWField.ColColor = dblBox.BackColor
                                SWField.BackColor = dblBox.BackColor
                                SWField.ForeColor = dblBox.ForeColor
                                SWField.SetFocus = False
                                SWField.Visible = dblBox.Visible Or arrFieldProp(dblBox.Tag, 18) = "Y"

                                If IsNothing(arrFieldProp(intColIndex, 45)) = False Then
                                    SWField.Label = arrFieldProp(intColIndex, 45).Text
                                End If

                                SWField.Container_Col_ID = arrFieldProp(dblBox.Tag, 38)
                                SWField.Container_Tab = arrFieldProp(dblBox.Tag, 39)
                                SWField.ContainerChanged = False
                                SWField.Top = dblBox.Top
                                SWField.Left = dblBox.Left
                                SWField.Width = dblBox.Width
                                SWField.Height = dblBox.Height
                                SWField.Font = dblBox.Font

                                sw.Fields.Add(SWField, SWField.Name)

                            End If

                        Case "B" 'Check box
                            chkBox = arrFieldProp(intColIndex, 44)

                            SWField = New SWField()
                            SWField.Index = intColIndex
                            SWField.Name = arrFieldProp(chkBox.Tag, 0)
                            ' Column 28 decides the value form: "Y" gives a Boolean, anything else
                            ' gives "Y" or "N". The write-back reads the value in the same form,
                            ' so a handler must keep to it.
                            If arrFieldProp(chkBox.Tag, 28) = "Y" Then
                                SWField.Value = chkBox.Checked
                            Else
                                ' IIf returns Object, so Value holds the string "Y" or "N", not a
                                ' Boolean, for boxes without "Y" in column 28.
                                SWField.Value = IIf(chkBox.Checked, "Y", "N")
                            End If
                            SWField.FieldType = arrFieldProp(chkBox.Tag, 1)
                            SWField.Enabled = arrFieldProp(chkBox.Tag, 15) = "Y" And arrFieldProp(chkBox.Tag, 30) And (arrFieldProp(chkBox.Tag, 4) <> "A" Or
                                            strActivity = "ADD" Or
                                            strActivity = "LOAD")
                            SWField.Lookup = Nothing
                            SWField.Changed = False
                            SWField.ColColor = chkBox.BackColor
                            SWField.BackColor = chkBox.BackColor
                            SWField.ForeColor = chkBox.ForeColor
                            SWField.SetFocus = False
                            SWField.Visible = chkBox.Visible Or arrFieldProp(chkBox.Tag, 18) = "Y"
                            ' A check box's label is its own Text, not a separate control in
                            ' column 45. The write-back puts Label back into Text.
                            SWField.Label = chkBox.Text
                            SWField.Container_Col_ID = arrFieldProp(chkBox.Tag, 38)
                            SWField.Container_Tab = arrFieldProp(chkBox.Tag, 39)
                            SWField.ContainerChanged = False
                            SWField.Top = chkBox.Top
                            SWField.Left = chkBox.Left
                            SWField.Width = chkBox.Width
                            SWField.Height = chkBox.Height
                            SWField.Font = chkBox.Font
                            sw.Fields.Add(SWField, SWField.Name)

                        Case "M"
                            Dim txtMemo As CyleNix.ctlMemo

                            ' Memo fields carry CursorPosition and Value2Insert like plain text
                            ' fields, so a handler can add text at the caret instead of replacing
                            ' Value.
                            txtMemo = arrFieldProp(intColIndex, 44)

                            SWField = New SWField()
                            SWField.Index = intColIndex
                            SWField.Name = arrFieldProp(txtMemo.Tag, 0)
                            SWField.Value = txtMemo.Text
                            SWField.FieldType = arrFieldProp(txtMemo.Tag, 1)
                            SWField.Enabled = arrFieldProp(txtMemo.Tag, 15) = "Y" And arrFieldProp(txtMemo.Tag, 30) And (arrFieldProp(txtMemo.Tag, 4) <> "A" Or
                                            strActivity = "ADD" Or
                                            strActivity = "LOAD")

                            SWField.Lookup = Nothing
                            SWField.Changed = False
                            SWField.ColColor = txtMemo.BackColor
                            SWField.BackColor = txtMemo.BackColor
                            SWField.SetFocus = False
                            SWField.Visible = txtMemo.Visible Or arrFieldProp(txtMemo.Tag, 18) = "Y"

                            If IsNothing(arrFieldProp(intColIndex, 45)) = False Then
                                SWField.Label = arrFieldProp(intColIndex, 45).Text
                            End If

                            ' SelStart is read when the snapshot is built, so the caret position
                            ' is the one the memo had at the moment of this call.
                            SWField.CursorPosition = txtMemo.SelStart
                            SWField.Value2Insert = ""
                            SWField.Container_Col_ID = arrFieldProp(txtMemo.Tag, 38)
                            SWField.Container_Tab = arrFieldProp(txtMemo.Tag, 39)
                            SWField.ContainerChanged = False
                            SWField.Top = txtMemo.Top
                            SWField.Left = txtMemo.Left
                            SWField.Width = txtMemo.Width
                            SWField.Height = txtMemo.Height
                            SWField.Font = txtMemo.Font
                            sw.Fields.Add(SWField, SWField.Name)

                        Case "P"
                            Dim pctBox As PictureBox

                            ' Picture boxes report no Value, Label, colours or font, only enabled,
                            ' visible, position, size and container settings. The write-back
                            ' applies even less.
                            pctBox = arrFieldProp(intColIndex, 44)

                            SWField = New SWField()
                            SWField.Index = intColIndex
                            SWField.Name = arrFieldProp(pctBox.Tag, 0)
                            SWField.Enabled = arrFieldProp(pctBox.Tag, 15) = "Y" And arrFieldProp(pctBox.Tag, 30) And (arrFieldProp(pctBox.Tag, 4) <> "A" Or
                                            strActivity = "ADD" Or
                                            strActivity = "LOAD")
                            SWField.FieldType = arrFieldProp(pctBox.Tag, 1)
                            SWField.Lookup = Nothing
                            SWField.Changed = False
                            SWField.SetFocus = False
                            SWField.Visible = pctBox.Visible Or arrFieldProp(pctBox.Tag, 18) = "Y"
                            SWField.Container_Col_ID = arrFieldProp(pctBox.Tag, 38)
                            SWField.Container_Tab = arrFieldProp(pctBox.Tag, 39)
                            SWField.ContainerChanged = False
                            SWField.Top = pctBox.Top
                            SWField.Left = pctBox.Left
                            SWField.Width = pctBox.Width
                            SWField.Height = pctBox.Height
                            sw.Fields.Add(SWField, SWField.Name)

                        Case "L" 'display only field made up of label
                            Dim labCtrl As Label

                            ' A label field shows text only. Its Value is the label's Text, and no
                            ' separate label control from column 45 is read.
                            labCtrl = arrFieldProp(intColIndex, 44)

                            SWField = New SWField()
                            SWField.Index = intColIndex
                            SWField.Name = arrFieldProp(labCtrl.Tag, 0)
                            SWField.Value = labCtrl.Text
                            SWField.FieldType = arrFieldProp(labCtrl.Tag, 1)
                            ' Label fields are always reported disabled, and the write-back never
                            ' touches their enabled state.
                            SWField.Enabled = False
                            SWField.Lookup = Nothing
                            SWField.Changed = False
                            SWField.ColColor = labCtrl.BackColor
                            SWField.BackColor = labCtrl.BackColor
                            SWField.ForeColor = labCtrl.ForeColor
                            SWField.SetFocus = False
                            SWField.Visible = labCtrl.Visible Or arrFieldProp(labCtrl.Tag, 18) = "Y"
                            SWField.Container_Col_ID = arrFieldProp(labCtrl.Tag, 38)
                            SWField.Container_Tab = arrFieldProp(labCtrl.Tag, 39)
                            SWField.ContainerChanged = False
                            SWField.Top = labCtrl.Top
                            SWField.Left = labCtrl.Left
                            SWField.Width = labCtrl.Width
                            SWField.Height = labCtrl.Height
                            SWField.Font = labCtrl.Font
                            sw.Fields.Add(SWField, SWField.Name)

                        Case "U"
                            ' Column 43 picks the control kind: 0 means a Button, anything else a
                            ' ToolStripItem. A ToolStripItem reports no colour, font or position.
                            If NC(arrFieldProp(intColIndex, 43)) = 0 Then
                                Dim butBox As Button

                                ' A U row with 0 in column 43 holds a Button. Its caption is sent
                                ' as Value and is later written back from Value, not from Label.
                                butBox = arrFieldProp(intColIndex, 44)

                                SWField = New SWField()
                                SWField.Index = intColIndex
                                SWField.Name = arrFieldProp(butBox.Tag, 0)
                                SWField.Value = butBox.Text
                                SWField.FieldType = arrFieldProp(butBox.Tag, 1)
                                ' Buttons, tool strip items, radio buttons, H check boxes and
                                ' drop-down combos skip the column 4 rule used by entry fields.
                                SWField.Enabled = arrFieldProp(butBox.Tag, 15) = "Y" And arrFieldProp(butBox.Tag, 30)
                                SWField.Lookup = Nothing
                                SWField.Changed = False
                                SWField.ColColor = butBox.BackColor
                                SWField.BackColor = butBox.BackColor
                                SWField.SetFocus = False
                                SWField.Visible = butBox.Visible Or arrFieldProp(butBox.Tag, 18) = "Y"
                                SWField.Container_Col_ID = arrFieldProp(butBox.Tag, 38)
                                SWField.Container_Tab = arrFieldProp(butBox.Tag, 39)
                                SWField.ContainerChanged = False
                                SWField.Top = butBox.Top
                                SWField.Left = butBox.Left
                                SWField.Width = butBox.Width
                                SWField.Height = butBox.Height
                                SWField.Font = butBox.Font
                                sw.Fields.Add(SWField, SWField.Name)
                            Else
                                ' Tool strip items send no position, size, font, colours or
                                ' container settings. The write-back applies none of these to
                                ' them.
                                tsi = arrFieldProp(intColIndex, 44)

                                SWField = New SWField()
                                SWField.Index = intColIndex
                                SWField.Name = arrFieldProp(tsi.Tag, 0)
                                SWField.Value = tsi.Text
                                SWField.FieldType = arrFieldProp(tsi.Tag, 1)
                                SWField.Enabled = arrFieldProp(tsi.Tag, 15) = "Y" And arrFieldProp(tsi.Tag, 30)
                                SWField.Lookup = Nothing
                                SWField.Changed = False
                                SWField.SetFocus = False
                                SWField.Visible = tsi.Visible Or arrFieldProp(tsi.Tag, 18) = "Y"
                                sw.Fields.Add(SWField, SWField.Name)
                            End If

                        ' A radio button reports Checked as a Boolean Value, and the write-back
                        ' assigns Value straight back to Checked.
                        Case "O"
                            Dim radBox As RadioButton

                            radBox = arrFieldProp(intColIndex, 44)

                            SWField = New SWField()
                            SWField.Index = intColIndex
                            SWField.Name = arrFieldProp(radBox.Tag, 0)
                            SWField.Value = radBox.Checked
                            SWField.Enabled = arrFieldProp(radBox.Tag, 15) = "Y" And arrFieldProp(radBox.Tag, 30)
                            SWField.FieldType = arrFieldProp(radBox.Tag, 1)
                            SWField.Lookup = Nothing
                            SWField.Changed = False
                            SWField.ColColor = radBox.BackColor
                            SWField.BackColor = radBox.BackColor
                            SWField.SetFocus = False
                            SWField.Visible = radBox.Visible Or arrFieldProp(radBox.Tag, 18) = "Y"
                            SWField.Container_Col_ID = arrFieldProp(radBox.Tag, 38)
                            SWField.Container_Tab = arrFieldProp(radBox.Tag, 39)
                            SWField.ContainerChanged = False
                            SWField.Top = radBox.Top
                            SWField.Left = radBox.Left
                            SWField.Width = radBox.Width
                            SWField.Height = radBox.Height
                            SWField.Font = radBox.Font
                            sw.Fields.Add(SWField, SWField.Name)

                        ' Unlike type B, an H check box always reports a Boolean Value, whatever
                        ' column 28 holds.
                        Case "H"
                            chkBox = arrFieldProp(intColIndex, 44)

                            SWField = New SWField()
                            SWField.Index = intColIndex
                            SWField.Name = arrFieldProp(chkBox.Tag, 0)
                            SWField.Value = chkBox.Checked
                            SWField.Enabled = arrFieldProp(chkBox.Tag, 15) = "Y" And arrFieldProp(chkBox.Tag, 30)
                            SWField.FieldType = arrFieldProp(chkBox.Tag, 1)
                            SWField.Lookup = Nothing
                            SWField.Changed = False
                            SWField.ColColor = chkBox.BackColor
                            SWField.BackColor = chkBox.BackColor
                            SWField.SetFocus = False
                            SWField.Visible = chkBox.Visible Or arrFieldProp(chkBox.Tag, 18) = "Y"
                            SWField.Container_Col_ID = arrFieldProp(chkBox.Tag, 38)
                            SWField.Container_Tab = arrFieldProp(chkBox.Tag, 39)
                            SWField.ContainerChanged = False
                            SWField.Top = chkBox.Top
                            SWField.Left = chkBox.Left
                            SWField.Width = chkBox.Width
                            SWField.Height = chkBox.Height
                            SWField.Font = chkBox.Font
                            sw.Fields.Add(SWField, SWField.Name)

                        ' A Z drop-down combo reports its text as Value. The write-back also
                        ' resets its alignment from whether that text is numeric.
                        Case "Z" 'Drop down combo
                            Dim txtBox As clsTextBox

                            txtBox = arrFieldProp(intColIndex, 44)

                            SWField = New SWField()
                            SWField.Index = intColIndex
                            SWField.Name = arrFieldProp(txtBox.Tag, 0)
                            SWField.Value = txtBox.Text
                            SWField.Enabled = arrFieldProp(txtBox.Tag, 15) = "Y" And arrFieldProp(txtBox.Tag, 30)

                            SWField.FieldType = arrFieldProp(txtBox.Tag, 1)
                            SWField.Lookup = Nothing
                            SWField.Changed = False
                            SWField.ColColor = txtBox.BackColor
                            SWField.BackColor = txtBox.BackColor
                            SWField.SetFocus = False
                            SWField.Visible = txtBox.Visible Or arrFieldProp(txtBox.Tag, 18) = "Y"
                            SWField.Container_Col_ID = arrFieldProp(txtBox.Tag, 38)
                            SWField.Container_Tab = arrFieldProp(txtBox.Tag, 39)
                            SWField.ContainerChanged = False
                            SWField.Top = txtBox.Top
                            SWField.Left = txtBox.Left
                            SWField.Width = txtBox.Width
                            SWField.Height = txtBox.Height
                            SWField.Font = txtBox.Font
                            sw.Fields.Add(SWField, SWField.Name)
                    End Select
                End If
            End If
        Next

        ' With no grids defined, no grid entries are added and the grid matching in the write-back
        ' is skipped.
        If Not IsNothing(arrGridProp) Then
            intColCount = UBound(arrGridProp)
            For intColIndex = 0 To intColCount
                '    'grid fields
                grdRef = arrGridProp(intColIndex, 13)
                SWField = New SWField()

                ' For grids, Index is the row in arrGridProp, not arrFieldProp. This is why the
                ' write-back handles grid entries by name and jumps past the field type switch.
                SWField.Index = intColIndex
                ' Trim strips surrounding spaces from column 4 for the name handlers see. The
                ' write-back compares that trimmed name against column 4 as stored.
                SWField.Name = Trim(arrGridProp(intColIndex, 4))

                SWField.Value = Nothing
                ' A grid's value is the Tag of its selected row, or Nothing when no row is
                ' selected.
                If IsSelectedData(grdRef, DataRow) = True Then
                    SWField.Value = DataRow.Tag
                End If
                ' Grid entries always report Enabled True, but the write-back still assigns the
                ' returned Enabled to the grid.
                SWField.Enabled = True
                SWField.Lookup = Nothing
                SWField.Changed = False
                SWField.ColColor = grdRef.BackColor
                SWField.BackColor = grdRef.BackColor
                SWField.ForeColor = grdRef.ForeColor
                ' Grid columns 0, 5, 6, 7 and 8 hold "Y" to block an action, and column 0 blocks
                ' every action but print. Example: column 5 "N" with column 0 "Y" gives
                ' GridAddEnabled False. Print depends on column 8 only.
                SWField.GridAddEnabled = arrGridProp(intColIndex, 5) <> "Y" And arrGridProp(intColIndex, 0) <> "Y"
                SWField.GridDeleteEnabled = arrGridProp(intColIndex, 7) <> "Y" And arrGridProp(intColIndex, 0) <> "Y"
                SWField.GridEditEnabled = arrGridProp(intColIndex, 0) <> "Y"
                ' Replicate needs columns 6, 5 and 0 all clear, so blocking add also blocks
                ' replicate. Example: column 6 "N" with column 5 "Y" gives GridReplicateEnabled
                ' False.
                SWField.GridReplicateEnabled = arrGridProp(intColIndex, 6) <> "Y" And arrGridProp(intColIndex, 5) <> "Y" And arrGridProp(intColIndex, 0) <> "Y"
                SWField.GridPrintEnabled = arrGridProp(intColIndex, 8) <> "Y"

                SWField.SetFocus = False
                ' A grid is reported visible from column 12 only, not from the control's Visible.
                SWField.Visible = arrGridProp(intColIndex, 12) = "Y"
                SWField.Top = grdRef.Top
                SWField.Left = grdRef.Left
                SWField.Width = grdRef.Width
                SWField.Height = grdRef.Height
                SWField.Font = grdRef.Font
                sw.Fields.Add(SWField, SWField.Name)
            Next
        End If

        ' MAINTAB and DETAILSTATUS are fixed entries applied by name after the type switch; their
        ' Index stays at SWField's -1 so the type switch passes over them.
        SWField = New SWField()
        SWField.Name = "MAINTAB"
        ' Value is SelectedIndex + 1, so with the first page of tabReference selected it is 1.
        SWField.Value = tabReference.SelectedIndex + 1
        ' MAINTAB is reported disabled, and the write-back never applies its Enabled, so a handler
        ' changing it has no effect.
        SWField.Enabled = False
        SWField.Lookup = Nothing
        SWField.Changed = False
        SWField.ColColor = tabReference.BackColor
        SWField.BackColor = tabReference.BackColor
        SWField.SetFocus = False

        ' Same first-use caching as for tab fields, held in m_colTabsEnabled and m_colTabsVisible
        ' for the main tab.
        If IsNothing(m_colTabsEnabled) Then
            For intLoop = 0 To tabReference.TabPages.Count - 1
                Item = New clsBoolean()
                Item.Value = True
                SWField.TabEnabled.Add(Item)
            Next
            m_colTabsEnabled = SWField.TabEnabled
        Else
            SWField.TabEnabled = m_colTabsEnabled
        End If

        If IsNothing(m_colTabsVisible) Then
            For intLoop = 0 To tabReference.TabPages.Count - 1
                Item = New clsBoolean()
                Item.Value = True
                SWField.TabVisible.Add(Item)
            Next
            m_colTabsVisible = SWField.TabVisible
        Else
            SWField.TabVisible = m_colTabsVisible
        End If

        ' MAINTAB and DETAILSTATUS always report Visible True. The write-back applies no
        ' visibility to tabReference or lblDetailStatus themselves.
        SWField.Visible = True
        SWField.Font = tabReference.Font
        sw.Fields.Add(SWField, SWField.Name)

        SWField = New SWField()
        SWField.Name = "DETAILSTATUS"
        ' The label text stores each & doubled. This undoes the doubling, so "A && B" reaches
        ' handlers as "A & B", and the write-back doubles it again.
        SWField.Value = Replace(lblDetailStatus.Text, "&&", "&")
        SWField.Enabled = False
        SWField.Lookup = Nothing
        SWField.Changed = False
        ' For the status entry, ColColor holds the fore colour, not a back colour; the write-back
        ' applies it to ForeColor.
        SWField.ColColor = lblDetailStatus.ForeColor
        ' BackColor is the label's real back colour, while ColColor above holds its fore colour.
        SWField.BackColor = lblDetailStatus.BackColor
        SWField.SetFocus = False
        SWField.Visible = True
        SWField.Font = lblDetailStatus.Font
        sw.Fields.Add(SWField, SWField.Name)

        ' Defaults to accepting; ValidInput may clear it to reject the input.
        blnApplyFilter = True

        ' intValidType picks at most one event. A value matching no case raises nothing; every
        ' entry then keeps Changed False, RefreshGrid, ViewOnly and Title stay unchanged, and the
        ' function returns True without touching the screen.
        Select Case intValidType
            Case enumValid.eLoadAfterInit
                ' LoadAfterInit, FillUDFGrid, ButtonClick, SpinChange and ExtraButtonClick pass
                ' lngTableNumber, while the other events pass TableNumber.
                RaiseEvent LoadAfterInit(lngTableNumber, sw)

            Case enumValid.eFillUDFGrid
                ' r_arrdata is ByRef in this function, so whatever a FillUDFGrid handler assigns
                ' to it reaches the caller.
                RaiseEvent FillUDFGrid(lngTableNumber, strColumnName, sw, r_arrdata)

            Case enumValid.eButtonClick
                RaiseEvent ButtonClick(lngTableNumber, strColumnName, sw)

            Case enumValid.eNewRecord
                ' The last argument tells BeforeNew whether the new record follows a save;
                ' eNewRecordAfterSave passes True.
                RaiseEvent BeforeNew(TableNumber, sw, False)

            Case enumValid.eEdit
                ' Starts True, so the edit goes ahead unless a BeforeEdit handler sets it to
                ' False.
                blnValidateRow = True
                RaiseEvent BeforeEdit(TableNumber, sw, blnValidateRow)

                ValidCol = blnValidateRow

            Case enumValid.eNewRecordAfterSave
                RaiseEvent BeforeNew(TableNumber, sw, True)

            Case enumValid.eJustAfterSave
                ' JustAfterSave, JustBeforeSave, JustBeforeCancel and SWGotFocus hand over
                ' strActivity for reading. Their outcome reaches the screen only through the
                ' entries they mark Changed in sw.
                RaiseEvent JustAfterSave(TableNumber, sw, strActivity)

            Case enumValid.eJustBeforeSave
                RaiseEvent JustBeforeSave(TableNumber, sw, strActivity)

            Case enumValid.eJustBeforeLock
                ' r_blnLock is passed through so the handler's choice reaches the caller.
                RaiseEvent JustBeforeLock(TableNumber, sw, strActivity, r_blnLock)

            Case enumValid.eReCalculate
                ' An empty column name marks a full recalculation, passed as the second argument.
                RaiseEvent ReCalc(TableNumber, Len(strColumnName) = 0, strColumnName, sw, strActivity)

                ' After a full recalculation outside ADD, the reference lookups are reset, unless
                ' bolOK2Exit is set.
                If bolOK2Exit = False Then
                    If Len(strColumnName) = 0 And strActivity <> "ADD" Then
                        ' SetRefLookups runs before the write-back below. It therefore sees
                        ' arrFieldProp and the controls as they were before ReCalc's changes to sw
                        ' are applied.
                        CommonRef.SetRefLookups(objRefCommonDB, intDBType, TableNumber, arrFieldProp)
                    End If
                End If

            Case enumValid.eSWGotFocus
                RaiseEvent SWGotFocus(TableNumber, strColumnName, sw, strActivity)

            Case enumValid.eJustBeforeCancel
                RaiseEvent JustBeforeCancel(TableNumber, sw, strActivity)

            Case enumValid.eUnload
                ' UnLoad can veto in the same way by clearing the flag.
                blnValidateRow = True
                RaiseEvent UnLoad(TableNumber, sw, blnValidateRow)

                ValidCol = blnValidateRow

            Case enumValid.eValidField, enumValid.eValidBeforeField
                ' eValidField passes True and eValidBeforeField passes False. ValidInput's answer
                ' becomes the return value, and ReCalc runs only for accepted input while
                ' bolOK2Exit is False.
                blnShowAll = intValidType = enumValid.eValidField

                RaiseEvent ValidInput(TableNumber, blnShowAll, strColumnName, sw, blnApplyFilter, strActivity)

                ValidCol = blnApplyFilter

                If blnApplyFilter And bolOK2Exit = False Then
                    ' ReCalc's second argument here is blnShowAll, not a test of the column name.
                    ' After eValidField it is True even with a column name, whereas eReCalculate
                    ' passes True only when the name is empty.
                    RaiseEvent ReCalc(TableNumber, blnShowAll, strColumnName, sw, strActivity)
                End If

            Case enumValid.eSpinChange
                ' v_blnSpinUp, False unless the caller sets it, is handed straight to SpinChange.
                ' SpinChange gets lngTableNumber and strColumnName like ButtonClick.
                RaiseEvent SpinChange(lngTableNumber, strColumnName, sw, v_blnSpinUp)

            Case enumValid.eExtraButtonClick
                ' ExtraButtonClick is raised only when a row of grdReference is selected, and it
                ' passes that row's Tag.
                If IsSelected(grdReference, lvwItem, False) Then
                    RaiseEvent ExtraButtonClick(lngTableNumber, strSysRowID, strSysRowIDType, lvwItem.Tag, sw)
                End If
        End Select

        With sw
            ' RefreshGrid is handled before any entry is applied. In NOACT the grid therefore
            ' reloads before the handlers' field changes reach the controls.
            If .RefreshGrid Then
                If strActivity = "NOACT" Then
                    'Record has not been saved, reload data in case data has been saved to database during process
                    RefreshGrid()
                Else
                    'add flag indicating grid needs to be refreshed once save complete
                    RefreshGridAfterSave = True
                End If
            End If

            ' Count covers the field entries, the grid entries, MAINTAB and DETAILSTATUS, in the
            ' order they were added.
            intColCount = .Fields.Count
            ' sw.Fields is read 1-based, from 1 to Count.
            For intColIndex = 1 To intColCount
                SWField = .Fields(intColIndex)

                If intColIndex = 90 Then
                    Debug.Print("")
                End If
                ' Only entries a handler marked Changed, with an Index that is not negative or named
                ' MAINTAB or DETAILSTATUS, are written back. A handler that alters a property
                ' without setting Changed has no effect.
                If SWField.Changed And (SWField.Index >= 0 Or SWField.Name = "MAINTAB" Or SWField.Name = "DETAILSTATUS") Then
                    'fields has been changed in the screen wizard functions, update the corresponding controls
                    If IsNothing(arrGridProp) = False Then
                        intGCol = UBound(arrGridProp)
                        For intGRow = 0 To intGCol
                            ' Every changed entry is checked against every grid row, so the grid
                            ' loop runs for each changed field as well, and a field sharing a
                            ' grid's name is taken as that grid.
                            grdRef = arrGridProp(intGRow, 13)

                            ' Grids are matched by name, before the type switch. Any changed entry
                            ' whose name equals a grid's name is applied to that grid, whatever
                            ' its Index.
                            If arrGridProp(intGRow, 4) = SWField.Name Then
                                ' The grid takes back Enabled, colours, font, position and size.
                                ' BackColor is assigned twice, so the later BackColor is the one
                                ' that shows.
                                grdRef.Enabled = SWField.Enabled
                                grdRef.BackColor = SWField.ColColor
                                grdRef.BackColor = SWField.BackColor
                                grdRef.ForeColor = SWField.ForeColor
                                grdRef.Font = SWField.Font
                                grdRef.Top = SWField.Top
                                grdRef.Left = SWField.Left
                                grdRef.Width = SWField.Width
                                grdRef.Height = SWField.Height

                                ' The handler's flags are written back inverted: True stores "N",
                                ' False stores "Y".
                                arrGridProp(intGRow, 5) = IIf(SWField.GridAddEnabled, "N", "Y")
                                arrGridProp(intGRow, 7) = IIf(SWField.GridDeleteEnabled, "N", "Y")
                                ' Turning GridEditEnabled off writes "Y" to column 0, which then
                                ' disables add, delete and replicate below whatever their own
                                ' flags say. Example: GridAddEnabled True with GridEditEnabled
                                ' False still leaves the add control disabled.
                                arrGridProp(intGRow, 0) = IIf(SWField.GridEditEnabled, "N", "Y")
                                arrGridProp(intGRow, 6) = IIf(SWField.GridReplicateEnabled, "N", "Y")
                                arrGridProp(intGRow, 8) = IIf(SWField.GridPrintEnabled, "N", "Y")
                                ' The action controls in columns 14 to 18 are enabled by the same
                                ' rules used to build the flags for the handlers, now read from
                                ' the updated columns.
                                arrGridProp(intGRow, 14).Enabled = arrGridProp(intGRow, 5) <> "Y" And arrGridProp(intGRow, 0) <> "Y"
                                arrGridProp(intGRow, 17).Enabled = arrGridProp(intGRow, 7) <> "Y" And arrGridProp(intGRow, 0) <> "Y"
                                arrGridProp(intGRow, 16).Enabled = arrGridProp(intGRow, 0) <> "Y"
                                arrGridProp(intGRow, 15).Enabled = arrGridProp(intGRow, 6) <> "Y" And arrGridProp(intGRow, 5) <> "Y" And arrGridProp(intGRow, 0) <> "Y"
                                arrGridProp(intGRow, 18).Enabled = arrGridProp(intGRow, 8) <> "Y"
                                ' Column 12 takes the new visibility, which is what the next
                                ' snapshot reports for this grid.
                                arrGridProp(intGRow, 12) = IIf(SWField.Visible, "Y", "N")
                                grdRef.Visible = SWField.Visible
                                ' Each action control is shown only while the grid is visible and
                                ' its blocking columns are clear. Print additionally needs column
                                ' 0 clear to be shown, though not to be enabled.
                                arrGridProp(intGRow, 14).Visible = arrGridProp(intGRow, 5) <> "Y" And arrGridProp(intGRow, 0) <> "Y" And SWField.Visible
                                arrGridProp(intGRow, 17).Visible = arrGridProp(intGRow, 7) <> "Y" And arrGridProp(intGRow, 0) <> "Y" And SWField.Visible
                                arrGridProp(intGRow, 16).Visible = arrGridProp(intGRow, 0) <> "Y" And SWField.Visible
                                arrGridProp(intGRow, 15).Visible = arrGridProp(intGRow, 6) <> "Y" And arrGridProp(intGRow, 5) <> "Y" And arrGridProp(intGRow, 0) <> "Y" And SWField.Visible
                                arrGridProp(intGRow, 18).Visible = arrGridProp(intGRow, 8) <> "Y" And arrGridProp(intGRow, 0) <> "Y" And SWField.Visible
                                ' The grid is reloaded with the handler's GridSQLWhere each time
                                ' its entry is applied.
                                ScatterUDFGrid(intGRow, SWField.GridSQLWhere, -1, 0)
                                grdRef.Refresh()

                                ' A grid entry is fully applied at this point and skips the field
                                ' switch, because its Index is a row of arrGridProp, not of
                                ' arrFieldProp.
                                GoTo NextColIndex
                            End If
                        Next
                    End If

                    ' If returns "" for a negative Index, which matches no case, so MAINTAB and
                    ' DETAILSTATUS fall through to the name checks below. For other entries, Index
                    ' picks the arrFieldProp row whose type code chooses the branch.
                    Select Case If(SWField.Index >= 0, arrFieldProp(SWField.Index, 1), "")
                        Case "F"
                            ' The control is fetched through Index, the row saved at snapshot
                            ' time, while stored settings go to the row named by its Tag. The two
                            ' agree when each control's Tag is its own row.
                            Ctrl = arrFieldProp(SWField.Index, 44)
                            Ctrl.Enabled = SWField.Enabled
                            ' Column 30 keeps the enabled state, so the next snapshot, which reads
                            ' column 30 for F fields, reports what the handler set.
                            arrFieldProp(Ctrl.Tag, 30) = SWField.Enabled
                            ' BackColor is assigned after ColColor, so when both differ, BackColor
                            ' is the one that shows.
                            Ctrl.BackColor = SWField.ColColor
                            Ctrl.BackColor = SWField.BackColor
                            ' Columns 18 and 30 are rewritten from the handler's result, so the
                            ' next snapshot reports the same visibility and enabled state.
                            arrFieldProp(Ctrl.Tag, 18) = IIf(SWField.Visible, "Y", "N")
                            Ctrl.Visible = SWField.Visible
                            ' Text receives Label, which the snapshot filled from this same Text,
                            ' so an unchanged Label leaves the caption as it was.
                            Ctrl.Text = SWField.Label
                            Ctrl.Font = SWField.Font
                            Ctrl.Top = SWField.Top
                            Ctrl.Left = SWField.Left
                            Ctrl.Width = SWField.Width
                            Ctrl.Height = SWField.Height
                            arrFieldProp(Ctrl.Tag, 38) = SWField.Container_Col_ID
                            arrFieldProp(Ctrl.Tag, 39) = SWField.Container_Tab

                        Case "T"
                            tabTab = arrFieldProp(SWField.Index, 44)
                            ' Column 30 is kept in step with Enabled, as for F fields, so the next
                            ' snapshot reports the tab control's state from the control itself.
                            tabTab.Enabled = SWField.Enabled
                            arrFieldProp(tabTab.Tag, 30) = SWField.Enabled
                            tabTab.BackColor = SWField.ColColor
                            tabTab.BackColor = SWField.BackColor
                            arrFieldProp(tabTab.Tag, 18) = IIf(SWField.Visible, "Y", "N")
                            tabTab.Visible = SWField.Visible
                            tabTab.Font = SWField.Font
                            For intLoop = 0 To tabTab.TabPages.Count - 1
                                tabPage = tabTab.TabPages(intLoop)
                                ' TabCaption is 1-based, so the page at index i takes caption i+1.
                                ' A handler must keep one caption per page.
                                tabPage.Text = SWField.TabCaption(intLoop + 1).Value
                            Next
                            ' The T field's per-page lists are stored for the next snapshot, but
                            ' here they are not applied to the pages' own Enabled or Visible.
                            arrFieldProp(tabTab.Tag, 48) = SWField.TabEnabled
                            arrFieldProp(tabTab.Tag, 49) = SWField.TabVisible
                            ' A Value above the page count is ignored and the selection stays.
                            ' With 3 pages, Value 4 changes nothing, while Value 3 selects index
                            ' 2.
                            If SWField.Value <= tabTab.TabPages.Count Then
                                tabTab.SelectedIndex = SWField.Value - 1
                            End If
                            tabTab.Top = SWField.Top
                            tabTab.Left = SWField.Left
                            tabTab.Width = SWField.Width
                            tabTab.Height = SWField.Height
                            arrFieldProp(tabTab.Tag, 38) = SWField.Container_Col_ID
                            arrFieldProp(tabTab.Tag, 39) = SWField.Container_Tab

                        Case "C"
                            If arrFieldProp(SWField.Index, 9) = "Y" Then
                                'lookup
                                Dim ctlLookup As IxvaRio.ctlLookup
                                ' The lookup control is fetched through Index, and its settings
                                ' are stored through its Tag, as for the other types.
                                ctlLookup = arrFieldProp(SWField.Index, 44)
                                ' With no activity in progress, a value the handlers changed first
                                ' goes through RefreshControls. If that returns False, the
                                ' reference is cancelled and the function returns at once. Later
                                ' entries, the view-only flag and the title are then not applied,
                                ' and the result is whatever was set before this point.
                                If strActivity = "NOACT" And ctlLookup.Value <> SWField.Value Then
                                    If RefreshControls() = False Then
                                        CancelReference(True)
                                        Exit Function
                                    End If
                                End If

                                ' arrLookups is the handler's copy: the key is in column 0, and a
                                ' new value, if any, is in column 1.
                                arrLookups = SWField.Lookup
                                intDefLoop = UBound(arrLookups)
                                For intRowLoop = 0 To intDefLoop
                                    ' Only rows whose column 1 a handler filled are applied. The
                                    ' value lands in column 7 of each control definition with the
                                    ' same key. The lookup is refreshed only when column 7 was
                                    ' empty or held something else; for example, setting 5 where
                                    ' column 7 already holds 5 causes no refresh.
                                    If Not IsNothing(arrLookups(intRowLoop, 1)) Then
                                        arrDefinitions = ctlLookup.arrDefinitions
                                        blnRefresh = False
                                        intColCount = UBound(arrDefinitions)
                                        For intColLoop = 0 To intColCount
                                            If arrLookups(intRowLoop, 0) = arrDefinitions(intColLoop, 0) Then
                                                If IsNothing(arrDefinitions(intColLoop, 7)) Or arrDefinitions(intColLoop, 7) <> arrLookups(intRowLoop, 1) Then
                                                    blnRefresh = True
                                                End If
                                                arrDefinitions(intColLoop, 7) = arrLookups(intRowLoop, 1)
                                            End If
                                        Next
                                        If blnRefresh Then
                                            ' The updated definitions go back to the control only
                                            ' when a refresh is due. A row whose column 7 already
                                            ' held the same value leaves the control's definitions
                                            ' as they were.
                                            ctlLookup.arrDefinitions = arrDefinitions
                                            strCurrentActivity = strActivity
                                            ' strActivity is switched to LOAD only for the refresh
                                            ' and restored straight after, so code run by the
                                            ' refresh sees a load instead of the user's activity.
                                            ' Keep each switch paired with its restore; an exit
                                            ' between them would leave the screen in LOAD.
                                            strActivity = "LOAD"
                                            ctlLookup.Refresh()
                                            strActivity = strCurrentActivity
                                        End If
                                    End If
                                Next

                                ' ComboData is applied only when a handler set it to an array; the
                                ' snapshot always sends Nothing.
                                If IsNothing(SWField.ComboData) = False Then
                                    If IsArray(SWField.ComboData) = True Then
                                        ctlLookup.ComboData = SWField.ComboData
                                        strCurrentActivity = strActivity
                                        strActivity = "LOAD"
                                        ctlLookup.Refresh()

                                        strActivity = strCurrentActivity
                                    End If
                                End If

                                ' Unlike the N, S and A lookup branch, the value here is set while
                                ' strActivity reads LOAD. It is set after any definition or combo
                                ' refresh above.
                                strCurrentActivity = strActivity
                                strActivity = "LOAD"
                                ctlLookup.Value = SWField.Value
                                strActivity = strCurrentActivity
                                ' Enabled is taken as returned. The column 15 and column 4
                                ' conditions apply only when the snapshot is built, not here.
                                ctlLookup.Enabled = SWField.Enabled
                                arrFieldProp(ctlLookup.Tag, 30) = SWField.Enabled
                                ctlLookup.ForeColor = SWField.ForeColor
                                ctlLookup.BackColor = SWField.ColColor
                                ctlLookup.BackColor = SWField.BackColor
                                arrFieldProp(ctlLookup.Tag, 18) = IIf(SWField.Visible, "Y", "N")
                                ctlLookup.Visible = SWField.Visible
                                ' The label in column 45 is handled by ReSetLabel, given the
                                ' control's Tag, the new visibility and the label text, instead of
                                ' being set here.
                                ReSetLabel(ctlLookup.Tag, SWField.Visible, SWField.Label)
                                ctlLookup.Font = SWField.Font
                                ctlLookup.Top = SWField.Top
                                ctlLookup.Left = SWField.Left
                                ctlLookup.Width = SWField.Width
                                ctlLookup.Height = SWField.Height

                                arrFieldProp(ctlLookup.Tag, 38) = SWField.Container_Col_ID
                                arrFieldProp(ctlLookup.Tag, 39) = SWField.Container_Tab

                                'refresh control if lookup definition change

                                If ctlLookup.DefWhereClause <> SWField.DefWhereClause Then
                                    ' The lookup is reloaded only when the handler changed its
                                    ' DefWhereClause.
                                    ctlLookup.DefWhereClause = SWField.DefWhereClause
                                    strCurrentActivity = strActivity
                                    strActivity = "LOAD"
                                    ctlLookup.Refresh()
                                    strActivity = strCurrentActivity
                                End If

                                'fill in RefValues for why statements - doesn't matter if SW is called after why
                                RefFieldsCheck(arrFieldProp(ctlLookup.Tag, 0), arrFieldProp(ctlLookup.Tag, 1), ctlLookup.Value)

                                ' SetFocus is honoured only when the control ends up enabled and
                                ' visible after the write-back, so a handler hiding a field and
                                ' asking for focus gets no focus.
                                If SWField.SetFocus Then
                                    If ctlLookup.Enabled And ctlLookup.Visible Then
                                        ctlLookup.Focus()
                                    End If
                                End If
                            Else
                                'no lookup
                                Col = arrFieldProp(SWField.Index, 44)

                                ' The current text is compared with the returned Value after CC.
                                ' An unchanged value skips RefreshControls entirely.
                                If strActivity = "NOACT" And Col.Text <> CC(SWField.Value) Then
                                    If RefreshControls() = False Then
                                        CancelReference(True)
                                        Exit Function
                                    End If
                                End If

                                Col.Text = SWField.Value
                                Col.Enabled = SWField.Enabled
                                arrFieldProp(Col.Tag, 30) = SWField.Enabled
                                Col.BackColor = SWField.ColColor
                                Col.BackColor = SWField.BackColor
                                Col.ForeColor = SWField.ForeColor
                                ' PasswordChar is always assigned back, so a handler that leaves
                                ' it alone keeps the masking read in the snapshot.
                                Col.PasswordChar = SWField.PasswordChar
                                arrFieldProp(Col.Tag, 18) = IIf(SWField.Visible, "Y", "N")
                                Col.Visible = SWField.Visible
                                ReSetLabel(Col.Tag, SWField.Visible, SWField.Label)
                                Col.Font = SWField.Font
                                Col.Top = SWField.Top
                                Col.Left = SWField.Left
                                Col.Width = SWField.Width
                                Col.Height = SWField.Height

                                arrFieldProp(Col.Tag, 38) = SWField.Container_Col_ID
                                arrFieldProp(Col.Tag, 39) = SWField.Container_Tab

                                ' Value2Insert goes in at CursorPosition, which was taken from
                                ' SelStart when the snapshot was built, unless a handler moved it.
                                If Len(SWField.Value2Insert) > 0 Then
                                    'if text to add, add it at last cursor position
                                    Col.SelStart = SWField.CursorPosition
                                    Col.SelText = SWField.Value2Insert
                                    ' The text box takes focus after an insert even when SetFocus
                                    ' is False.
                                    Col.Focus()
                                End If

                                If SWField.SetFocus Then
                                    If Col.Enabled And Col.Visible Then
                                        Col.Focus()
                                    End If
                                End If
                            End If

                        Case "D"
                            Dim dtm As CyleNix.ctlDateBox
                            dtm = arrFieldProp(SWField.Index, 44)

                            ' A changed date in NOACT goes through RefreshControls first, as for
                            ' type C, and a False answer ends the call here.
                            If strActivity = "NOACT" And dtm.Value <> SWField.Value Then
                                If RefreshControls() = False Then
                                    CancelReference(True)
                                    Exit Function
                                End If
                            End If

                            dtm.Value = SWField.Value
                            dtm.Enabled = SWField.Enabled
                            arrFieldProp(dtm.Tag, 30) = SWField.Enabled
                            dtm.BackColor = SWField.ColColor
                            dtm.BackColor = SWField.BackColor
                            dtm.ForeColor = SWField.ForeColor
                            arrFieldProp(dtm.Tag, 18) = IIf(SWField.Visible, "Y", "N")
                            dtm.Visible = SWField.Visible
                            ' The date's separate label is handled by ReSetLabel with the same
                            ' arguments as the other entry fields.
                            ReSetLabel(dtm.Tag, SWField.Visible, SWField.Label)
                            dtm.Font = SWField.Font
                            dtm.Top = SWField.Top
                            dtm.Left = SWField.Left
                            dtm.Width = SWField.Width
                            dtm.Height = SWField.Height

                            arrFieldProp(dtm.Tag, 38) = SWField.Container_Col_ID
                            arrFieldProp(dtm.Tag, 39) = SWField.Container_Tab

                            If SWField.SetFocus Then
                                If dtm.Enabled And dtm.Visible Then
                                    dtm.Focus()
                                End If
                            End If

                        Case "N", "S", "A"
                            If arrFieldProp(SWField.Index, 9) = "Y" Then
                                'lookup
                                Dim ctlLookup As IxvaRio.ctlLookup

                                ctlLookup = arrFieldProp(SWField.Index, 44)

                                If strActivity = "NOACT" And ctlLookup.Value <> SWField.Value Then
                                    If RefreshControls() = False Then
                                        CancelReference(True)
                                        Exit Function
                                    End If
                                End If

                                ' Handler-set definition values are matched by key and written to
                                ' column 7, exactly as for type C lookups.
                                arrLookups = SWField.Lookup
                                intDefLoop = UBound(arrLookups)
                                For intRowLoop = 0 To intDefLoop
                                    If Not IsNothing(arrLookups(intRowLoop, 1)) Then
                                        arrDefinitions = ctlLookup.arrDefinitions
                                        blnRefresh = False
                                        intColCount = UBound(arrDefinitions)
                                        For intColLoop = 0 To intColCount
                                            If arrLookups(intRowLoop, 0) = arrDefinitions(intColLoop, 0) Then
                                                If IsNothing(arrDefinitions(intColLoop, 7)) Or arrDefinitions(intColLoop, 7) <> arrLookups(intRowLoop, 1) Then
                                                    blnRefresh = True
                                                End If
                                                arrDefinitions(intColLoop, 7) = arrLookups(intRowLoop, 1)
                                            End If
                                        Next
                                        If blnRefresh Then
                                            ctlLookup.arrDefinitions = arrDefinitions
                                            strCurrentActivity = strActivity
                                            strActivity = "LOAD"

                                            ctlLookup.Refresh()
                                            strActivity = strCurrentActivity
                                        End If
                                    End If
                                Next

                                If IsNothing(SWField.ComboData) = False Then
                                    If IsArray(SWField.ComboData) = True Then
                                        ctlLookup.ComboData = SWField.ComboData
                                        strCurrentActivity = strActivity
                                        strActivity = "LOAD"
                                        ctlLookup.Refresh()

                                        strActivity = strCurrentActivity
                                    End If
                                End If

                                ' Here the value is assigned without the LOAD switch, so
                                ' strActivity keeps the user's activity during the assignment.
                                ctlLookup.Value = SWField.Value
                                ctlLookup.Enabled = SWField.Enabled
                                arrFieldProp(ctlLookup.Tag, 30) = SWField.Enabled
                                ctlLookup.ForeColor = SWField.ForeColor
                                ctlLookup.BackColor = SWField.ColColor
                                ctlLookup.BackColor = SWField.BackColor
                                arrFieldProp(ctlLookup.Tag, 18) = IIf(SWField.Visible, "Y", "N")
                                ctlLookup.Visible = SWField.Visible
                                ReSetLabel(ctlLookup.Tag, SWField.Visible, SWField.Label)
                                ctlLookup.Font = SWField.Font
                                ctlLookup.Top = SWField.Top
                                ctlLookup.Left = SWField.Left
                                ctlLookup.Width = SWField.Width
                                ctlLookup.Height = SWField.Height

                                arrFieldProp(ctlLookup.Tag, 38) = SWField.Container_Col_ID
                                arrFieldProp(ctlLookup.Tag, 39) = SWField.Container_Tab

                                'refresh control if lookup definition change

                                If ctlLookup.DefWhereClause <> SWField.DefWhereClause Then
                                    ctlLookup.DefWhereClause = SWField.DefWhereClause
                                    strCurrentActivity = strActivity
                                    strActivity = "LOAD"
                                    ctlLookup.Refresh()
                                    strActivity = strCurrentActivity
                                End If

                                'fill in RefValues for why statements - doesn't matter if SW is called after why
                                RefFieldsCheck(arrFieldProp(ctlLookup.Tag, 0), arrFieldProp(ctlLookup.Tag, 1), ctlLookup.Value)

                                If SWField.SetFocus Then
                                    If ctlLookup.Enabled And ctlLookup.Visible Then
                                        ctlLookup.Focus()
                                    End If
                                End If
                            Else
                                'no lookup
                                Dim dblBox As CyleNix.ctlDoubleBox

                                dblBox = arrFieldProp(SWField.Index, 44)

                                ' The stored value goes through Val before the comparison, so
                                ' numeric text compares by number. For example, Val("12abc") is 12
                                ' and Val("") is 0.
                                If strActivity = "NOACT" And dblBox.Value <> Val(SWField.Value) Then
                                    If RefreshControls() = False Then
                                        CancelReference(True)
                                        Exit Function
                                    End If
                                End If
                                ' The value is assigned as returned, not through Val. Only the
                                ' NOACT comparison above uses Val.
                                dblBox.Value = SWField.Value
                                dblBox.Enabled = SWField.Enabled
                                arrFieldProp(dblBox.Tag, 30) = SWField.Enabled
                                dblBox.BackColor = SWField.ColColor
                                dblBox.BackColor = SWField.BackColor
                                dblBox.ForeColor = SWField.ForeColor
                                arrFieldProp(dblBox.Tag, 18) = IIf(SWField.Visible, "Y", "N")
                                dblBox.Visible = SWField.Visible
                                ReSetLabel(dblBox.Tag, SWField.Visible, SWField.Label)
                                dblBox.Font = SWField.Font
                                dblBox.Top = SWField.Top
                                dblBox.Left = SWField.Left
                                dblBox.Width = SWField.Width
                                dblBox.Height = SWField.Height

                                arrFieldProp(dblBox.Tag, 38) = SWField.Container_Col_ID
                                arrFieldProp(dblBox.Tag, 39) = SWField.Container_Tab

                                ' RefFieldsCheck runs for the double box too, with the box's Value
                                ' read back after the assignment.
                                RefFieldsCheck(arrFieldProp(dblBox.Tag, 0), arrFieldProp(dblBox.Tag, 1), dblBox.Value)

                                If SWField.SetFocus Then
                                    If dblBox.Enabled And dblBox.Visible Then
                                        dblBox.Focus()
                                    End If
                                End If
                            End If

                        Case "B" 'Checkbox
                            chkBox = arrFieldProp(SWField.Index, 44)

                            ' Column 28 decides again how Value is read, matching how the snapshot
                            ' wrote it for this box.
                            If arrFieldProp(chkBox.Tag, 28) = "Y" Then
                                If strActivity = "NOACT" And chkBox.Checked <> SWField.Value Then
                                    If RefreshControls() = False Then
                                        CancelReference(True)
                                        Exit Function
                                    End If
                                End If
                                ' Value must convert to Boolean here, since the snapshot sent
                                ' Checked for a box with "Y" in column 28.
                                chkBox.Checked = SWField.Value
                            Else
                                ' Only the text "Y" checks the box; "N", an empty string or any
                                ' other text clears it.
                                If strActivity = "NOACT" And chkBox.Checked <> (SWField.Value = "Y") Then
                                    If RefreshControls() = False Then
                                        CancelReference(True)
                                        Exit Function
                                    End If
                                End If
                                chkBox.Checked = (SWField.Value = "Y")
                            End If

                            chkBox.Enabled = SWField.Enabled
                            arrFieldProp(chkBox.Tag, 30) = SWField.Enabled
                            chkBox.BackColor = SWField.ColColor
                            chkBox.BackColor = SWField.BackColor
                            chkBox.ForeColor = SWField.ForeColor
                            arrFieldProp(chkBox.Tag, 18) = IIf(SWField.Visible, "Y", "N")
                            chkBox.Visible = SWField.Visible
                            ' Label goes back to the check box's Text, because the snapshot read
                            ' the label from that Text.
                            chkBox.Text = SWField.Label
                            chkBox.Font = SWField.Font
                            chkBox.Top = SWField.Top
                            chkBox.Left = SWField.Left
                            chkBox.Width = SWField.Width
                            chkBox.Height = SWField.Height

                            arrFieldProp(chkBox.Tag, 38) = SWField.Container_Col_ID
                            arrFieldProp(chkBox.Tag, 39) = SWField.Container_Tab
                            If SWField.SetFocus Then
                                If chkBox.Enabled And chkBox.Visible Then
                                    chkBox.Focus()
                                End If
                            End If

                        Case "M"
                            Dim txtMemo As CyleNix.ctlMemo

                            txtMemo = arrFieldProp(SWField.Index, 44)

                            ' For a memo, a pending insert counts as a change even when the text
                            ' is the same.
                            If strActivity = "NOACT" And (txtMemo.Text <> SWField.Value Or Len(SWField.Value2Insert) > 0) Then
                                If RefreshControls() = False Then
                                    CancelReference(True)
                                    Exit Function
                                End If
                            End If
                            ' The memo's text is replaced before any insert below, so Value2Insert
                            ' goes into the new text.
                            txtMemo.Text = SWField.Value

                            ' A memo's enabled state is applied through Locked; its Enabled
                            ' property is left as it is.
                            txtMemo.Locked = Not SWField.Enabled
                            ' Column 30 still records SWField.Enabled, and the next snapshot
                            ' builds the memo's enabled state from it.
                            arrFieldProp(txtMemo.Tag, 30) = SWField.Enabled
                            txtMemo.BackColor = SWField.ColColor
                            txtMemo.BackColor = SWField.BackColor
                            arrFieldProp(txtMemo.Tag, 18) = IIf(SWField.Visible, "Y", "N")
                            txtMemo.Visible = SWField.Visible
                            ReSetLabel(txtMemo.Tag, SWField.Visible, SWField.Label)
                            txtMemo.Font = SWField.Font
                            txtMemo.Top = SWField.Top
                            txtMemo.Left = SWField.Left
                            txtMemo.Width = SWField.Width
                            txtMemo.Height = SWField.Height

                            arrFieldProp(txtMemo.Tag, 38) = SWField.Container_Col_ID
                            arrFieldProp(txtMemo.Tag, 39) = SWField.Container_Tab
                            If Len(SWField.Value2Insert) > 0 Then
                                'if text to add, add it at last cursor position
                                txtMemo.SelStart = SWField.CursorPosition
                                txtMemo.SelText = SWField.Value2Insert
                                txtMemo.Focus()
                            End If

                            If SWField.SetFocus Then
                                ' Focus checks Enabled, which the write-back leaves alone for
                                ' memos, so a locked memo can still take focus.
                                If txtMemo.Enabled And txtMemo.Visible Then
                                    txtMemo.Focus()
                                End If
                            End If

                        Case "P"
                            Dim pctBox As PictureBox

                            pctBox = arrFieldProp(SWField.Index, 44)

                            ' Picture boxes take back only enabled, visible and container
                            ' settings.
                            pctBox.Enabled = SWField.Enabled
                            ' Column 30 is kept in step with Enabled, so the next snapshot reports
                            ' what the handler set.
                            arrFieldProp(pctBox.Tag, 30) = SWField.Enabled
                            pctBox.Visible = SWField.Visible
                            arrFieldProp(pctBox.Tag, 38) = SWField.Container_Col_ID
                            arrFieldProp(pctBox.Tag, 39) = SWField.Container_Tab

                        Case "L"
                            Dim labCtrl As Label

                            labCtrl = arrFieldProp(SWField.Index, 44)

                            ' Numeric text is right-aligned and anything else left-aligned,
                            ' decided again on each write.
                            If IsNumeric(SWField.Value) Then
                                ' Example: "12.5" is right-aligned, while "abc" and an empty
                                ' string are left-aligned.
                                labCtrl.TextAlign = ContentAlignment.MiddleRight
                            Else
                                labCtrl.TextAlign = ContentAlignment.MiddleLeft
                            End If
                            labCtrl.Text = SWField.Value
                            ' Labels take back BackColor but not ColColor, and no enabled state,
                            ' matching their snapshot, which always reports them as disabled.
                            labCtrl.BackColor = SWField.BackColor
                            labCtrl.ForeColor = SWField.ForeColor
                            arrFieldProp(labCtrl.Tag, 18) = IIf(SWField.Visible, "Y", "N")
                            labCtrl.Visible = SWField.Visible
                            labCtrl.Font = SWField.Font
                            labCtrl.Top = SWField.Top
                            labCtrl.Left = SWField.Left
                            labCtrl.Width = SWField.Width
                            labCtrl.Height = SWField.Height

                            arrFieldProp(labCtrl.Tag, 38) = SWField.Container_Col_ID
                            arrFieldProp(labCtrl.Tag, 39) = SWField.Container_Tab

                        Case "U"
                            ' Column 43 is tested the same way as in the snapshot, so the same row
                            ' is again read as a Button or as a ToolStripItem.
                            If NC(arrFieldProp(SWField.Index, 43)) = 0 Then
                                Dim butBox As Button

                                butBox = arrFieldProp(SWField.Index, 44)

                                butBox.Enabled = SWField.Enabled
                                arrFieldProp(butBox.Tag, 30) = SWField.Enabled
                                butBox.BackColor = SWField.ColColor
                                butBox.BackColor = SWField.BackColor
                                arrFieldProp(butBox.Tag, 18) = IIf(SWField.Visible, "Y", "N")
                                butBox.Visible = SWField.Visible
                                ' The button caption comes from Value, matching the snapshot,
                                ' which sent the caption as Value.
                                butBox.Text = SWField.Value
                                butBox.Font = SWField.Font
                                butBox.Top = SWField.Top
                                butBox.Left = SWField.Left
                                butBox.Width = SWField.Width
                                butBox.Height = SWField.Height

                                arrFieldProp(butBox.Tag, 38) = SWField.Container_Col_ID
                                arrFieldProp(butBox.Tag, 39) = SWField.Container_Tab
                            Else
                                ' Tool strip items take back enabled, visible and text only.
                                tsi = arrFieldProp(SWField.Index, 44)

                                tsi.Enabled = SWField.Enabled
                                arrFieldProp(tsi.Tag, 30) = SWField.Enabled
                                arrFieldProp(tsi.Tag, 18) = IIf(SWField.Visible, "Y", "N")
                                tsi.Visible = SWField.Visible
                                ' The item's text comes from Value, as in the snapshot.
                                tsi.Text = SWField.Value

                                ' Column 45 may hold a second tool strip item whose visibility
                                ' follows the first.
                                tsi = arrFieldProp(SWField.Index, 45)

                                ' A Nothing in column 45 is passed over, so the second item is
                                ' optional.
                                If IsNothing(tsi) = False Then
                                    tsi.Visible = SWField.Visible
                                End If
                            End If

                        Case "O"
                            Dim radBox As RadioButton

                            radBox = arrFieldProp(SWField.Index, 44)

                            radBox.Enabled = SWField.Enabled
                            arrFieldProp(radBox.Tag, 30) = SWField.Enabled
                            radBox.BackColor = SWField.ColColor
                            radBox.BackColor = SWField.BackColor
                            arrFieldProp(radBox.Tag, 18) = IIf(SWField.Visible, "Y", "N")
                            radBox.Visible = SWField.Visible
                            ' Value must convert to Boolean, since the snapshot sent Checked.
                            radBox.Checked = SWField.Value
                            radBox.Font = SWField.Font
                            radBox.Top = SWField.Top
                            radBox.Left = SWField.Left
                            radBox.Width = SWField.Width
                            radBox.Height = SWField.Height

                            arrFieldProp(radBox.Tag, 38) = SWField.Container_Col_ID
                            arrFieldProp(radBox.Tag, 39) = SWField.Container_Tab

                        Case "H"
                            chkBox = arrFieldProp(SWField.Index, 44)
                            chkBox.Enabled = SWField.Enabled
                            arrFieldProp(chkBox.Tag, 30) = SWField.Enabled

                            chkBox.BackColor = SWField.ColColor
                            chkBox.BackColor = SWField.BackColor

                            arrFieldProp(chkBox.Tag, 18) = IIf(SWField.Visible, "Y", "N")
                            chkBox.Visible = SWField.Visible
                            ' Value must convert to Boolean here too, since H boxes always sent
                            ' Checked.
                            chkBox.Checked = SWField.Value
                            chkBox.Font = SWField.Font
                            chkBox.Top = SWField.Top
                            chkBox.Left = SWField.Left
                            chkBox.Width = SWField.Width
                            chkBox.Height = SWField.Height

                            arrFieldProp(chkBox.Tag, 38) = SWField.Container_Col_ID
                            arrFieldProp(chkBox.Tag, 39) = SWField.Container_Tab

                        Case "Z"
                            Dim txtBox As clsTextBox

                            txtBox = arrFieldProp(SWField.Index, 44)

                            txtBox.Enabled = SWField.Enabled
                            arrFieldProp(txtBox.Tag, 30) = SWField.Enabled
                            txtBox.BackColor = SWField.ColColor
                            txtBox.BackColor = SWField.BackColor
                            arrFieldProp(txtBox.Tag, 18) = IIf(SWField.Visible, "Y", "N")
                            txtBox.Visible = SWField.Visible
                            ' Text is set before the alignment below, which is decided from the
                            ' same Value.
                            txtBox.Text = SWField.Value
                            txtBox.Font = SWField.Font
                            txtBox.Top = SWField.Top
                            txtBox.Left = SWField.Left
                            txtBox.Width = SWField.Width
                            txtBox.Height = SWField.Height

                            arrFieldProp(txtBox.Tag, 38) = SWField.Container_Col_ID
                            arrFieldProp(txtBox.Tag, 39) = SWField.Container_Tab
                            ' Same rule as for labels: 1 for numeric text, 0 otherwise.
                            txtBox.Alignment = IIf(IsNumeric(SWField.Value), 1, 0)

                    End Select

                    ' MAINTAB is applied by name here, after its negative Index made the type
                    ' switch pass it over.
                    If SWField.Name = "MAINTAB" Then
                        ' Value is 1-based, so Value 3 selects the third page, at index 2.
                        tabReference.SelectedIndex = SWField.Value - 1
                        tabReference.BackColor = SWField.ColColor
                        tabReference.BackColor = SWField.BackColor
                        tabReference.Font = SWField.Font
                        For intLoop = 0 To tabReference.TabPages.Count - 1
                            tabPage = tabReference.TabPages.Item(intLoop)
                            ' The lists are 1-based, so page index i reads item i+1. Each list
                            ' needs one entry per page of tabReference.
                            tabPage.Enabled = SWField.TabEnabled(intLoop + 1).Value
                            tabPage.Visible = SWField.TabVisible(intLoop + 1).Value
                        Next
                        ' The lists are stored back, so the next snapshot sends the handler's page
                        ' settings instead of fresh all-True lists.
                        m_colTabsEnabled = SWField.TabEnabled
                        m_colTabsVisible = SWField.TabVisible
                    End If

                    If SWField.Name = "DETAILSTATUS" Then
                        ' A Label shows a single & as a mnemonic marker, so each & is doubled to
                        ' show it as written.
                        lblDetailStatus.Text = Replace(SWField.Value, "&", "&&")
                        lblDetailStatus.ForeColor = SWField.ColColor
                        lblDetailStatus.BackColor = SWField.BackColor
                        ' The fore colour was already applied from ColColor above, so only the
                        ' back colour and font remain for the status label.
                        lblDetailStatus.Font = SWField.Font
                    End If
                End If
' Grid entries jump here after being applied, skipping both the type switch and the MAINTAB and
' DETAILSTATUS checks.
NextColIndex:
            Next
        End With

        ' A handler that changes ViewOnly makes every control update to the new mode.
        If ViewOnly <> sw.ViewOnly Then
            bolViewOnly = sw.ViewOnly
            ' UpdateControls runs after every entry has been written back, so it works on controls
            ' that already hold the handlers' changes.
            UpdateControls(False)
        End If

        If lblTitle.Text <> sw.Title Then
            ' The title is assigned only when it differs from sw.Title, so an unchanged title
            ' leaves lblTitle untouched.
            lblTitle.Text = sw.Title
        End If

        ' Ctrl is cleared before the function returns; the other locals end with the call.
        Ctrl = Nothing

    End Function


End Class
