''' <summary>
''' A dialog for editing a control's top, left, width, height, tab index, label text, tooltip and
''' label width, which hands the values back through ParentRef.ResetControl. The caller fills the
''' public fields before showing it, and Load copies them into the editors while m_blnLoading is
''' set. Edits to position and size reach ResetControl as soon as they change. OK sends every value
''' and closes, while Cancel only closes, so live edits already sent stay in place. Each scroll
''' control works as a spin button that moves its paired box by SnapToIncr.
''' </summary>
Public Class frmAttributes

    Public FieldName As String
    Public lngTop As Long
    Public lngLeft As Long
    Public lngWidth As Long
    Public lngHeight As Long
    Public LabelWidth As Long
    Public lngTabIndex As Long
    Public MyIcon As Icon
    Public SLabel As String
    ''' <summary>
    ''' Step size shared by the four scroll controls and the label-width editor's Increment.
    ''' </summary>
    Public SnapToIncr As Integer = 4
    Public Desc As String
    Public ParentRef As TorviLin.ctlReference
    Public PropRow As Integer
    Public IsGrid As Boolean
    Public OK2Save As Boolean = False
    ''' <summary>
    ''' Starts True so that Change events raised before Load finishes do not call SetControl.
    ''' </summary>
    Dim m_blnLoading As Boolean = True
    ''' <summary>
    ''' Set when the label-width or tab-index editor gains focus, and used to select its contents on
    ''' the first click only.
    ''' </summary>
    Dim m_blnEnterCell As Boolean = False
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub SetControl()
        ' Reads every editor at once: the four text boxes go through Utility.NC before CLng, while
        ' tab index and label width come from their Value properties.
        ParentRef.ResetControl(IsGrid, PropRow, CLng(Utility.NC(dblTop.Text)), CLng(Utility.NC(dblLeft.Text)), CLng(Utility.NC(dblHeight.Text)), CLng(Utility.NC(dblWidth.Text)), Nothing, CInt(dblTabIndex.Value), txtSLabel.Text, txtToolTip.Text, CLng(dblLabelWidth.Value))
    End Sub
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Label text and tooltip have no change handler, so OK is the only path that sends them.
        SetControl()
        Me.Close()
    End Sub
    Private Sub frmAttributes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = MyIcon
        m_blnLoading = True
        Me.dblTop.Text = CStr(lngTop)
        Me.dblLeft.Text = CStr(lngLeft)
        Me.dblWidth.Text = CStr(lngWidth)
        Me.dblHeight.Text = CStr(lngHeight)
        Me.dblLabelWidth.Value = LabelWidth
        Me.dblTabIndex.Value = lngTabIndex
        Me.txtSLabel.Text = SLabel
        txtToolTip.Text = Desc
        OK2Save = False
        Me.Text = "Attributes of (" + FieldName + ")"
        Me.dblLabelWidth.Increment = SnapToIncr
        ' Label width does not apply to grid controls, so both the editor and its caption are
        ' hidden.
        Me.dblLabelWidth.Visible = Not IsGrid
        Me.lblLabelWidth.Visible = Not IsGrid
        m_blnLoading = False
    End Sub

    ''' <summary>
    ''' Any change to height after loading is applied straight away; the same holds for the left,
    ''' top and width handlers below.
    ''' </summary>
    Private Sub dblHeight_ValueChanged(ByVal UniqueID As Object) Handles dblHeight.Change
        If Not m_blnLoading Then
            SetControl()
        End If
    End Sub

    Private Sub dblLeft_ValueChanged(ByVal UniqueID As Object) Handles dblLeft.Change
        If Not m_blnLoading Then
            SetControl()
        End If
    End Sub

    Private Sub dblTop_ValueChanged(ByVal UniqueID As Object) Handles dblTop.Change
        If Not m_blnLoading Then
            SetControl()
        End If
    End Sub

    Private Sub dblWidth_ValueChanged(ByVal UniqueID As Object) Handles dblWidth.Change
        If Not m_blnLoading Then
            SetControl()
        End If
    End Sub

    Private Sub dblLabelWidth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblLabelWidth.Click
        'Why do we have to do this to highlight the contents. 
        'In a DBList the user only has to click once to highlight the content.
        If m_blnEnterCell Then
            ' Str gives a positive number a leading space and Trim removes it, so a value of 120
            ' selects the 3 characters of "120".
            Me.dblLabelWidth.Select(0, Len(Trim(Str(dblLabelWidth.Value))))
            ' Cleared so that later clicks place the caret instead of selecting again.
            m_blnEnterCell = False
        End If
    End Sub

    Private Sub dblLabelWidth_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dblLabelWidth.Enter
        m_blnEnterCell = True
    End Sub

    Private Sub dblTabIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dblTabIndex.Click
        'Why do we have to do this to highlight the contents. 
        'In a DBList the user only has to click once to highlight the content.
        If m_blnEnterCell Then
            Me.dblTabIndex.Select(0, Len(Trim(Str(dblTabIndex.Value))))
            m_blnEnterCell = False
        End If
    End Sub

    Private Sub dblTabIndex_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dblTabIndex.Enter
        m_blnEnterCell = True
    End Sub
    Private Sub dblLeftScroll_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dblLeftScroll.ValueChanged
        If dblLeftScroll.Value < 0 Then
            ' With Left at "40", a step down gives "36". Setting Text raises dblLeft.Change, which
            ' calls SetControl.
            dblLeft.Text = CStr(Utility.NC(dblLeft.Text) - SnapToIncr)
        ElseIf dblLeftScroll.Value > 0 Then
            dblLeft.Text = CStr(Utility.NC(dblLeft.Text) + SnapToIncr)
        End If
        ' Resetting to zero makes every scroll a single relative step. It raises ValueChanged
        ' again with 0, which matches neither branch.
        dblLeftScroll.Value = 0
    End Sub
    Private Sub dblWidthScroll_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dblWidthScroll.ValueChanged
        If dblWidthScroll.Value < 0 Then
            dblWidth.Text = CStr(Utility.NC(dblWidth.Text) - SnapToIncr)
        ElseIf dblWidthScroll.Value > 0 Then
            dblWidth.Text = CStr(Utility.NC(dblWidth.Text) + SnapToIncr)
        End If
        dblWidthScroll.Value = 0
    End Sub

    Private Sub dblTopScroll_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dblTopScroll.ValueChanged
        If dblTopScroll.Value < 0 Then
            dblTop.Text = CStr(Utility.NC(dblTop.Text) - SnapToIncr)
        ElseIf dblTopScroll.Value > 0 Then
            dblTop.Text = CStr(Utility.NC(dblTop.Text) + SnapToIncr)
        End If
        dblTopScroll.Value = 0
    End Sub

    Private Sub dblHeightScroll_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dblHeightScroll.ValueChanged
        If dblHeightScroll.Value < 0 Then
            dblHeight.Text = CStr(Utility.NC(dblHeight.Text) - SnapToIncr)
        ElseIf dblHeightScroll.Value > 0 Then
            dblHeight.Text = CStr(Utility.NC(dblHeight.Text) + SnapToIncr)
        End If
        ' Same reset as the other scroll handlers, so the next scroll in either direction is seen
        ' as a change.
        dblHeightScroll.Value = 0
    End Sub

End Class
