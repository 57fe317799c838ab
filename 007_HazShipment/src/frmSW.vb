' Shows the Screen Wizard control CtlReference1 for the one table chosen by TableNumber, and
' passes each of the control's events on to shared SW routines along with the system object Sys.
' The caller sets the public fields before the form loads. Form_Load copies them onto the control,
' picks its database layers, calls InitReference and then sizes the form from the control's
' calculated dimensions. Clicks on tables 23, 51, 85 and 87 store the chosen record's key in a
' global and close the form. Every close passes through OK2Exit, which can cancel it.
Imports TorviLin
Imports CommonSystem
Imports CommonDBLayer

Public Class frmSW

    ''' <summary>
    ''' Set only by the constructor and passed to every SW routine and to Form_Load's database and
    ''' security lookups, so it must be set before the form loads.
    ''' </summary>
    Private Sys As clsSystem
    Public TableNumber As Long 'Points to the Screen Wizard that should be generated.
    Public WhereClause As String ' Initially sets a where clause
    Public WhereClauseInitial As String
    Public ViewOnly As Boolean
    Public FormOnly As Boolean
    Public Default2New As Boolean
    Public Default2Search As Boolean
    Public HideAdd As Boolean
    Public HideDelete As Boolean
    Public TagVariant As Object
    Public Title As String
    Public NewCaption As String
    Public objCommonDB As clsCommonDBLayer
    Public objRefCommonDB As clsCommonDBLayer
    ''' <summary>
    ''' Handed to the control in Form_Load before InitReference, so defaults must be added before
    ''' the form loads.
    ''' </summary>
    Public objNewDefaults As New DefFields

    Private Const pARRFIELD As Integer = 0
    Private Const pARRVALUE As Integer = 1
    Private Const pARRENABLED As Integer = 2
    Private Const pARRLOOKUP As Integer = 3
    Private Const pARRCHANGED As Integer = 4

    ''' <summary>
    ''' v_blnReplicate is not passed on, so SWBeforeNew behaves the same for replicated and plain
    ''' new records.
    ''' </summary>
    Private Sub CtlReference1_BeforeNew1(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByVal v_blnReplicate As Boolean) Handles CtlReference1.BeforeNew
        SWBeforeNew(Sys, lngTableNumber, r_objSW)
    End Sub

    Private Sub CtlReference1_ButtonClick(ByVal lngTableNumber As Long, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW) Handles CtlReference1.ButtonClick
        Dim SomethingChanged As Boolean
        Dim strNewWhereClause As String
        strNewWhereClause = ""
        ' For these tables the selected record's key is written to a global and the form closes at
        ' once, so SWButtonClick never runs and no refresh follows.
        If lngTableNumber = 23 Then
            g_lngHazMatID = r_objSW.DefField("HazMatID").Value
            Me.Close()
            Exit Sub
        ElseIf lngTableNumber = 51 Or lngTableNumber = 85 Then
            g_lngShipmentID = r_objSW.DefField("ShipmentID").Value
            Me.Close()
            Exit Sub
        ElseIf lngTableNumber = 87 Then
            g_lngZipNum = r_objSW.DefField("ZipNum").Value
            Me.Close()
            Exit Sub
        End If
        ' Afterwards, a non-empty strNewWhereClause or a true SomethingChanged decides which
        ' reload runs below; if both are empty or false, nothing is reloaded.
        Call SWButtonClick(Sys, lngTableNumber, strColumnName, r_objSW, strNewWhereClause, TagVariant, Me, SomethingChanged)
        ' A returned filter applies to this one reload only. The caller's clause is restored
        ' afterwards so later refreshes show the original set again.
        If Len(strNewWhereClause) > 0 Then
            CtlReference1.WhereClause = strNewWhereClause
            CtlReference1.RefreshGrid()
            CtlReference1.WhereClause = WhereClause
        ElseIf SomethingChanged Then 'refreshing
            If lngTableNumber = 83 Then
                CtlReference1.RefreshGrid()
            Else
                CtlReference1.Refresh()
            End If
        End If
    End Sub

    Private Sub ctlReference1_CommandExit() Handles CtlReference1.CommandExit
        Me.Close()
    End Sub

    Private Sub ctlReference1_JustAfterSave(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String) Handles CtlReference1.JustAfterSave
        Call SWJustAfterSave(Sys, lngTableNumber, r_objSW, strActivity)
    End Sub

    Private Sub ctlReference1_JustBeforeDelete(ByVal lngTableNumber As Long, ByVal strFieldKey As Object, ByVal strKey As String, ByRef bolOK2Delete As Boolean, ByVal v_lngParentTableNumber As Long) Handles CtlReference1.JustBeforeDelete
        Call SWJustBeforeDelete(Sys, lngTableNumber, strFieldKey, strKey, bolOK2Delete)
    End Sub

    Private Sub ctlReference1_JustBeforeImportOfEachRecord(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByRef r_blnContinueWithImportOfThisRecord As Boolean) Handles CtlReference1.JustBeforeImportOfEachRecord
        Call SWJustBeforeImportOfEachRecord(Sys, lngTableNumber, r_objSW, r_blnContinueWithImportOfThisRecord)
    End Sub

    ''' <summary>
    ''' Only the WhereClause of r_objSWInit is passed to SWLoad; r_colCustomMergeFields is ignored
    ''' here.
    ''' </summary>
    Private Sub ctlReference1_Load(ByRef v_lngTableNumber As Long, ByRef r_objNewDefaults As TorviLin.DefFields, ByRef r_Title As String, ByRef r_objSWInit As TorviLin.clsSWInit, ByRef r_colCustomMergeFields As Collection) Handles CtlReference1.Load
        Call SWLoad(Sys, v_lngTableNumber, r_objNewDefaults, r_objSWInit.WhereClause, r_Title)
    End Sub

    Private Sub ctlReference1_LoadAfterInit(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW) Handles CtlReference1.LoadAfterInit
        Call SWLoadAfterInit(Sys, lngTableNumber, r_objSW)
    End Sub

    Private Sub ctlReference1_ReCalc(ByVal lngTableNumber As Long, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String) Handles CtlReference1.ReCalc
        Call SWReCalc(Sys, lngTableNumber, bolCheckAll, strColumnName, r_objSW)
    End Sub

    Private Sub ctlReference1_ValidInput(ByVal lngTableNumber As Long, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW, ByRef bolValid As Boolean, ByVal strActivity As String) Handles CtlReference1.ValidInput
        Call SWValidInput(Sys, lngTableNumber, bolCheckAll, strColumnName, r_objSW, bolValid)
    End Sub

    Private Sub Form_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' UnloadForm is read after InitReference; the close is left to Timer1's tick instead of
        ' being done inside the Activated handler.
        If CtlReference1.UnloadForm Then
            Timer1.Enabled = True
        End If
        Me.CtlReference1.Refresh()
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        CtlReference1.HotKeys(e.KeyCode, e, Nothing)
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DoEvents lets the loading window paint before the slow setup below; both branches after
        ' InitReference close it.
        Dim objFrmLoading As New frmLoading
        objFrmLoading.Show()
        Application.DoEvents()
        With CtlReference1
            .Top = 0
            .Left = 0
            ' The system's database type is the default, and the table list below may override it.
            .intDBType = Me.Sys.DBType
            Select Case TableNumber
                ' For these tables the wizard reads through the Haz database layer, while the
                ' query builder stays on the common layer.
                Case 11, 14, 15, 16, 17, 18, 19, 20, 23, 27, 34, 37, 38, 39, 43, 44, 46, 70, 73, 74, 80, 81, 82, 83, 84, 86, 87, 88, 101, 107, 113, 114, 118, 119, 125, 126, 132
                    .objSWCommonDB = Sys.objHazCommonDB
                    .objQBCommonDB = Sys.objCommonDB
                    ' IIf evaluates both branches but only picks one: a HazDataPath of "C:\Data"
                    ' gives 0, while an empty or all-space value trims to length 0 and gives 2.
                    .intDBType = IIf(Len(Trim(CStr(Sys.Value("HazDataPath")))) > 0, 0, 2) 'for non-Haz Shipper files : SQL=2; DBISAM=0
                Case Else
                    .objSWCommonDB = Sys.objCommonDB
                    .objQBCommonDB = Sys.objCommonDB
            End Select
            .objRefCommonDB = Sys.objRefCommonDB
            If Me.TableNumber = 3 Then
                .SetExtraButton("Assign Users", "Assign Users to this Group!")
            End If
            ' An empty caller value leaves the control's own clause untouched rather than clearing
            ' it.
            If Len(WhereClause) > 0 Then .WhereClause = WhereClause
            If Len(WhereClauseInitial) > 0 Then .WhereClauseInitial = WhereClauseInitial
            .HideAdd = HideAdd
            .HideDelete = HideDelete
            ' These overrides run after the caller's HideAdd and HideDelete are copied, so a
            ' caller cannot re-enable Add or Delete for these tables.
            Select Case TableNumber
                Case 22, 25, 26, 28, 35, 36, 40, 41
                    .HideAdd = True
            End Select
            Select Case TableNumber
                Case 31, 50
                    .HideAdd = True
                    .HideDelete = True
            End Select
            ' VB's And does not short-circuit, so IsMasterPass is called for every table. Table 11
            ' becomes view-only unless the user is ADMIN and the master password check passes, and
            ' this must happen before ViewOnly is copied below.
            If TableNumber = 11 And (Sys.objSecurity.UserID <> "ADMIN" Or HazShipperCommon.IsMasterPass(Sys, False) = False) Then
                ViewOnly = True
            End If
            Select Case TableNumber
                Case 5, 28 '"commodity"

                Case 35 '"locationcode"

            End Select
            .ViewOnly = ViewOnly
            .FormOnly = FormOnly
            .UseSWFields = True
            .Default2New = Default2New
            .Default2Search = Default2Search
            .Title = Title
            .SilentCount = True
            ' This is the same ADMIN plus master password test as for table 11, so import is
            ' offered only to that user.
            .UseImport = Sys.objSecurity.UserID = "ADMIN" And HazShipperCommon.IsMasterPass(Sys, False)
            .HelpFile = HazShipperCommon.AppPath() & "\hazhelp.chm"
            .objNewDefaults = objNewDefaults
            .UseQueryBuilder = Sys.g_blnQueryBuilder
            ' InitReference reads all of the properties set above, so any new setting must be
            ' assigned before this call.
            .TableNumber = TableNumber
            .InitReference()
            ' When initialisation asks to unload, the form shrinks to zero size so nothing shows,
            ' and Form_Activate then starts Timer1 to close it.
            If CtlReference1.UnloadForm Then
                Me.Height = 0
                Me.Width = 0
                objFrmLoading.Close()
            Else
                ' The form's outer size is the control's calculated size plus borders, for example
                ' CalcWidth 800 plus BordersHorizontal 16 gives 816.
                Me.SetBounds(Me.Left, Me.Top, .CalcWidth + .BordersHorizontal, .CalcHeight + .BordersVertical)
                .Width = .CalcWidth
                .Height = .CalcHeight
                objFrmLoading.Close()
                If Len(NewCaption) > 0 Then Me.Text = NewCaption
                ' Me.Width and Me.Height are the form's outer size, so the control is sized past
                ' the client area by the borders. Form_Resize repeats this on every resize.
                CtlReference1.SetBounds(0, 0, Me.Width, Me.Height)
                ' An MDI child fills its parent, so the calculated size only matters for
                ' standalone windows.
                If Me.IsMdiChild Then
                    Me.WindowState = FormWindowState.Maximized
                Else
                    Me.CenterToParent()
                End If
            End If
        End With
    End Sub

    Private Sub Form_QueryUnload(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim x As Boolean
        ' Every close, including those from ButtonClick, CommandExit and Timer1, passes through
        ' here; OK2Exit returning False cancels it.
        x = CtlReference1.OK2Exit(True)
        If x = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub Form_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        CtlReference1.SetBounds(0, 0, Me.Width, Me.Height)
    End Sub

    Private Sub Form_Unload(ByVal Cancel As Integer)
        objCommonDB = Nothing
    End Sub
    ''' <summary>
    ''' The parameter is the system object despite its name; ViewOnly and FormOnly are reset to
    ''' False, and the other flags keep their default False.
    ''' </summary>
    Public Sub New(ByRef r_objSW As clsSystem)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call. 
        Sys = r_objSW
        ViewOnly = False
        FormOnly = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Call Me.Close()
    End Sub

    Private Sub CtlReference1_ChangeMainGrid(ByVal v_lngTableNumber As Long, ByRef r_arrGridColumns As Object) Handles CtlReference1.ChangeMainGrid
        SWChangeMainGrid(Sys, v_lngTableNumber, r_arrGridColumns)
    End Sub

    Private Sub CtlReference1_DefaultSearch(ByVal lngTableNumber As Long, ByRef arrSearch As Object) Handles CtlReference1.DefaultSearch
        SWDefaultSearch(Sys, lngTableNumber, arrSearch)
    End Sub

    Private Sub CtlReference1_ShowHelp(ByVal v_strHelpFile As String, ByVal v_lngHelpContextID As Long) Handles CtlReference1.ShowHelp
        ' The help file path from the event is not used; only the context ID, as a string, is
        ' passed to ShowHelp with ToolTip1.
        ShowHelp(Me, ToolTip1, CStr(v_lngHelpContextID), False, False)
    End Sub

End Class
