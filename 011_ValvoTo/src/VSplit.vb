' Does the HSplit layout turned sideways: a left pane, a two-unit-wide vertical split bar and a
' right pane fill a host pane side by side, all handled as late-bound objects. After the four
' properties are assigned, ResizePanes shifts the bar horizontally by the given offset, sizes the
' left pane to end at the bar, and gives the right pane what remains. SplitOn only stores a flag
' for callers.
Option Explicit On
Option Strict Off
Public Class VSplit

    Private mHostPane As Object
    Private mLeftPane As Object
    Private mRightPane As Object
    Private mSplitBar As Object
    Private mSplitOn As Boolean

    Public Property SplitOn() As Boolean
        Get
            SplitOn = (mSplitOn)
        End Get
        Set(ByVal value As Boolean)
            mSplitOn = value
        End Set
    End Property

    Public Sub SetPointer(ByVal pTYPE As Integer)
        ' The cursor is set on the whole host pane, not on the bar alone.
        mHostPane.MousePointer = pTYPE
    End Sub

    Public Sub ResizePanes(Optional ByVal Twips As Single = 0)
        'Ensure the host pane is set.
        If IsNothing(mHostPane) Then Exit Sub

        'Move the split bar.
        With mSplitBar
            ' A positive Twips moves the bar right and a negative one moves it left; each piece
            ' takes the host's full height.
            .SetBounds(.Left + Twips, 0, 2, mHostPane.Height)
        End With

        'Resize the Left Pane.
        With mLeftPane
            .SetBounds(0, 0, Utility.Max(mSplitBar.Left, 0), mHostPane.Height)
        End With

        'Resize the Right Pane.
        With mRightPane
            ' This must stay last because it reads the left pane's width just set above; e.g. host
            ' 3000 wide, bar Left 1200: if the left pane is 1200 wide, this pane starts at 1202
            ' with width 3000 - (1200 + 2) = 1798.
            .SetBounds(mSplitBar.Left + mSplitBar.Width, 0, Utility.Max(mHostPane.Width - (mLeftPane.Width + mSplitBar.Width), 0), mHostPane.Height)
        End With
    End Sub

    Public Property SplitBar() As Object
        Get
            SplitBar = mSplitBar
        End Get
        Set(ByVal value As Object)
            mSplitBar = value
        End Set
    End Property

    Public Property RightPane() As Object
        Get
            RightPane = mRightPane
        End Get
        Set(ByVal value As Object)
            mRightPane = value
        End Set
    End Property

    Public Property LeftPane() As Object
        Get
            LeftPane = mLeftPane
        End Get
        Set(ByVal value As Object)
            mLeftPane = value
        End Set
    End Property

    Public Property HostPane() As Object
        Get
            HostPane = mHostPane
        End Get
        Set(ByVal value As Object)
            mHostPane = value
        End Set
    End Property

End Class
