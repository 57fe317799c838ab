' Sets up the section report through InitializeComponent and leaves disposal to the ActiveReports
' base class.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports.Document.Section
Imports CommonDBLayer
Partial Public Class LaserGroundBillPF
    Inherits GrapeCity.ActiveReports.SectionReport

    Private l_lngShipmentCount As Long = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
        End If
        ' Base disposal runs whether disposing is true or false.
        MyBase.Dispose(disposing)
    End Sub

End Class
