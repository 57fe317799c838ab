' Implements a user control for entering and viewing records of one table, configured through its
' properties (connection, database type, hidden buttons, view-only state, row and table
' identifiers). AddReference prepares the form for a new or duplicated record. It marks the
' activity as LOAD, fills each field's control with a value from NewDefault, clears every detail
' grid, then switches to ADD and runs ValidCol and FindFirst. NewDefault looks first in the
' objNewDefaults collection and then at the field's own default. Both methods read per-field
' settings from the shared arrFieldProp rows: column 0 holds the name, column 1 the type code and
' column 44 the control.
Option Explicit On

Imports CommonDBLayer
Imports CyleNix
Imports IxvaRio
Partial Public Class ctlReference
    Inherits UserControl

    Public WriteOnly Property objCommonDB() As CommonDBLayer.clsCommonDBLayer
        Set(value As CommonDBLayer.clsCommonDBLayer)
            ' The same connection object is stored in all three connection fields, so every one of
            ' them refers to it.
            objSWCommonDB = value
            objRefCommonDB = value
            objQBCommonDB = value
        End Set
    End Property
    Public Property intDBType() As Integer
        Get
            intDBType = pintDBType
        End Get
        Set(Value As Integer)
            pintDBType = Value
            ' Any assignment, whatever its value, also resets WildChar to "%".
            WildChar = "%"
        End Set
    End Property

    Public Property HideAdd() As Boolean
        Get
            HideAdd = m_blnHideAdd
        End Get
        Set(Value As Boolean)
            m_blnHideAdd = Value
        End Set
    End Property

    Public Property HideDelete() As Object
        Get
            HideDelete = m_blnHideDelete
        End Get
        Set(Value As Object)
            m_blnHideDelete = Value
        End Set
    End Property

    Public Property ViewOnly() As Object
        Get
            ViewOnly = bolViewOnly
        End Get
        Set(Value As Object)
            ' Once ViewOnly has been set True, later assignments are ignored, so it cannot be
            ' switched back to False.
            If Not bolViewOnly Then
                bolViewOnly = Value
            End If
        End Set
    End Property
    Public Property HidePrint() As Boolean
        Get
            HidePrint = m_blnHidePrint
        End Get
        Set(Value As Boolean)
            m_blnHidePrint = Value
        End Set
    End Property
    Public Property HideReplicate() As Object
        Get
            HideReplicate = m_blnHideReplicate
        End Get
        Set(Value As Object)
            m_blnHideReplicate = Value
        End Set
    End Property
    Public Property SysRowID() As Object
        Get
            SysRowID = strHoldSysRowID
        End Get
        Set(Value As Object)
            strHoldSysRowID = Value
        End Set
    End Property
    Public Property TableNumber() As Long
        Get
            TableNumber = lngTableNumber
        End Get
        Set(Value As Long)
            lngTableNumber = Value
        End Set
    End Property
    Public Property strActivity() As String
        Get
            strActivity = m_strActivity
        End Get
        Set(Value As String)


            m_strActivity = Value

            ' Only "NOACT" is shown under another name ("VIEW"); any other activity, such as the
            ' LOAD and ADD that AddReference sets, is displayed as is.
            Select Case m_strActivity

                Case "NOACT"
                    lblEditStatus.Text = "VIEW"

                Case Else
                    lblEditStatus.Text = m_strActivity

            End Select

        End Set
    End Property

    Private Function NewDefault(strFieldName As String, varDefault As Object, v_intPropRow As Integer) As Object

        Dim intIndex As Integer
        Dim intCount As Integer
        Dim blnFound As Boolean

        'Set default value to entered parameter...
        NewDefault = varDefault

        blnFound = False

        ' Both conditions are evaluated because And does not short-circuit; the override
        ' collection is consulted only for rows whose column 16 is "N".
        If objNewDefaults.Count > 0 And arrFieldProp(v_intPropRow, 16) = "N" Then    'Check to see if any new defaults entered.

            intCount = objNewDefaults.Count

            'Check to see if new default value exists for this field...
            For intIndex = 1 To intCount

                ' Only the collection's field name is uppercased, so strFieldName must already be
                ' uppercase to match; the first match wins.
                If UCase(objNewDefaults.Item(intIndex).FieldName) = strFieldName Then
                    NewDefault = objNewDefaults.Item(intIndex).Value
                    blnFound = True

                    Exit For

                End If

            Next intIndex

        End If

        'If value not found, use the field's own default setting...
        If Not blnFound Then

            If Not IsNothing(arrFieldProp(v_intPropRow, 3)) Then

                ' Any conversion error jumps to the end of the function, which then returns
                ' whatever value NewDefault held at that point, usually varDefault.
                On Error GoTo lblNewDefaultErr

                Select Case arrFieldProp(v_intPropRow, 1)

                    Case "N", "B"
                        ' A non-numeric default for types N or B leaves the caller's varDefault in
                        ' place.
                        If IsNumeric(arrFieldProp(v_intPropRow, 3)) Then
                            NewDefault = CDbl(arrFieldProp(v_intPropRow, 3))
                        End If

                    Case "C", "M"
                        NewDefault = CStr(arrFieldProp(v_intPropRow, 3))

                    Case "D"
                        ' Date defaults are relative to today: "DATE+7" gives today plus Val("7")
                        ' = 7 days. Any character other than "+" at position 5 subtracts, so
                        ' "DATE-3" gives three days ago, and a bare "DATE" gives today because
                        ' Val("") is 0.
                        If Strings.Left(arrFieldProp(v_intPropRow, 3), 4) = "DATE" Then

                            If Mid(arrFieldProp(v_intPropRow, 3), 5, 1) = "+" Then
                                NewDefault = DateAdd(DateInterval.Day, Val(Mid(arrFieldProp(v_intPropRow, 3), 6)), CDate(Format(Now, "yyyy-MM-dd")))
                            Else
                                NewDefault = DateAdd(DateInterval.Day, -Val(Mid(arrFieldProp(v_intPropRow, 3), 6)), CDate(Format(Now, "yyyy-MM-dd")))
                            End If

                            If arrFieldProp(v_intPropRow, 26) = "Y" Then
                                ' When column 26 is "Y", the current time, formatted as "
                                ' HH:mm:ss", is added to the midnight date computed above.
                                NewDefault = NewDefault + Format(Now, " HH:mm:ss")
                            End If

                        End If

                End Select

                On Error GoTo 0

            End If

        End If

