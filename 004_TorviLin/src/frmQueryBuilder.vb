' Hosts the query-builder control in a form and passes values both ways. The caller sets the
' public fields, and the form's Load copies them onto the control and then calls Init. When the
' control raises CommandExit, the form copies the control's SQLFrom and SQLWhere back into its own
' fields and closes, so the caller reads the result from the form afterwards. The close is refused
' while the control's OK2Exit is false.
Imports ValvoTo.CommonQuery
Imports CommonDBLayer

Public Class frmQueryBuilder

    ' Variables to be passed to ctlQueryBuilder
    Public objSWCommonDB As clsCommonDBLayer
    Public objQBCommonDB As clsCommonDBLayer
    Public objRefCommonDB As clsCommonDBLayer
    Public DBType As Integer
    ''' <summary>
    ''' Nothing in this form sets it, so the control receives 0 unless the caller assigns it before
    ''' the form loads.
    ''' </summary>
    Public TableNumber As Long  ' Level 3 or 4 only, must be passed in manually.
    Public SearchOnly As Boolean
    Public SQLFrom As String
    Public SQLWhere As String
    Public LevelToShow As LevelType
    Public HelpFile As String
    Public QBContextID As Long
    Public DefaultToTabOrder As Boolean
    Public WhereClause As String
    Public MaxRows As Long
    Public WildChar As String
    Public Flags As String
    Public CustomHiddenFlags As String
    Public UseWhereForJoins As Boolean

    Private Sub ctlQueryBuilder1_CommandExit() Handles ctlQueryBuilder1.CommandExit

        ' The results are copied before Close, so these fields are already updated even if
        ' FormClosing then cancels the close.
        SQLFrom = ctlQueryBuilder1.SQLFrom
        SQLWhere = ctlQueryBuilder1.SQLWhere

        Close()

    End Sub

    Private Sub ctlQueryBuilder1_FillParentTitle(ByVal v_strTitle As String) Handles ctlQueryBuilder1.FillParentTitle

        Text = v_strTitle

    End Sub

    Private Sub frmQueryBuilder_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' This check applies to every close, whether it comes from CommandExit or from the
        ' window's own close button.
        If Not ctlQueryBuilder1.OK2Exit Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    Private Sub frmQueryBuilder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The control can still replace this title later by raising FillParentTitle.
        If SearchOnly Then
            Text = "Advanced / Named Search"
        End If

        With ctlQueryBuilder1
            ' SQLWhere is not sent to the control and only carries its result back. Init runs
            ' after every property is assigned.
            .intDBType = DBType
            .objSWCommonDB = objSWCommonDB
            .objQBCommonDB = objQBCommonDB
            .objRefCommonDB = objRefCommonDB
            .SearchOnly = SearchOnly
            .SQLFrom = SQLFrom
            .LevelToShow = LevelToShow
            .HelpFile = HelpFile
            .QBContextID = QBContextID
            .DefaultToTabOrder = DefaultToTabOrder
            .WhereClause = WhereClause
            .TableNumber = TableNumber
            .MaxRows = MaxRows
            .WildChar = WildChar
            .Flags = Flags
            .CustomHiddenFlags = CustomHiddenFlags
            .UseWhereForJoins = UseWhereForJoins
            .Init()
        End With

    End Sub

    Private Sub frmQueryBuilder_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ctlQueryBuilder1.SetBounds(0, 0, ClientSize.Width, ClientSize.Height)

    End Sub
End Class
