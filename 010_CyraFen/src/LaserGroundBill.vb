' An ActiveReports section report whose constructor runs InitializeComponent after the base
' constructor, and whose disposal is left to the base SectionReport.
Imports CommonSystem.General_Procedures
Imports CommonSystem.Data_Access
Imports CommonSystem
Imports CommonDBLayer
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Partial Public Class LaserGroundBill
    Inherits GrapeCity.ActiveReports.SectionReport

    Private m_blnIsKG As Double = 0

    Dim l_lngShipmentCount As Long = 0

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' This branch frees nothing of its own, so MyBase.Dispose does all the cleanup.
        If (disposing) Then
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
