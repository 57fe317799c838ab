' Hosts a reference control in a form and passes every event it raises up to an owning
' ctlReference held in objParent. The caller fills the public fields and calls Init, which copies
' them onto the embedded control, calls InitReference, and sizes the form from the control's
' computed size plus its borders, with optional position and size overrides. Each event handler
' forwards its arguments unchanged to the matching Wrap method on objParent. ByRef arguments are
' passed through, so the parent's answers reach the control. On close, the form asks the control
' whether it may exit and then copies its SysRowID back for the caller to read.
Imports CommonDBLayer

Public Class frmRefModal

    ''' <summary>
    ''' This must be set before the control raises any event, because every handler below calls into
    ''' it without checking for Nothing.
    ''' </summary>
    Public objParent As TorviLin.ctlReference
    Public TableNumber As Long
    Public Default2New As Boolean
    Public Default2Replicate As Boolean
    Public HelpFile As String
    Public objNewDefaults As DefFields
    Public SilentCount As Boolean
    Public SilentSort As Boolean
    ''' <summary>
    ''' Declared as Object so the caller can pass whatever row ID it holds. After a permitted close
    ''' it holds the control's final SysRowID.
    ''' </summary>
    Public SysRowID As Object
    Public ViewOnly As Boolean
    Public intDBType As Integer
    Public InitDir As String
    Public WhereClause As String
    Public WildChar As String
    Public HideAdd As Boolean
    Public HideReplicate As Boolean
    Public HideDelete As Boolean
    Public HidePrint As Boolean
    Public MaxRows As Long
    Public UseQueryBuilder As Boolean
    Public UseLetters As Boolean
    Public objSWCommonDB As clsCommonDBLayer
    Public objQBCommonDB As clsCommonDBLayer
    Public objRefCommonDB As clsCommonDBLayer
    Public UseSWFields As Boolean
    Public QBLevelToShow As ValvoTo.CommonQuery.LevelType
    Public MyIcon As Icon
    Public MailUserName As String
    Public MailPassword As String
    Public MailLogonUI As Boolean
    Public MailToCol_ID As Long
    Public Flags As String
    Public CustomTabs As String
    ''' <summary>
    ''' These four override the size and position computed in Init, but only when greater than zero,
    ''' so their default of 0 keeps the computed layout.
    ''' </summary>
    Public NewTop As Long
    Public NewLeft As Long
    Public NewWidth As Long
    Public NewHeight As Long
    Public FirstName As String
    Public LastName As String
    Public StationID As String
    Public ExitLeft As Boolean

    Private Sub ctlReference1_AfterLetterAdd(ByVal v_lngTableNumber As Long, ByVal v_lngLetterID As Long, ByVal v_strRowID As String) Handles ctlReference1.AfterLetterAdd

        objParent.WrapAfterLetterAdd(v_lngTableNumber, v_lngLetterID, v_strRowID)

    End Sub

    ''' <summary>
    ''' The flag is passed on by reference, so whatever objParent leaves in r_blnContinueWithEdit is
    ''' what the control sees when this handler returns. The same holds for every ByRef argument in
    ''' the handlers below.
    ''' </summary>
    Private Sub ctlReference1_BeforeEdit(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByRef r_blnContinueWithEdit As Boolean) Handles ctlReference1.BeforeEdit

        objParent.WrapBeforeEdit(lngTableNumber, r_objSW, r_blnContinueWithEdit)

    End Sub

    Private Sub ctlReference1_BeforeNew(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByVal v_blnReplicate As Boolean) Handles ctlReference1.BeforeNew

        objParent.WrapBeforeNew(lngTableNumber, r_objSW, v_blnReplicate)

    End Sub

    Private Sub ctlReference1_ButtonClick(ByVal lngTableNumber As Long, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW) Handles ctlReference1.ButtonClick

        objParent.WrapButtonClick(lngTableNumber, strColumnName, r_objSW)

    End Sub

    Private Sub ctlReference1_ChangeBaseProperties(ByVal v_lngTableNumber As Long, ByRef r_arrFieldProp As Object, ByVal v_blnFields As Boolean, ByVal v_blnGrids As Boolean) Handles ctlReference1.ChangeBaseProperties

        objParent.WrapChangeBaseProperties(v_lngTableNumber, r_arrFieldProp, v_blnFields, v_blnGrids)

    End Sub

    Private Sub ctlReference1_CheckForAddOnTheFly(ByVal v_lngTableNumber As Long, ByRef OK2Add As Boolean) Handles ctlReference1.CheckForAddOnTheFly

        objParent.WrapCheckForAddOnTheFly(v_lngTableNumber, OK2Add)

    End Sub

    Private Sub ctlReference1_CheckForLookup(ByVal v_lngTableNumber As Long, ByRef OK2ForLookup As Boolean, ByRef r_blnReadOnly As Boolean) Handles ctlReference1.CheckForLookup

        objParent.WrapCheckForLookup(v_lngTableNumber, OK2ForLookup, r_blnReadOnly)

    End Sub

    ''' <summary>
    ''' Closing through Me.Close still runs FormClosing, so the control's exit check and the
    ''' SysRowID copy-back apply here too.
    ''' </summary>
    Private Sub ctlReference1_CommandExit() Handles ctlReference1.CommandExit
        Me.Close()
    End Sub

    Private Sub ctlReference1_DefaultSearch(ByVal lngTableNumber As Long, ByRef arrSearch As Object) Handles ctlReference1.DefaultSearch

        objParent.WrapDefaultSearch(lngTableNumber, arrSearch)

    End Sub

    ''' <summary>
    ''' Unlike most handlers, r_objSW is taken ByVal here, so the parent cannot hand the control a
    ''' different object through this argument.
    ''' </summary>
    Private Sub ctlReference1_ExtraButtonClick(ByVal lngTableNumber As Long, ByVal strFieldKey As String, ByVal strFieldKeyType As String, ByVal varValue As Object, ByVal r_objSW As TorviLin.clsSW) Handles ctlReference1.ExtraButtonClick

        objParent.WrapExtraButtonClick(lngTableNumber, strFieldKey, strFieldKeyType, varValue, r_objSW)

    End Sub

    Private Sub ctlReference1_FillingOfGrid(ByVal v_lngTableNumber As Long, ByVal v_strGridName As String, ByVal v_strFieldName As String, ByRef r_objRow As Object, ByRef r_varValue As Object) Handles ctlReference1.FillingOfGrid

        objParent.WrapFillingOfGrid(v_lngTableNumber, v_strGridName, v_strFieldName, r_objRow, r_varValue)

    End Sub

    Private Sub ctlReference1_FillUDFGrid(ByVal v_lngTableNumber As Long, ByVal v_strGridName As String, ByRef r_objSW As TorviLin.clsSW, ByRef r_arrdata As Object) Handles ctlReference1.FillUDFGrid

        objParent.WrapFillUDFGrid(v_lngTableNumber, v_strGridName, r_objSW, r_arrdata)

    End Sub

    Private Sub ctlReference1_JustAfterDelete(ByVal lngTableNumber As Long, ByVal strFieldKey As String, ByVal strKey As String, ByRef bolOK2Delete As Boolean, ByVal v_lngParentTableNumber As Long) Handles ctlReference1.JustAfterDelete

        objParent.WrapJustAfterDelete(lngTableNumber, strFieldKey, strKey, bolOK2Delete, v_lngParentTableNumber)

    End Sub

    Private Sub ctlReference1_JustAfterSave(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String) Handles ctlReference1.JustAfterSave

        objParent.WrapJustAfterSave(lngTableNumber, r_objSW, strActivity)

    End Sub

    Private Sub ctlReference1_JustBeforeCancel(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String) Handles ctlReference1.JustBeforeCancel

        objParent.WrapJustBeforeCancel(lngTableNumber, r_objSW, strActivity)

    End Sub

    Private Sub ctlReference1_JustBeforeDelete(ByVal lngTableNumber As Long, ByVal strFieldKey As String, ByVal strKey As String, ByRef bolOK2Delete As Boolean, ByVal v_lngParentTableNumber As Long) Handles ctlReference1.JustBeforeDelete

        objParent.WrapJustBeforeDelete(lngTableNumber, strFieldKey, strKey, bolOK2Delete, v_lngParentTableNumber)

    End Sub

    Private Sub ctlReference1_JustBeforeImportOfEachRecord(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByRef r_blnContinueWithImportOfThisRecord As Boolean) Handles ctlReference1.JustBeforeImportOfEachRecord

        objParent.WrapJustBeforeImportOfEachRecord(lngTableNumber, r_objSW, r_blnContinueWithImportOfThisRecord)

    End Sub

    Private Sub ctlReference1_JustBeforeLetterMerge(ByVal v_lngTableNumber As Long, ByVal v_lngLetterID As Long, ByVal v_strRowID As String, ByVal v_strLetterSubject As String, ByVal v_strLetterBody As String, ByVal v_blnEMail As Boolean, ByVal v_blnPrint As Boolean, ByVal v_blnFirstTime As Boolean) Handles ctlReference1.JustBeforeLetterMerge

        objParent.WrapJustBeforeLetterMerge(v_lngTableNumber, v_lngLetterID, v_strRowID, v_strLetterSubject, v_strLetterBody, v_blnEMail, v_blnPrint, v_blnFirstTime)

    End Sub

    Private Sub ctlReference1_JustBeforeLock(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String, ByRef r_blnLock As Boolean) Handles ctlReference1.JustBeforeLock

        objParent.WrapJustBeforeLock(lngTableNumber, r_objSW, strActivity, r_blnLock)

    End Sub

    Private Sub ctlReference1_JustBeforeMerge(ByVal lngTableNumber As Long, ByVal strFieldKey As String, ByVal strKey As String, ByVal OriginalValue As Object, ByVal NewValue As Object, ByRef OK2Merge As Boolean) Handles ctlReference1.JustBeforeMerge

        objParent.WrapJustBeforeMerge(lngTableNumber, strFieldKey, strKey, OriginalValue, NewValue, OK2Merge)

    End Sub

    ''' <summary>
    ''' Although the flag is named OK2Merge, it is sent to WrapJustBeforeReplace and not to
    ''' WrapJustBeforeMerge.
    ''' </summary>
    Private Sub ctlReference1_JustBeforeReplace(ByVal lngTableNumber As Long, ByVal strFieldKey As String, ByVal strKey As String, ByVal OriginalValue As Object, ByVal NewValue As Object, ByRef OK2Merge As Boolean) Handles ctlReference1.JustBeforeReplace

        objParent.WrapJustBeforeReplace(lngTableNumber, strFieldKey, strKey, OriginalValue, NewValue, OK2Merge)

    End Sub

    Private Sub ctlReference1_JustBeforeSave(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String) Handles ctlReference1.JustBeforeSave

        objParent.WrapJustBeforeSave(lngTableNumber, r_objSW, strActivity)

    End Sub

    ''' <summary>
    ''' This is the control's Load event, not the form's. Every argument is ByRef, so the parent can
    ''' set the table number, default fields, title, init object and custom merge fields the control
    ''' starts with.
    ''' </summary>
    Private Sub ctlReference1_Load(ByRef r_lngTableNumber As Long, ByRef r_objNewDefaults As TorviLin.DefFields, ByRef r_Title As String, ByRef r_objSWInit As TorviLin.clsSWInit, ByRef r_colCustomMergeFields As Microsoft.VisualBasic.Collection) Handles ctlReference1.Load

        objParent.WrapLoad(r_lngTableNumber, r_objNewDefaults, r_Title, r_objSWInit, r_colCustomMergeFields)

    End Sub

    Private Sub ctlReference1_LoadAfterInit(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW) Handles ctlReference1.LoadAfterInit

        objParent.WrapLoadAfterInit(lngTableNumber, r_objSW)

    End Sub

    Private Sub ctlReference1_ReCalc(ByVal lngTableNumber As Long, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String) Handles ctlReference1.ReCalc

        objParent.WrapReCalc(lngTableNumber, bolCheckAll, strColumnName, r_objSW, strActivity)

    End Sub

    Private Sub ctlReference1_SpinChange(ByVal lngTableNumber As Long, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW, ByVal blnSpinUp As Boolean) Handles ctlReference1.SpinChange

        objParent.WrapSpinChange(lngTableNumber, strColumnName, r_objSW, blnSpinUp)

    End Sub

    Private Sub ctlReference1_SWGotFocus(ByVal lngTableNumber As Long, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String) Handles ctlReference1.SWGotFocus

        objParent.WrapSWGotFocus(lngTableNumber, strColumnName, r_objSW, strActivity)

    End Sub

    Private Sub ctlReference1_UnLoad(ByVal v_lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByRef r_blnContinueWithUnload As Boolean) Handles ctlReference1.UnLoad

        ' The parent can stop the control from unloading by clearing r_blnContinueWithUnload.
        objParent.WrapUnload(v_lngTableNumber, r_objSW, r_blnContinueWithUnload)

    End Sub

    Private Sub ctlReference1_ValidInput(ByVal lngTableNumber As Long, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW, ByRef bolValid As Boolean, ByVal strActivity As String) Handles ctlReference1.ValidInput

        objParent.WrapValidInput(lngTableNumber, bolCheckAll, strColumnName, r_objSW, bolValid, strActivity)

    End Sub


    ''' <summary>
    ''' The fields not set here keep their language defaults (False, 0 or Nothing). SysRowID starts
    ''' as an empty string, which Init treats as "no row given".
    ''' </summary>
    Public Sub New()
        ' This call is required by the Win Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Default2New = False
        ViewOnly = False
        SysRowID = ""
        WhereClause = ""
        NewTop = 0
        NewLeft = 0
        NewHeight = 0
        NewWidth = 0
    End Sub

    Private Sub frmRefModal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Each key that reaches the form's KeyDown goes to the control's HotKeys with its key code
        ' and event args; the third argument is always Nothing.
        ctlReference1.HotKeys(e.KeyCode, e, Nothing)
    End Sub

    ''' <summary>
    ''' Nothing in the form's own events calls this, so the caller must call Init after filling the
    ''' public fields. The sizing below depends on CalcWidth and CalcHeight, which are read only
    ''' after InitReference.
    ''' </summary>
    Public Sub Init()

        Icon = MyIcon
        With ctlReference1
            .Top = 0
            .Left = 0
            .objSWCommonDB = objSWCommonDB
            .objQBCommonDB = objQBCommonDB
            .intDBType = intDBType
            .objRefCommonDB = objRefCommonDB
            .Default2New = Default2New
            .Default2Replicate = Default2Replicate
            .HelpFile = HelpFile
            .objNewDefaults = objNewDefaults
            ' A blank or whitespace-only ID is not forwarded, so the control keeps its own
            ' SysRowID. With the constructor's "" default, no row is passed in.
            If Trim(SysRowID) <> "" Then
                .SysRowID = SysRowID
            End If
            .ViewOnly = ViewOnly
            .WhereClause = WhereClause
            .ExitLeft = ExitLeft
            .UseQueryBuilder = UseQueryBuilder
            .UseLetters = UseLetters
            .InitDir = InitDir
            .HideAdd = HideAdd
            .HideReplicate = HideReplicate
            .HideDelete = HideDelete
            .HidePrint = HidePrint
            .MaxRows = MaxRows
            .UseSWFields = UseSWFields
            .SilentCount = SilentCount
            .SilentSort = SilentSort
            .Flags = Flags
            .CustomTabs = CustomTabs
            .StationID = StationID
            .FirstName = FirstName
            .LastName = LastName
            .MailLogonUI = MailLogonUI
            .MailPassword = MailPassword
            .MailToCol_ID = MailToCol_ID
            .MailUserName = MailUserName
            .TableNumber = TableNumber
            ' All properties are assigned before InitReference, so it runs with the full
            ' configuration.
            .InitReference()

            ' The form keeps its current Left and Top and takes the control's computed size plus
            ' borders. For example, a CalcWidth of 600 with BordersHorizontal of 16 gives a form
            ' width of 616.
            SetBounds(Left, Top, .CalcWidth + .BordersHorizontal, .CalcHeight + .BordersVertical)

        End With

        ' The overrides are applied after the computed sizing, so they win. For example, a
        ' NewWidth of 800 replaces 616, while 0 or a negative value leaves 616 in place.
        If NewTop > 0 Then Top = NewTop

        If NewLeft > 0 Then Left = NewLeft

        If NewWidth > 0 Then Width = NewWidth

        If NewHeight > 0 Then Height = NewHeight

    End Sub

    Private Sub frmRefModal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' When the control refuses, the close is cancelled and SysRowID keeps its earlier value.
        If Not ctlReference1.OK2Exit(True) Then
            e.Cancel = True
            Exit Sub
        End If
        ' This runs only when closing is allowed, so the caller sees the row ID the control ended
        ' on.
        SysRowID = ctlReference1.SysRowID

    End Sub

    Private Sub frmRefModal_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' The control is given the form's outer Width and Height, not its client size.
        ctlReference1.SetBounds(0, 0, Width, Height)

    End Sub

    Private Sub frmRefModal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form's Load fires on first display, so when the caller ran Init before showing the
        ' form, the control is already configured when ResizeControl runs.
        ctlReference1.ResizeControl(0, 0)

    End Sub

End Class
