' Lays out a top pane, a two-unit-high horizontal split bar and a bottom pane stacked inside a
' host pane. All four are untyped objects reached through late binding, which Option Strict Off
' permits. Callers assign the host, bar and both panes through the properties, then call
' ResizePanes with a vertical offset to drag the bar, or with no offset to refit after the host
' changes size.
Option Explicit On
Option Strict Off
Public Class HSplit

    Private mHostPane As Object
    Private mTopPane As Object
    Private mBottomPane As Object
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

    Public Sub SetPointer(ByVal pType As Integer)
        mHostPane.MousePointer = pType
    End Sub

    Public Sub ResizePanes(Optional ByVal Twips As Single = 0)
        ' Only the host is checked here, so the bar and both panes must already be assigned before
        ' calling.
        If IsNothing(mHostPane) Then Exit Sub
        With mSplitBar
            ' A positive Twips moves the bar down and a negative one moves it up; each piece takes
            ' the host's full width.
            .SetBounds(0, .Top + Twips, mHostPane.Width, 2)
        End With
        With mTopPane
            .SetBounds(0, 0, mHostPane.Width, Utility.Max(mSplitBar.Top, 0))
        End With
        ' This must stay last because it reads the top pane's height just set above; e.g. host
        ' 2000 high, bar Top 800, Twips 100: the bar moves to 900, and if the top pane takes 900
        ' this pane starts at 902 with height 2000 - (900 + 2) = 1098.
        With mBottomPane
            .SetBounds(0, mSplitBar.Top + mSplitBar.Height, mHostPane.Width, Utility.Max(mHostPane.Height - (mTopPane.Height + mSplitBar.Height), 0))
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

    Public Property BottomPane() As Object
        Get
            BottomPane = mBottomPane
        End Get
        Set(ByVal value As Object)
            mBottomPane = value
        End Set
    End Property

    Public Property TopPane() As Object
        Get
            TopPane = mTopPane
        End Get
        Set(ByVal value As Object)
            mTopPane = value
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
