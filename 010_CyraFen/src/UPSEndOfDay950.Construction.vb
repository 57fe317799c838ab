' Declares part of an ActiveReports section report: public filter and title strings, nine Long
' counters starting at zero, a constructor that calls InitializeComponent, and a Dispose that
' defers to the base class.
Imports GrapeCity.ActiveReports

Partial Public Class UPSEndOfDay950
    Inherits GrapeCity.ActiveReports.SectionReport

    Public ReportFilter As String = ""
    Public ReportTitle As String = ""

    Private m_lngNumGround As Long = 0
    Private m_lng3Day As Long = 0
    Private m_lng2Day As Long = 0
    Private m_lngNextDay As Long = 0
    Private m_lngIATA35 As Long = 0
    Private m_lngIATA12 As Long = 0
    Private m_lngIATANextDay As Long = 0
    Private m_lngCargoCFR As Long = 0
    Private m_lngCargoIATA As Long = 0

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The disposing branch is empty, so only the base class releases resources.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
