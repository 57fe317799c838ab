<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ctlHaz_Shipment
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The component list is released only on an explicit Dispose, not from the finalizer,
            ' because other managed objects may already be gone during finalization.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container releases each component registered in it; controls
                ' placed on this UserControl are released by the base disposal through its
                ' Controls collection instead.
                components.Dispose()
            End If
        Finally
            ' Base cleanup sits in Finally so it still runs if disposing the component list
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these objects' events with Handles clauses; assigning a
    ''' new object to one of these fields moves those handlers from the old object to the new one.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents cmdReplicate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdAdd2Basic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdTopExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlankToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lkpTemplateName As IxvaRio.ctlLookup
    Friend WithEvents lblTemplate As System.Windows.Forms.Label
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lkpCustomer As IxvaRio.ctlLookup
    Friend WithEvents cboModeID As CyleNix.ctlComboBox
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents fraMaterial As System.Windows.Forms.Panel
    Friend WithEvents fraPackage As System.Windows.Forms.Panel
    Friend WithEvents lblDetailStatus As System.Windows.Forms.Label
    Friend WithEvents cmdSaveTemplate As System.Windows.Forms.Button
    Friend WithEvents cmdAddCustomer As System.Windows.Forms.Button
    Friend WithEvents cmdPrintShippingPapers As System.Windows.Forms.Button
    Friend WithEvents cmdNewShipment As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents flxChemical As System.Windows.Forms.DataGridView
    Friend WithEvents cmdReminder As System.Windows.Forms.Button
    Friend WithEvents cmdInfo As System.Windows.Forms.Button
    Friend WithEvents cmdPackaging As System.Windows.Forms.Button
    Friend WithEvents cmdSProvisions As System.Windows.Forms.Button
    Friend WithEvents cmdPrintLabel As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteChemical As System.Windows.Forms.Button
    Friend WithEvents cmdViewChemical As System.Windows.Forms.Button
    Friend WithEvents cmdNewChemical As System.Windows.Forms.Button
    Friend WithEvents cmdOverpackRegs As System.Windows.Forms.Button
    Friend WithEvents cmdOverpackBox As System.Windows.Forms.Button
    Friend WithEvents cmd3DBox As System.Windows.Forms.Button
    Friend WithEvents cmdOverPack As System.Windows.Forms.Button
    Friend WithEvents cmdDeletePackage As System.Windows.Forms.Button
    Friend WithEvents cmdNewPackage As System.Windows.Forms.Button
    Friend WithEvents flxPackage As System.Windows.Forms.DataGridView
    Friend WithEvents cmdAddTemplateMaterial As System.Windows.Forms.Button
    Friend WithEvents cmdAddTemplatePackage As System.Windows.Forms.Button
    Friend WithEvents cmdERG As System.Windows.Forms.Button
    Friend WithEvents cmdMSDS As System.Windows.Forms.Button
    Friend WithEvents lblPackages As System.Windows.Forms.Label
    Friend WithEvents fraCargoOnly As System.Windows.Forms.PictureBox
    Friend WithEvents cmdVariations As System.Windows.Forms.Button
    Friend WithEvents cmdRegulations As System.Windows.Forms.Button
    ''' <summary>
    ''' OpenFileDialog1 and ToolTip1 are components rather than controls, so they are never in the
    ''' Controls collection; if they are released along with this control, it is through the
    ''' components container disposed above.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlMaterials As System.Windows.Forms.Panel
    Friend WithEvents lblForSelectedPackages As System.Windows.Forms.Label
    Friend WithEvents lblMaterials As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip

    ''' <summary>
    ''' Zero-based positions 0 to 7. pPKGMAXCOLS equals the number of positions, so adding a
    ''' position means raising it to match.
    ''' </summary>
    Const pPKGOUTERQTY As Integer = 0
    Const pPKGOUTERPACK As Integer = 1
    Const pPKGWEIGHT As Integer = 2
    Const pPKGPACKAGEID As Integer = 3
    Const pPKGFORMTYPE As Integer = 4
    Const pPKGOVERPACK As Integer = 5
    Const pPKGOVERPACKTYPE As Integer = 6
    ''' <summary>
    ''' The overpack fields take the last three positions, 5 to 7, after the package's quantity,
    ''' outer pack, weight, ID and form type at 0 to 4.
    ''' </summary>
    Const pPKGOVERPACKID As Integer = 7
    ''' <summary>
    ''' One past the last index: 8 positions numbered 0 to 7.
    ''' </summary>
    Const pPKGMAXCOLS As Integer = 8

    ''' <summary>
    ''' Zero-based positions 0 to 7. pCHMMAXCOLS equals the number of positions, so adding a
    ''' position means raising it to match.
    ''' </summary>
    Const pCHMUNNUM As Integer = 0
    Const pCHMSHIPPINGNAME As Integer = 1
    Const pCHMCLASS As Integer = 2
    Const pCHMSUBRISK As Integer = 3
    Const pCHMPKGROUP As Integer = 4
    Const pCHMQTYANDUNITS As Integer = 5
    Const pCHMERGNUM As Integer = 6
    ''' <summary>
    ''' The chemical and package position sets both span 0 to 7 but are separate, and both are plain
    ''' Integer, so passing a pPKG value where a pCHM value is meant still compiles and silently
    ''' picks the wrong position.
    ''' </summary>
    Const pCHMCHEMICALID As Integer = 7
    ''' <summary>
    ''' One past the last index: 8 positions numbered 0 to 7.
    ''' </summary>
    Const pCHMMAXCOLS As Integer = 8

    ''' <summary>
    ''' RegType and m_intRegType are separate fields of the same RegTypeType type, so assigning one
    ''' leaves the other unchanged.
    ''' </summary>
    Public RegType As RegTypeType
    ''' <summary>
    ''' Long is 64-bit in Visual Basic, so ShipmentID and ImportNum need a narrowing conversion to
    ''' go into an Integer, and that conversion overflows for values beyond the Integer range.
    ''' </summary>
    Public ShipmentID As Long
    Public ShowTemplate As Boolean
    Public DefaultModeID As Integer
    Public ImportNum As Long
    Public Loading As Boolean
    Public UnloadForm As Boolean

    ''' <summary>
    ''' These strings start as Nothing, not an empty string, until they are assigned.
    ''' </summary>
    Public UserID As String
    Public Password As String
    Public CompanyID As String
    Public Department As String

    ''' <summary>
    ''' ParentForm2 is separate from the inherited read-only ParentForm property: it holds whatever
    ''' form is assigned to it, not the form this control sits on, and it stays Nothing until set.
    ''' </summary>
    Public ParentForm2 As Form
    Public mdiParentForm As Form

    ''' <summary>
    ''' The import and interface fields are public fields rather than properties, so callers read
    ''' and write them directly, with no validation or change notification.
    ''' </summary>
    Public SilentImport As Boolean
    Public InterfaceErrorNumber As Long
    Public InterfaceLineNumber As Long
    Public InterfaceErrorDescription As String

    ''' <summary>
    ''' The private state fields start at their type defaults: False for the flags, 0 for the IDs
    ''' and mode values, and Nothing for m_strPrevCust and m_strPrevMode, so a comparison against
    ''' either string sees Nothing until it is first assigned.
    ''' </summary>
    Private m_blnExternal As Boolean
    Private m_blnNoRowChange As Boolean
    Private m_blnNoChemicalRowChange As Boolean
    Private m_intRegType As RegTypeType
    Private m_intModeID As Integer
    Private m_strPrevCust As String
    Private m_prevModeID As Integer
    Private m_strPrevMode As String

    '*user-defined events
    Private x1 As Single, y1 As Single


End Class
