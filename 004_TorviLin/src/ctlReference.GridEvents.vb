' Handles mouse, keyboard and focus events for the DataGridView controls on the reference control.
' Each grid's Tag is an integer index into arrGridProp, whose column 13 holds the grid itself and
' whose columns 0 and 22 are "Y" flags. Focus handling shares the validation state ctlCheck,
' bolCheckControl and bolControlChanged with the rest of the control. MouseDown, MouseMove and
' MouseUp together form a drag sequence. Enter and Leave, with CellEnter and CellLeave, switch
' between cell and full-row selection and recolor rows by activity state.
#Region "Imports..."
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
#End Region

Partial Public Class ctlReference
  Inherits System.Windows.Forms.UserControl

#Region "Zone Variable Declarations"

#End Region

#Region "Zone Property Declarations"
#End Region

#Region "Zone - Control Events"

  Private Sub Grid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

    Dim pintIdx As Integer

    pintIdx = sender.tag
    ' The row is opened only when the grid's column-0 flag is not "Y".
    If arrGridProp(pintIdx, 0) <> "Y" Then
      OpenGridRow(pintIdx, False)
    End If

  End Sub

  Private Sub Grid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    Dim pobjGrid As DataGridView

    pobjGrid = arrGridProp(sender.tag, 13)

    ' If the previously focused field was changed outside NOACT and LOAD, and its type is not "B",
    ' it must pass both validations. Otherwise focus returns to it and the grid does not become
    ' the check control.
    If bolCheckControl And bolControlChanged Then

      If (strActivity <> "NOACT" And strActivity <> "LOAD") And arrFieldProp(ctlCheck.tag, 1) <> "B" Then
        If Not ValidCol(arrFieldProp(ctlCheck.Tag, 0), 7, False, 0, Nothing, False) Or Not ValidCombo(ctlCheck.Tag, False) Then
          ctlCheck.focus()
          Exit Sub
        End If
      End If

    End If

    If bolCheckControl Then
      ' A failed BackColor assignment is skipped silently. The color restored depends on the
      ' field's column-2 required flag.
      On Error Resume Next

      If arrFieldProp(ctlCheck.tag, 1) <> "B" Then
        ctlCheck.backcolor = IIf(Utility.CC(arrFieldProp(ctlCheck.tag, 2)) = "Y", lngReqColor, lngUnReqColor)
      End If

      On Error GoTo 0

    End If

    ' Both flags are cleared before the grid becomes ctlCheck, so the grid starts unchanged and
    ' FieldLevelMenu receives False.
    bolControlChanged = False
    bolCheckControl = False

    ' Set New Check Control = Focus Control
    ctlCheck = pobjGrid

    lblDetailStatus.Text = ""

    ' Check for Group Menu Control
    FieldLevelMenu(bolCheckControl, False, -1)

  End Sub

  Private Sub Grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    ' HotKeys may set SuppressKeyPress. Only unsuppressed letters A–Z and numpad digits start
    ' editing, with BeginEdit(True) selecting the cell text. Top-row digits do not start editing.
    HotKeys(e.KeyCode, e, sender.Tag)

    If Not e.SuppressKeyPress AndAlso (e.KeyCode >= Keys.A AndAlso e.KeyCode <= Keys.Z OrElse (e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9)) Then

      Dim pobjGrid As DataGridView
      pobjGrid = DirectCast(sender, DataGridView)
      pobjGrid.BeginEdit(True)

    End If

  End Sub

#End Region

#Region "Zone - Private (non-control) Events"
#End Region

