' Hosts the CtlReference1 grid control for one numbered table and forwards each control event to a
' matching SW* routine, passing along the shared clsSystem. The caller sets the public fields and
' then shows the form. Form_Load copies those fields onto the control, picks its database layers,
' applies add, delete and view limits by table number, calls InitReference and sizes the form to
' fit. Lookup tables 23, 51, 85 and 87 store the picked key in a global and close the form. Every
' close goes through OK2Exit.
Option Compare Text

Imports CommonSystem
Imports CommonDBLayer
Imports TorviLin
Imports CyraFen
Imports CyleNix

Partial Public Class frmSW
    ''' <summary>
    ''' Set only by the constructor; every event handler passes it to the SW* routines.
    ''' </summary>
    Dim Sys As clsSystem
    ''' <summary>
    ''' Read throughout Form_Load, so it must be set before the form is shown.
    ''' </summary>
    Public TableNumber As Long
    ''' <summary>
    ''' Copied to the control only when non-empty, so an empty value leaves the control's own filter
    ''' in place.
    ''' </summary>
    Public WhereClause As String
    Public WhereClauseInitial As String
    ''' <summary>
    ''' Form_Load can force this to True for table 11 no matter what the caller set.
    ''' </summary>
    Public ViewOnly As Boolean
    Public FormOnly As Boolean
    Public Default2New As Boolean
    Public Default2Search As Boolean
    Public HideAdd As Boolean
    Public HideDelete As Boolean
    ''' <summary>
    ''' Passed through to SWButtonClick on every button click from tables other than the lookup
    ''' tables.
    ''' </summary>
    Public TagVariant As Object
    Public Title As String
    Public NewCaption As String
    ''' <summary>
    ''' Form_Load takes its database layers from Sys rather than from this field. Form_Unload sets
    ''' it to Nothing.
    ''' </summary>
    Public objCommonDB As clsCommonDBLayer
    Public objRefCommonDB As clsCommonDBLayer
    Public objNewDefaults As New DefFields

    Private Const pARRFIELD As Integer = 0
    Private Const pARRVALUE As Integer = 1
    Private Const pARRENABLED As Integer = 2
    Private Const pARRLOOKUP As Integer = 3
    Private Const pARRCHANGED As Integer = 4

    Private Sub CtlReference1_BeforeNew1(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByVal v_blnReplicate As Boolean) Handles CtlReference1.BeforeNew
        SWBeforeNew(Sys, lngTableNumber, r_objSW)
    End Sub

    Private Sub CtlReference1_ButtonClick(ByVal lngTableNumber As Long, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW) Handles CtlReference1.ButtonClick
        Dim blnRefresh As Boolean
        Dim WhereClause As String

        blnRefresh = False
        WhereClause = ""

        ' For lookup tables, the chosen record's key is put in a global and the form closes. For
        ' example, tables 51 and 85 both yield ShipmentID.
        If lngTableNumber = 23 Then
            g_lngHazMatID = r_objSW.DefField("HazMatID").Value
            Me.Close()
        ElseIf lngTableNumber = 51 Or lngTableNumber = 85 Then
            g_lngShipmentID = r_objSW.DefField("ShipmentID").Value
            Me.Close()
        ElseIf lngTableNumber = 87 Then
            g_lngZipNum = r_objSW.DefField("ZipNum").Value
            Me.Close()
        Else
            ' The local WhereClause shadows the public field. SWButtonClick may fill it or set
            ' blnRefresh, and the branches below act on whichever it returns.
            SWButtonClick(Sys, lngTableNumber, strColumnName, r_objSW, WhereClause, TagVariant, Me, blnRefresh)
            If Len(WhereClause) > 0 Then
                ' The returned filter is used for this one RefreshGrid and then cleared, so later
                ' refreshes run without it.
                CtlReference1.WhereClause = WhereClause
                CtlReference1.RefreshGrid()
                CtlReference1.WhereClause = ""
            ElseIf blnRefresh = True Then
                ' Table 83 gets a full grid reload, while other tables only get Refresh.
                If lngTableNumber = 83 Then
                    CtlReference1.RefreshGrid()
                Else
                    CtlReference1.Refresh()
                End If
            End If
        End If
    End Sub

    Private Sub ctlReference1_CommandExit() Handles CtlReference1.CommandExit
        Me.Close()
    End Sub

    Private Sub ctlReference1_JustAfterSave(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String) Handles CtlReference1.JustAfterSave
        SWJustAfterSave(Sys, lngTableNumber, r_objSW, strActivity)
    End Sub

    Private Sub ctlReference1_JustBeforeDelete(ByVal lngTableNumber As Long, ByVal strFieldKey As Object, ByVal strKey As String, ByRef bolOK2Delete As Boolean, ByVal v_lngParentTableNumber As Long) Handles CtlReference1.JustBeforeDelete
        SWJustBeforeDelete(Sys, lngTableNumber, strFieldKey, strKey, bolOK2Delete)
    End Sub

    Private Sub ctlReference1_JustBeforeImportOfEachRecord(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByRef r_blnContinueWithImportOfThisRecord As Boolean) Handles CtlReference1.JustBeforeImportOfEachRecord
        SWJustBeforeImportOfEachRecord(Sys, lngTableNumber, r_objSW, r_blnContinueWithImportOfThisRecord)
    End Sub

    Private Sub ctlReference1_Load(ByRef v_lngTableNumber As Long, ByRef r_objNewDefaults As DefFields, ByRef r_Title As String, ByRef r_objSWInit As TorviLin.clsSWInit, ByRef r_colCustomMergeFields As Microsoft.VisualBasic.Collection) Handles CtlReference1.Load
        ' A property passed ByRef is copied back after the call, so SWLoad can change the init
        ' WhereClause. The custom merge fields are not forwarded.
        SWLoad(Sys, v_lngTableNumber, r_objNewDefaults, r_objSWInit.WhereClause, r_Title)
    End Sub

    Private Sub ctlReference1_LoadAfterInit(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW) Handles CtlReference1.LoadAfterInit
        SWLoadAfterInit(Sys, lngTableNumber, r_objSW)
    End Sub

    Private Sub ctlReference1_ReCalc(ByVal lngTableNumber As Long, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String) Handles CtlReference1.ReCalc
        SWReCalc(Sys, lngTableNumber, bolCheckAll, strColumnName, r_objSW)
    End Sub

    Private Sub ctlReference1_ValidInput(ByVal lngTableNumber As Long, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW, ByRef bolValid As Boolean, ByVal strActivity As String) Handles CtlReference1.ValidInput
        SWValidInput(Sys, lngTableNumber, bolCheckAll, strColumnName, r_objSW, bolValid)
    End Sub

    Private Sub Form_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Closing is left to Timer1's tick instead of being done inside the Activated handler.
        If CtlReference1.UnloadForm Then
            Timer1.Enabled = True
        End If
        CtlReference1.Refresh()
    End Sub

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        CtlReference1.HotKeys(e.KeyCode, e, Nothing)
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objLoadingForm As frmLoading

        ' DoEvents lets the loading form paint before the slow setup below, and every path later
        ' closes it.
        objLoadingForm = New frmLoading
        objLoadingForm.Show()
        Application.DoEvents()
        With CtlReference1
            .Top = 0
            .Left = 0
            .intDBType = Sys.DBType
            Select Case TableNumber
                ' For these tables, SW data comes from the haz database and the query builder uses
                ' the main one. intDBType then overrides Sys.DBType: it becomes 0 when HazDataPath
                ' is non-blank after Trim, and 2 otherwise, so a value of "  " gives 2.
                Case 11, 14, 15, 16, 17, 18, 19, 20, 23, 27, 34, 37, 38, 39, 43, 44, 46, 70, 73, 74, 80, 81, 82, 83, 84, 86, 87, 88, 101, 107, 113, 114, 118, 119, 125, 126, 132
                    .objSWCommonDB = Sys.objHazCommonDB
                    .objQBCommonDB = Sys.objCommonDB
                    .intDBType = IIf(Len(Trim(Sys.Value("HazDataPath"))) > 0, 0, 2)
                Case Else
                    .objSWCommonDB = Sys.objCommonDB
                    .objQBCommonDB = Sys.objCommonDB
            End Select
            .objRefCommonDB = Sys.objRefCommonDB
            If Len(WhereClause) > 0 Then .WhereClause = WhereClause
            If Len(WhereClauseInitial) > 0 Then .WhereClauseInitial = WhereClauseInitial
            ' The caller's flags are applied first. The table rules below can only force them to
            ' True, never clear them.
            .HideAdd = HideAdd
            .HideDelete = HideDelete
            Select Case TableNumber
                ' Table 25 is in the range and in the list, so HideAdd becomes True. Table 30 is
                ' in the range but not the list, so it keeps the caller's value.
                Case 22 To 41
                    Select Case TableNumber
                        Case 22, 25, 26, 28, 35, 36, 40, 41
                            .HideAdd = True
                    End Select
            End Select

            Select Case TableNumber
                Case 31, 50
                    .HideAdd = True
                    .HideDelete = True
            End Select
            ' Table 11 stays editable only for the ADMIN user who also passes IsMasterPass. Under
            ' Option Compare Text, "admin" matches as well.
            If TableNumber = 11 And (Sys.objSecurity.UserID <> "ADMIN" Or Not IsMasterPass(Sys, False)) Then ViewOnly = True

            Select Case TableNumber
                Case 5, 28
                Case 35
            End Select
            .ViewOnly = ViewOnly

            .FormOnly = FormOnly
            .UseSWFields = True
            .Default2New = Default2New
            .Default2Search = Default2Search
            .Title = Title
            .SilentCount = True
            ' Import uses the same ADMIN plus master-password test as the table 11 edit rule.
            .UseImport = (Sys.objSecurity.UserID = "ADMIN" And IsMasterPass(Sys, False))
            .HelpFile = AppPath() & "\hazhelp.chm"
            .objNewDefaults = objNewDefaults
            .UseQueryBuilder = Sys.g_blnQueryBuilder
            ' InitReference must come after all the assignments above, because it builds the
            ' control from them.
            .TableNumber = TableNumber
            .InitReference()

            ' If init asks to unload, the form shrinks to zero size, and the Activated handler
            ' starts the timer that closes it.
            If CtlReference1.UnloadForm Then
                Me.Height = 0
                Me.Width = 0
                objLoadingForm.Close()
            Else
                ' The form's outer size is the control's calculated size plus the border
                ' allowances. The control is then stretched to the whole form.
                Me.SetBounds(Me.Left, Me.Top, .CalcWidth + .BordersHorizontal, .CalcHeight + .BordersVertical)
                .Width = .CalcWidth
                .Height = .CalcHeight
                objLoadingForm.Close()
                If Len(NewCaption) > 0 Then Me.Text = NewCaption
                CtlReference1.SetBounds(0, 0, Me.Width, Me.Height)
                ' An MDI child is maximized; a standalone form is centered on its parent.
                If Me.IsMdiChild Then
                    WindowState = FormWindowState.Maximized
                Else
                    CenterToParent()
                End If
            End If

        End With
    End Sub

    Private Sub Form_QueryUnload(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' This covers every close path, including the timer, lookups and CommandExit. If the
        ' control refuses to exit, the form stays open.
        If Not CtlReference1.OK2Exit(True) Then e.Cancel = True
    End Sub

    Private Sub Form_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the control filling the whole form after any resize.
        CtlReference1.SetBounds(0, 0, Me.Width, Me.Height)
    End Sub

    Private Sub Form_Unload(ByVal Cancel As Integer)
        objCommonDB = Nothing
    End Sub

    ''' <summary>
    ''' Stores the shared system object and resets ViewOnly and FormOnly before the caller sets the
    ''' other fields.
    ''' </summary>
    Public Sub New(ByRef r_objSW As clsSystem)
        MyBase.New()
        InitializeComponent()
        Sys = r_objSW
        ViewOnly = False
        FormOnly = False
    End Sub

    ''' <summary>
    ''' The timer is never disabled, so if OK2Exit refuses, each tick tries Close again.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Me.Close()
    End Sub

    Private Sub CtlReference1_ChangeMainGrid(ByVal v_lngTableNumber As Long, ByRef r_arrGridColumns As Object) Handles CtlReference1.ChangeMainGrid
        SWChangeMainGrid(Sys, v_lngTableNumber, r_arrGridColumns)
    End Sub

    Private Sub CtlReference1_DefaultSearch(ByVal lngTableNumber As Long, ByRef arrSearch As Object) Handles CtlReference1.DefaultSearch
        SWDefaultSearch(Sys, lngTableNumber, arrSearch)
    End Sub

    Private Sub CtlReference1_ShowHelp(ByVal v_strHelpFile As String, ByVal v_lngHelpContextID As Long) Handles CtlReference1.ShowHelp
        ' Only the context ID is forwarded, converted to a string. The help file argument is not
        ' passed on.
        ShowHelp(Me, ToolTip1, CStr(v_lngHelpContextID), False, False)
    End Sub
End Class
