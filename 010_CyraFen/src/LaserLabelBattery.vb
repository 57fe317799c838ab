' Prints a shipping label for one chemical record as an ActiveReports report. Callers set Sys and
' ChemicalID before running it. At report start the PrintPaperWork rows for that ID become the
' data source, and each detail section refetches its row by the bound txtChemicalID value to build
' the sender and recipient address blocks.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports CommonSystem.Utility
Imports CommonDBLayer


Public Class LaserLabelBattery

    Public Sys As CommonSystem.clsSystem
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Selects which PrintPaperWork rows the report binds to. It is read only in ReportStart, so it
    ''' must be set before the report runs.
    ''' </summary>
    Public ChemicalID As Long


    Private Sub LaserLabel_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim ds As DataSet = Nothing
        Dim sqlstring As String

        sqlstring = "SELECT * FROM PrintPaperWork WHERE ChemicalID = " & ChemicalID
        ' If the query fails, no data source is assigned and the report has no bound rows.
        If Sys.objCommonDB.OpenDataSet(sqlstring, ds, "LaserAirBillData") Then
            ds.DataSetName = "LaserAirBill"
            Me.DataSource = ds
            Me.DataMember = "LaserAirBillData"
        End If
    End Sub

    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Dim lRS As Arrayset = Nothing

        Dim strSQL As String


        strSQL = "SELECT * FROM PrintPaperWork WHERE ChemicalID = " & NC(Me.txtChemicalID.Value)
        If Sys.objCommonDB.OpenArraySet(strSQL, lRS) Then
            ' An empty result leaves lblFrom and lblTo holding whatever text they already had.
            If Not (lRS.IsEmptySet) Then

                If Len(Trim(CC(lRS.DefField("DeptCompanyID").Value()))) > 0 Then
                    Me.lblFrom.Text = lRS.DefField("DeptName").Value & Chr(10) & lRS.DefField("EmployeeName").Value & "  " & lRS.DefField("DeptPhone").Value & Chr(10) & lRS.DefField("DeptAdd1").Value & Chr(10) & IIf(Len(Trim(CC(lRS.DefField("DeptAdd2").Value()))) > 0, lRS.DefField("DeptAdd2").Value & Chr(10), "") & lRS.DefField("DeptCity").Value & ", " & lRS.DefField("DeptState").Value & "  " & lRS.DefField("DeptZip").Value & " " & IIf(lRS.DefField("RegType").Value = 2, lRS.DefField("DeptCountry").Value, "") & Chr(10) & lRS.DefField("DeptPhone").Value
                Else
                    Me.lblFrom.Text = lRS.DefField("CompanyName").Value & Chr(10) & lRS.DefField("EmployeeName").Value & "  " & lRS.DefField("CompanyPhone").Value & Chr(10) & lRS.DefField("CompanyAdd1").Value & Chr(10) & IIf(Len(Trim(CC(lRS.DefField("CompanyAdd2").Value()))) > 0, lRS.DefField("CompanyAdd2").Value & Chr(10), "") & lRS.DefField("CompanyCity").Value & ", " & lRS.DefField("CompanyState").Value & "  " & lRS.DefField("CompanyZip").Value & " " & IIf(lRS.DefField("RegType").Value = 2, lRS.DefField("CompanyCountry").Value, "") & Chr(10) & lRS.DefField("CompanyPhone").Value
                End If
                ' The country is appended here regardless of RegType.
                Me.lblTo.Text = lRS.DefField("Name").Value & Chr(10) & RTrim(CC(lRS.DefField("CustomerFirstName").Value())) & " " & CC(lRS.DefField("CustomerLastName").Value()) & "  " & CC(lRS.DefField("PhoneNumber").Value()) & Chr(10) & CC(lRS.DefField("Address").Value()) & Chr(10) & IIf(Len(Trim(CC(lRS.DefField("Address2").Value()))) > 0, CC(lRS.DefField("Address2").Value()) & Chr(10), "") & CC(lRS.DefField("Citystatezip").Value()) & " " & CC(lRS.DefField("COUNTRY").Value())
            End If

        End If


    End Sub
End Class
