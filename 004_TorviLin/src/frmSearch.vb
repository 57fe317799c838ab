' Hosts a ctlSearch control in a form, passing settings in and reading results back. The caller
' fills the public fields and then calls ShowSearch, which copies them into the control, shows it
' and sizes the form to fit it. When the control raises CommandExit, the form copies SearchByOR,
' OK2Search, arrSearch, MaxRows and ResetSearch back into its own fields and closes, so the caller
' reads those fields after closing.
Imports ZenveTec
Imports CommonDBLayer

Public Class frmSearch
    Public intDBType As Integer
    Public objRefCommonDB As clsCommonDBLayer
    Public objSWCommonDB As clsCommonDBLayer
    Public TableNumber As Long
    Public WildChar As String
    Public Flags As String
    Public arrSearch As Object
    Public strTitle As String
    Public MaxRows As Long
    Public IsEmptySearch As Boolean
    Public HelpFile As String
    Public SearchContextID As Long
    Public SearchByOR As Boolean
    Public ResetSearch As Boolean
    Public OK2Search As Boolean
    Public MyIcon As Icon

    Private Sub frmSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = MyIcon
    End Sub
    Public Sub ShowSearch()
        Dim lngBorderGap As Long
        Dim lngTitleBar As Long
        ' When GetBorders returns False, fixed fallback sizes are used instead.
        If Not GetBorders(Me, lngBorderGap, lngTitleBar) Then
            lngBorderGap = 7&   'DEFAULT .NET Toolbar
            lngTitleBar = 25&   'DEFAULT .NET Titlebar
        End If

        ' For example, the fallback title bar of 25 becomes 32, so the form's height is the
        ' control's height plus 32.
        lngTitleBar = lngTitleBar + 7&
        Me.Text = "Search Condition On " & strTitle
        With ctlSearch1
            .intDBType = intDBType
            .objRefCommonDB = objRefCommonDB
            .objSWCommonDB = objSWCommonDB
            .TableNumber = TableNumber
            .WildChar = WildChar
            .Flags = Flags
            .MaxRows = MaxRows
            .IsEmptySearch = IsEmptySearch 'SO QUERY BUILDER WON'T SEARCH ON 1ST OPEN
            .HelpFile = HelpFile
            .SearchContextID = SearchContextID
            .ResetSearch = ResetSearch
            .arrSearch = arrSearch
        End With

        ' Runs only after every setting above has been copied, so the control shows with the
        ' caller's values.
        ctlSearch1.ShowSearch()
        Me.Height = ctlSearch1.Height + lngTitleBar
    End Sub

    Private Sub ctlSearch1_CommandExit(ByRef r_objSearch As ctlSearch) Handles ctlSearch1.CommandExit
        SearchByOR = ctlSearch1.SearchByOR
        OK2Search = ctlSearch1.OK2Search
        arrSearch = ctlSearch1.arrSearch
        MaxRows = ctlSearch1.MaxRows
        ResetSearch = ctlSearch1.ResetSearch
        Me.Close()
    End Sub
End Class
