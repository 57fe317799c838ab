' At report start, the report loads the PrintPaperWork rows for one overpack or one package and
' binds them as its data source, then reads the company's USEIDLABELLTDQTY setting into
' blnUseLTDQty. SetPackageType runs before either query. OverPackID and PackageID choose the rows.
' GetLithBattUNNums applies the same overpack-or-package choice to ShipChemical and returns the
' matching UN numbers as one comma-separated string.
Option Explicit On

Imports CommonDBLayer
Imports CommonSystem.Utility
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class ThreeDBox
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Layout controls of the section report, declared WithEvents so this class can handle their
    ''' events.
    ''' </summary>
    Private WithEvents txtModeNum3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblFrom2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTo2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents txtDrumTop As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblShipping173_301 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtNonSpillableBattery As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNonSpillableBattery1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtChemicalID3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtChemicalID4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtLTDQTYY1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtModeNum4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtLTDQTYY2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtLTDQTYY3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtLTDQTYY4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtLTDQTYY6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtLTDQTYY7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtLTDQTYY8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtLTDQTYY9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtLTDQTYY5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtRegType8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents picEmpty As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents txtShipExc2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShipExc3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShipExc4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtChemicalID5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtReverseLogistics As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtUNNum8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCompanyPhone2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtChemicalID6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Builds the paperwork query, binds the result only if it opens, then looks up the
    ''' limited-quantity flag for the current company.
    ''' </summary>
    Private Sub ThreeDBox_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim v_Dataset As DataSet = Nothing
        Dim v_strSQLStr As String
        Dim v_ars As Arrayset

        SetPackageType()
        v_strSQLStr = "SELECT PrintPaperWork.* FROM PrintPaperWork WHERE "
        ' A positive OverPackID takes precedence over PackageID. For example, OverPackID 0 with
        ' PackageID 57 filters on PackageID = 57.
        If OverPackID > 0 Then
            v_strSQLStr = v_strSQLStr & "PrintPaperWork.OverPackID = " & OverPackID & " "
        Else
            v_strSQLStr = v_strSQLStr & "PrintPaperWork.PackageID = " & PackageID & " "
        End If
        ' This order sets the sequence of report rows: hazard zone, then flight, with overpacked
        ' rows (higher OverPackID) first, then shipment, package, air cargo and chemical.
        v_strSQLStr = v_strSQLStr & _
                "ORDER BY PrintPaperWork.Hazardzone, PrintPaperWork.FlightNum, " & _
                "PrintPaperWork.OverPackID DESC, PrintPaperWork.ShipmentID, " & _
                "PrintPaperWork.PackageID, PrintPaperwork.AirCargo, PrintPaperWork.ChemicalID"
        ' If the query fails, the data source is left unchanged.
        If Sys.objCommonDB.OpenDataSet(v_strSQLStr, v_Dataset, "ThreeDBoxData") Then
            v_Dataset.DataSetName = "ThreeDBox"
            Me.DataSource = v_Dataset
            ' DataMember must match the table name "ThreeDBoxData" passed to OpenDataSet above.
            Me.DataMember = "ThreeDBoxData"
        End If

        v_ars = Nothing
        ' The company ID goes through ApConv before it is placed inside the quoted literal.
        v_strSQLStr = "SELECT USEIDLABELLTDQTY FROM Company " & _
                      " WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "'"
        If Sys.objCommonDB.OpenArraySet(v_strSQLStr, v_ars) Then
            ' When no company row is found, blnUseLTDQty keeps whatever value it already had.
            If v_ars.IsEmptySet() Then
                'Do nothing
            Else
                blnUseLTDQty = CBool(v_ars.DefField("USEIDLABELLTDQTY").Value())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same key rule as the report query: OverPackID is used when it is positive, otherwise
    ''' PackageID.
    ''' </summary>
    Private Function GetLithBattUNNums(v_lngPackageID As Long, v_lngOverPackID As Long) As String
        Dim strUnNums As String = ""
        Dim v_arsLithBatt As Arrayset = Nothing
        Dim v_strSQL As String

        ' Both IIf calls test the same condition, so the column and the value always agree. For
        ' example, overpack 12 yields "ShipPackage.OverPackID = 12".
        v_strSQL = "SELECT ShipChemical.UNNum FROM ShipChemical " &
                    "INNER JOIN ShipPackage ON ShipPackage.PackageID = ShipChemical.PackageID " &
                    "WHERE ShipPackage." & IIf(v_lngOverPackID > 0, "OverPackID", "PackageID") & " = " & IIf(v_lngOverPackID > 0, v_lngOverPackID, v_lngPackageID) & " AND " &
                    "ShipChemical.UNNUM IN ('UN3090','UN3091','UN3480','UN3481') "

        ' A failed query and an empty result both return "".
        If Not Sys.objCommonDB.OpenArraySet(v_strSQL, v_arsLithBatt) OrElse v_arsLithBatt.IsEmptySet Then Return strUnNums
        Do While Not v_arsLithBatt.EOF
            strUnNums &= v_arsLithBatt.DefField("UNNum").Value
            v_arsLithBatt.MoveNext()
            ' The comma is added only when another row follows, so the result has no trailing
            ' separator, e.g. "UN3480,UN3481".
            If Not v_arsLithBatt.EOF Then strUnNums &= ","
        Loop
        Return strUnNums
    End Function

End Class
