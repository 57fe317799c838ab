Option Strict Off
Option Explicit On

Imports ELBENEXCommon
Imports ELBENEXReports.CommonReportFunctions
Imports GrapeCity.ActiveReports
Imports CyraFen.clsADO
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths

Partial Public Class UPSEndOfDay
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Both default to an empty string rather than Nothing, so they can be read before being set.
    ''' </summary>
    Public ReportFilter As String = ""
    Public ReportTitle As String = ""

    ''' <summary>
    ''' Each report instance starts every count below at zero.
    ''' </summary>
    Dim m_lngNumGround As Long = 0
    Dim m_lng3Day As Long = 0
    Dim m_lng2Day As Long = 0
    Dim m_lngNextDay As Long = 0

    Dim m_lngIATA35 As Long = 0
    Dim m_lngIATA12 As Long = 0
    Dim m_lngIATANextDay As Long = 0

    Dim m_lngCargoCFR As Long = 0
    Dim m_lngCargoIATA As Long = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        ' Call the base Dispose whether or not disposing is set, because the base report releases
        ' its own resources there.
        MyBase.Dispose(disposing)
    End Sub

End Class
