' Builds the section report by running the base constructor and then InitializeComponent, and
' hands disposal to the base report.
Imports CommonSystem
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel


Partial Public Class LaserMultiModal
    Inherits GrapeCity.ActiveReports.SectionReport

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        ' Runs whether disposing is true or false, so the base report always gets its cleanup
        ' call.
        MyBase.Dispose(disposing)
    End Sub

End Class
