' Declares the state of a reusable user control: designer-managed toolbar and menu items, public
' fields a host sets to configure it, events it exposes to that host, and private working state.
' The private state covers the current table and row, query text pieces, colours, help context IDs
' and late-bound arrays. Index constants fix the slot layout of several Object arrays, so code
' reading and writing those arrays must share them. Only Dispose has logic: it releases the
' designer's component container and then always hands off to the base class. Option Strict Off
' permits late binding and implicit narrowing, which calls on the many Object-typed fields depend
' on.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports CommonDBLayer
Imports ValvoTo.CommonQuery
Imports IxvaRio

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ctlReference

    Inherits UserControl


#Region " Windows Form Designer generated code "

#Region "UI Elements"
    ''' <summary>
    ''' Container for designer-created components; it may be Nothing, so Dispose checks it before
    ''' releasing it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these items, and assigning a new instance to one of
    ''' these fields moves its handlers to the new instance automatically.
    ''' </summary>
    Friend WithEvents GridAttr_SepDelete As ToolStripSeparator
    Friend WithEvents GridAttr_Print As ToolStripMenuItem
    Friend WithEvents GridAttr_SepPrint As ToolStripSeparator
    Friend WithEvents GridAttr_Properties As ToolStripMenuItem
    Friend WithEvents GridAttr_SaveGridCoord As ToolStripMenuItem
    Friend WithEvents pnlReference As Panel
    Friend WithEvents PopupGridMenu As ContextMenuStrip
    Friend WithEvents PopupGridMenu_SaveGridCoord As ToolStripMenuItem
    Friend WithEvents cmdAdvFind As ToolStripButton
    Friend WithEvents cmdAdd2 As ToolStripButton
    Friend WithEvents cmdPrint As ToolStripSplitButton
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents PrintListToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintWindowToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintScreenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents cmdFieldReplace As ToolStripSplitButton
    Friend WithEvents cmdReplace As ToolStripMenuItem
    Friend WithEvents cmdMerge As ToolStripMenuItem
    Friend WithEvents cmdExtra As ToolStripButton
    Friend WithEvents cmdExtraSep As ToolStripSeparator
    Friend WithEvents cmdImport As ToolStripButton
#End Region
    ''' <summary>
    ''' Marked so the debugger steps over this routine by default when only user code is being
    ''' debugged.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures MyBase.Dispose runs even if disposing the component container
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose (disposing = True),
            ' never on the finalizer path, where they may already be collected.
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            ' The base UserControl must always be disposed last, after this class has released its
            ' own resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region

    Private Const pGRDSYSROWID As Integer = 1
    Private Const pLABELSPACE As Integer = 2
    Private Const pLABELDIFF As Integer = 3
    Private Const pGRIDTABADJUST As Integer = 24

#Region "Delegates"

