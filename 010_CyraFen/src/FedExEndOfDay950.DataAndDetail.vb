' Prints hazardous-materials end-of-day paperwork from the PrintPaperWork rows, joined to
' PrintPaperWork2 on ChemicalID and limited by ReportFilter. ReportStart loads and binds the rows
' and resets the row counter m_lngRow. FetchData advances that counter once per record, which lets
' Section7_Format read the current DataRow from the table by position and build the detail text
' from it. The BeforePrint handlers stretch the vertical rule lines to the final height of their
' section, and the page footer assembles the page count and the user name.
Imports System.Drawing.Image
Imports GrapeCity.ActiveReports.Extensibility.Rendering.Components
Imports GrapeCity.ActiveReports.Document.Drawing
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.PageReportModel
Imports GrapeCity.ActiveReports.SectionReportModel
Imports CommonSystem

Partial Public Class FedExEndOfDay950
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The ORDER BY sets the row order that m_lngRow indexes by position. If OpenDataSet returns
    ''' False, no data source is bound and m_lngRow is left unchanged.
    ''' </summary>
    Private Sub FedExEndOfDay950_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim strSQL As String

        strSQL = "SELECT PrintPaperWork.ShipmentID, PrintPaperWork.PackageID, PrintPaperWork.QtyAndUnits, " & _
                 "PrintPaperWork.Name, PrintPaperWork.Address, PrintPaperWork.Class, PrintPaperWork.PackGroup, " & _
                 "PrintPaperWork.UNNum, PrintPaperWork.City, PrintPaperWork.State, PrintPaperWork.PostalCode, " & _
                 "PrintPaperWork.Country, PrintPaperWork.OverPackID, PrintPaperWork.BoxType, " & _
                 "PrintPaperWork.PackageQTY, PrintPaperWork.SubsidiaryLabel, PrintPaperWork.NumOverPacks, " & _
                 "PrintPaperWork.ShipmentCount, PrintPaperWork.Labels, PrintPaperWork.ShipMarine, " & _
                 "PrintPaperWork.RADIOLABELTYPE, PrintPaperWork.ExtendedDesc, PrintPaperWork.Ship17313, " & _
                 "PrintPaperWork.OverPackType, PrintPaperWork2.FedExShipperName, PrintPaperWork2.EmergencyNum, " & _
                 "PrintPaperWork.ExplosiveID, PrintPaperWork.DOTName, PrintPaperWork.Auth, PrintPaperWork.ChemicalID, PrintPaperWork.AddBasic " & _
                 "FROM PrintPaperWork INNER JOIN PrintPaperWork2 ON PrintPaperWork2.ChemicalID = PrintPaperWork.ChemicalID " & _
                 "WHERE " & ReportFilter & " ORDER BY PrintPaperWork.ShipmentID, PrintPaperWork.OverPackID DESC, " & _
                 "PrintPaperWork.PackageID, PrintPaperwork.AirCargo DESC, PrintPaperWork.ChemicalID"
        If Sys.objCommonDB.OpenDataSet(strSQL, m_objDataSet, "FedExEndOfDayData") = True Then

            m_objDataSet.DataSetName = "FedExEndOfDay"

            DataSource = m_objDataSet
            DataMember = "FedExEndOfDayData"

            ' Starts at -1 so that the first FetchData raises it to 0, the first row.
            m_lngRow = -1

        End If
    End Sub

    ''' <summary>
    ''' Keeps m_lngRow in step with the record the report engine has just fetched, so the detail
    ''' Format handler reads the matching DataRow.
    ''' </summary>
    Private Sub FedExEndOfDay950_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        m_lngRow = m_lngRow + 1
    End Sub

    Private Sub PageFooter_BeforePrint(sender As Object, e As EventArgs) Handles PageFooter.BeforePrint

        ' Trim$ strips padding from the two number boxes, giving text such as "Page 2 of 5".
        txtPage.Text = "Page " & Trim$(txtPageNumber.Text) & " of " & Trim$(txtMaxPages.Text)
        txtEmployeeName.Text = Sys.objSecurity.FirstName & " " & Sys.objSecurity.LastName

    End Sub

    Private Sub Section7_Format(sender As Object, e As EventArgs) Handles Section7.Format

        Dim drData As DataRow

        ' Relies on m_lngRow pointing at the same record the bound fields show.
        drData = m_objDataSet.Tables(0).Rows(m_lngRow)

        ' The section object is reused for every row, so growth is switched back on before each
        ' row. A hidden material then collapses the section to zero height.
        Section7.CanGrow = True
        If IsMaterialHidden(Sys, drData("ShipmentID"), drData("ChemicalID")) Then
            Section7.CanGrow = False
            Section7.Height = 0
        End If

        ' Only single-count shipments get the quantity and box type, e.g. "4 DRUM". Otherwise the
        ' box keeps whatever it already holds.
        If Utility.NC(drData("ShipmentCount")) = 1 Then
            txtCountAndType.Text = drData("PackageQty") & " " & drData("BoxType")
        End If

        ' Appends the subsidiary label in parentheses, so class "3" with subsidiary "8" becomes
        ' "3(8)".
        If Len(Trim$(Utility.CC(txtSubsidiaryLabel.Text))) > 0 Then
            txtClass.Text &= "(" & txtSubsidiaryLabel.Text & ")"
        End If

        ' Builds a comma-separated label list. Labels "FLAMMABLE LIQUID" with ShipMarine nonzero
        ' and Auth "SP1" gives "FLAMMABLE LIQUID, MARINE POLLUTANT, SP1". These appends add ", "
        ' even when Labels is empty.
        txtLabels.Text = Utility.CC(drData("Labels"))

        If Utility.NC(drData("ShipMarine")) <> 0 Then
            txtLabels.Text &= ", MARINE POLLUTANT"
        End If

        If Len(Trim$(Utility.CC(drData("ExplosiveID")))) > 0 Then
            txtLabels.Text &= ", " & Trim$(Utility.CC(drData("ExplosiveID")))
        End If

        If Len(Trim$(Utility.CC(drData("Auth")))) > 0 Then
            txtLabels.Text &= ", " & Trim$(Utility.CC(drData("Auth")))
        End If

        If Len(Trim$(Utility.CC(drData("RadioLabelType")))) > 0 Then
            txtLabels.Text &= ", " & Trim$(Utility.CC(drData("RadioLabelType")))
        End If

        If Len(Trim$(Utility.CC(drData("ExtendedDesc")))) > 0 Then
            txtLabels.Text &= ", " & drData("ExtendedDesc")
        End If

        If Len(Trim$(Utility.CC(drData("AddBasic")))) > 0 Then
            txtLabels.Text &= ", " & drData("AddBasic")
        End If

        ' Unlike the appends above, this one adds the separator only when the text so far is
        ' non-blank.
        If drData("Ship17313") <> False Then
            Me.txtLabels.Text &= IIf(Len(Trim(Utility.CC(Me.txtLabels.Text))) > 0, ", ", "") & "This package conforms to 49 CFR 173.13"
        End If

        ' Produces a line such as "Dayton, OH  45402 USA", with two spaces before the postal code.
        txtCustomerCityStateZip.Text = drData("CITY") & ", " & drData("State") & "  " & drData("PostalCode") & " " & drData("COUNTRY")

        ' Puts the emergency number in front of the shipper name, separated by ", ".
        txtFedExShipperName.Text = Utility.CC(txtEmergencyNum.Text) & ", " & Utility.CC(txtFedExShipperName.Text)

    End Sub

    Private Sub Section7_BeforePrint(sender As Object, e As EventArgs) Handles Section7.BeforePrint

        ' Each vertical rule runs from the top of the section to its final height, so the column
        ' lines span a section that has grown to fit its text.
        Line17.Y1 = 0
        Line2Section7.Y1 = 0
        Line6Section7.Y1 = 0
        Line7Section7.Y1 = 0
        Line9Section7.Y1 = 0
        Line10Section7.Y1 = 0
        Line11Section7.Y1 = 0
        Line3Section7.Y1 = 0
        Line18.Y1 = 0
        Line55.Y1 = 0

        Line17.Y2 = Section7.Height
        Line2Section7.Y2 = Section7.Height
        Line6Section7.Y2 = Section7.Height
        Line7Section7.Y2 = Section7.Height
        Line9Section7.Y2 = Section7.Height
        Line10Section7.Y2 = Section7.Height
        Line11Section7.Y2 = Section7.Height
        Line3Section7.Y2 = Section7.Height
        Line18.Y2 = Section7.Height
        Line55.Y2 = Section7.Height

    End Sub

    Private Sub grpFooter_QValue_BeforePrint(sender As Object, e As EventArgs) Handles grpFooter_QValue.BeforePrint

        ' Stretches the footer's vertical rules to the footer's final height, as
        ' Section7_BeforePrint does for the detail rows.
        Line25.Y1 = 0
        Line25.Y2 = grpFooter_QValue.Height
        Line27.Y1 = 0
        Line27.Y2 = grpFooter_QValue.Height
        Line32.Y1 = 0
        Line32.Y2 = grpFooter_QValue.Height
        Line33.Y1 = 0
        Line33.Y2 = grpFooter_QValue.Height
        Line34.Y1 = 0
        Line34.Y2 = grpFooter_QValue.Height
        Line35.Y1 = 0
        Line35.Y2 = grpFooter_QValue.Height
        Line36.Y1 = 0
        Line36.Y2 = grpFooter_QValue.Height
        Line37.Y1 = 0
        Line37.Y2 = grpFooter_QValue.Height
        Line51.Y1 = 0
        Line51.Y2 = grpFooter_QValue.Height
        Line57.Y2 = grpFooter_QValue.Height
        Line57.Y2 = grpFooter_QValue.Height

    End Sub

End Class
