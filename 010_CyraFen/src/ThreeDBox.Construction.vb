' Declares the section report's constructor, disposal override and per-instance fields, with every
' flag starting False and OverPackID starting at zero.
Imports System.Data.OleDb
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf

Imports [CDBL] = CommonDBLayer
Imports CS = CommonSystem

Imports System.Data.SqlClient

Partial Public Class ThreeDBox
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Public, so callers can assign OverPackID before the report runs.
    ''' </summary>
    Public OverPackID As Long = 0

    ''' <summary>
    ''' These private flags are state shared across the partial class; none is changed here.
    ''' </summary>
    Private m_blnShowUN As Boolean = False
    Private m_blnShowSpecBox As Boolean = False
    Private m_blnShipMag As Boolean = False
    Private m_blnShipMarine As Boolean = False
    Private m_blnBioHazardVisible As Boolean = False
    Private m_blnInhaleHVisible As Boolean = False
    Private m_blnCryoLiquid As Boolean = False
    Private m_blnLithBattLabel As Boolean = False
    Private m_blnShowLTDQTYLabel As Boolean = False

    ''' <summary>
    ''' InitializeComponent builds the report's designed layout when the report is constructed.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
