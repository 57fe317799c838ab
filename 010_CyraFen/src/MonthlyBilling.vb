' Builds a monthly shipment billing report from PrintPaperWork rows. At report start, one grouped
' query counts shipments per company, department, ship year and month, split by RegType, and
' becomes the report's data source. Each detail row then joins month and year into one label, and
' each department group header looks up that department's name. Sys must be assigned before the
' report runs, since both queries go through it.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports CommonSystem
Imports CommonDBLayer

Public Class MonthlyBilling

    Public Sys As clsSystem
    ''' <summary>
    ''' Zero or less applies no year filter; a positive value keeps ship years from that many years
    ''' back through the current year, so 2 covers three calendar years.
    ''' </summary>
    Public Years As Integer = 0

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub MonthlyBilling_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Dim StrSQL As String
        Dim TmpDS As System.Data.DataSet = Nothing

        ' RegType 1, 2 and above 2 each fall into exactly one bucket; any other RegType counts
        ' only toward CountOfShipments.
        StrSQL = "SELECT PrintPaperWork.COMPANYID, PrintPaperWork.CompanyName, " +
                 "IsNull(PrintPaperWork.Department,'') As Department, " +
                 "Year(PrintPaperWork.ShipDate) As YearShipDate, Month(PrintPaperWork.ShipDate) As MonthShipDate, " +
                 "Count(*) As CountOfShipments, Sum(CASE WHEN PrintPaperWork.RegType=1 THEN 1 ELSE 0 END) As CountOfCFR, " +
                 "Sum(CASE WHEN PrintPaperWork.RegType=2 THEN 1 ELSE 0 END) As CountOfIATA, " +
                 "Sum(CASE WHEN PrintPaperWork.RegType>2 THEN 1 ELSE 0 END) As CountOfOther " +
                 "FROM PrintPaperWork PrintPaperWork "
        If Years > 0 Then
            StrSQL = StrSQL + "WHERE Year(PrintPaperWork.ShipDate) >= " & Year(Now()) - Years & " "
        End If
        StrSQL = StrSQL + "GROUP BY PrintPaperWork.COMPANYID, PrintPaperWork.CompanyName, " +
                 "IsNull(PrintPaperWork.Department,''), Year(PrintPaperWork.ShipDate), Month(PrintPaperWork.ShipDate) " +
                 "ORDER BY PrintPaperWork.COMPANYID, IsNull(PrintPaperWork.Department,''), " +
                 "Year(PrintPaperWork.ShipDate), Month(PrintPaperWork.ShipDate)"
        ' On failure DataSource and DataMember are left unset.
        If Sys.objcommondb.OpenDataSet(StrSQL, TmpDS, "LaserAirBillData") Then
            TmpDS.DataSetName = "LaserAirBill"
            Me.DataSource = TmpDS
            Me.DataMember = "LaserAirBillData"
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Me.txtMonthYear.Text = CC(txtMonthShipDate.Text) & "/" & CC(txtYearShipDate.Text)
    End Sub

    Private Sub grpHeader_Department_Format(sender As Object, e As EventArgs) Handles grpHeader_Department.Format
        Dim SQL As String
        Dim Scrap1 As Arrayset = Nothing
        ' Cleared first so a blank department, or one with no Departments row, never shows the
        ' previous group's name.
        Me.txtDeptName.Text = ""
        If Len(Trim(CC(Me.txtDepartment.Value))) > 0 Then
            SQL = "SELECT Name FROM Departments WHERE CompanyID = '" & ApConv(CC(Me.TextBox12.Value)) & "' " +
                  "AND Department = '" & ApConv(CC(Me.txtDepartment.Value)) & "'"
            If Sys.objcommondb.OpenArraySet(SQL, Scrap1) Then
                If Not Scrap1.IsEmptySet Then Me.txtDeptName.Text = Scrap1.DefField("Name").Value
            End If
        End If
    End Sub

End Class
