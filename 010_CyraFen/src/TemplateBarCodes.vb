Imports GrapeCity.ActiveReports

Partial Public Class TemplateBarCodes
    ''' <summary>
    ''' Must be assigned before the report runs, because ReportStart queries through it.
    ''' </summary>
    Public Sys As CommonSystem.clsSystem
    ''' <summary>
    ''' SQL condition placed after WHERE, with backticks standing in for single quotes.
    ''' </summary>
    Public Reportfilter As String = ""

    Private Sub TemplateBarCodes_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim theData As DataSet = Nothing
        Dim mysql As String = "SELECT * FROM TemplateBarCodes WHERE " & Replace(Reportfilter, "`", "'") & " ORDER BY TemplateName"
        ' The data source is bound only when OpenDataSet returns True.
        If Sys.objCommonDB.OpenDataSet(mysql, theData, "ReportData") Then
            theData.DataSetName = "Report"
            Me.DataSource = theData
            Me.DataMember = "ReportData"
        End If
    End Sub

    Private Sub Section3_Format(sender As Object, e As EventArgs) Handles Section3.Format
        ' hh is a 12-hour clock, so tt adds the AM/PM marker.
        lblPrintDate.Text = Format(Now(), "yyyy-MM-dd hh:mm tt")
    End Sub

    Private Sub Section5_Section6_Format(sender As Object, e As EventArgs) Handles Section5_Section6.Format
        txtMaterial.Text = Utility.CC(txtMaterial.Text) & " " & Utility.CC(txtTechnicalName2.Text)
        ' Outer quantity 4, volume 500 and unit mL would print as "4 X 500 mL".
        txtPackageQty.Text = Utility.NC(txtOuterQty.Value) & " X " & Utility.NC(txtTotalVolume.Value) & " " & Utility.CC(txtRegUnits.Value)
    End Sub
End Class
