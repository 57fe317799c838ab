''' <summary>
''' Lays out a left pane, a split bar 2 units wide and a right pane side by side in a ScaleWidth by
''' ScaleHeight area. The panes, the bar and the host are late-bound objects assigned through
''' properties. ResizePanes does nothing until SplitBar is set or while either scale is not
''' positive. Otherwise it moves the bar by Twips, makes each piece full height, sizes the left pane
''' to the bar's left edge (at least 0) and gives the right pane the remaining width (at least 0).
''' Example: ScaleWidth 1000 and bar Left 300 give a left width of 300, and a right pane at 302 with
''' width 698. SetPointer sets the host's MousePointer.
''' </summary>
Public Class VSplit

    Public ScaleHeight As Long
    Public ScaleWidth As Long
    Private mHostPane As Object
    Private mLeftPane As Object
    Private mRightPane As Object
    Private mSplitBar As Object
    Private mSplitOn As Boolean

    Public Property SplitOn As Boolean
        Get
            SplitOn = mSplitOn
        End Get
        Set(ByVal test As Boolean)
            mSplitOn = test
        End Set
    End Property

    Public Sub SetPointer(ByVal pTYPE As Integer)
        mHostPane.MousePointer = pTYPE
    End Sub


    Public Sub ResizePanes(Optional ByVal Twips As Single = 0)

        If IsNothing(mSplitBar) Then Exit Sub

        If ScaleHeight > 0& And ScaleWidth > 0& Then
            'set the split bar position and size
            With mSplitBar
                .Left = .Left + Twips
                .Top = 0
                .Width = 2
                .Height = ScaleHeight
            End With

            'size the left and right panes around the split bar
            With mLeftPane
                .Left = 0
                .Top = 0
                .Width = Utility.Max(mSplitBar.Left, 0)
                .Height = ScaleHeight
            End With

            With mRightPane
                .Left = mSplitBar.Left + mSplitBar.Width
                .Top = 0
                .Width = Utility.Max(ScaleWidth - (mLeftPane.Width + mSplitBar.Width), 0)
                .Height = ScaleHeight
            End With
        End If
    End Sub

    Public Property SplitBar() As Object
        Get
            SplitBar = mSplitBar
        End Get
        Set(ByVal NewSplitBar As Object)
            mSplitBar = NewSplitBar
        End Set
    End Property
    Public Property RightPane() As Object
        Get
            RightPane = mRightPane
        End Get
        Set(ByVal NewRightPane As Object)
            mRightPane = NewRightPane
        End Set
    End Property
    Public Property LeftPane() As Object
        Get
            LeftPane = mLeftPane
        End Get
        Set(ByVal NewLeftPane As Object)
            mLeftPane = NewLeftPane
        End Set
    End Property
    Public Property HostPane As Object
        Get
            HostPane = mHostPane
        End Get
        Set(ByVal NewHostPane As Object)
            mHostPane = NewHostPane
        End Set
    End Property

End Class
