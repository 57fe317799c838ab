Imports System.IO

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

    ' Columns of arrFieldProp as SetupControls fills them.
    Private Enum FI
        TypeFlag = 1
        LookUpFlag = 9
        DataMask = 12
        NotCheckBox = 28
        Control = 44
        PictureData = 46
    End Enum

    ' Columns of arrMasterGrids: Initial is the "grid loaded for this record" flag.
    Private Enum MI
        Initial = 13
    End Enum

    ' The columns of arrFieldProp that RecordNotInUseAsCombo reads.
    Private Enum ctlPropertyEnum
        FieldType = 1
        PublicField = 16
        ControlType = 9
        EncryptType = 12
        IntegrityType = 20
        IntegrityEnforcement = 28
        FieldControlName_and_Object = 44
    End Enum

    ' The handler ValidCol raises, as clsReference.ValidCol numbers them.
    Private Enum enumValid
        eNewRecord = 0
        eNewRecordAfterSave = 1
        eButtonClick = 2
        eReCalculate = 3
        eJustAfterSave = 4
        eJustBeforeSave = 5
        eValidField = 6
        eValidBeforeField = 7
        eJustBeforeCancel = 8
        eUnload = 9
        eSpinChange = 10
        eExtraButtonClick = 11
        eEdit = 12
        eSWGotFocus = 13
        eLoadAfterInit = 14
        eFillUDFGrid = 15
        eJustBeforeLock = 16
    End Enum

    ' The plain Windows Forms events of the built controls, passed on to the SW_ handlers with the
    ' control's row (its Tag).
    Private Sub PASS_Click(ByVal sender As Object, ByVal e As EventArgs)
        SW_Click(sender.Tag)
    End Sub

    Private Sub PASS_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        SW_DblClick(sender.Tag)
    End Sub

    Private Sub PASS_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        SW_GotFocus(sender.Tag)
    End Sub

    Private Sub PASS_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        SW_MouseDown(sender.Tag, e.Button, e.X, e.Y)
    End Sub

    Private Sub PASS_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        SW_MouseMove(sender.Tag, e.Button, e.X, e.Y)
    End Sub

    Private Sub PASS_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        SW_MouseUp(sender.Tag, e.Button, e.X, e.Y)
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExit.Click, cmdExit2.Click, cmdExitLeft.Click
        WrapCommandExit()
    End Sub

    Public Sub WrapCommandExit()
        RaiseEvent CommandExit()
    End Sub

    ''' <summary>
    ''' True when the screen may close: an open add or edit is first saved or dropped as the user
    ''' answers (Cancel keeps the screen), then the UnLoad handlers may still refuse.
    ''' </summary>
    Public Function OK2Exit(ByVal v_blnAsk As Boolean) As Boolean
        If m_blnAlreadyUnloaded Then Return True
        If strActivity <> "NOACT" And strActivity <> "LOAD" Then
            If Not v_blnAsk Then Return False
            Select Case MsgBox("Do you wish to save your changes?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation, "System Message")
                Case MsgBoxResult.Yes
                    If Not SaveReference() Then Return False
                Case MsgBoxResult.No
                    CancelReference(False)
                Case Else
                    Return False
            End Select
        End If
        If Not IsNothing(arrFieldProp) AndAlso Not ValidCol("", enumValid.eUnload) Then Return False
        bolOK2Exit = True
        m_blnAlreadyUnloaded = True
        Return True
    End Function

    ' Picking a row in the main list shows its record.
    Private Sub grdReference_ItemSelectionChanged(ByVal sender As Object, ByVal e As ListViewItemSelectionChangedEventArgs) Handles grdReference.ItemSelectionChanged
        If e.IsSelected And strActivity = "NOACT" And grdReference.Enabled Then
            UpdateControls(True)
            Scatter(e.Item, True)
            UpdateControls(False)
        End If
    End Sub

    ' Leaving a changed field for the list validates it as leaving it for a child grid does.
    Private Sub grdReference_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles grdReference.GotFocus
        If bolCheckControl And bolControlChanged And strActivity <> "NOACT" And strActivity <> "LOAD" Then
            If arrFieldProp(ctlCheck.Tag, 1) <> "B" Then
                If Not ValidCol(arrFieldProp(ctlCheck.Tag, 0), enumValid.eValidBeforeField) OrElse Not ValidCombo(ctlCheck.Tag, False) Then
                    ctlCheck.Focus()
                    Exit Sub
                End If
            End If
        End If
        bolControlChanged = False
        bolCheckControl = False
        lblDetailStatus.Text = ""
        FieldLevelMenu(False, False, -1)
    End Sub

    Private Sub picDetailStatus_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles picDetailStatus.Resize
        lblDetailStatus.Width = Math.Max(picDetailStatus.Width - lblEditStatus.Width - 20, 0)
    End Sub

    ' Cut, copy, paste and undo of the field menu follow the field that has the focus; -1 is a grid.
    Private Sub FieldLevelMenu(ByVal v_blnField As Boolean, ByVal v_blnReadOnly As Boolean, ByVal v_intPropRow As Integer)
        Dim blnEdit As Boolean = v_blnField And Not v_blnReadOnly And v_intPropRow >= 0
        If blnEdit Then blnEdit = InStr("U,P,F,I,O,H,Z,T,L", arrFieldProp(v_intPropRow, 1)) = 0
        FieldAttr_Cut.Enabled = blnEdit
        FieldAttr_Copy.Enabled = blnEdit
        FieldAttr_Paste.Enabled = blnEdit
        FieldAttr_Undo.Enabled = blnEdit
    End Sub

    ' A field can be typed in unless the screen is busy, the field is switched off (ENABLED,
    ' column 15, or by a handler, column 30) or it is a key field ("A") of a saved record.
    Private Function Update2Enabled(ByVal v_intPropRow As Integer, ByVal v_intState As Integer) As Boolean
        Return v_intState <> 2 AndAlso arrFieldProp(v_intPropRow, 15) = "Y" AndAlso CBool(arrFieldProp(v_intPropRow, 30)) _
            AndAlso (arrFieldProp(v_intPropRow, 4) <> "A" OrElse strActivity = "ADD")
    End Function

    ' Nothing in the screens reads the field values this was to record for its "why" texts.
    Private Sub RefFieldsCheck(ByVal v_strFieldName As String, ByVal v_strFieldType As String, ByVal v_varValue As Object)
    End Sub

    Private Sub ReSetLabel(ByVal v_intPropRow As Integer, ByVal v_blnVisible As Boolean, ByVal v_strLabel As String)
        If IsNothing(arrFieldProp(v_intPropRow, 45)) Then Exit Sub
        arrFieldProp(v_intPropRow, 45).Visible = v_blnVisible
        If Not IsNothing(v_strLabel) Then arrFieldProp(v_intPropRow, 45).Text = v_strLabel
    End Sub

    ''' <summary>
    ''' The extra condition a lookup's RefCombo.Add_Col_ID puts on the table that uses this one:
    ''' its Add_Col_ID column equals this record's Combo_Col_ID field. "" when either is missing.
    ''' </summary>
    Private Function GetAddColField(ByVal objRefDB As CommonDBLayer.clsCommonDBLayer, ByVal v_lngTab_LinkID As Long, ByVal v_lngAdd_Col_ID As Long, ByVal v_lngCombo_Col_ID As Long) As String
        Dim rsCol As Object = Nothing
        Dim i As Integer
        GetAddColField = ""
        If Not objRefDB.OpenSQL("SELECT CName FROM RefColumn WHERE Tab_LinkID = ? AND Col_ID = ?", rsCol, Nothing, False, New Object() {v_lngTab_LinkID, v_lngAdd_Col_ID}) Then Exit Function
        If IsNothing(rsCol) Then Exit Function
        For i = 0 To UBound(arrFieldProp, 1)
            If NC(arrFieldProp(i, 10)) = v_lngCombo_Col_ID And Not IsNothing(arrFieldProp(i, 44)) Then
                Dim varValue As Object = IIf(InStr("C,M", arrFieldProp(i, 1)) > 0 And arrFieldProp(i, 9) <> "Y", arrFieldProp(i, 44).Text, arrFieldProp(i, 44).Value)
                Return CC(rsCol(0, 0)) & " = " & CommonSearch.SQLFieldType(varValue, arrFieldProp(i, 1), arrFieldProp(i, 12), arrFieldProp(i, 20), intDBType)
            End If
        Next
    End Function

    ''' <summary>
    ''' Moves a field (or a child grid) after a drag or the Properties dialog: into v_objContainer
    ''' when one is given, to the new top and left, and to the new size, tab index, caption and
    ''' description where those are given (zero or empty keeps the old one).
    ''' </summary>
    Public Sub ResetControl(ByVal v_blnIsGrid As Boolean, ByVal v_intPropRow As Integer, ByVal v_lngTop As Long, ByVal v_lngLeft As Long, ByVal v_lngHeight As Long, ByVal v_lngWidth As Long, ByVal v_objContainer As Object, ByVal v_intTabIndex As Integer, ByVal v_strSLabel As String, ByVal v_strToolTip As String, ByVal v_lngLabelWidth As Long)
        Dim ctlField As Control = IIf(v_blnIsGrid, arrGridProp(v_intPropRow, 13), arrFieldProp(v_intPropRow, 44))
        Dim lblField As Label = Nothing
        If IsNothing(ctlField) Then Exit Sub
        If Not IsNothing(v_objContainer) AndAlso Not v_objContainer Is ctlField Then ctlField.Parent = v_objContainer
        ctlField.SetBounds(v_lngLeft, v_lngTop, IIf(v_lngWidth > 0, v_lngWidth, ctlField.Width), IIf(v_lngHeight > 0, v_lngHeight, ctlField.Height))
        If v_intTabIndex > 0 Then ctlField.TabIndex = v_intTabIndex
        If v_blnIsGrid Then Exit Sub
        If Len(v_strToolTip) > 0 Then arrFieldProp(v_intPropRow, 11) = v_strToolTip
        If TypeOf arrFieldProp(v_intPropRow, 45) Is Label Then lblField = arrFieldProp(v_intPropRow, 45)
        If IsNothing(lblField) Then Exit Sub
        If Len(v_strSLabel) > 0 Then lblField.Text = v_strSLabel : arrFieldProp(v_intPropRow, 8) = v_strSLabel
        lblField.Parent = ctlField.Parent
        lblField.SetBounds(ctlField.Left - lblField.Width - 2, ctlField.Top, lblField.Width, lblField.Height)
    End Sub

    Private Function ByteArray2Image(ByVal v_bytImage As Object) As Image
        Return Image.FromStream(New MemoryStream(CType(v_bytImage, Byte())))
    End Function

    Private Function IsWindowsVista() As Boolean
        Return Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Environment.OSVersion.Version.Major >= 6
    End Function

End Class
