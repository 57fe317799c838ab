Namespace VBP_MultiSelect

    ''' <summary>
    ''' Two lists: the left one holds what can be chosen, the right one what is chosen. Items move between
    ''' them with the arrow buttons and the right list can be reordered. Rows are numbered from 1, as in a
    ''' grid whose row 0 holds the column headers: RightItemData(1) is the first chosen item and
    ''' RightListIndex is the selected row, or -1 when none is selected.
    ''' </summary>
    Public Class ctlMultiSelect
        Inherits System.Windows.Forms.UserControl

        Public Enum PositionType
            Horizontal = 0
            Vertical = 1
        End Enum

        Public Event Change()
        Public Event DblClickRightBox()

        Private Class MSItem
            ''' <summary>
            ''' ToString returns Text, so ListBox displays Text, and a tab in it shows as a column.
            ''' </summary>
            Public Text As String
            Public ItemData As Long
            Public Overrides Function ToString() As String
                Return Text
            End Function
        End Class

        Private WithEvents lstLeft As New ListBox
        Private WithEvents lstRight As New ListBox
        Private WithEvents cmdAdd As New Button
        Private WithEvents cmdAddAll As New Button
        Private WithEvents cmdRemove As New Button
        Private WithEvents cmdRemoveAll As New Button
        Private WithEvents cmdUp As New Button
        Private WithEvents cmdDown As New Button
        Private m_intPosition As PositionType = PositionType.Horizontal
        Private m_blnShowSortButtons As Boolean = True

        ''' <summary>
        ''' Cols, HideColHeaders, LeftListCol and RightListCol are only stored; only ColDelim is
        ''' used, by AddItem.
        ''' </summary>
        Public Property Cols As Integer = 1
        Public Property ColDelim As String = ""
        Public Property HideColHeaders As Boolean
        Public Property LeftListCol As Integer
        Public Property RightListCol As Integer

        Public Sub New()
            cmdAdd.Text = ">" : cmdAddAll.Text = ">>" : cmdRemove.Text = "<" : cmdRemoveAll.Text = "<<"
            cmdUp.Text = "Up" : cmdDown.Text = "Down"
            ' Only the left list allows several selected rows. The right list keeps single
            ' selection, which SwapRight relies on through SelectedIndex.
            lstLeft.SelectionMode = SelectionMode.MultiExtended
            ' Tab stops make the tabs that AddItem puts in place of ColDelim line up as columns.
            lstLeft.UseTabStops = True
            lstRight.UseTabStops = True
            Controls.AddRange(New Control() {lstLeft, lstRight, cmdAdd, cmdAddAll, cmdRemove, cmdRemoveAll, cmdUp, cmdDown})
        End Sub

        Public Property ShowSortButtons As Boolean
            Get
                Return m_blnShowSortButtons
            End Get
            Set(ByVal Value As Boolean)
                ' The field is set before ArrangeControls runs, because the layout reads the field
                ' to decide how much room the sort buttons take.
                m_blnShowSortButtons = Value
                cmdUp.Visible = Value
                cmdDown.Visible = Value
                ArrangeControls()
            End Set
        End Property

        Public Property Position As PositionType
            Get
                Return m_intPosition
            End Get
            Set(ByVal Value As PositionType)
                m_intPosition = Value
                ArrangeControls()
            End Set
        End Property

        Public Sub AddItemLeftBox(ByVal v_strText As String, Optional ByVal v_intIndex As Integer = -1, Optional ByVal v_lngItemData As Long = 0)
            AddItem(lstLeft, v_strText, v_intIndex, v_lngItemData)
        End Sub

        Public Sub AddItemRightBox(ByVal v_strText As String, Optional ByVal v_intIndex As Integer = -1, Optional ByVal v_lngItemData As Long = 0)
            AddItem(lstRight, v_strText, v_intIndex, v_lngItemData)
        End Sub

        Private Sub AddItem(ByVal lst As ListBox, ByVal v_strText As String, ByVal v_intIndex As Integer, ByVal v_lngItemData As Long)
            ' Each ColDelim becomes a tab. For example, ColDelim ";" turns "Smith;42" into "Smith"
            ' and "42" in tab columns. With the default "", Replace returns the text unchanged.
            Dim objItem As New MSItem With {.Text = Replace(v_strText, ColDelim & "", vbTab), .ItemData = v_lngItemData}
            ' An index that is negative or past the end appends the item; otherwise the item is
            ' inserted before that position.
            If v_intIndex < 0 Or v_intIndex >= lst.Items.Count Then
                lst.Items.Add(objItem)
            Else
                lst.Items.Insert(v_intIndex, objItem)
            End If
        End Sub

        ''' <summary>
        ''' Clearing raises no Change, so a fill doesn't mark the data as edited.
        ''' </summary>
        Public Sub ClearAll()
            lstLeft.Items.Clear()
            lstRight.Items.Clear()
        End Sub

        Public ReadOnly Property RightItemData(ByVal v_intRow As Integer) As Long
            Get
                ' Row 1 is list index 0. Row 0 and rows past the count fail in Items.
                Return CType(lstRight.Items(v_intRow - 1), MSItem).ItemData
            End Get
        End Property

        Public ReadOnly Property RightListCount As Integer
            Get
                Return lstRight.Items.Count
            End Get
        End Property

        Public ReadOnly Property RightListIndex As Integer
            Get
                ' The selected index is shifted to count from 1, while "none selected" stays -1
                ' rather than becoming 0.
                Return IIf(lstRight.SelectedIndex < 0, -1, lstRight.SelectedIndex + 1)
            End Get
        End Property

        Private Sub MoveItems(ByVal lstFrom As ListBox, ByVal lstTo As ListBox, ByVal v_blnAll As Boolean)
            Dim i As Integer
            Dim blnMoved As Boolean = False
            ' Walking from the end means RemoveAt doesn't shift the rows still to be visited.
            ' Because of this, selected A, B and C arrive at the end of the target as C, B and A.
            For i = lstFrom.Items.Count - 1 To 0 Step -1
                If v_blnAll Or lstFrom.GetSelected(i) Then
                    lstTo.Items.Add(lstFrom.Items(i))
                    lstFrom.Items.RemoveAt(i)
                    blnMoved = True
                End If
            Next
            ' Change is raised once per click, and only when at least one item moved.
            If blnMoved Then RaiseEvent Change()
        End Sub

        Private Sub SwapRight(ByVal v_intStep As Integer)
            Dim i As Integer = lstRight.SelectedIndex
            ' The guard ignores a click with nothing selected or a move past either end, and
            ' raises no Change in those cases.
            If i < 0 Or i + v_intStep < 0 Or i + v_intStep >= lstRight.Items.Count Then Exit Sub
            Dim objItem As Object = lstRight.Items(i)
            lstRight.Items.RemoveAt(i)
            lstRight.Items.Insert(i + v_intStep, objItem)
            ' Reselecting the item at its new place lets repeated clicks keep moving the same
            ' item.
            lstRight.SelectedIndex = i + v_intStep
            RaiseEvent Change()
        End Sub

        Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd.Click
            MoveItems(lstLeft, lstRight, False)
        End Sub

        Private Sub cmdAddAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAddAll.Click
            MoveItems(lstLeft, lstRight, True)
        End Sub

        Private Sub cmdRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRemove.Click
            MoveItems(lstRight, lstLeft, False)
        End Sub

        Private Sub cmdRemoveAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRemoveAll.Click
            MoveItems(lstRight, lstLeft, True)
        End Sub

        Private Sub cmdUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUp.Click
            SwapRight(-1)
        End Sub

        Private Sub cmdDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDown.Click
            SwapRight(1)
        End Sub

        Private Sub lstRight_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstRight.DoubleClick
            ' The event carries no row; a host reads RightListIndex to know which row was
            ' double-clicked.
            RaiseEvent DblClickRightBox()
        End Sub

        Private Sub ctlMultiSelect_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
            ArrangeControls()
        End Sub

        ''' <summary>
        ''' Horizontal: the lists side by side with the move buttons between them. Vertical: the lists one
        ''' above the other with the move buttons in a row between them. The sort buttons sit beside the right
        ''' (lower) list.
        ''' </summary>
        Private Sub ArrangeControls()
            ' The buttons are 40×24 pixels with 4-pixel gaps. The sort buttons take a 44-pixel
            ' strip at the right edge only while they are shown.
            Const BW As Integer = 40, BH As Integer = 24
            Dim intSort As Integer = IIf(m_blnShowSortButtons, BW + 4, 0)
            Dim arrMove() As Button = {cmdAdd, cmdAddAll, cmdRemove, cmdRemoveAll}
            Dim i As Integer
            If m_intPosition = PositionType.Horizontal Then
                ' For example, Width 500 with sort buttons gives (500-40-8-44)\2 = 204: left list
                ' 0–204, move buttons at 208, right list 252–456 and sort buttons at 460. Math.Max
                ' keeps the width from going negative on a narrow control.
                Dim intW As Integer = Math.Max((Width - BW - 8 - intSort) \ 2, 0)
                lstLeft.SetBounds(0, 0, intW, Height)
                lstRight.SetBounds(intW + BW + 8, 0, intW, Height)
                For i = 0 To 3
                    arrMove(i).SetBounds(intW + 4, i * (BH + 4), BW, BH)
                Next
                cmdUp.SetBounds(Width - BW, 0, BW, BH)
                cmdDown.SetBounds(Width - BW, BH + 4, BW, BH)
            Else
                ' For example, Height 300 gives (300-24-8)\2 = 134: the move buttons at y 138, the
                ' lower list from y 166, and Up and Down at y 166 and 194.
                Dim intH As Integer = Math.Max((Height - BH - 8) \ 2, 0)
                lstLeft.SetBounds(0, 0, Width, intH)
                ' Only the lower list is narrowed by the sort strip; the upper list keeps the full
                ' width.
                lstRight.SetBounds(0, intH + BH + 8, Math.Max(Width - intSort, 0), intH)
                For i = 0 To 3
                    arrMove(i).SetBounds(i * (BW + 4), intH + 4, BW, BH)
                Next
                cmdUp.SetBounds(Width - BW, intH + BH + 8, BW, BH)
                cmdDown.SetBounds(Width - BW, intH + 2 * BH + 12, BW, BH)
            End If
        End Sub

    End Class

End Namespace
