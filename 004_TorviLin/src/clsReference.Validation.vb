' Copies the form's controls into a clsSW field set, passes that set to one handler on objParent,
' and then writes the handler's edits back onto the controls. ValidCol walks arrFieldProp row by
' row and turns each qualifying control into an SWField keyed by the row's name. It then adds one
' SWField for each arrGridProp row and two named pseudo-fields, and uses intValidType to choose
' which objParent wrapper runs. Afterwards it copies back only fields whose Changed flag is set
' and whose Index is zero or more. Each such field goes both into its control and into the
' arrFieldProp columns that mirror the control's state. The result is True unless the edit handler
' or the input-check handler reports failure.
Imports System.Drawing
Imports System.Windows.Forms
Imports CyleNix
Imports IxvaRio

Partial Public Class clsReference
    ''' <summary>
    ''' Runs one round trip of snapshot, handler and write-back, and returns its validity.
    ''' strColumnName names the field the event concerns, and under type 3 an empty name selects
    ''' whole-form recalculation. v_blnSpinUp reaches only the spin handler and v_intPreviousTab
    ''' only the tab fields. The ByRef r_arrdata reaches only the UDF-grid handler and r_blnLock
    ''' only the lock handler, so callers read results from them after types 15 and 16. The method
    ''' reads and writes the class state arrFieldProp and strActivity, and reads TableNumber,
    ''' objParent, arrGridProp, UseLetters and bolViewOnly.
    ''' </summary>
    Private Function ValidCol(ByVal strColumnName As String, ByVal intValidType As Integer,
                              Optional ByVal v_blnSpinUp As Boolean = False,
                              Optional ByVal v_intPreviousTab As Integer = 0,
                              Optional ByRef r_arrdata As Object = Nothing,
                              Optional ByRef r_blnLock As Boolean = False) As Boolean
        'For spin and pop up (intValidType = 6) and just leaving (intValidType = 7)

        Dim arrGridHeader As Object
        ' Per-lookup copy of the control's definitions, with three columns. Column 0 is the match
        ' key taken from definition column 0. Column 1 starts as Nothing and is filled by a
        ' handler. Column 2 is copied from definition column 3.
        Dim arrGridDefs As Object
        Dim blnExecute As Boolean
        ' Receives the input-check verdict under types 6 and 7. It is set to True just before
        ' dispatch, so every other type leaves it untouched.
        Dim l_blnOK As Boolean
        Dim intIndex As Integer
        Dim intHeaderIndex As Integer
        Dim intDefIndex As Integer
        Dim intGridCtr As Integer
        Dim intGridIndex As Integer
        ' Passed ByRef to the edit handler under type 12. It starts True, and whatever the handler
        ' leaves in it becomes the function's result.
        Dim blnDeleted As Boolean
        ' Reset for every definition row a handler filled in, and set only when that row's stored
        ' filter value in column 7 differs from the new one. This limits reloads to definitions
        ' that actually change.
        Dim blnRefresh As Boolean
        Dim intCount As Integer
        Dim intCtr As Integer
        ' Wrapper object added once per tab page to the TabEnabled and TabVisible collections; a
        ' new one is created for every page so the entries are distinct.
        Dim temp As clsBoolean
        Dim l_btnButton As Button
        ' Wrapper added once per tab page to TabCaption, in page order, so the write-back loop can
        ' read captions by position.
        Dim tempCaption As clsCaption
        Dim l_chkCheckbox As CheckBox
        Dim l_ctlDateBox As ctlDateBox
        Dim l_ctlDoubleBox As ctlDoubleBox
        Dim ctlFormControl As Control
        Dim l_lblLabel As Label
        Dim l_ctlLookup As ctlLookup
        Dim l_ctlMemo As ctlMemo
        Dim l_picPicture As System.Windows.Forms.PictureBox
        Dim l_optOption As RadioButton

        ' The field set every handler receives. Its four flags are copied from class state before
        ' any field is added, so handlers see the current activity and view-only mode.
        Dim l_clsScreenFields As New clsSW
        l_clsScreenFields.RefreshGrid = False
        l_clsScreenFields.UseLetters = UseLetters
        l_clsScreenFields.Activity = strActivity
        l_clsScreenFields.ViewOnly = bolViewOnly

        Dim objField As SWField
        Dim l_tabTabControl As TabControl
        Dim l_tabTabPage As TabPage
        Dim l_clsTextBox As clsTextBox
        Dim l_tstMenuItem As ToolStripItem
        ' Holds strActivity while it is forced to LOAD around a lookup refresh, so the previous
        ' activity can be put back afterwards.
        Dim strOldActivity As String

        'Put all the fields into the local form
        Dim blnValid As Boolean = True

        ' Upper bound of the first dimension, and the loop includes it, so an array with 10 rows
        ' gives 9 and covers rows 0 to 9. arrFieldProp must already be a two-dimensional array,
        ' because UBound fails on Nothing. Columns up to 45 are read below.
        intCount = UBound(arrFieldProp, 1)

        For intCtr = 0 To intCount
            ' A row is included only when column 44 holds a control and column 16 is "N". Any
            ' other row adds no field, so handlers cannot read it or change it.
            If Not IsNothing(arrFieldProp(intCtr, 44)) Then
                If arrFieldProp(intCtr, 16) = "N" Then

                    ' Column 1 is the type code and chooses which control class column 44 is cast
                    ' to. An unlisted code adds no field at all.
                    Select Case arrFieldProp(intCtr, 1)
                        Case "F"
                            ' For this type only enabled state, caption, colours, visibility,
                            ' container columns and geometry are captured. No Value is set, and
                            ' Enabled comes from column 30 alone.
                            ctlFormControl = arrFieldProp(intCtr, 44)

                            objField = New SWField
                            objField.Index = intCtr
                            ' Every control's Tag holds the index of its own row in arrFieldProp,
                            ' so lookups through Tag read the same properties row that intCtr
                            ' points at.
                            objField.Name = arrFieldProp(ctlFormControl.Tag, 0)
                            objField.Label = ctlFormControl.Text
                            objField.FieldType = arrFieldProp(ctlFormControl.Tag, 1)

                            objField.Enabled = arrFieldProp(ctlFormControl.Tag, 30)
                            objField.Lookup = Nothing
                            objField.Changed = False
                            objField.ColColor = ctlFormControl.BackColor
                            objField.BackColor = ctlFormControl.BackColor
                            objField.SetFocus = False
                            ' In WinForms, a control's Visible reads False while any parent is
                            ' hidden. ORing with the column 18 flag keeps a control inside a
                            ' hidden container reported as visible when its own flag is "Y".
                            objField.Visible = ctlFormControl.Visible Or arrFieldProp(ctlFormControl.Tag, 18) = "Y"
                            objField.Container_Col_ID = arrFieldProp(ctlFormControl.Tag, 38)
                            objField.Container_Tab = arrFieldProp(ctlFormControl.Tag, 39)

                            objField.ContainerChanged = False
                            objField.Top = ctlFormControl.Top
                            objField.Left = ctlFormControl.Left
                            objField.Width = ctlFormControl.Width
                            objField.Height = ctlFormControl.Height
                            objField.Font = ctlFormControl.Font

                            ' The field's name is the key, so handlers find fields by the column 0
                            ' name, while Index keeps the arrFieldProp row for the write-back.
                            l_clsScreenFields.Fields.Add(objField, objField.Name)

                        Case "T"
                            l_tabTabControl = arrFieldProp(intCtr, 44)

                            objField = New SWField
                            objField.Index = intCtr
                            objField.Name = arrFieldProp(l_tabTabControl.Tag, 0)
                            ' Value is the selected TabPage object itself, not its index. The
                            ' write-back only reselects it if it is still one of this control's
                            ' pages.
                            objField.Value = l_tabTabControl.SelectedTab
                            objField.FieldType = arrFieldProp(l_tabTabControl.Tag, 1)

                            ' The caller's previous-tab number is shifted up by one before
                            ' handlers see it, so a caller passing 0 produces PreviousTab 1.
                            objField.PreviousTab = v_intPreviousTab + 1

                            objField.Enabled = l_tabTabControl.Enabled

                            objField.Lookup = Nothing
                            objField.Changed = False
                            objField.ColColor = l_tabTabControl.BackColor
                            objField.BackColor = l_tabTabControl.BackColor
                            objField.SetFocus = False

                            ' One TabEnabled entry per page, in page order, taken from each page's
                            ' CanSelect.
                            For intIndex = 0 To l_tabTabControl.TabPages.Count - 1
                                l_tabTabPage = l_tabTabControl.TabPages(intIndex)
                                temp = New clsBoolean
                                temp.Value = l_tabTabPage.CanSelect
                                objField.TabEnabled.Add(temp)
                            Next
                            For intIndex = 0 To l_tabTabControl.TabPages.Count - 1
                                l_tabTabPage = l_tabTabControl.TabPages(intIndex)
                                temp = New clsBoolean
                                objField.TabVisible.Add(temp)
                            Next
                            ' Captions are stored in page order. The write-back reads them with
                            ' intIndex + 1, so page 0's caption is TabCaption(1).
                            For intIndex = 0 To l_tabTabControl.TabPages.Count - 1
                                tempCaption = New clsCaption
                                tempCaption.Value = l_tabTabControl.TabPages(intIndex).Text
                                objField.TabCaption.Add(tempCaption)
                            Next

                            objField.Visible = l_tabTabControl.Visible Or arrFieldProp(l_tabTabControl.Tag, 18) = "Y"
                            objField.Container_Col_ID = arrFieldProp(l_tabTabControl.Tag, 38)
                            objField.Container_Tab = arrFieldProp(l_tabTabControl.Tag, 39)

                            objField.ContainerChanged = False
                            objField.Font = l_tabTabControl.Font

                            ' Page count, so handlers can iterate the three per-page collections
                            ' without counting them.
                            objField.Tabs = l_tabTabControl.TabPages.Count

                            objField.Top = l_tabTabControl.Top
                            objField.Left = l_tabTabControl.Left
                            objField.Width = l_tabTabControl.Width
                            objField.Height = l_tabTabControl.Height

                            l_clsScreenFields.Fields.Add(objField, objField.Name)

                        Case "C"
                            ' Column 9 "Y" means the row's control is a ctlLookup; otherwise the
                            ' same type code is backed by a clsTextBox.
                            If arrFieldProp(intCtr, 9) = "Y" Then
                                l_ctlLookup = arrFieldProp(intCtr, 44)

                                objField = New SWField
                                objField.Index = intCtr

                                objField.Name = arrFieldProp(l_ctlLookup.Tag, 0)
                                ' Read through Value(False), and the write-back assigns it through
                                ' the same Value(False) form, so both directions use one
                                ' representation.
                                objField.Value = l_ctlLookup.Value(False)
                                objField.FieldType = arrFieldProp(l_ctlLookup.Tag, 1)
                                ' Editable only if column 15 is "Y", column 30 is true, and column
                                ' 4 is not "A" unless the activity is ADD. For example, with
                                ' column 15 "Y", column 30 True and column 4 "A", the field is
                                ' disabled in EDIT but enabled in ADD.
                                objField.Enabled = (arrFieldProp(l_ctlLookup.Tag, 15) = "Y" And arrFieldProp(l_ctlLookup.Tag, 30)) And (arrFieldProp(l_ctlLookup.Tag, 4) <> "A" Or strActivity = "ADD")
                                objField.Changed = False
                                objField.ForeColor = l_ctlLookup.ForeColor
                                objField.ColColor = l_ctlLookup.BackColor
                                objField.BackColor = l_ctlLookup.BackColor
                                objField.SetFocus = False
                                objField.Visible = l_ctlLookup.Visible Or arrFieldProp(l_ctlLookup.Tag, 18) = "Y"

                                ' Column 45 optionally holds a separate caption control, and its
                                ' Text becomes Label. When column 45 is Nothing, Label is not
                                ' assigned here.
                                If Not IsNothing(arrFieldProp(intCtr, 45)) Then
                                    objField.Label = arrFieldProp(intCtr, 45).Text
                                End If

                                objField.Container_Col_ID = arrFieldProp(l_ctlLookup.Tag, 38)
                                objField.Container_Tab = arrFieldProp(l_ctlLookup.Tag, 39)

                                objField.ContainerChanged = False
                                objField.Font = l_ctlLookup.Font

                                objField.Top = l_ctlLookup.Top
                                objField.Left = l_ctlLookup.Left
                                objField.Width = l_ctlLookup.Width
                                objField.Height = l_ctlLookup.Height

                                ' Sized from the lookup's definition rows. Definitions with upper
                                ' bound 3, meaning 4 rows, give a 4 by 3 copy with rows 0 to 3 and
                                ' columns 0 to 2.
                                intGridIndex = UBound(l_ctlLookup.arrDefinitions, 1)
                                ReDim arrGridDefs(intGridIndex, 2)

                                For intDefIndex = 0 To intGridIndex
                                    arrGridDefs(intDefIndex, 0) = l_ctlLookup.arrDefinitions(intDefIndex, 0)
                                    arrGridDefs(intDefIndex, 2) = l_ctlLookup.arrDefinitions(intDefIndex, 3)
                                    ' Column 1 starts as Nothing so the write-back can tell which
                                    ' definitions a handler touched. Only non-Nothing entries are
                                    ' pushed back to the control.
                                    arrGridDefs(intDefIndex, 1) = Nothing
                                Next intDefIndex

                                ' ComboData starts as Nothing, so the write-back reloads the list
                                ' only when a handler assigns an array to it.
                                objField.Lookup = arrGridDefs
                                objField.DefWhereClause = l_ctlLookup.DefWhereClause
                                objField.ComboData = Nothing

                                l_clsScreenFields.Fields.Add(objField, objField.Name)
                            Else
                                ' Non-lookup rows of this type are clsTextBox controls. Their
                                ' snapshot also carries PasswordChar and the caret position.
                                l_clsTextBox = arrFieldProp(intCtr, 44)

                                objField = New SWField
                                objField.Index = intCtr
                                objField.Name = arrFieldProp(l_clsTextBox.Tag, 0)
                                objField.Value = l_clsTextBox.Text
                                objField.FieldType = arrFieldProp(l_clsTextBox.Tag, 1)

                                objField.Enabled = (arrFieldProp(l_clsTextBox.Tag, 15) = "Y" And arrFieldProp(l_clsTextBox.Tag, 30)) And (arrFieldProp(l_clsTextBox.Tag, 4) <> "A" Or strActivity = "ADD")
                                objField.Lookup = Nothing
                                objField.Changed = False
                                objField.ColColor = l_clsTextBox.BackColor
                                objField.BackColor = l_clsTextBox.BackColor
                                objField.ForeColor = l_clsTextBox.ForeColor
                                objField.PasswordChar = l_clsTextBox.PasswordChar
                                objField.SetFocus = False
                                objField.Visible = l_clsTextBox.Visible Or arrFieldProp(l_clsTextBox.Tag, 18) = "Y"

                                If Not IsNothing(arrFieldProp(intCtr, 45)) Then
                                    objField.Label = arrFieldProp(intCtr, 45).Text
                                End If

                                ' CursorPosition records the caret and Value2Insert starts empty.
                                ' A handler can set Value2Insert, and the write-back then inserts
                                ' it at the caret; for example, with the caret at 5 and "abc", the
                                ' text is inserted at position 5.
                                objField.CursorPosition = l_clsTextBox.SelStart
                                objField.Value2Insert = ""
                                objField.Container_Col_ID = arrFieldProp(l_clsTextBox.Tag, 38)
                                objField.Container_Tab = arrFieldProp(l_clsTextBox.Tag, 39)

                                objField.ContainerChanged = False
                                objField.Top = l_clsTextBox.Top
                                objField.Left = l_clsTextBox.Left
                                objField.Width = l_clsTextBox.Width
                                objField.Height = l_clsTextBox.Height
                                objField.Font = l_clsTextBox.Font
                                l_clsScreenFields.Fields.Add(objField, objField.Name)
                            End If

                        Case "D"
                            ' Date rows keep the control's Value as-is. The write-back converts it
                            ' back with CDate, so a handler must leave a value that CDate accepts.
                            l_ctlDateBox = arrFieldProp(intCtr, 44)

                            objField = New SWField
                            objField.Index = intCtr
                            objField.Name = arrFieldProp(l_ctlDateBox.Tag, 0)
                            objField.Value = l_ctlDateBox.Value
                            objField.FieldType = arrFieldProp(l_ctlDateBox.Tag, 1)
                            objField.Enabled = (arrFieldProp(l_ctlDateBox.Tag, 15) = "Y" And arrFieldProp(l_ctlDateBox.Tag, 30)) And (arrFieldProp(l_ctlDateBox.Tag, 4) <> "A" Or strActivity = "ADD")
                            objField.Lookup = Nothing
                            objField.Changed = False
                            objField.ColColor = l_ctlDateBox.BackColor
                            objField.BackColor = l_ctlDateBox.BackColor
                            objField.ForeColor = l_ctlDateBox.ForeColor
                            objField.SetFocus = False
                            objField.Visible = l_ctlDateBox.Visible Or arrFieldProp(l_ctlDateBox.Tag, 18) = "Y"

                            If Not IsNothing(arrFieldProp(intCtr, 45)) Then
                                objField.Label = arrFieldProp(intCtr, 45).Text
                            End If

                            objField.Container_Col_ID = arrFieldProp(l_ctlDateBox.Tag, 38)
                            objField.Container_Tab = arrFieldProp(l_ctlDateBox.Tag, 39)

                            objField.ContainerChanged = False
                            objField.Top = l_ctlDateBox.Top
                            objField.Left = l_ctlDateBox.Left
                            objField.Width = l_ctlDateBox.Width
                            objField.Height = l_ctlDateBox.Height
                            objField.Font = l_ctlDateBox.Font
                            l_clsScreenFields.Fields.Add(objField, objField.Name)

                        ' These three codes use the same two shapes as "C": a ctlLookup when
                        ' column 9 is "Y", otherwise a ctlDoubleBox holding a numeric value.
                        Case "N", "S", "A"
                            If arrFieldProp(intCtr, 9) = "Y" Then
                                l_ctlLookup = arrFieldProp(intCtr, 44)

                                objField = New SWField
                                objField.Index = intCtr

                                objField.Name = arrFieldProp(l_ctlLookup.Tag, 0)
                                objField.Value = l_ctlLookup.Value(False)
                                objField.FieldType = arrFieldProp(l_ctlLookup.Tag, 1)
                                objField.Enabled = (arrFieldProp(l_ctlLookup.Tag, 15) = "Y" And arrFieldProp(l_ctlLookup.Tag, 30)) And (arrFieldProp(l_ctlLookup.Tag, 4) <> "A" Or strActivity = "ADD")
                                objField.Changed = False
                                objField.ForeColor = l_ctlLookup.ForeColor
                                objField.ColColor = l_ctlLookup.BackColor
                                objField.BackColor = l_ctlLookup.BackColor
                                objField.SetFocus = False
                                objField.Visible = l_ctlLookup.Visible Or arrFieldProp(l_ctlLookup.Tag, 18) = "Y"

                                If Not IsNothing(arrFieldProp(intCtr, 45)) Then
                                    objField.Label = arrFieldProp(intCtr, 45).Text
                                End If

                                objField.Container_Col_ID = arrFieldProp(l_ctlLookup.Tag, 38)
                                objField.Container_Tab = arrFieldProp(l_ctlLookup.Tag, 39)

                                objField.ContainerChanged = False
                                objField.Font = l_ctlLookup.Font
                                objField.Top = l_ctlLookup.Top
                                objField.Left = l_ctlLookup.Left
                                objField.Width = l_ctlLookup.Width
                                objField.Height = l_ctlLookup.Height

                                ' Same definition copy as in the "C" branch. Column 1 is left as
                                ' Nothing until a handler sets a filter value.
                                intGridIndex = UBound(l_ctlLookup.arrDefinitions, 1)
                                ReDim arrGridDefs(intGridIndex, 2)

                                For intDefIndex = 0 To intGridIndex
                                    arrGridDefs(intDefIndex, 0) = l_ctlLookup.arrDefinitions(intDefIndex, 0)
                                    arrGridDefs(intDefIndex, 2) = l_ctlLookup.arrDefinitions(intDefIndex, 3)
                                    arrGridDefs(intDefIndex, 1) = Nothing
                                Next intDefIndex

                                objField.Lookup = arrGridDefs
                                objField.DefWhereClause = l_ctlLookup.DefWhereClause
                                objField.ComboData = Nothing

                                l_clsScreenFields.Fields.Add(objField, objField.Name)
                            Else

                                ' Numeric boxes carry no caret data. The write-back converts Value
                                ' with CDbl, so a handler must leave something CDbl can convert.
                                l_ctlDoubleBox = arrFieldProp(intCtr, 44)

                                objField = New SWField
                                objField.Index = intCtr
                                objField.Name = arrFieldProp(l_ctlDoubleBox.Tag, 0)
                                objField.Value = l_ctlDoubleBox.Value
                                objField.FieldType = arrFieldProp(l_ctlDoubleBox.Tag, 1)
                                objField.Enabled = (arrFieldProp(l_ctlDoubleBox.Tag, 15) = "Y" And arrFieldProp(l_ctlDoubleBox.Tag, 30)) And (arrFieldProp(l_ctlDoubleBox.Tag, 4) <> "A" Or strActivity = "ADD")
                                objField.Lookup = Nothing
                                objField.Changed = False
                                objField.ColColor = l_ctlDoubleBox.BackColor
                                objField.BackColor = l_ctlDoubleBox.BackColor
                                objField.ForeColor = l_ctlDoubleBox.ForeColor
                                objField.SetFocus = False
                                objField.Visible = l_ctlDoubleBox.Visible Or arrFieldProp(l_ctlDoubleBox.Tag, 18) = "Y"

                                If Not IsNothing(arrFieldProp(intCtr, 45)) Then
                                    objField.Label = arrFieldProp(intCtr, 45).Text
                                End If

                                objField.Container_Col_ID = arrFieldProp(l_ctlDoubleBox.Tag, 38)
                                objField.Container_Tab = arrFieldProp(l_ctlDoubleBox.Tag, 39)

                                objField.ContainerChanged = False
                                objField.Top = l_ctlDoubleBox.Top
                                objField.Left = l_ctlDoubleBox.Left
                                objField.Width = l_ctlDoubleBox.Width
                                objField.Height = l_ctlDoubleBox.Height
                                objField.Font = l_ctlDoubleBox.Font
                                l_clsScreenFields.Fields.Add(objField, objField.Name)
                            End If

                        Case "B"
                            l_chkCheckbox = arrFieldProp(intCtr, 44)
                            objField = New SWField
                            objField.Index = intCtr
                            objField.Name = arrFieldProp(l_chkCheckbox.Tag, 0)
                            ' Column 28 chooses the value form. With "Y" the handler sees the
                            ' Boolean Checked; otherwise it sees "Y" or "N", so a ticked box with
                            ' column 28 "N" arrives as "Y". The write-back uses the same column to
                            ' convert back.
                            If arrFieldProp(l_chkCheckbox.Tag, 28) = "Y" Then
                                objField.Value = l_chkCheckbox.Checked
                            Else
                                objField.Value = IIf(l_chkCheckbox.Checked, "Y", "N")
                            End If

                            objField.FieldType = arrFieldProp(l_chkCheckbox.Tag, 1)
                            objField.Enabled = (arrFieldProp(l_chkCheckbox.Tag, 15) = "Y" And arrFieldProp(l_chkCheckbox.Tag, 30)) And (arrFieldProp(l_chkCheckbox.Tag, 4) <> "A" Or strActivity = "ADD")
                            objField.Lookup = Nothing
                            objField.Changed = False
                            objField.ColColor = l_chkCheckbox.BackColor
                            objField.BackColor = l_chkCheckbox.BackColor
                            objField.ForeColor = l_chkCheckbox.ForeColor
                            objField.SetFocus = False
                            objField.Visible = l_chkCheckbox.Visible Or arrFieldProp(l_chkCheckbox.Tag, 18) = "Y"
                            ' A checkbox's own Text serves as its Label, and the write-back copies
                            ' Label back into Text, so handlers can rename the box.
                            objField.Label = l_chkCheckbox.Text

                            objField.Container_Col_ID = arrFieldProp(l_chkCheckbox.Tag, 38)
                            objField.Container_Tab = arrFieldProp(l_chkCheckbox.Tag, 39)

                            objField.ContainerChanged = False
                            objField.Top = l_chkCheckbox.Top
                            objField.Left = l_chkCheckbox.Left
                            objField.Width = l_chkCheckbox.Width
                            objField.Height = l_chkCheckbox.Height
                            objField.Font = l_chkCheckbox.Font
                            l_clsScreenFields.Fields.Add(objField, objField.Name)

                        Case "M"
                            l_ctlMemo = arrFieldProp(intCtr, 44)

                            objField = New SWField
                            objField.Index = intCtr
                            objField.Name = arrFieldProp(l_ctlMemo.Tag, 0)
                            objField.Value = l_ctlMemo.Text
                            objField.FieldType = arrFieldProp(l_ctlMemo.Tag, 1)

                            objField.Enabled = (arrFieldProp(l_ctlMemo.Tag, 15) = "Y" And arrFieldProp(l_ctlMemo.Tag, 30)) And (arrFieldProp(l_ctlMemo.Tag, 4) <> "A" Or strActivity = "ADD")
                            objField.Lookup = Nothing
                            objField.Changed = False
                            objField.ColColor = l_ctlMemo.BackColor
                            objField.BackColor = l_ctlMemo.BackColor
                            objField.SetFocus = False
                            objField.Visible = l_ctlMemo.Visible Or arrFieldProp(l_ctlMemo.Tag, 18) = "Y"

                            If Not IsNothing(arrFieldProp(intCtr, 45)) Then
                                objField.Label = arrFieldProp(intCtr, 45).Text
                            End If

                            ' Memo rows carry the caret and an empty Value2Insert just like plain
                            ' text boxes, so a handler can insert text at the user's caret.
                            objField.CursorPosition = l_ctlMemo.SelStart
                            objField.Value2Insert = ""
                            objField.Container_Col_ID = arrFieldProp(l_ctlMemo.Tag, 38)
                            objField.Container_Tab = arrFieldProp(l_ctlMemo.Tag, 39)

                            objField.ContainerChanged = False
                            objField.Top = l_ctlMemo.Top
                            objField.Left = l_ctlMemo.Left
                            objField.Width = l_ctlMemo.Width
                            objField.Height = l_ctlMemo.Height
                            objField.Font = l_ctlMemo.Font

                            l_clsScreenFields.Fields.Add(objField, objField.Name)

                        Case "P"
                            ' Picture rows carry no Value, colours or font. Only enabled state,
                            ' visibility, container columns and geometry reach the handler.
                            l_picPicture = arrFieldProp(intCtr, 44)

                            objField = New SWField
                            objField.Index = intCtr
                            objField.Name = arrFieldProp(l_picPicture.Tag, 0)

                            objField.Enabled = (arrFieldProp(l_picPicture.Tag, 15) = "Y" And arrFieldProp(l_picPicture.Tag, 30)) And (arrFieldProp(l_picPicture.Tag, 4) <> "A" Or strActivity = "ADD")
                            objField.FieldType = arrFieldProp(l_picPicture.Tag, 1)

                            objField.Lookup = Nothing
                            objField.Changed = False
                            objField.SetFocus = False
                            objField.Visible = l_picPicture.Visible Or arrFieldProp(l_picPicture.Tag, 18) = "Y"
                            objField.Container_Col_ID = arrFieldProp(l_picPicture.Tag, 38)
                            objField.Container_Tab = arrFieldProp(l_picPicture.Tag, 39)

                            objField.ContainerChanged = False
                            objField.Top = l_picPicture.Top
                            objField.Left = l_picPicture.Left
                            objField.Width = l_picPicture.Width
                            objField.Height = l_picPicture.Height
                            l_clsScreenFields.Fields.Add(objField, objField.Name)

                        Case "L"
                            l_lblLabel = arrFieldProp(intCtr, 44)
                            objField = New SWField

                            objField.Index = intCtr
                            objField.Name = arrFieldProp(l_lblLabel.Tag, 0)
                            objField.Value = l_lblLabel.Text
                            objField.FieldType = arrFieldProp(l_lblLabel.Tag, 1)
                            ' Labels always enter as disabled, and the write-back never touches
                            ' their Enabled state or column 30.
                            objField.Enabled = False
                            objField.Lookup = Nothing
                            objField.Changed = False
                            objField.ColColor = l_lblLabel.BackColor
                            objField.BackColor = l_lblLabel.BackColor
                            objField.ForeColor = l_lblLabel.ForeColor
                            objField.SetFocus = False
                            objField.Visible = l_lblLabel.Visible Or arrFieldProp(l_lblLabel.Tag, 18) = "Y"
                            objField.Container_Col_ID = arrFieldProp(l_lblLabel.Tag, 38)
                            objField.Container_Tab = arrFieldProp(l_lblLabel.Tag, 39)

                            objField.ContainerChanged = False
                            objField.Top = l_lblLabel.Top
                            objField.Left = l_lblLabel.Left
                            objField.Width = l_lblLabel.Width
                            objField.Height = l_lblLabel.Height
                            objField.Font = l_lblLabel.Font

                            l_clsScreenFields.Fields.Add(objField, objField.Name)

                        Case "U"
                            ' When Utility.NC of column 43 is 0, the control is a Button; any
                            ' other result means column 44 holds a ToolStripItem.
                            If Utility.NC(arrFieldProp(intCtr, 43)) = 0 Then
                                l_btnButton = arrFieldProp(intCtr, 44)
                                objField = New SWField
                                objField.Index = intCtr
                                objField.Name = arrFieldProp(l_btnButton.Tag, 0)
                                objField.Value = l_btnButton.Text
                                ' Buttons, menu items, option buttons, "H" checkboxes and "Z"
                                ' boxes skip the column 4 and ADD test. Their enabled state
                                ' depends only on columns 15 and 30.
                                objField.Enabled = (arrFieldProp(l_btnButton.Tag, 15) = "Y" And arrFieldProp(l_btnButton.Tag, 30))
                                objField.FieldType = arrFieldProp(l_btnButton.Tag, 1)
                                objField.Lookup = Nothing
                                objField.Changed = False
                                objField.ColColor = l_btnButton.BackColor
                                objField.BackColor = l_btnButton.BackColor
                                objField.SetFocus = False
                                objField.Visible = l_btnButton.Visible Or arrFieldProp(l_btnButton.Tag, 18) = "Y"
                                objField.Container_Col_ID = arrFieldProp(l_btnButton.Tag, 38)
                                objField.Container_Tab = arrFieldProp(l_btnButton.Tag, 39)

                                objField.ContainerChanged = False
                                objField.Top = l_btnButton.Top
                                objField.Left = l_btnButton.Left
                                objField.Width = l_btnButton.Width
                                objField.Height = l_btnButton.Height
                                objField.Font = l_btnButton.Font
                                l_clsScreenFields.Fields.Add(objField, objField.Name)
                            Else
                                'Datagrid buttons are MenuItem objects

                                l_tstMenuItem = arrFieldProp(intCtr, 44)
                                ' The ToolStripItem snapshot has no colours, font, geometry or
                                ' container columns. The write-back likewise copies only enabled
                                ' state, visibility and text.
                                objField = New SWField
                                objField.Index = intCtr
                                objField.Name = arrFieldProp(l_tstMenuItem.Tag, 0)
                                objField.Value = l_tstMenuItem.Text
                                objField.Enabled = (arrFieldProp(l_tstMenuItem.Tag, 15) = "Y" And arrFieldProp(l_tstMenuItem.Tag, 30))
                                objField.FieldType = arrFieldProp(l_tstMenuItem.Tag, 1)
                                objField.Lookup = Nothing
                                objField.Changed = False
                                objField.SetFocus = False
                                objField.Visible = l_tstMenuItem.Visible Or arrFieldProp(l_tstMenuItem.Tag, 18) = "Y"
                                l_clsScreenFields.Fields.Add(objField, objField.Name)
                            End If

                        Case "O"
                            l_optOption = arrFieldProp(intCtr, 44)

                            objField = New SWField
                            objField.Index = intCtr
                            objField.Name = arrFieldProp(l_optOption.Tag, 0)
                            ' Option buttons expose Checked as a Boolean, and the write-back
                            ' assigns Value straight to Checked.
                            objField.Value = l_optOption.Checked
                            objField.Enabled = (arrFieldProp(l_optOption.Tag, 15) = "Y" And arrFieldProp(l_optOption.Tag, 30))
                            objField.FieldType = arrFieldProp(l_optOption.Tag, 1)
                            objField.Lookup = Nothing
                            objField.Changed = False
                            objField.ColColor = l_optOption.BackColor
                            objField.BackColor = l_optOption.BackColor
                            objField.SetFocus = False
                            objField.Visible = l_optOption.Visible Or arrFieldProp(l_optOption.Tag, 18) = "Y"
                            objField.Container_Col_ID = arrFieldProp(l_optOption.Tag, 38)
                            objField.Container_Tab = arrFieldProp(l_optOption.Tag, 39)

                            objField.ContainerChanged = False
                            objField.Top = l_optOption.Top
                            objField.Left = l_optOption.Left
                            objField.Width = l_optOption.Width
                            objField.Height = l_optOption.Height
                            objField.Font = l_optOption.Font
                            l_clsScreenFields.Fields.Add(objField, objField.Name)

                        Case "H"
                            l_chkCheckbox = arrFieldProp(intCtr, 44)
                            objField = New SWField
                            objField.Index = intCtr
                            objField.Name = arrFieldProp(l_chkCheckbox.Tag, 0)
                            ' Unlike "B", this checkbox always exposes a Boolean and ignores
                            ' column 28, and the write-back assigns Value straight to Checked.
                            objField.Value = l_chkCheckbox.Checked
                            objField.Enabled = (arrFieldProp(l_chkCheckbox.Tag, 15) = "Y" And arrFieldProp(l_chkCheckbox.Tag, 30))
                            objField.FieldType = arrFieldProp(l_chkCheckbox.Tag, 1)
                            objField.Lookup = Nothing
                            objField.Changed = False
                            objField.ColColor = l_chkCheckbox.BackColor
                            objField.BackColor = l_chkCheckbox.BackColor
                            objField.SetFocus = False
                            objField.Visible = l_chkCheckbox.Visible Or arrFieldProp(l_chkCheckbox.Tag, 18) = "Y"
                            objField.Container_Col_ID = arrFieldProp(l_chkCheckbox.Tag, 38)
                            objField.Container_Tab = arrFieldProp(l_chkCheckbox.Tag, 39)

                            objField.ContainerChanged = False
                            objField.Top = l_chkCheckbox.Top
                            objField.Left = l_chkCheckbox.Left
                            objField.Width = l_chkCheckbox.Width
                            objField.Height = l_chkCheckbox.Height
                            objField.Font = l_chkCheckbox.Font
                            l_clsScreenFields.Fields.Add(objField, objField.Name)

                        Case "Z"
                            l_clsTextBox = arrFieldProp(intCtr, 44)

                            objField = New SWField
                            objField.Index = intCtr
                            objField.Name = arrFieldProp(l_clsTextBox.Tag, 0)
                            ' The "Z" text box shares clsTextBox with "C" but carries no caret,
                            ' password or foreground data. On write-back its alignment is chosen
                            ' from whether Value is numeric.
                            objField.Value = l_clsTextBox.Text

                            objField.Enabled = (arrFieldProp(l_clsTextBox.Tag, 15) = "Y" And arrFieldProp(l_clsTextBox.Tag, 30))
                            objField.FieldType = arrFieldProp(l_clsTextBox.Tag, 1)
                            objField.Lookup = Nothing
                            objField.Changed = False
                            objField.ColColor = l_clsTextBox.BackColor
                            objField.BackColor = l_clsTextBox.BackColor
                            objField.SetFocus = False
                            objField.Visible = l_clsTextBox.Visible Or arrFieldProp(l_clsTextBox.Tag, 18) = "Y"

                            objField.Container_Col_ID = arrFieldProp(l_clsTextBox.Tag, 38)
                            objField.Container_Tab = arrFieldProp(l_clsTextBox.Tag, 39)

                            objField.ContainerChanged = False
                            objField.Top = l_clsTextBox.Top
                            objField.Left = l_clsTextBox.Left
                            objField.Width = l_clsTextBox.Width
                            objField.Height = l_clsTextBox.Height
                            objField.Font = l_clsTextBox.Font
                            l_clsScreenFields.Fields.Add(objField, objField.Name)
                    End Select
                End If
            End If
        Next intCtr

        ' Grid fields are added only when arrGridProp exists, so forms without grids give handlers
        ' only the control fields and the two pseudo-fields.
        If Not IsNothing(arrGridProp) Then
            intCount = UBound(arrGridProp, 1)

            For intCtr = 0 To intCount
                objField = New SWField
                ' Index -1 keeps these fields out of the write-back, which requires Index >= 0.
                ' Handler changes to grid flags are never copied to any control by this function.
                objField.Index = -1
                ' The name is trimmed, so trailing spaces in column 4 don't change the key
                ' handlers use.
                objField.Name = Trim(arrGridProp(intCtr, 4))
                objField.Value = Nothing
                objField.Enabled = True
                objField.Lookup = Nothing
                objField.Changed = False
                ' Column 0 "Y" turns off add, delete, edit and replicate together. Column 5 "Y"
                ' turns off add and replicate, column 6 "Y" replicate, column 7 "Y" delete, and
                ' column 8 "Y" print. For example, columns 0 "N", 5 "Y" and 7 "N" give add off,
                ' delete on, edit on and replicate off.
                objField.GridAddEnabled = ((arrGridProp(intCtr, 5) <> "Y") And (arrGridProp(intCtr, 0) <> "Y"))
                objField.GridDeleteEnabled = ((arrGridProp(intCtr, 7) <> "Y") And (arrGridProp(intCtr, 0) <> "Y"))
                objField.GridEditEnabled = (arrGridProp(intCtr, 0) <> "Y")
                objField.GridReplicateEnabled = ((arrGridProp(intCtr, 6) <> "Y") And (arrGridProp(intCtr, 5) <> "Y")) And (arrGridProp(intCtr, 0) <> "Y")
                objField.GridPrintEnabled = (arrGridProp(intCtr, 8) <> "Y")
                objField.SetFocus = False
                ' Visibility here requires column 12 to be exactly "Y". Any other value, including
                ' Nothing, makes the grid field invisible.
                objField.Visible = (arrGridProp(intCtr, 12) = "Y")
                l_clsScreenFields.Fields.Add(objField, objField.Name)
            Next intCtr

        End If

        ' Pseudo-field with no control behind it, added so handlers can always find a field named
        ' MAINTAB.
        objField = New SWField
        objField.Name = "MAINTAB"
        objField.Enabled = False
        objField.Lookup = Nothing
        objField.Changed = False
        objField.SetFocus = False
        objField.Visible = True
        l_clsScreenFields.Fields.Add(objField, objField.Name)

        ' Second pseudo-field, DETAILSTATUS, added the same way and starting disabled and visible.
        objField = New SWField
        objField.Name = "DETAILSTATUS"
        objField.Enabled = False
        objField.Lookup = Nothing
        objField.Changed = False
        objField.SetFocus = False
        objField.Visible = True
        l_clsScreenFields.Fields.Add(objField, objField.Name)

        'Fire the required proc
        l_blnOK = True
        ' Exactly one wrapper runs per call. An intValidType not listed runs none, and the result
        ' stays True.
        Select Case intValidType
            Case 14 'Just after load handling
                ' Type 14 runs once the screen has loaded, passing only the table number and the
                ' field set.
                objParent.WrapLoadAfterInit(TableNumber, l_clsScreenFields)
            Case 15
                ' Type 15 passes r_arrdata ByRef, so whatever the handler puts there reaches the
                ' caller through the ByRef argument.
                objParent.WrapFillUDFGrid(TableNumber, strColumnName, l_clsScreenFields, r_arrdata)
            Case 2
                objParent.WrapButtonClick(TableNumber, strColumnName, l_clsScreenFields)
            Case 0
                ' Types 0 and 1 call the same new-record handler, which receives False for type 0
                ' and True for type 1.
                objParent.WrapBeforeNew(TableNumber, l_clsScreenFields, False)

            Case 12
                blnDeleted = True
                ' blnDeleted starts True, so edit is allowed unless the handler sets it to False.
                ' That value becomes the return.
                objParent.WrapBeforeEdit(TableNumber, l_clsScreenFields, blnDeleted)
                blnValid = blnDeleted

            Case 1
                objParent.WrapBeforeNew(TableNumber, l_clsScreenFields, True)

            Case 4
                ' Types 4 and 5 both receive the current activity, after and before the save
                ' respectively.
                objParent.WrapJustAfterSave(TableNumber, l_clsScreenFields, strActivity)

            Case 5
                objParent.WrapJustBeforeSave(TableNumber, l_clsScreenFields, strActivity)

            Case 16
                ' r_blnLock is passed ByRef, so the handler's decision returns to the caller
                ' through that argument.
                objParent.WrapJustBeforeLock(TableNumber, l_clsScreenFields, strActivity, r_blnLock)

            Case 3
                ' An empty strColumnName asks for whole-form recalculation. Afterwards, outside
                ' ADD, the reference lookups in arrFieldProp are reset through
                ' CommonRef.SetRefLookups before the write-back runs.
                objParent.WrapReCalc(TableNumber, Len(strColumnName) = 0, strColumnName, l_clsScreenFields, strActivity)
                If Len(strColumnName) = 0 And strActivity <> "ADD" Then
                    CommonRef.SetRefLookups(objRefCommonDB, intDBType, TableNumber, arrFieldProp)
                End If

            Case 13
                objParent.WrapSWGotFocus(TableNumber, strColumnName, l_clsScreenFields, strActivity)

            Case 8
                objParent.WrapJustBeforeCancel(TableNumber, l_clsScreenFields, strActivity)

            Case 6, 7
                blnExecute = (intValidType = 6)
                ' Type 6 runs with blnExecute True and type 7 with False. The handler's verdict in
                ' l_blnOK becomes the return value.
                objParent.WrapValidInput(TableNumber, blnExecute, strColumnName, l_clsScreenFields, l_blnOK, strActivity)
                blnValid = l_blnOK

                If l_blnOK Then
                    ' Recalculation runs only after input passes the check, so rejected input
                    ' never triggers dependent calculations.
                    objParent.WrapReCalc(TableNumber, blnExecute, strColumnName, l_clsScreenFields, strActivity)
                End If

            Case 10
                ' The spin handler alone receives the spin direction flag.
                objParent.WrapSpinChange(TableNumber, strColumnName, l_clsScreenFields, v_blnSpinUp)

        End Select

        ' The count is taken after the handler runs and items are read from 1 to Count. Fields are
        ' reached by position here, not by name.
        intCount = l_clsScreenFields.Fields.Count
        For intCtr = 1 To intCount
            objField = l_clsScreenFields.Fields(intCtr)
            If intCtr = 45 Then
                Debug.Print("")
            End If
            'Replace the updated values back into the on screen variables

            If objField.Changed And objField.Index >= 0 Then
                'Only investigate those changed...
                Select Case arrFieldProp(objField.Index, 1)

                    Case "F"
                        ' The "F" control gets its enabled state, colours, visibility, caption,
                        ' font and geometry back. Columns 30, 18, 38 and 39 are kept in step so
                        ' later snapshots read the handler's values.
                        ctlFormControl = arrFieldProp(objField.Index, 44)

                        ctlFormControl.Enabled = objField.Enabled
                        arrFieldProp(ctlFormControl.Tag, 30) = objField.Enabled
                        ctlFormControl.BackColor = objField.ColColor
                        ' BackColor is assigned twice, and the second assignment, from
                        ' objField.BackColor, is the value the control keeps.
                        ctlFormControl.BackColor = objField.BackColor
                        ' Column 18 is rewritten as "Y" or "N" from Visible, so the next
                        ' snapshot's OR test reflects the handler's choice even inside a hidden
                        ' container.
                        arrFieldProp(ctlFormControl.Tag, 18) = IIf(objField.Visible, "Y", "N")
                        ctlFormControl.Visible = objField.Visible
                        ctlFormControl.Text = objField.Label
                        ctlFormControl.Font = objField.Font
                        ctlFormControl.Top = objField.Top
                        ctlFormControl.Left = objField.Left
                        ctlFormControl.Width = objField.Width
                        ctlFormControl.Height = objField.Height
                        arrFieldProp(ctlFormControl.Tag, 38) = objField.Container_Col_ID
                        arrFieldProp(ctlFormControl.Tag, 39) = objField.Container_Tab

                    Case "T"
                        'Tab Control
                        l_tabTabControl = arrFieldProp(objField.Index, 44)
                        l_tabTabControl.Enabled = objField.Enabled
                        arrFieldProp(l_tabTabControl.Tag, 30) = objField.Enabled
                        l_tabTabControl.BackColor = objField.ColColor
                        l_tabTabControl.BackColor = objField.BackColor
                        arrFieldProp(l_tabTabControl.Tag, 18) = IIf(objField.Visible, "Y", "N")
                        l_tabTabControl.Visible = objField.Visible
                        l_tabTabControl.Font = objField.Font

                        ' Every page's caption is replaced, with page 0 reading TabCaption(1). A
                        ' handler must keep one caption per page, or the lookup for a missing
                        ' entry fails.
                        For intIndex = 0 To l_tabTabControl.TabPages.Count - 1
                            l_tabTabControl.TabPages(intIndex).Text = objField.TabCaption(intIndex + 1).Value
                        Next

                        ' The selection is restored only if Value is still a TabPage belonging to
                        ' this control. A handler that sets Value to anything else leaves the
                        ' current tab selected.
                        If TypeOf objField.Value Is TabPage AndAlso l_tabTabControl.TabPages.Contains(CType(objField.Value, TabPage)) Then
                            l_tabTabControl.SelectedTab = objField.Value
                        End If

                        l_tabTabControl.Top = objField.Top
                        l_tabTabControl.Left = objField.Left
                        l_tabTabControl.Width = objField.Width
                        l_tabTabControl.Height = objField.Height
                        arrFieldProp(l_tabTabControl.Tag, 38) = objField.Container_Col_ID
                        arrFieldProp(l_tabTabControl.Tag, 39) = objField.Container_Tab

                    Case "C"
                        'Lookups
                        If arrFieldProp(objField.Index, 9) = "Y" Then
                            l_ctlLookup = arrFieldProp(objField.Index, 44)
                            ' Walks the handler's definition copy. For each entry whose column 1
                            ' was filled, it finds the matching definition row by column 0 and
                            ' stores the value in that row's column 7.
                            arrGridDefs = objField.Lookup
                            intGridIndex = UBound(arrGridDefs, 1)
                            For intDefIndex = 0 To intGridIndex
                                If Not IsNothing(arrGridDefs(intDefIndex, 1)) Then
                                    arrGridHeader = l_ctlLookup.arrDefinitions
                                    blnRefresh = False
                                    intGridCtr = UBound(arrGridHeader, 1)

                                    For intHeaderIndex = 0 To intGridCtr
                                        ' Every definition row with the same key receives the
                                        ' value, and a refresh is flagged if column 7 was empty or
                                        ' different. For example, a key whose column 7 is Nothing
                                        ' and whose new value is "A100" flags a refresh.
                                        If arrGridDefs(intDefIndex, 0) = arrGridHeader(intHeaderIndex, 0) Then
                                            If IsNothing(arrGridHeader(intHeaderIndex, 7)) Or arrGridHeader(intHeaderIndex, 7) <> _
                                                    arrGridDefs(intDefIndex, 1) Then
                                                blnRefresh = True
                                            End If
                                            arrGridHeader(intHeaderIndex, 7) = arrGridDefs(intDefIndex, 1)
                                        End If
                                    Next intHeaderIndex

                                    If blnRefresh Then
                                        ' The updated definitions are assigned back to the control
                                        ' before its refresh, so the reload sees the new column 7
                                        ' values.
                                        l_ctlLookup.arrDefinitions = arrGridHeader

                                        ' strActivity reads LOAD only for the duration of Refresh,
                                        ' and the previous activity is restored right after. There
                                        ' is no Try block here, so an exception from Refresh
                                        ' leaves it as LOAD.
                                        strOldActivity = strActivity
                                        strActivity = "LOAD"
                                        l_ctlLookup.Refresh()
                                        strActivity = strOldActivity
                                    End If
                                End If
                            Next intDefIndex

                            ' A new list is applied only when ComboData is an array, and the
                            ' control is then refreshed under LOAD. Nothing, or a non-array value,
                            ' leaves the list as it was.
                            If Not IsNothing(objField.ComboData) Then
                                If IsArray(objField.ComboData) Then
                                    l_ctlLookup.ComboData = objField.ComboData
                                    strOldActivity = strActivity
                                    strActivity = "LOAD"
                                    l_ctlLookup.Refresh()
                                    strActivity = strOldActivity
                                End If
                            End If

                            ' The value is set after any reload of definitions or list, so it is
                            ' applied against the refreshed contents.
                            l_ctlLookup.Value(False) = objField.Value
                            l_ctlLookup.Enabled = objField.Enabled
                            arrFieldProp(l_ctlLookup.Tag, 30) = objField.Enabled
                            l_ctlLookup.ForeColor = objField.ForeColor
                            l_ctlLookup.BackColor = objField.ColColor
                            l_ctlLookup.BackColor = objField.BackColor
                            arrFieldProp(l_ctlLookup.Tag, 18) = IIf(objField.Visible, "Y", "N")
                            l_ctlLookup.Visible = objField.Visible
                            l_ctlLookup.Font = objField.Font
                            l_ctlLookup.Top = objField.Top
                            l_ctlLookup.Left = objField.Left
                            l_ctlLookup.Width = objField.Width
                            l_ctlLookup.Height = objField.Height
                            arrFieldProp(l_ctlLookup.Tag, 38) = objField.Container_Col_ID
                            arrFieldProp(l_ctlLookup.Tag, 39) = objField.Container_Tab

                            ' A changed default where clause is applied and triggers one more
                            ' refresh under LOAD, which happens after the value has already been
                            ' assigned.
                            If l_ctlLookup.DefWhereClause <> objField.DefWhereClause Then
                                l_ctlLookup.DefWhereClause = objField.DefWhereClause
                                strOldActivity = strActivity
                                strActivity = "LOAD"
                                l_ctlLookup.Refresh()
                                strActivity = strOldActivity
                            End If

                            ' Focus is moved only when the handler asks for it and the control is
                            ' both enabled and visible.
                            If objField.SetFocus Then
                                If l_ctlLookup.Enabled And l_ctlLookup.Visible Then
                                    l_ctlLookup.Focus()
                                End If
                            End If
                        Else
                            l_clsTextBox = arrFieldProp(objField.Index, 44)
                            ' Text, colours, password character, visibility, font, geometry and
                            ' the mirrored columns are all copied back.
                            l_clsTextBox.Text = objField.Value
                            l_clsTextBox.Enabled = objField.Enabled
                            arrFieldProp(l_clsTextBox.Tag, 30) = objField.Enabled
                            l_clsTextBox.BackColor = objField.ColColor
                            l_clsTextBox.BackColor = objField.BackColor
                            l_clsTextBox.ForeColor = objField.ForeColor
                            l_clsTextBox.PasswordChar = objField.PasswordChar
                            arrFieldProp(l_clsTextBox.Tag, 18) = IIf(objField.Visible, "Y", "N")
                            l_clsTextBox.Visible = objField.Visible
                            l_clsTextBox.Font = objField.Font
                            l_clsTextBox.Top = objField.Top
                            l_clsTextBox.Left = objField.Left
                            l_clsTextBox.Width = objField.Width
                            l_clsTextBox.Height = objField.Height
                            arrFieldProp(l_clsTextBox.Tag, 38) = objField.Container_Col_ID
                            arrFieldProp(l_clsTextBox.Tag, 39) = objField.Container_Tab

                            ' A non-empty Value2Insert puts the caret at CursorPosition and
                            ' replaces the current selection with that text. Focus then moves to
                            ' the box whether or not SetFocus is set.
                            If Len(objField.Value2Insert) > 0 Then
                                l_clsTextBox.SelStart = objField.CursorPosition
                                l_clsTextBox.SelText = objField.Value2Insert
                                l_clsTextBox.Focus()
                            End If

                            If objField.SetFocus Then
                                If l_clsTextBox.Enabled And l_clsTextBox.Visible Then
                                    l_clsTextBox.Focus()
                                End If
                            End If
                        End If

                    Case "D"
                        'Date Box
                        l_ctlDateBox = arrFieldProp(objField.Index, 44)
                        ' CDate converts whatever the handler left. A string that doesn't parse as
                        ' a date throws InvalidCastException here, and the remaining fields are
                        ' not written back.
                        l_ctlDateBox.Value = CDate(objField.Value)
                        l_ctlDateBox.Enabled = objField.Enabled
                        arrFieldProp(l_ctlDateBox.Tag, 30) = objField.Enabled
                        l_ctlDateBox.BackColor = objField.ColColor
                        l_ctlDateBox.BackColor = objField.BackColor
                        l_ctlDateBox.ForeColor = objField.ForeColor
                        arrFieldProp(l_ctlDateBox.Tag, 18) = IIf(objField.Visible, "Y", "N")
                        l_ctlDateBox.Visible = objField.Visible
                        l_ctlDateBox.Font = objField.Font
                        l_ctlDateBox.Top = objField.Top
                        l_ctlDateBox.Left = objField.Left
                        l_ctlDateBox.Width = objField.Width
                        l_ctlDateBox.Height = objField.Height
                        arrFieldProp(l_ctlDateBox.Tag, 38) = objField.Container_Col_ID
                        arrFieldProp(l_ctlDateBox.Tag, 39) = objField.Container_Tab

                        If objField.SetFocus Then
                            If l_ctlDateBox.Enabled And l_ctlDateBox.Visible Then
                                l_ctlDateBox.Focus()
                            End If
                        End If
                    Case "N", "S", "A"
                        'BUG 2100 Replicated lookup stuff here from "C" case. NOT TESTED.

                        If arrFieldProp(objField.Index, 9) = "Y" Then
                            ' Same write-back as the "C" lookup branch: filter values go into
                            ' definition column 7, and the control is refreshed under LOAD for
                            ' changed definitions, a new ComboData array or a new where clause.
                            l_ctlLookup = arrFieldProp(objField.Index, 44)
                            arrGridDefs = objField.Lookup
                            intGridIndex = UBound(arrGridDefs, 1)
                            For intDefIndex = 0 To intGridIndex
                                If Not IsNothing(arrGridDefs(intDefIndex, 1)) Then
                                    arrGridHeader = l_ctlLookup.arrDefinitions
                                    blnRefresh = False
                                    intGridCtr = UBound(arrGridHeader, 1)

                                    For intHeaderIndex = 0 To intGridCtr
                                        If arrGridDefs(intDefIndex, 0) = arrGridHeader(intHeaderIndex, 0) Then
                                            If IsNothing(arrGridHeader(intHeaderIndex, 7)) Or arrGridHeader(intHeaderIndex, 7) <> _
                                                    arrGridDefs(intDefIndex, 1) Then
                                                blnRefresh = True
                                            End If
                                            arrGridHeader(intHeaderIndex, 7) = arrGridDefs(intDefIndex, 1)
                                        End If
                                    Next intHeaderIndex

                                    If blnRefresh Then
                                        l_ctlLookup.arrDefinitions = arrGridHeader

                                        strOldActivity = strActivity
                                        strActivity = "LOAD"
                                        l_ctlLookup.Refresh()
                                        strActivity = strOldActivity
                                    End If
                                End If
                            Next intDefIndex

                            If Not IsNothing(objField.ComboData) Then
                                If IsArray(objField.ComboData) Then
                                    l_ctlLookup.ComboData = objField.ComboData
                                    strOldActivity = strActivity
                                    strActivity = "LOAD"
                                    l_ctlLookup.Refresh()
                                    strActivity = strOldActivity
                                End If
                            End If

                            l_ctlLookup.Value(False) = objField.Value
                            l_ctlLookup.Enabled = objField.Enabled
                            arrFieldProp(l_ctlLookup.Tag, 30) = objField.Enabled
                            l_ctlLookup.ForeColor = objField.ForeColor
                            l_ctlLookup.BackColor = objField.ColColor
                            l_ctlLookup.BackColor = objField.BackColor
                            arrFieldProp(l_ctlLookup.Tag, 18) = IIf(objField.Visible, "Y", "N")
                            l_ctlLookup.Visible = objField.Visible
                            l_ctlLookup.Font = objField.Font
                            l_ctlLookup.Top = objField.Top
                            l_ctlLookup.Left = objField.Left
                            l_ctlLookup.Width = objField.Width
                            l_ctlLookup.Height = objField.Height
                            arrFieldProp(l_ctlLookup.Tag, 38) = objField.Container_Col_ID
                            arrFieldProp(l_ctlLookup.Tag, 39) = objField.Container_Tab

                            If l_ctlLookup.DefWhereClause <> objField.DefWhereClause Then
                                l_ctlLookup.DefWhereClause = objField.DefWhereClause
                                strOldActivity = strActivity
                                strActivity = "LOAD"
                                l_ctlLookup.Refresh()
                                strActivity = strOldActivity
                            End If

                            If objField.SetFocus Then
                                If l_ctlLookup.Enabled And l_ctlLookup.Visible Then
                                    l_ctlLookup.Focus()
                                End If
                            End If
                        Else
                            l_ctlDoubleBox = arrFieldProp(objField.Index, 44)
                            ' CDbl converts the handler's value. A non-numeric string throws
                            ' InvalidCastException and stops the write-back at this field.
                            l_ctlDoubleBox.Value = CDbl(objField.Value)
                            l_ctlDoubleBox.Enabled = objField.Enabled
                            arrFieldProp(l_ctlDoubleBox.Tag, 30) = objField.Enabled
                            l_ctlDoubleBox.BackColor = objField.ColColor
                            l_ctlDoubleBox.BackColor = objField.BackColor
                            l_ctlDoubleBox.ForeColor = objField.ForeColor
                            arrFieldProp(l_ctlDoubleBox.Tag, 18) = IIf(objField.Visible, "Y", "N")
                            l_ctlDoubleBox.Visible = objField.Visible
                            l_ctlDoubleBox.Font = objField.Font
                            l_ctlDoubleBox.Top = objField.Top
                            l_ctlDoubleBox.Left = objField.Left
                            l_ctlDoubleBox.Width = objField.Width
                            l_ctlDoubleBox.Height = objField.Height
                            arrFieldProp(l_ctlDoubleBox.Tag, 38) = objField.Container_Col_ID
                            arrFieldProp(l_ctlDoubleBox.Tag, 39) = objField.Container_Tab

                            If objField.SetFocus Then
                                If l_ctlDoubleBox.Enabled And l_ctlDoubleBox.Visible Then
                                    l_ctlDoubleBox.Focus()
                                End If
                            End If
                        End If

                    Case "B"
                        'Boolean
                        l_chkCheckbox = arrFieldProp(objField.Index, 44)
                        'STORE Y/N FOR E/V
                        Select Case arrFieldProp(l_chkCheckbox.Tag, 28)
                            Case "Y"
                                ' With column 28 "Y", Value is assigned straight to Checked.
                                ' Otherwise the box is ticked only when Value equals "Y", so "N",
                                ' "" and any other string clear it.
                                l_chkCheckbox.Checked = objField.Value
                            Case Else
                                l_chkCheckbox.Checked = (objField.Value = "Y")
                        End Select
                        l_chkCheckbox.Enabled = objField.Enabled
                        arrFieldProp(l_chkCheckbox.Tag, 30) = objField.Enabled
                        l_chkCheckbox.BackColor = objField.ColColor
                        l_chkCheckbox.BackColor = objField.BackColor
                        l_chkCheckbox.ForeColor = objField.ForeColor
                        arrFieldProp(l_chkCheckbox.Tag, 18) = IIf(objField.Visible, "Y", "N")
                        l_chkCheckbox.Visible = objField.Visible
                        ' The handler's Label becomes the checkbox caption, matching how the
                        ' snapshot read Label from Text.
                        l_chkCheckbox.Text = objField.Label
                        l_chkCheckbox.Font = objField.Font
                        l_chkCheckbox.Top = objField.Top
                        l_chkCheckbox.Left = objField.Left
                        l_chkCheckbox.Width = objField.Width
                        l_chkCheckbox.Height = objField.Height
                        arrFieldProp(l_chkCheckbox.Tag, 38) = objField.Container_Col_ID
                        arrFieldProp(l_chkCheckbox.Tag, 39) = objField.Container_Tab

                        If objField.SetFocus Then
                            If l_chkCheckbox.Enabled And l_chkCheckbox.Visible Then
                                l_chkCheckbox.Focus()
                            End If
                        End If

                    Case "M"
                        'MemoBox
                        l_ctlMemo = arrFieldProp(objField.Index, 44)
                        l_ctlMemo.Text = objField.Value
                        ' The memo's Locked is set to the inverse of Enabled and its Enabled
                        ' property is left alone, while column 30 still records Enabled.
                        l_ctlMemo.Locked = Not objField.Enabled
                        arrFieldProp(l_ctlMemo.Tag, 30) = objField.Enabled
                        l_ctlMemo.BackColor = objField.ColColor
                        l_ctlMemo.BackColor = objField.BackColor
                        arrFieldProp(l_ctlMemo.Tag, 18) = IIf(objField.Visible, "Y", "N")
                        l_ctlMemo.Visible = objField.Visible

                        l_ctlMemo.Font = objField.Font
                        l_ctlMemo.Top = objField.Top
                        l_ctlMemo.Left = objField.Left
                        l_ctlMemo.Width = objField.Width
                        l_ctlMemo.Height = objField.Height
                        arrFieldProp(l_ctlMemo.Tag, 38) = objField.Container_Col_ID
                        arrFieldProp(l_ctlMemo.Tag, 39) = objField.Container_Tab

                        ' Same caret insertion as for text boxes: the selection at CursorPosition
                        ' is replaced by Value2Insert and focus moves to the memo.
                        If Len(objField.Value2Insert) > 0 Then
                            l_ctlMemo.SelStart = objField.CursorPosition
                            l_ctlMemo.SelText = objField.Value2Insert
                            l_ctlMemo.Focus()
                        End If

                        If objField.SetFocus Then
                            If l_ctlMemo.Enabled And l_ctlMemo.Visible Then
                                l_ctlMemo.Focus()
                            End If
                        End If

                    Case "P"
                        'Picturebox
                        l_picPicture = arrFieldProp(objField.Index, 44)

                        ' Pictures get back only enabled state, visibility and the container
                        ' columns. Any geometry a handler changed is not applied.
                        l_picPicture.Enabled = objField.Enabled
                        arrFieldProp(l_picPicture.Tag, 30) = objField.Enabled
                        l_picPicture.Visible = objField.Visible

                        arrFieldProp(l_picPicture.Tag, 38) = objField.Container_Col_ID
                        arrFieldProp(l_picPicture.Tag, 39) = objField.Container_Tab

                    Case "L"
                        'Label
                        l_lblLabel = arrFieldProp(objField.Index, 44)

                        ' Alignment follows the new value's content: "12.5" aligns MiddleRight and
                        ' "Total" MiddleLeft. The check runs before Text is set, on the value
                        ' being assigned.
                        If IsNumeric(objField.Value) Then
                            l_lblLabel.TextAlign = ContentAlignment.MiddleRight
                        Else
                            l_lblLabel.TextAlign = ContentAlignment.MiddleLeft
                        End If

                        l_lblLabel.Text = objField.Value
                        l_lblLabel.BackColor = objField.ColColor
                        l_lblLabel.BackColor = objField.BackColor
                        l_lblLabel.ForeColor = objField.ForeColor
                        arrFieldProp(l_lblLabel.Tag, 18) = IIf(objField.Visible, "Y", "N")
                        l_lblLabel.Visible = objField.Visible
                        l_lblLabel.Font = objField.Font
                        l_lblLabel.Top = objField.Top
                        l_lblLabel.Left = objField.Left
                        l_lblLabel.Width = objField.Width
                        l_lblLabel.Height = objField.Height
                        arrFieldProp(l_lblLabel.Tag, 38) = objField.Container_Col_ID
                        arrFieldProp(l_lblLabel.Tag, 39) = objField.Container_Tab

                    Case "U"

                        ' The same column 43 test as in the snapshot picks between Button and
                        ' ToolStripItem, so each row is written back to the class it was read
                        ' from.
                        If Utility.NC(arrFieldProp(objField.Index, 43)) = 0 Then
                            l_btnButton = arrFieldProp(objField.Index, 44)
                            l_btnButton.Enabled = objField.Enabled
                            arrFieldProp(l_btnButton.Tag, 30) = objField.Enabled
                            l_btnButton.BackColor = objField.ColColor
                            l_btnButton.BackColor = objField.BackColor
                            arrFieldProp(l_btnButton.Tag, 18) = IIf(objField.Visible, "Y", "N")
                            l_btnButton.Visible = objField.Visible
                            l_btnButton.Text = objField.Value
                            l_btnButton.Font = objField.Font
                            l_btnButton.Top = objField.Top
                            l_btnButton.Left = objField.Left
                            l_btnButton.Width = objField.Width
                            l_btnButton.Height = objField.Height
                            arrFieldProp(l_btnButton.Tag, 38) = objField.Container_Col_ID
                            arrFieldProp(l_btnButton.Tag, 39) = objField.Container_Tab
                        Else
                            l_tstMenuItem = arrFieldProp(objField.Index, 44)
                            l_tstMenuItem.Enabled = objField.Enabled
                            arrFieldProp(l_tstMenuItem.Tag, 30) = objField.Enabled
                            arrFieldProp(l_tstMenuItem.Tag, 18) = IIf(objField.Visible, "Y", "N")
                            l_tstMenuItem.Visible = objField.Visible
                            l_tstMenuItem.Text = objField.Value
                            ' Column 45 is reread as a second ToolStripItem, which is given the
                            ' same visibility when present. The first item's changes are already
                            ' applied before this reassignment.
                            l_tstMenuItem = arrFieldProp(objField.Index, 45)
                            If Not IsNothing(l_tstMenuItem) Then
                                l_tstMenuItem.Visible = objField.Visible
                            End If
                        End If

                    Case "O"
                        'Option buttons
                        l_optOption = arrFieldProp(objField.Index, 44)
                        l_optOption.Enabled = objField.Enabled
                        arrFieldProp(l_optOption.Tag, 30) = objField.Enabled
                        l_optOption.BackColor = objField.ColColor
                        l_optOption.BackColor = objField.BackColor
                        arrFieldProp(l_optOption.Tag, 18) = IIf(objField.Visible, "Y", "N")
                        l_optOption.Visible = objField.Visible
                        ' Checked takes the handler's Value directly, so the value must convert to
                        ' Boolean.
                        l_optOption.Checked = objField.Value
                        l_optOption.Font = objField.Font
                        l_optOption.Top = objField.Top
                        l_optOption.Left = objField.Left
                        l_optOption.Width = objField.Width
                        l_optOption.Height = objField.Height
                        arrFieldProp(l_optOption.Tag, 38) = objField.Container_Col_ID
                        arrFieldProp(l_optOption.Tag, 39) = objField.Container_Tab

                    Case "H"
                        'Hidden Boolean
                        l_chkCheckbox = arrFieldProp(objField.Index, 44)
                        l_chkCheckbox.Enabled = objField.Enabled
                        arrFieldProp(l_chkCheckbox.Tag, 30) = objField.Enabled
                        l_chkCheckbox.BackColor = objField.ColColor
                        l_chkCheckbox.BackColor = objField.BackColor
                        arrFieldProp(l_chkCheckbox.Tag, 18) = IIf(objField.Visible, "Y", "N")
                        l_chkCheckbox.Visible = objField.Visible
                        ' Hidden checkboxes take Value directly as Checked, with no column 28
                        ' conversion.
                        l_chkCheckbox.Checked = objField.Value
                        l_chkCheckbox.Font = objField.Font
                        l_chkCheckbox.Top = objField.Top
                        l_chkCheckbox.Left = objField.Left
                        l_chkCheckbox.Width = objField.Width
                        l_chkCheckbox.Height = objField.Height
                        arrFieldProp(l_chkCheckbox.Tag, 38) = objField.Container_Col_ID
                        arrFieldProp(l_chkCheckbox.Tag, 39) = objField.Container_Tab

                    Case "Z"
                        l_clsTextBox = arrFieldProp(objField.Index, 44)
                        l_clsTextBox.Enabled = objField.Enabled
                        arrFieldProp(l_clsTextBox.Tag, 30) = objField.Enabled
                        l_clsTextBox.BackColor = objField.ColColor
                        l_clsTextBox.BackColor = objField.BackColor
                        arrFieldProp(l_clsTextBox.Tag, 18) = IIf(objField.Visible, "Y", "N")
                        l_clsTextBox.Visible = objField.Visible
                        l_clsTextBox.Text = objField.Value
                        l_clsTextBox.Font = objField.Font
                        l_clsTextBox.Top = objField.Top
                        l_clsTextBox.Left = objField.Left
                        l_clsTextBox.Width = objField.Width
                        l_clsTextBox.Height = objField.Height
                        arrFieldProp(l_clsTextBox.Tag, 38) = objField.Container_Col_ID
                        arrFieldProp(l_clsTextBox.Tag, 39) = objField.Container_Tab
                        ' Numeric content is right-aligned and anything else left-aligned. For
                        ' example, "42" aligns right and "abc" aligns left.
                        l_clsTextBox.Alignment = IIf(IsNumeric(objField.Value), HorizontalAlignment.Right, HorizontalAlignment.Left)

                End Select
            End If

        Next intCtr

        ' True unless type 12's edit handler or the type 6 and 7 input check returned False. Every
        ' other type always yields True.
        ValidCol = blnValid
    End Function


End Class
