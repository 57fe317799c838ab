Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class FedExEndOfDay
    Inherits GrapeCity.ActiveReports.SectionReport

End Class
