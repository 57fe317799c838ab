''' <summary>
''' Combo box whose rows are ListRow: AddItem splits a line at ColDelim into the row's columns,
''' the list shows each column at its ColWidths width, the box shows the first column wider than
''' 1 pixel, Value reads and selects by the ValueCol column, and each row keeps its own ItemData.
''' </summary>
Public Class ctlComboBox
    Inherits System.Windows.Forms.ComboBox

    ''' <summary>
    ''' The first nine values go in threes by horizontal position (left 0–2, center 3–5, right 6–8),
    ''' with the vertical position inside each three. OnDrawItem picks the horizontal alignment as
    ''' value \ 3, so the order of these members must stay as it is.
    ''' </summary>
    Public Enum ColAlignType
        LeftTop = 0
        LeftCenter
        LeftBottom
        CenterTop
        CenterCenter
        CenterBottom
        RightTop
        RightCenter
        RightBottom
        General
        ''' <summary>
        ''' The aliases below reuse the values above, so any of these names stores the same number
        ''' as its target, and OnDrawItem treats them alike.
        ''' </summary>
        flexAlignLeftCenter = LeftCenter
        LeftAlign = LeftCenter
        LEFT_ALIGN = LeftCenter
        LeftJustify = LeftCenter
        ColAlignLeftLeft = LeftCenter
        CenterAlign = CenterCenter
        dcCenterAlign = CenterCenter
        algCenter = CenterCenter
        AlignCenter = CenterCenter
        flexAlignGeneral = General
        algGeneral = General
        AlignGeneral = General
        DefaultAlign = General
        ccBackColor = General
    End Enum
    Public Enum StyleType
        ''' <summary>
        ''' Style maps DropDownList to ComboBoxStyle.DropDownList and every other value, including
        ''' these aliases, to ComboBoxStyle.DropDown.
        ''' </summary>
        DropDown = 0
        DropDownList = 2
        sDropDown = DropDown
        CSDropDown = DropDown
        DropdownCombo = DropDown
        NORMAL = DropDown
        lbDropdownList = DropDownList
        cbDropDownList = DropDownList
        StandardList = DropDownList
        List = DropDownList
    End Enum
    Public Enum ScrollBarType
        ''' <summary>
        ''' The ScrollBars property only stores this value; nothing in this class reads it for
        ''' drawing or layout.
        ''' </summary>
        None = 0
        Vertical = 2
        [Nothing] = None
        Neither = None
        sbNone = None
        cbNone = None
        SB_NONE = None
        ssNoScrollBars = None
        flexScrollBarNone = None
        VerticalOnly = Vertical
        VertIcon = Vertical
    End Enum

    ''' <summary>
    ''' Each event passes UniqueID, so a host that gives several combo boxes one handler can tell
    ''' which box raised it.
    ''' </summary>
    Public Event Change(ByVal UniqueID As Object)
    Public Event ComboEdit(ByVal UniqueID As Object)
    Public Event DropDownChange(ByVal UniqueID As Object)
    Public Shadows Event Click(ByVal UniqueID As Object)
    Public Shadows Event GotFocus(ByVal UniqueID As Object)
    Public Shadows Event KeyDown(ByVal UniqueID As Object, ByRef e As KeyEventArgs)
    Public Shadows Event KeyPress(ByVal UniqueID As Object, ByRef KeyAscii As Integer)
    Public Shadows Event MouseDown(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    Public Shadows Event MouseMove(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    Public Shadows Event MouseUp(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)

    ''' <summary>
    ''' The tag that is associated with this control
    ''' </summary>
    Public UniqueID As Object
    Public Property AllowEdit As Boolean
    Public Property AutoSearch As clsControls.AutoSearchType
    Public Property BackColorDDSel As Color
    Public Property BackColorFixed As Color
    Public Property BackColorSel As Color
    Public Property BranchCol As Integer
    Public Property ColAlign As Object
    ''' <summary>
    ''' With the default ChrW(0) delimiter, a line that doesn't contain that character stays whole
    ''' in column 1.
    ''' </summary>
    Public Property ColDelim As String = ChrW(0)
    ''' <summary>
    ''' This bounds how many columns ShownCol searches and OnDrawItem draws. AddItem stores up to
    ''' nine columns whatever this is set to.
    ''' </summary>
    Public Property Cols As Integer = 1
    ''' <summary>
    ''' This holds an Object() of pixel widths, one per column from 0. An unset cell reads as 0,
    ''' which hides that column.
    ''' </summary>
    Public Property ColWidths As Object
    Public Property FocusSelect As Boolean
    Public Property ForeColorDDSel As Color
    Public Property ForeColorFixed As Color
    Public Property ForeColorSel As Color
    Public Property FromLookup As Boolean
    Public Property HeaderText As String
    Public Property ListBoxHeight As Integer
    Public Property ListBoxWidth As Integer
    Public Property MouseIcon As Cursor
    Public Property RowHiLite As Boolean
    Public Property RowHiLtColor As Color
    Public Property ScrollBars As ScrollBarType
    Public Property ShowColumnHeader As Boolean
    Public Property UDFLookup As Boolean
    Public Property ValueCol As Integer
    ''' <summary>
    ''' This is -1 before the first AddItem and again after Clear, and otherwise the index Items.Add
    ''' returned for the last row.
    ''' </summary>
    Private m_intNewIndex As Integer = -1
    Private m_objToolTip As New ToolTip

    Public Sub New()
        ' GetItemText in OnDrawItem reads a row through DisplayMember. AddItem moves it to the
        ' shown column, so this value only stands until the first row is added.
        DisplayMember = "Column1"
        ' Owner drawing makes the list call OnDrawItem for every row, and that is where the
        ' columns are laid out.
        DrawMode = DrawMode.OwnerDrawFixed
    End Sub

    Public Sub AddItem(ByVal v_strItem As String)
        Dim objRow As New ListRow
        ' Columns 0–8 of the split go to ListRow columns 1–9, and any further columns are dropped.
        ' For example, "7|Smith|NY" with ColDelim "|" gives Column1 "7", Column2 "Smith" and
        ' Column3 "NY".
        Dim arrCols() As String = Split(v_strItem, ColDelim)
        For intCol As Integer = 0 To Math.Min(UBound(arrCols), 8)
            objRow(intCol + 1) = arrCols(intCol)
        Next
        ' Index is taken before the add, so for a row appended at the end it equals the index
        ' Items.Add returns.
        objRow.Index = Items.Count
        ' This is recomputed on every add so later changes to ColWidths take effect. For example,
        ' ColWidths {0, 120} makes ShownCol 1 and DisplayMember "Column2".
        DisplayMember = "Column" & (ShownCol() + 1)
        ' The drop-down is only widened, never narrowed, and is capped at the screen's
        ' working-area width so the list stays on screen.
        If ListBoxWidth > Width Then DropDownWidth = Math.Min(ListBoxWidth, Screen.FromControl(Me).WorkingArea.Width)
        m_intNewIndex = Items.Add(objRow)
    End Sub
    ''' <summary>
    ''' The column (from 0) the box shows: the first wider than 1 pixel, as callers hide a key
    ''' column at width 0 or 1; the first column when no widths are set.
    ''' </summary>
    Private Function ShownCol() As Integer
        For intCol As Integer = 0 To Cols - 1
            ' ColWidth reads an unset cell as CInt(Nothing) = 0, so without any widths no column
            ' passes this test and the loop falls through to column 0.
            If ColWidth(intCol) > 1 Then Return intCol
        Next
        Return 0
    End Function
    Public Sub Clear()
        Items.Clear()
        ' Resetting the index here keeps NewIndex from pointing at a row that no longer exists.
        m_intNewIndex = -1
    End Sub
    Public ReadOnly Property ListCount As Integer
        Get
            Return Items.Count
        End Get
    End Property
    Public ReadOnly Property NewIndex As Integer
        Get
            Return m_intNewIndex
        End Get
    End Property
    Public Property ListIndex As Integer
        Get
            Return SelectedIndex
        End Get
        Set(ByVal value As Integer)
            SelectedIndex = value
        End Set
    End Property
    Public Property ItemData(ByVal v_intIndex As Integer) As Object
        Get
            ' ItemData lives on the ListRow itself, so it moves with the row rather than staying
            ' tied to a list position.
            Return CType(Items(v_intIndex), ListRow).ItemData
        End Get
        Set(ByVal value As Object)
            CType(Items(v_intIndex), ListRow).ItemData = value
        End Set
    End Property
    ''' <summary>
    ''' Column v_intCol (from 0) of the selected row; "" when nothing is selected.
    ''' </summary>
    Public ReadOnly Property ColText(ByVal v_intCol As Integer) As String
        Get
            If SelectedIndex < 0 Then Return ""
            ' The column is from 0 while ListRow is indexed from 1, hence the +1.
            Return CStr(CType(SelectedItem, ListRow)(v_intCol + 1))
        End Get
    End Property
    ''' <summary>
    ''' The ValueCol column of the selected row (the first column when forced). Setting it selects
    ''' the first row whose column holds the value, or no row.
    ''' </summary>
    Public Property Value(Optional ByVal v_blnForceSetByFirstColumn As Boolean = False) As Object
        Get
            Return ColText(If(v_blnForceSetByFirstColumn, 0, ValueCol))
        End Get
        Set(ByVal value As Object)
            ' ListRow columns start at 1, so ValueCol 0 compares Column1. For example, ValueCol 1
            ' with value "42" selects the first row whose Column2 trims to "42".
            Dim intCol As Integer = If(v_blnForceSetByFirstColumn, 0, ValueCol) + 1
            For intRow As Integer = 0 To Items.Count - 1
                ' Both sides are trimmed, so " 42" matches "42". The loop stops at the first
                ' match, so duplicate values always select the earliest row.
                If Trim(CType(Items(intRow), ListRow)(intCol)) = Trim(CC(value)) Then
                    SelectedIndex = intRow
                    Exit Property
                End If
            Next
            ' When no row matches, the selection is cleared rather than left unchanged.
            SelectedIndex = -1
        End Set
    End Property
    ''' <summary>
    ''' The flag is ignored here: both get and set go straight to the base Text.
    ''' </summary>
    Public Overloads Property Text(ByVal v_blnForceSetByFirstColumn As Boolean) As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
        End Set
    End Property
    Public Property Style As StyleType
        Get
            Return If(DropDownStyle = ComboBoxStyle.DropDownList, StyleType.DropDownList, StyleType.DropDown)
        End Get
        Set(ByVal value As StyleType)
            DropDownStyle = If(value = StyleType.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
        End Set
    End Property
    Public Property ColWidth(ByVal v_intCol As Integer) As Integer
        Get
            ' If the column lies past the stored array, ColCell returns a grown copy whose new
            ' cell is Nothing, so the read gives 0 without changing ColWidths.
            Return CInt(ColCell(ColWidths, v_intCol)(v_intCol))
        End Get
        Set(ByVal value As Integer)
            Dim arrCells() As Object = ColCell(ColWidths, v_intCol)
            arrCells(v_intCol) = value
            ' The grown array is written back, so after setting ColWidth(3) on an empty property,
            ' ColWidths holds four cells and cells 0–2 read as 0.
            ColWidths = arrCells
        End Set
    End Property
    Public Property ColAlignment(ByVal v_intCol As Integer) As ColAlignType
        Get
            ' An unset cell is Nothing and falls back to General, which OnDrawItem draws
            ' left-aligned.
            Return If(ColCell(ColAlign, v_intCol)(v_intCol), ColAlignType.General)
        End Get
        Set(ByVal value As ColAlignType)
            Dim arrCells() As Object = ColCell(ColAlign, v_intCol)
            arrCells(v_intCol) = value
            ColAlign = arrCells
        End Set
    End Property
    ''' <summary>
    ''' The per-column array (ColWidths, ColAlign) grown to hold column v_intCol.
    ''' </summary>
    Private Function ColCell(ByVal v_objArray As Object, ByVal v_intCol As Integer) As Object()
        ' Anything that isn't an Object() array, including Nothing, starts as an empty array.
        ' Array.Resize copies into a new, longer array and keeps the existing cells.
        Dim arrCells() As Object = If(TryCast(v_objArray, Object()), New Object() {})
        If arrCells.Length <= v_intCol Then Array.Resize(arrCells, v_intCol + 1)
        Return arrCells
    End Function
    Public Property MousePointer As Cursor
        Get
            Return Cursor
        End Get
        Set(ByVal value As Cursor)
            Cursor = value
        End Set
    End Property
    Public Property ToolTip As String
        Get
            ' The ToolTip component holds the text per control, so this reads back whatever the
            ' setter last stored for this box.
            Return m_objToolTip.GetToolTip(Me)
        End Get
        Set(ByVal value As String)
            m_objToolTip.SetToolTip(Me, value)
        End Set
    End Property

    ''' <summary>
    ''' Draws a row: in the list each column wider than 1 pixel side by side at its width and
    ''' ColAlign alignment; in the box, or without widths, the shown column.
    ''' </summary>
    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        ' The background is drawn before the index check, so an empty box still shows its
        ' selection colour.
        e.DrawBackground()
        ' The index is -1 when the edit part is drawn with nothing selected, so there is no row to
        ' read.
        If e.Index < 0 Then Return
        Dim objRow As ListRow = CType(Items(e.Index), ListRow)
        Dim intLeft As Integer = e.Bounds.Left
        ' The edit part, flagged ComboBoxEdit, shows only the single DisplayMember column, as does
        ' the list when no widths are set.
        If ColWidths Is Nothing Or (e.State And DrawItemState.ComboBoxEdit) <> 0 Then
            TextRenderer.DrawText(e.Graphics, GetItemText(objRow), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.SingleLine Or TextFormatFlags.VerticalCenter)
        Else
            For intCol As Integer = 0 To Cols - 1
                If ColWidth(intCol) > 1 Then
                    ' The alignment is ColAlignment \ 3 used as an index. For example,
                    ' CenterBottom (5) gives 1, HorizontalCenter; RightTop (6) gives 2, Right;
                    ' General (9) gives 3, Left.
                    TextRenderer.DrawText(e.Graphics, CStr(objRow(intCol + 1)), e.Font, New Rectangle(intLeft, e.Bounds.Top, ColWidth(intCol), e.Bounds.Height), e.ForeColor,
                                          {TextFormatFlags.Left, TextFormatFlags.HorizontalCenter, TextFormatFlags.Right, TextFormatFlags.Left}(ColAlignment(intCol) \ 3) Or TextFormatFlags.SingleLine Or TextFormatFlags.VerticalCenter)
                    ' The position advances only past drawn columns, so a hidden column of width 0
                    ' or 1 takes no space and the next column starts where it would have.
                    intLeft += ColWidth(intCol)
                End If
            Next
        End If
        e.DrawFocusRectangle()
    End Sub
    Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
        MyBase.OnSelectedIndexChanged(e)
        ' Change fires both here, on selection, and in OnTextUpdate, on typing, so a host handling
        ' Change alone sees both kinds of edit.
        RaiseEvent DropDownChange(UniqueID)
        RaiseEvent Change(UniqueID)
    End Sub
    Protected Overrides Sub OnTextUpdate(ByVal e As EventArgs)
        MyBase.OnTextUpdate(e)
        RaiseEvent ComboEdit(UniqueID)
        RaiseEvent Change(UniqueID)
    End Sub
    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        MyBase.OnClick(e)
        RaiseEvent Click(UniqueID)
    End Sub
    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        ' With FocusSelect set, entering the box selects all of its text so that typing replaces
        ' it.
        If FocusSelect Then SelectAll()
        RaiseEvent GotFocus(UniqueID)
    End Sub
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        ' Handlers get the same KeyEventArgs object, so setting Handled or SuppressKeyPress in
        ' them affects the key.
        RaiseEvent KeyDown(UniqueID, e)
    End Sub
    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        ' The character is passed as an Integer by reference so a host can swap or drop it; the
        ' line after the event applies what the host left in it.
        Dim intKeyAscii As Integer = AscW(e.KeyChar)
        RaiseEvent KeyPress(UniqueID, intKeyAscii)
        ' A code the host set to 0 drops the key; any other code replaces it.
        If intKeyAscii = 0 Then e.Handled = True Else e.KeyChar = ChrW(intKeyAscii)
    End Sub
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' The button is passed as the numeric value of MouseButtons, and the coordinates are
        ' passed as Single.
        RaiseEvent MouseDown(UniqueID, e.Button, e.X, e.Y)
    End Sub
    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        RaiseEvent MouseMove(UniqueID, e.Button, e.X, e.Y)
    End Sub
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        RaiseEvent MouseUp(UniqueID, e.Button, e.X, e.Y)
    End Sub
End Class
