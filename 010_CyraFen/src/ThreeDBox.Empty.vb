Partial Public Class ThreeDBox
    Inherits GrapeCity.ActiveReports.SectionReport

End Class
