Imports CommonDBLayer
Imports CommonSystem
Imports GrapeCity.ActiveReports

Partial Public Class LaserMultiModalBrazil
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The debugger steps over this constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        ' Runs whether or not disposing is set, so the base report always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
