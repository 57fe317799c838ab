Partial Public Module CommonRef
#Region "Validate Entry "
    '********************************************************************************
    '*
    '* PURPOSE:     This function validates each reference field of the screen.
    '*              If a value is not valid, the tab that holds the field is
    '*              selected, the field's control gets the focus and False is
    '*              returned.  If the activity is 'ADD', the database is also
    '*              checked for an identical record.
    '*
    '*
    '* PARAMETERS:
    '*              INPUT:  objSWCommonDB - the screen wizard database layer.
    '*                      objRefCommonDB - the reference database layer.
    '*                      intDBType - the database type.
    '*                      arrFieldProp - field properties and controls.
    '*                      TableNumber - the table whose reference flag is used.
    '*                      strTableName - the table to check for duplicates.
    '*                      strActivity - ADD, CHG, VIW, BRW, DEL
    '*                      tabReference - the tab control holding the fields.
    '*
    '*              OUTPUT: none
    '*
    '* RETURN:      True - All values are valid
    '*              False - ERROR: a value is not valid or the record is a duplicate
    '*
    '* CALLS:
    '*              ValidRefText, CheckDuplicate
    '*
    '* CALLED BY:
    '*              General Procedures in other Modules.
    '*              Various forms and buttons on a form.
    '*
    '********************************************************************************
    Public Function ValidRef(ByRef objSWCommonDB As CommonDBLayer.clsCommonDBLayer, ByVal objRefCommonDB As CommonDBLayer.clsCommonDBLayer, ByVal intDBType As Integer, ByRef arrFieldProp As Object, ByVal TableNumber As Integer, ByVal strTableName As String, ByVal strActivity As String, Optional ByRef tabReference As TabControl = Nothing) As Boolean
        '* 	ADDED: 	TableNumber as argument
        '* PURPOSE:	used to pass a table number so that we can access its
        '* 			reference flag.
        '*
        Dim dtmDate As Date
        Dim intField As Integer
        ' UBound with no dimension argument gives the upper bound of the first dimension, so the
        ' loop visits rows 0 through intCount; an array with one row gives 0 and a single pass.
        Dim intCount As Integer
        Dim objCheck As System.Windows.Forms.CheckBox
        Dim objDate As CyleNix.ctlDateBox
        Dim objDouble As CyleNix.ctlDoubleBox
        Dim objCombo As IxvaRio.ctlLookup
        Dim objMemo As CyleNix.ctlMemo
        Dim objText As CyleNix.clsTextBox
        Dim varValue As Object
        Dim strText As String
        Dim sngValue As Double

        '*      INITIALIZE
        ValidRef = True '* Assume a true return value.

        '* Get the values to validate.
        '* Note that only "editable" values can be valid. Non-editable items were either set to a valid value or do not need validation.
        intCount = UBound(arrFieldProp)

        '*      CHECK EACH FIELD
        For intField = 0 To intCount
            ' Only rows whose column 16 holds "N" are validated; any other value, including an
            ' empty one, skips the row. For each row, column 1 holds the type code, column 44 the
            ' control and column 17 the tab index, and column 0 is what ValidRefText receives as
            ' the field.
            If arrFieldProp(intField, 16) = "N" Then  '* Is this field a reference? If not, there is nothing to validate.
                ' Type codes not listed below fall to Case Else and are never validated.
                Select Case arrFieldProp(intField, 1)

                    '***********************************************
                    '*****  MEMO
                    Case "M" '* Memo values
                        objMemo = arrFieldProp(intField, 44)
                        strText = objMemo.Text

                        '*      Validate that the field is present.
                        If ValidRefText(objSWCommonDB, objRefCommonDB, TableNumber, arrFieldProp, arrFieldProp(intField, 0), strText, False, intField) = False Then
                            ' The tab is selected before the Enabled and Visible test because a
                            ' control on a tab page that is not selected reports Visible as False,
                            ' so it would never be focused. When tabReference is Nothing no tab
                            ' changes, and a control on a hidden page is not focused.
                            If Not IsNothing(tabReference) Then tabReference.SelectedIndex = arrFieldProp(intField, 17)
                            If (objMemo.Enabled = True) And (objMemo.Visible = True) Then
                                objMemo.Focus()
                            End If
                            ValidRef = False
                            ' Validation stops at the first failing field: later fields are not
                            ' checked and the duplicate test is skipped.
                            Exit Function
                        Else
                            ' A passing value is written back to the control before the next row
                            ' is checked.
                            objMemo.Text = strText
                        End If

                    '***********************************************
                    '*****  CUSTOM  (clsText)
                    Case "C"
                        ' Column 9 set to "Y" means column 44 holds a lookup rather than a
                        ' clsTextBox; the assignment below throws InvalidCastException if the
                        ' control is of the other kind.
                        If arrFieldProp(intField, 9) <> "Y" Then
                            '* Textbox
                            objText = arrFieldProp(intField, 44)
                            strText = objText.Text

                            '*      Validate that the field is present.
                            If ValidRefText(objSWCommonDB, objRefCommonDB, TableNumber, arrFieldProp, arrFieldProp(intField, 0), strText, False, intField) = False Then
                                If Not IsNothing(tabReference) Then tabReference.SelectedIndex = arrFieldProp(intField, 17)
                                If (objText.Enabled = True) And (objText.Visible = True) Then
                                    objText.Focus()
                                End If
                                ValidRef = False
                                Exit Function
                            Else
                                objText.Text = strText
                            End If
                        Else
                            ' A lookup is validated only when column 18 is "Y"; otherwise it is
                            ' accepted as it stands.
                            objCombo = arrFieldProp(intField, 44)
                            '* Use the select screen or the combo box (forced by select screen)
                            If arrFieldProp(intField, 18) = "Y" Then
                                varValue = objCombo.Value(False)
                                '*      Validate that the field is present.
                                If ValidRefText(objSWCommonDB, objRefCommonDB, TableNumber, arrFieldProp, arrFieldProp(intField, 0), varValue, False, intField) = False Then
                                    If Not IsNothing(tabReference) Then tabReference.SelectedIndex = arrFieldProp(intField, 17)
                                    If (objCombo.Enabled = True) And (objCombo.Visible = True) Then
                                        objCombo.Focus()
                                    End If
                                    ValidRef = False
                                    Exit Function
                                Else
                                    objCombo.Value(False) = varValue
                                End If
                            End If
                        End If
                    '***********************************************
                    '*****  DATETIME
                    Case "D"
                        objDate = arrFieldProp(intField, 44)
                        dtmDate = objDate.Value

                        '*      Validate that the field is present.
                        If ValidRefText(objSWCommonDB, objRefCommonDB, TableNumber, arrFieldProp, arrFieldProp(intField, 0), dtmDate, False, intField) = False Then
                            If Not IsNothing(tabReference) Then tabReference.SelectedIndex = arrFieldProp(intField, 17)
                            If (objDate.Enabled = True) And (objDate.Visible = True) Then
                                objDate.Focus()
                            End If
                            ValidRef = False
                            Exit Function
                        Else
                            objDate.Value = dtmDate
                        End If
                    '***********************************************
                    '*****  NUMERIC
                    Case "N", "S", "A"
                        ' Codes N, S and A share one path; as with "C", column 9 set to "Y"
                        ' switches to the lookup held in column 44.
                        If arrFieldProp(intField, 9) <> "Y" Then
                            objDouble = arrFieldProp(intField, 44)
                            sngValue = objDouble.Value

                            '*      Validate that the field is present.
                            If ValidRefText(objSWCommonDB, objRefCommonDB, TableNumber, arrFieldProp, arrFieldProp(intField, 0), sngValue, False, intField) = False Then
                                If Not IsNothing(tabReference) Then tabReference.SelectedIndex = arrFieldProp(intField, 17)
                                If (objDouble.Enabled = True) And (objDouble.Visible = True) Then
                                    objDouble.Focus()
                                End If
                                ValidRef = False
                                Exit Function
                            Else
                                objDouble.Value = sngValue
                            End If
                        Else
                            objCombo = arrFieldProp(intField, 44)
                            '* Use the select screen or the combo box (forced by select screen)
                            If arrFieldProp(intField, 18) = "Y" Then
                                varValue = objCombo.Value(False)
                                '*      Validate that the field is present.
                                If ValidRefText(objSWCommonDB, objRefCommonDB, TableNumber, arrFieldProp, arrFieldProp(intField, 0), varValue, False, intField) = False Then
                                    If Not IsNothing(tabReference) Then tabReference.SelectedIndex = arrFieldProp(intField, 17)
                                    If (objCombo.Enabled = True) And (objCombo.Visible = True) Then
                                        objCombo.Focus()
                                    End If
                                    ValidRef = False
                                    Exit Function
                                Else
                                    objCombo.Value(False) = varValue
                                End If
                            End If
                        End If
                    '***********************************************
                    '*****  BOOLEAN
                    Case "B"  '* Do we have a check box?
                        objCheck = arrFieldProp(intField, 44)
                        ' Checked is held in an Object so it can go through the same ValidRefText
                        ' call; it is converted back to Boolean when written back.
                        varValue = objCheck.Checked

                        '*      Validate that the field is present.
                        If ValidRefText(objSWCommonDB, objRefCommonDB, TableNumber, arrFieldProp, arrFieldProp(intField, 0), varValue, False, intField) = False Then
                            If Not IsNothing(tabReference) Then tabReference.SelectedIndex = arrFieldProp(intField, 17)
                            If (objCheck.Enabled = True) And (objCheck.Visible = True) Then
                                objCheck.Focus()
                            End If
                            ValidRef = False
                            Exit Function
                        Else
                            objCheck.Checked = varValue
                        End If

                    Case Else
                        '*  This is not a type. Do nothing

                End Select
            End If
        Next intField

        ' The duplicate check runs only when every field has passed, and only for the exact
        ' activity "ADD"; CHG, VIW, BRW and DEL skip it.
        If strActivity = "ADD" Then
            '*  Check the database for the presence of an identical record.
            If CheckDuplicate(objSWCommonDB, intDBType, arrFieldProp, strTableName) = False Then
                ' A duplicate returns False without selecting a tab or moving the focus.
                ValidRef = False
            Else

                '*          This record is unique.
            End If
        End If
    End Function
#End Region

End Module
