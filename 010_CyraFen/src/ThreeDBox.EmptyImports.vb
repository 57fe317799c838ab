Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports System.Drawing.Printing
Imports DBApp
Imports CFSDatabase

Partial Public Class ThreeDBox
    Inherits GrapeCity.ActiveReports.SectionReport

End Class
