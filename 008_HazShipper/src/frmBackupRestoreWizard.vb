' Holds the state of a backup-or-restore wizard form: page-index constants, per-page title and
' text arrays, a current-position field, a chosen file name and numeric data-type codes. Option
' Compare Text makes string comparisons in this class case-insensitive.
Option Compare Text
Option Strict On
Option Explicit On

Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmBackupRestoreWizard
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Managed components are released only on an explicit Dispose, but the base-class cleanup
		' below runs in both cases.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
#End Region
	Public DisplayCheck As Boolean
	Public WizardType As WizardTypeType
	
	Private m_arrTitle() As String
	Private m_arrText() As String
	Private m_intPos As Integer
	
	''' <summary>
	''' Backup and restore each have their own file-choice and action pages. pMAXSCREENS equals
	''' pENDING, so the range pWELCOME through pMAXSCREENS covers all six pages.
	''' </summary>
	Const pWELCOME As Integer = 0
	Const pGETFILEBACKUP As Integer = 1
	Const pGETFILERESTORE As Integer = 2
	Const pDOITBACKUP As Integer = 3
	Const pDOITRESTORE As Integer = 4
	Const pENDING As Integer = 5
	Const pMAXSCREENS As Integer = 5
	
	Private m_strFileName As String
	
	''' <summary>
	''' Integer codes for data types, kept as plain private constants.
	''' </summary>
	Const dbByte As Integer = 2
	Const dbBigInt As Integer = 16
	Const dbCurrency As Integer = 5
	Const dbDouble As Integer = 7
	Const dbInteger As Integer = 3
	Const dbLong As Integer = 4
	Const dbBinary As Integer = 9
	Const dbBoolean As Integer = 1
	Const dbDate As Integer = 8
	Const dbTimeStamp As Integer = 23
End Class