#Region "Zone - WinProc Events"
  Private Sub Grid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    If AllowMove Then
      ' Only left presses are recorded. A zero in either coordinate means no drag start is
      ' pending.
      If e.Button = MouseButtons.Left Then
        pintLastX = e.X
        pintLastY = e.Y
      End If

    End If

  End Sub

  Private Sub Grid_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    Dim pintIndex As Integer
    Dim objGrid As DataGridView

    pintIndex = sender.tag

    If AllowMove Then

      objGrid = DirectCast(sender, DataGridView)
      If e.Y > objGrid.ColumnHeadersHeight Then
        ' A drag needs a recorded press with both coordinates above 0 and a pointer below the
        ' header row. Example: a press at (10,40) and a move to (17,40) differ by 7 > 6 and start
        ' a drag, while a move to (16,40) does not.
        If Not pbolDragging And pintLastX > 0 And pintLastY > 0 Then
          If Math.Abs(pintLastX - e.X) > 6 Or Math.Abs(pintLastY - e.Y) > 6 Then
            pbolDragging = True
            ' The dragged grid is stored before DoDragDrop, which does not return until the drop
            ' operation ends.
            m_objDraggedControl = arrGridProp(pintIndex, 13)
            arrGridProp(pintIndex, 13).DoDragDrop(arrGridProp(pintIndex, 13), DragDropEffects.Copy)
          End If
        End If
      End If
    End If

  End Sub

  Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    ' Resets all drag state so the next press starts fresh.
    pbolDragging = False
    m_objDraggedControl = Nothing
    pintLastX = 0
    pintLastY = 0

  End Sub

  Private Sub Grid_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

    Dim pobjGrid As DataGridView
    Dim pintIdx As Integer

    pobjGrid = sender
    pintIdx = sender.tag

    ' Cell selection applies while the grid has focus. Highlight colors are skipped during LOAD.
    pobjGrid.SelectionMode = DataGridViewSelectionMode.CellSelect
    If strActivity <> "LOAD" Then
      pobjGrid.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      pobjGrid.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
    End If

  End Sub

  Private Sub Grid_Leave(ByVal sender As Object, ByVal e As System.EventArgs)

    Dim pintIdx As Integer
    Dim pobjRow As DataGridViewRow = Nothing
    Dim pobjGrid As DataGridView

    pintIdx = sender.tag
    pobjGrid = sender

    For Each pobjRow In pobjGrid.Rows

      pobjRow.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window

    Next pobjRow
    pobjRow = Nothing

    ' The row of the first selected cell is captured before switching to FullRowSelect, then
    ' reselected afterwards. Selection shows ActiveCaption when column 22 is "Y", column 0 is not
    ' "Y", activity is NOACT and the control is not view-only. Otherwise it shows Control.
    If pobjGrid.SelectedCells.Count > 0 Then

      pobjRow = pobjGrid.Rows(pobjGrid.SelectedCells(0).RowIndex)

    End If
    pobjGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    If (arrGridProp(pintIdx, 22) = "Y" AndAlso arrGridProp(pintIdx, 0) <> "Y" AndAlso strActivity = "NOACT") AndAlso Not Me.ViewOnly Then
      pobjGrid.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.ControlText
      pobjGrid.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
    Else
      pobjGrid.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.ControlText
      pobjGrid.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Control
    End If
    If Not IsNothing(pobjRow) Then
      pobjRow.Selected = True
    End If

  End Sub

  Private Sub Grid_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)

    Dim pintIdx As Integer
    Dim pobjGrid As DataGridView
    Dim pobjRow As DataGridViewRow

    ' Reuses Grid_Enter to set cell selection, then clears every row's color and selection so only
    ' the entered row stays marked.
    Call Grid_Enter(sender, e)

    pobjGrid = sender
    For Each pobjRow In pobjGrid.Rows
      pobjRow.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
      pobjRow.Selected = False
    Next pobjRow

    pintIdx = sender.tag
    pobjRow = pobjGrid.Rows(e.RowIndex)
    If (arrGridProp(pintIdx, 22) = "Y" AndAlso arrGridProp(pintIdx, 0) <> "Y" AndAlso strActivity = "NOACT") AndAlso Not Me.ViewOnly Then
      pobjGrid.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      pobjRow.DefaultCellStyle.BackColor = System.Drawing.SystemColors.ActiveCaption
      pobjRow.Selected = True
    Else
      ' During LOAD the row gets neutral Control colors and is left unselected.
      If strActivity <> "LOAD" Then
        pobjRow.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Highlight
        pobjRow.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.HighlightText
        pobjRow.Selected = True
      Else
        pobjRow.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Control
        pobjRow.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
      End If
    End If
  End Sub
  Private Sub Grid_CellLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)

    Dim pintIdx As Integer
    Dim pobjGrid As DataGridView
    Dim pobjRow As DataGridViewRow

    pobjGrid = sender
    pobjRow = pobjGrid.Rows(e.RowIndex)
    pobjRow.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window

    pintIdx = sender.tag
    ' ForeColor is reset only outside that condition, because CellEnter sets the row ForeColor
    ' only outside it too.
    If (arrGridProp(pintIdx, 22) = "Y" AndAlso arrGridProp(pintIdx, 0) <> "Y" AndAlso strActivity = "NOACT") AndAlso Not Me.ViewOnly Then
      Exit Sub
    End If
    pobjRow.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.WindowText

  End Sub

#End Region

End Class