#Region "User Defined Events"

    ''' <summary>
    ''' Raised with RaiseEvent; if no handler is attached, raising it does nothing.
    ''' </summary>
    Public Event CommandExit As CommandExitEventHandler

    ''' <summary>
    ''' These are plain public fields, not properties, so a host can set them directly and no
    ''' validation or change notification runs when they are assigned.
    ''' </summary>
    Public AllowMove As Boolean
    Public BordersVertical As Long
    Public BordersHorizontal As Long
    Public CustomDictDir As String
    Public CustomTabs As String
    Public Default2New As Boolean
    Public Default2Replicate As Boolean
    Public Default2Search As Boolean
    Public Default2AdvSearch As Boolean
    Public Default2AdvSearchName As String
    Public DefaultTab As Integer
    Public ExitLeft As Boolean
    Public FirstName As String
    Public LastName As String
    Public FocusSelect As Boolean
    Public FormOnly As Boolean
    Public ForceAddInFormOnly As Boolean 'added 1/18/07
    Public InitDir As String
    Public HelpFile As String
    Public MaxRows As Long
    Public MSWordSupport As Boolean
    Public QBLevelToShow As LevelType
    Public SilentCount As Boolean
    Public SilentSort As Boolean
    Public SnapToIncr As Integer
    Public StationID As String
    Public Title As String
    Public UseImport As Boolean
    Public UseQueryBuilder As Boolean
    Public UseLetters As Boolean
    Public UseSpellChecker As Boolean
    Public UseThesaurus As Boolean
    Public UseSWFields As Boolean
    Public UseAsWizard As Boolean
    Public UnloadForm As Boolean
    Public WhereClause As String
    Public WhereClauseInitial As String
    Private WildChar As String
    Public MailUserName As String
    Public MailPassword As String
    Public MailLogonUI As Boolean
    Public MailToCol_ID As Long
    Public SOLROTIAOptionsPack As Boolean
    Public RefreshGridAfterSave As Boolean 'Added 2/19/07
    Public Flags As String
    Public CustomHiddenFlags As String
    Public UseWhereForJoins As Boolean
    Public Usercode As String
    Public HourFormat As HourFormatType

#End Region

#Region "Event Declarations for for built-in events"
    Private m_blnDontUnloadAutoControls As Boolean
    ''' <summary>
    ''' Each event here takes its signature from the matching delegate type named in its
    ''' declaration; handlers attached by the host run synchronously when the control raises the
    ''' event.
    ''' </summary>
    Public Event ExtraButtonClick As ExtraButtonClickEventHandler
    Public Event FillUDFGrid As FillUDFGridEventHandler
    Public Event ChangeMainGrid As ChangeMainGridEventHandler
    Public Event JustBeforeDelete As JustBeforeDeleteEventHandler
    Public Event JustAfterDelete As JustAfterDeleteEventHandler
    Public Event JustBeforeMerge As JustBeforeMergeEventHandler
    Public Event JustBeforeReplace As JustBeforeReplaceEventHandler
    Public Event JustBeforeSave As JustBeforeSaveEventHandler
    Public Event JustBeforeLock As JustBeforeLockEventHandler
    Public Event JustBeforeImportOfEachRecord As JustBeforeImportOfEachRecordEventHandler
    Public Event JustAfterSave As JustAfterSaveEventHandler
    Public Event ValidInput As ValidInputEventHandler
    Public Event ReCalc As ReCalcEventHandler
    Public Event SWGotFocus As SWGotFocusEventHandler
    Public Event BeforeEdit As BeforeEditEventHandler
    Public Event BeforeNew As BeforeNewEventHandler
    Public Event DefaultSearch As DefaultSearchEventHandler
    Public Event ButtonClick As ButtonClickEventHandler
    Public Event JustBeforeCancel As JustBeforeCancelEventHandler
    Public Event SpinChange As SpinChangeEventHandler
    ''' <summary>
    ''' Shadows hides the inherited UserControl.Load event. A handler attached through a
    ''' ctlReference reference binds to this custom event, while the base Load event is still
    ''' reachable through MyBase.
    ''' </summary>
    Public Shadows Event Load As LoadEventHandler
    Public Event LoadAfterInit As LoadAfterInitEventHandler
    Public Event UnLoad As UnLoadEventHandler
    Public Event CheckForAddOnTheFly As CheckForAddOnTheFlyEventHandler
    Public Event CheckForLookup As CheckForLookupEventHandler
    Public Event AfterLetterAdd As AfterLetterAddEventHandler
    Public Event FillingOfGrid As FillingOfGridEventHandler
    Public Event JustBeforeLetterMerge As JustBeforeLetterMergeEventHandler
    Public Event ChangeBaseProperties As ChangeBasePropertiesEventHandler
    Public Event ShowHelp As ShowHelpEventHandler
#End Region

#End Region

#Region "Form Variables"
    Private lngTableNumber As Long
    Private strTableName As String
    Private strSysRowID As String
    Private strSysRowIDType As String
    Private bolViewOnly As Boolean
    Private bolGridOnly As Boolean
    Private bolEditButtons As Boolean
    Private bolFormOnly As Boolean
    Private lngDefHeight As Long
    Private lngDefWidth As Long
    ''' <summary>
    ''' Despite the prefix, these three fields hold Color values, not numbers.
    ''' </summary>
    Private lngReqColor As System.Drawing.Color
    Private lngUnReqColor As System.Drawing.Color
    Private lngCursorColor As System.Drawing.Color
    Private strHelpFile As String
    Private lngHelpContextID As Long
    ''' <summary>
    ''' Microsoft.VisualBasic.Collection is 1-based, so its first item is at index 1, not 0.
    ''' </summary>
    Private m_colCustomMergeFields As Microsoft.VisualBasic.Collection
    Private m_lngLookupContextID As Long
    Private m_lngSearchContextID As Long
    Private m_lngAdvSearchContextID As Long
    Private m_lngMergeContextID As Long
    Private m_lngDocumentContextID As Long
    Private m_lngEditorContextID As Long
    Private m_blnRetrieveAll As Boolean
    Private m_lngQBContextID As Long

    Private m_blnUseDetailStatus As Boolean

    Private strColumns As String
    Private strFrom As String
    Private strJoin As String
    Private strScatterTables As String
    Private strScatterCols As String
    Private strScatterJoin As String

    Private intCurrPicture As Integer

    Private strDefault2Search As String
    Private strDefWhereClause As String

    Private bolOK2Exit As Boolean
    Private bolBusLock As Boolean
    Private m_intAutoTab As Integer

    Private m_lngTotalRecords As Long

    Private m_blnHideAdd As Boolean
    Private m_blnHideDelete As Boolean
    Private m_blnHidePrint As Boolean
    Private m_blnHideReplicate As Boolean

    Private m_strFlags As String

    Private m_blnRedForRequired As Boolean

    Private m_strSWWhere As String
    Private m_strSWOrderBy As String
    Private m_strQBWhere As String
    Private m_strQBFROM As String
    Private m_strQBAdvFindName As String

    '  ----------------------
    '  Data Grid Printer Class
    '  ----------------------
    Private MyDataGridViewPrinter As DataGridViewPrinter
    Private MyListViewPrinter As ListViewPrinter

#End Region

#Region "Code for Drop-Down Defaults"
    Private Const pNEWFIELD As Integer = 0
    Private Const pNEWVALUE As Integer = 1
    ''' <summary>
    ''' pNEWMAXCOLS equals the last slot index (pNEWVALUE), not the slot count. Used as an array
    ''' upper bound it gives two slots, 0 and 1.
    ''' </summary>
    Private Const pNEWMAXCOLS As Integer = 1

    Public objNewDefaults As TorviLin.DefFields

    ''' <summary>
    ''' Typed Object, so it can hold row IDs of any type; member access on it is late-bound.
    ''' </summary>
    Private strHoldSysRowID As Object
    Private bolUseSysRowID As Boolean
    Private m_blnAlreadyUnloaded As Boolean

    ''' <summary>
    ''' Database kinds are coded as consecutive integers 0, 1 and 2.
    ''' </summary>
    Private Const pACCESS As Integer = 0
    Private Const pORACLE As Integer = 1
    Private Const pSQLSERVER As Integer = 2

    Private pintDBType As Integer

    Private lngCalcHeight As Long
    Private lngCalcWidth As Long

    ''' <summary>
    ''' Both are declared as Object rather than typed arrays, so indexing into them is resolved at
    ''' run time under Option Strict Off.
    ''' </summary>
    Private arrFieldProp As Object
    Private arrGridProp As Object

    Private m_strActivity As String

    Private m_intCurrRow As Integer
    Private bolModifyRow As Boolean

    '- Variables used to auto-size grid
    Private ctlFirst As Object
    Private bolFirstControlSet As Boolean
    Private bolctlFirstHasBeenSet As Boolean
    Private bolFirstTime As Boolean
    Private pintBegRow As Integer
    Private bolCheckControl As Boolean
    Private bolControlChanged As Boolean
    Private ctlCheck As Object
    Private ctlDefaultFocus As System.Windows.Forms.Control

    '- Search Var
    Public arrSearch As Object
    Private m_blnSearchByOR As Boolean
    ''' <summary>
    ''' Both collections are 1-based VB Collections, like m_colCustomMergeFields.
    ''' </summary>
    Private m_colTabsVisible As Microsoft.VisualBasic.Collection
    Private m_colTabsEnabled As Microsoft.VisualBasic.Collection

    '- Variables to assist in 100 lookup array
    Private Const pELIPSEINDEX As Integer = 1 'This value always 1 more than actual index in array
    Private Const pELIPSEFIELDNAME As Integer = 2 'This value always 1 more than actual index in array
    ''' <summary>
    ''' This is an Object array, so each element can hold mixed values; access to their members is
    ''' late-bound.
    ''' </summary>
    Private arrElipse() As Object

    '- Form array to hold index sort values
    Private arrSort As Object

    '- Array for child grids in tab dlg to support master grid
    Private arrMasterGrids As Object

    '- Used for shrinking multi-record screen

    '  -----------------------------------------------
    '  Constants for stack elements used in auto-child
    '  -----------------------------------------------
    Private Const pTABLENUMBER As Integer = 0
    Private Const pDEFAULT2NEW As Integer = 1
    Private Const pobjNewDefaults As Integer = 2
    Private Const pSYSROWID As Integer = 3
    Private Const pVIEWONLY As Integer = 4
    Private Const pWHERECLAUSE As Integer = 5
    ''' <summary>
    ''' pMAXSTACKCOLS equals the highest slot index (pWHERECLAUSE = 5), not the count. A 0-based
    ''' array with this upper bound has six slots, 0 to 5, one for each constant above.
    ''' </summary>
    Private Const pMAXSTACKCOLS As Integer = 5
    ''' <summary>
    ''' Holds stacked entries laid out by the slot constants above. It is Object, so every slot read
    ''' is late-bound and unchecked at compile time.
    ''' </summary>
    Private arrStack As Object
    Private pintLastX As Integer
    Private pintLastY As Integer

    Private pbolDragging As Boolean

    ''' <summary>
    ''' Typed Object, so the dragged item's members are resolved at run time.
    ''' </summary>
    Private m_objDraggedControl As Object
#End Region

#Region "AutoUpdate Classes"
    Private m_objReference As clsReference

#End Region


End Class