' Normal execution also falls through to this label, so it serves as the single exit.
lblNewDefaultErr:

    End Function

    ''' <summary>
    ''' When bolDupAdd is True, only rows whose column 4 is "A" are reset and the other controls
    ''' keep their current values; when False, every row with column 16 "N" is reset.
    ''' </summary>
    Private Sub AddReference(ByVal bolDupAdd As Boolean)

        'Check all fields for default values, turn off triggers...

        Dim datTemp As Date

        Dim intCount As Integer
        Dim intIndex As Integer

        Dim chkCheckBox As CheckBox
        Dim dtmDateBox As ctlDateBox
        Dim dtmDoubleBox As ctlDoubleBox
        Dim dgrGrid As DataGridView
        Dim lkpLookup As ctlLookup
        Dim mmoMemo As ctlMemo
        Dim picPicture As PictureBox
        Dim txtText As clsTextBox

        ' The activity stays LOAD while the controls are refilled, and it becomes ADD only after
        ' the fields and grids have been reset.
        strActivity = "LOAD"

        UpdateControls(True)

        ' Column 0 of arrFieldProp is indexed from 0 to UBound inclusive, so every field row is
        ' visited.
        intCount = UBound(arrFieldProp, 1)

        For intIndex = 0 To intCount

            If (Not bolDupAdd Or arrFieldProp(intIndex, 4) = "A") And arrFieldProp(intIndex, 16) = "N" Then

                Select Case arrFieldProp(intIndex, 1)

                    Case "M"
                        mmoMemo = arrFieldProp(intIndex, 44)
                        mmoMemo.Text = NewDefault(arrFieldProp(intIndex, 0), "", intIndex)

                    Case "C"

                        If arrFieldProp(intIndex, 9) = "N" Then    'No Lookup table
                            txtText = arrFieldProp(intIndex, 44)
                            txtText.Text = NewDefault(arrFieldProp(intIndex, 0), "", intIndex)
                            RefFieldsCheck(arrFieldProp(intIndex, 0), arrFieldProp(intIndex, 1), txtText.Text)
                        Else
                            lkpLookup = arrFieldProp(intIndex, 44)
                            lkpLookup.Value(False) = NewDefault(arrFieldProp(intIndex, 0), "", intIndex)
                            RefFieldsCheck(arrFieldProp(intIndex, 0), arrFieldProp(intIndex, 1), lkpLookup.Value(False))
                        End If


                    Case "D"
                        dtmDateBox = arrFieldProp(intIndex, 44)
                        ' datTemp is never assigned, so the fallback is Date's default value.
                        dtmDateBox.Value = NewDefault(arrFieldProp(intIndex, 0), datTemp, intIndex)

                    Case "N", "S", "A"

                        If arrFieldProp(intIndex, 9) = "N" Then    'No Lookup table
                            dtmDoubleBox = arrFieldProp(intIndex, 44)
                            dtmDoubleBox.Value = NewDefault(arrFieldProp(intIndex, 0), 0.0, intIndex)

                            If (arrFieldProp(intIndex, 1)) = "S" Then
                                ' For sequence fields, NewSeqID overwrites the default just
                                ' assigned, so NewDefault only matters for types N and A here.
                                dtmDoubleBox.Value = NewSeqID(objSWCommonDB, strTableName, arrFieldProp(intIndex, 0), arrFieldProp(intIndex, 13), arrFieldProp(intIndex, 14), False)
                            End If

                            ' RefFieldsCheck receives the final value of C, N, S and A fields;
                            ' memo, date, check box and picture fields are not passed to it.
                            RefFieldsCheck(arrFieldProp(intIndex, 0), arrFieldProp(intIndex, 1), dtmDoubleBox.Value)
                        Else
                            lkpLookup = arrFieldProp(intIndex, 44)
                            lkpLookup.Value(False) = NewDefault(arrFieldProp(intIndex, 0), 0, intIndex)
                            RefFieldsCheck(arrFieldProp(intIndex, 0), arrFieldProp(intIndex, 1), lkpLookup.Value(False))
                        End If

                    Case "B"
                        chkCheckBox = arrFieldProp(intIndex, 44)
                        chkCheckBox.Checked = NewDefault(arrFieldProp(intIndex, 0), False, intIndex)

                    Case "P"
                        picPicture = arrFieldProp(intIndex, 44)
                        ' Pictures have no default and are simply emptied.
                        picPicture.Image = Nothing

                End Select

            End If

        Next intIndex

        'Set grid count to 0...
        If Not IsNothing(arrGridProp) Then

            intCount = UBound(arrGridProp, 1)

            For intIndex = 0 To intCount
                ' Column 13 of arrGridProp holds each grid control; clearing its rows leaves the
                ' new record with no detail lines.
                dgrGrid = arrGridProp(intIndex, 13)
                dgrGrid.Rows.Clear()
            Next intIndex

        End If

        strActivity = "ADD"

        'Redisplay All fields...
        UpdateControls(False)

        ' The second ValidCol argument is 1 for a duplicate and 0 for a new record, and the call
        ' with 3 follows in both cases.
        If bolDupAdd Then
            ValidCol("", 1, False, 0, Nothing, False)
        Else
            ValidCol("", 0, False, 0, Nothing, False)
        End If
        ValidCol("", 3, False, 0, Nothing, False)

        FindFirst(True)

    End Sub

End Class
