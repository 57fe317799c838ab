' Declares the designer half of a partial Windows Forms class: the constructor builds its controls
' through InitializeComponent, Dispose releases the component container and then the base form,
' and the fields hold its buttons, labels and public state open to any caller.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class frmShipWizPackage
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Finally makes MyBase.Dispose run even if disposing the container throws.
		Try
			' The container is released only on an explicit Dispose (Disposing True), not from
			' finalization, and only when it exists.
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents cmdInnerLimits As System.Windows.Forms.Button
	Friend WithEvents _lblLabel_7 As System.Windows.Forms.Label
	Friend WithEvents lblTotalVolume As System.Windows.Forms.Label
	Friend WithEvents lblToUnits As System.Windows.Forms.Label
	Friend WithEvents cmdBack As System.Windows.Forms.Button
	Friend WithEvents cmdHelp As System.Windows.Forms.Button
	Friend WithEvents _lblLabel_1 As System.Windows.Forms.Label
	Friend WithEvents _lblLabel_9 As System.Windows.Forms.Label
	Friend WithEvents _lblLabel_6 As System.Windows.Forms.Label
	Friend WithEvents _lblLabel_5 As System.Windows.Forms.Label
	Friend WithEvents _lblLabel_12 As System.Windows.Forms.Label
	Friend WithEvents _lblLabel_2 As System.Windows.Forms.Label
#End Region 
	Public Sys As CommonSystem.clsSystem
	''' <summary>
	''' Both flags start False until some caller sets them.
	''' </summary>
	Public OK2Continue, BackOne As Boolean
	Public ValidShip As clsValidShip
	Public ChemicalOnly As Boolean
	
	''' <summary>
	''' These private fields start at 0 and False, and nothing shown here reads or writes them.
	''' </summary>
	Private m_dblFactor As Double
	Private m_blnLoading, m_blnOneTimeOnly As Boolean
End Class
