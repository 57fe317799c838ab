' Context-menu handlers for the reference screen, all acting on the control held in ctlCheck and
' on the field or grid number stored in its Tag. Opening a menu reads that number's row in
' arrFieldProp or arrGridProp and sets which items show or are enabled. The item handlers then
' move text through the Clipboard, or reload one field's stored value for the row selected in
' grdReference. Saving grid coordinates writes the grid's width and each column's width back
' through objRefCommonDB.
Imports System.Windows.Forms
Imports CyleNix
Imports IxvaRio


Partial Public Class ctlReference
    Inherits UserControl

    Private Sub FieldAttr_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles FieldAttr.Opening


        ' Nothing in this handler sets bolReference, so the separator below depends only on
        ' AllowMove and bolRefresh.
        Dim bolReference As Boolean = False
        Dim bolRefresh As Boolean = False
        Dim intFieldNumber As Integer
        Dim strFieldTypes As String
        Dim bolRefTypes As Object
        Dim bolSysField As Boolean

        'Control Menu


        'Cut, Copy, Paste, Undo
        'Not Allowed on ListViews
        If IsNothing(ctlCheck) Then Exit Sub

        'Properties
        FieldAttr_Properties.Visible = AllowMove

        'Refresh
        FieldAttr_Refresh.Visible = False

        'Grab FieldNumber from Control (stored in Tag Property)
        intFieldNumber = NC(ctlCheck.Tag)

        'Enable/Disable Edit Items
        strFieldTypes = "U,P,F,I,O,H,Z,T,L" 'sysrowid
        ' Column 1 of arrFieldProp holds the field's type code. Any code in this list counts as a
        ' system field, and cut, copy, paste and undo are then disabled whatever bolCheckControl
        ' says.
        bolSysField = InStr(strFieldTypes, arrFieldProp(intFieldNumber, 1)) > 0

        FieldAttr_Cut.Enabled = bolCheckControl And Not bolSysField
        FieldAttr_Copy.Enabled = bolCheckControl And Not bolSysField
        ' Paste also needs text already on the Clipboard, so it stays disabled after a cut or copy
        ' of nothing.
        FieldAttr_Paste.Enabled = Len(Clipboard.GetText()) > 0 And bolCheckControl And Not bolSysField
        FieldAttr_Undo.Enabled = bolCheckControl And Not bolSysField

        'Lookup - Open User Lookup Screen Form
        FieldAttr_Lookup.Visible = False


        'Refresh Button
        'Enable/Disable if Values of Searchable Fields is to be 
        'refreshed on screen from parameter values
        strFieldTypes = "C,M,D,N" 'Text, Memo, Date or Numeric
        bolRefTypes = InStr(strFieldTypes, arrFieldProp(intFieldNumber, 1)) > 0 _
            And arrFieldProp(intFieldNumber, 16) = "N" 'Simple Checkbox
        If bolRefTypes And arrFieldProp(intFieldNumber, 9) = "N" Then
        End If

        FieldAttr_Refresh.Visible = False
        ' Only "C" and "N" fields whose column 9 is "Y" get Refresh. Column 9 "Y" is the case
        ' UnDoField treats as a ctlLookup. For example, type "N" with column 9 "Y" shows Refresh
        ' and sets bolRefresh, which also shows the separator.
        If ((arrFieldProp(intFieldNumber, 1) = "C") _
                Or (arrFieldProp(intFieldNumber, 1) = "N")) _
                And arrFieldProp(intFieldNumber, 9) = "Y" Then FieldAttr_Refresh.Visible = True : bolRefresh = True

        'Reset Field Menu Seperator
        ToolStripSeparator2.Visible = False
        ' The separator is shown only when an item after it can be visible: Properties when
        ' AllowMove is set, or Refresh.
        If AllowMove Or bolReference Or bolRefresh Then ToolStripSeparator2.Visible = True


    End Sub

    Private Sub FieldAttr_Properties_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FieldAttr_Properties.Click
        FieldAttributes(ctlCheck.Tag, False)
    End Sub

    Private Sub FieldAttr_Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FieldAttr_Refresh.Click
        ' Refresh first redraws the control, then reloads its stored value for the selected row
        ' through UnDoField.
        ctlCheck.Refresh()
        UnDoField(ctlCheck)
    End Sub

    Private Sub FieldAttr_Cut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FieldAttr_Cut.Click
        ' When there is no activity, RefreshControls runs first. The cut goes ahead only if
        ' strActivity has moved off "NOACT" after that.
        If strActivity = "NOACT" Then RefreshControls()
        If strActivity <> "NOACT" Then
            If Not IsNothing(ctlCheck) Then
                ' A selection that is empty or only whitespace is neither copied nor removed.
                If Len(Trim$(ctlCheck.SelText)) > 0 Then
                    Clipboard.Clear()
                    Clipboard.SetText(ctlCheck.SelText)
                    ctlCheck.SelText = ""
                    FieldAttr_Paste.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub FieldAttr_Copy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FieldAttr_Copy.Click
        If Not IsNothing(ctlCheck) Then
            If Len(Trim$(ctlCheck.SelText)) > 0 Then
                Clipboard.Clear()
                Clipboard.SetText(ctlCheck.SelText)
                FieldAttr_Paste.Enabled = True
            End If
        End If
    End Sub

    Private Sub FieldAttr_Paste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FieldAttr_Paste.Click
        If strActivity = "NOACT" Then
            RefreshControls()
        End If
        If strActivity <> "NOACT" Then
            ' Any error while writing the Clipboard text into the control is ignored, so a failed
            ' paste leaves the field as it was.
            On Error Resume Next
            ctlCheck.SelText = Clipboard.GetText()
            On Error GoTo 0
        End If
    End Sub

    Private Sub FieldAttr_Undo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FieldAttr_Undo.Click
        UnDoField(ctlCheck)
    End Sub
    ''' <summary>
    ''' Reloads Source's column from the database for the grid row selected in grdReference and
    ''' writes it into the matching control type. It exits silently when no row is selected or the
    ''' query fails.
    ''' </summary>
    Private Sub UnDoField(ByVal Source As Control)
        Dim rsTemp As Object = Nothing
        Dim intFieldNumber As Integer
        Dim itmX As ListViewItem = Nothing
        Dim strControl As String
        Dim strSelect As String

        If IsSelected(grdReference, itmX, False) = False Then Exit Sub

        ' The query selects the single column named in arrFieldProp column 0. For example, with
        ' table "Cust" and column "Name" it reads "SELECT Cust.Name FROM ..." and is restricted to
        ' the selected item's Tag as the row id.
        strSelect = "SELECT " & strTableName & "."
        strSelect = strSelect & arrFieldProp(Source.Tag, 0)
        strSelect = strSelect & " FROM "

        strSelect = strSelect & strScatterTables
        strSelect = strSelect & " "
        strSelect = strSelect & "WHERE "
        strSelect = strSelect & CommonRef.ConvertSysRowID(strTableName, strSysRowID) & " = "
        strSelect = strSelect & CommonRef.SQLSysRowIDType(intDBType, itmX.Tag, strSysRowIDType, "")

        ' The scatter join is added as an extra AND condition only when it holds non-blank text.
        If Len(Trim(strScatterJoin)) > 0 Then strSelect = strSelect & " AND " & strScatterJoin

        If objSWCommonDB.OpenSQL(strSelect, rsTemp, Nothing, False) = False Then Exit Sub

        intFieldNumber = Source.Tag
        strControl = arrFieldProp(intFieldNumber, 1)

        Select Case strControl
            Case "M" 'Memo
                ' Column 12 is passed to CheckDecrypt with the raw value, so stored values may be
                ' decoded before display.
                CType(Source, ctlMemo).Text = CommonRef.CheckDecrypt(arrFieldProp(intFieldNumber, 12), CC(rsTemp(0, 0)), Nothing, "")

            Case "C" 'Text
                If arrFieldProp(intFieldNumber, 9) <> "Y" Then
                    CType(Source, clsTextBox).Text = CommonRef.CheckDecrypt(arrFieldProp(intFieldNumber, 12), CC(rsTemp(0, 0)), Nothing, "")
                Else
                    With CType(Source, ctlLookup)
                        ' A null value clears a text lookup to "". Numeric lookups get 0 instead.
                        If Not IsNothing(rsTemp(0, 0)) Then
                            .Value(False) = CommonRef.CheckDecrypt(arrFieldProp(intFieldNumber, 12), rsTemp(0, 0), Nothing, "")
                        Else
                            .Value(False) = ""
                        End If
                    End With
                End If

            Case "D" 'Date
                With CType(Source, ctlDateBox)
                    .Value = rsTemp(0, 0)
                End With

            Case "N", "S", "A" 'Numeric, Encrypted
                If arrFieldProp(intFieldNumber, 9) <> "Y" Then
                    CType(Source, ctlDoubleBox).Value = CommonRef.CheckDecrypt(arrFieldProp(intFieldNumber, 12), NC(rsTemp(0, 0)), Nothing, "")
                Else
                    With CType(Source, ctlLookup)
                        If Not IsNothing(rsTemp(0, 0)) Then
                            .Value(False) = CommonRef.CheckDecrypt(arrFieldProp(intFieldNumber, 12), rsTemp(0, 0), Nothing, "")
                        Else
                            .Value(False) = 0
                        End If
                    End With
                End If

            Case "B" 'Yes No
                With CType(Source, CheckBox)
                    ' Only "Y" checks the box; an empty value or any other text leaves it
                    ' unchecked.
                    If CC(rsTemp(0, 0)) = "" Then .Checked = False Else .Checked = IIf(CC(rsTemp(0, 0)) = "Y", True, False)
                End With
            Case Else
        End Select

        'Fire the Change Script if activate when Data is Refreshed
        ValidCol(arrFieldProp(Source.Tag, 0), 3, False, 0, Nothing, False)

    End Sub
    ''' <summary>
    ''' Grid number comes from ctlCheck's Tag. Flag 0 "Y" hides every data item. Flags 5 to 8 then
    ''' hide particular items: 5 for add and replicate, 6 for replicate, 7 for delete, and 8 for
    ''' print and its separator.
    ''' </summary>
    Private Sub GridAttr_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridAttr.Opening
        If IsNothing(ctlCheck) Then Exit Sub
        Dim intGridNumber As Integer

        intGridNumber = ctlCheck.Tag

        ' For example, flags 0 = "N", 5 = "N" and 7 = "Y" show Add but hide Delete.
        GridAttr_Add.Visible = arrGridProp(intGridNumber, 0) <> "Y" And arrGridProp(intGridNumber, 5) <> "Y"
        GridAttr_Replicate.Visible = arrGridProp(intGridNumber, 0) <> "Y" And arrGridProp(intGridNumber, 6) <> "Y" And arrGridProp(intGridNumber, 5) <> "Y"
        GridAttr_SepAdd.Visible = arrGridProp(intGridNumber, 0) <> "Y" And arrGridProp(intGridNumber, 5) <> "Y"
        GridAttr_Open.Visible = arrGridProp(intGridNumber, 0) <> "Y"
        GridAttr_Delete.Visible = arrGridProp(intGridNumber, 0) <> "Y" And arrGridProp(intGridNumber, 7) <> "Y"
        GridAttr_SepDelete.Visible = arrGridProp(intGridNumber, 0) <> "Y" And arrGridProp(intGridNumber, 8) <> "Y"
        GridAttr_Print.Visible = arrGridProp(intGridNumber, 0) <> "Y" And arrGridProp(intGridNumber, 8) <> "Y"
        GridAttr_SepPrint.Visible = AllowMove
        GridAttr_Properties.Visible = AllowMove
        GridAttr_SaveGridCoord.Visible = AllowMove

    End Sub
    Private Sub PopupGridMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PopupGridMenu.Opening
        PopupGridMenu_SaveGridCoord.Visible = AllowMove
    End Sub

    Private Sub PopupGridMenu_SaveGridCoord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupGridMenu_SaveGridCoord.Click
        SaveGridCoordinates()
    End Sub

    ''' <summary>
    ''' Saves the grid's left width to RefParent, then each sorted column's width to RefGrid, all
    ''' keyed by TableNumber.
    ''' </summary>
    Private Sub SaveGridCoordinates()
        Dim intCount As Integer
        Dim intCounter As Integer
        Dim strSQL As String

        ' 12 pixels are taken off the control width before it is converted to twips.
        strSQL = "UPDATE RefParent SET LeftGridWidth = " & Pixel2Twips(grdReference.Width - 12) _
        & " WHERE Tab_LinkID = " & CStr(TableNumber)

        ' The first failed update shows Err.Description and stops. Updates already done stay in
        ' the database.
        If objRefCommonDB.ExecuteSQL(strSQL) = False Then _
             MsgBox("Error During Save!" & vbCr & Err.Description, vbCritical, "Screen Wizard") : Exit Sub

        If Not IsNothing(arrSort) Then

            'Saving Grid Column Width to Database
            intCount = UBound(arrSort, 2)

            For intCounter = 0 To intCount

                strSQL = "UPDATE RefGrid SET "
                ' Grid column intCounter + 1 is paired with arrSort entry intCounter, so grid
                ' column 0 is never saved.
                strSQL = strSQL & "CSize = " & Pixel2Twips(grdReference.Columns(intCounter + 1).Width) & " "
                strSQL = strSQL & "WHERE "
                strSQL = strSQL & "Tab_LinkID = " & CStr(TableNumber) & " AND "
                strSQL = strSQL & "Col_ID = " & arrSort(3, intCounter) & " AND "
                strSQL = strSQL & "Grid_Ref = " & arrSort(4, intCounter)

                If objRefCommonDB.ExecuteSQL(strSQL) = False Then _
                  MsgBox("Error During Save!" & vbCr & Err.Description, vbCritical, "Screen Wizard") : Exit Sub

            Next intCounter
        End If

        ' The confirmation appears only after every update has succeeded.
        MsgBox("Grid Coordinates Saved!", vbExclamation, "Screen Wizard")

    End Sub

End Class
