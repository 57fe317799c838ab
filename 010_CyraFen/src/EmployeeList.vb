' Lists the current company's users: at report start it queries them by company, binds the rows as
' member ReportData, and shows department fields only when departments exist. Format handlers
' stamp the print time and turn the active value into Y or N. Sys must be set before the report
' runs.
Imports CommonSystem.Common
Imports CommonSystem.Common.Library
Imports GrapeCity.ActiveReports

Public Class EmployeeList
    Public Sys As CommonSystem.clsSystem

    Private Sub Section3_Format(sender As Object, e As EventArgs) Handles Section3.Format
        Dim _Now As DateTime = Now()
        ' 12-hour clock, so 14:05 prints as 02:05 PM.
        lblPrintDate.Text = Format(_Now, "yyyy-MM-dd hh:mm tt")
    End Sub
    Private Sub EmployeeList_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim _SqlString As String
        Dim _DataSet As DataSet = Nothing
        _SqlString = "SELECT * FROM SecUsers WHERE CompanyID = '" & Utility.ApConv(Sys.objSecurity.CompanyID) & "' ORDER BY SOCIALSECURITYNUMBER"
        lblDept.Visible = (Sys.g_intDepartments > 0)
        txtDept.Visible = (Sys.g_intDepartments > 0)
        ' If opening fails, no data source is bound.
        If Sys.objCommonDB.OpenDataSet(_SqlString, _DataSet, "ReportData") Then
            _DataSet.DataSetName = "Report"
            Me.DataSource = _DataSet
            Me.DataMember = "ReportData"
        End If

    End Sub

    Private Sub Section5_Format(sender As Object, e As EventArgs) Handles Section5.Format
        ' Zero shows Y, any other value N.
        txtActive.Text = IIf(Utility.NC(txtActive.Value) = 0, "Y", "N")

    End Sub
End Class
