Imports CommonSystem
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf

Partial Public Class LaserMultiModalPF
    Inherits SectionReport

    Private WithEvents Line95 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line96 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line97 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line98 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line100 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line83 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line84 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line86 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line87 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line88 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line89 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line90 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Paired with txtOverPackID3 in overpack footer B: the footer collapses to zero height when
    ''' this text is empty, even if the overpack ID is nonzero.
    ''' </summary>
    Private WithEvents txtOverPackMarkings As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Overpack footer A reads this with NC, and a value of exactly 1 collapses that footer. Any
    ''' other value, including 0, leaves it able to grow.
    ''' </summary>
    Private WithEvents txtShipmentCount2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer B compares this text exactly to "OverPack Used". Any other spelling or case lets the
    ''' sum-of-Q line print.
    ''' </summary>
    Private WithEvents txtOverPackType2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer B matches this text exactly against "6.2", so a class such as "6.2 " with a trailing
    ''' space would not suppress the sum-of-Q line.
    ''' </summary>
    Private WithEvents txtClass2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' A zero here, or a blank that NC turns into zero, collapses footer B before txtQValue is
    ''' read.
    ''' </summary>
    Private WithEvents txtQRequired As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer B can overwrite this value with 0.05 when it lies strictly between 0 and 0.05.
    ''' Anything that reads it after that footer formats sees the raised value, not the fetched one.
    ''' </summary>
    Private WithEvents txtQValue As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer B appends the rounded sum with +=, so whatever text this control already holds acts
    ''' as the prefix. If the footer formats more than once without the text being reset, the number
    ''' is appended again.
    ''' </summary>
    Private WithEvents txtSumOfQ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' In package footer C, a value above 1 collapses the section. A value of 0 or 1 builds the
    ''' gross-weight line instead.
    ''' </summary>
    Private WithEvents txtOverPackID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Multiplied by txtGrossWeight in footer C. For example, 4 packages × 1.25 kg gives "Total
    ''' gross wt: 5 kg", because Math.Round drops trailing zeros.
    ''' </summary>
    Private WithEvents txtPackageQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtGrossWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Overpack footer A shows "Overpack Used" only when this is nonzero. The label text is then
    ''' written into txtNumOverPacks, replacing the numeric count it held.
    ''' </summary>
    Private WithEvents txtOverPackID2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer C concatenates this value, after NC, directly into the weight SQL as the OverPackID
    ''' filter. A zero value or empty markings skips the query entirely.
    ''' </summary>
    Private WithEvents txtOverPackID4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtOverPackMarkings4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Any nonzero value picks the gross-weight query and a "kg G" suffix. Zero picks the
    ''' chemical-weight query, but its result is only checked for being non-empty, and the printed
    ''' figure then comes from txtOverPackQty.
    ''' </summary>
    Private WithEvents txtUseGrossWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNumOverPacks2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer D uses this ID both to decide collapse (zero) and as the OverPackID in the grouped
    ''' gross-weight query.
    ''' </summary>
    Private WithEvents txtOverPackID5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Cleared to an empty string when the query fails or returns no row. Even when filled, it is
    ''' visible only if txtIMOShowGrossWeight2 is nonzero and the cached RegType is 3 or 4.
    ''' </summary>
    Private WithEvents txtTotalGrossWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRQ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSubsidiaryLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtFlashPoint As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShipMarine As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtExpected As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRadioTypeDesc As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtShipmentCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPackageQty2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtIMOShowInnerQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtLithiumBatteries As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtLithiumCells As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtMaterialInnerQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtChemicalWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUnits As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtInnerPack As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtExtendedDesc As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRegType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRadioPack As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Package footer C needs this nonzero and a cached RegType of 3 or 4. If either fails, it
    ''' hides the gross-weight text and shrinks the footer to 0.01 rather than 0.
    ''' </summary>
    Private WithEvents txtIMOShowGrossWeight As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Plays the same role for overpack footer D as txtIMOShowGrossWeight does for footer C, but
    ''' only controls the text's visibility. Footer D keeps its height either way.
    ''' </summary>
    Private WithEvents txtIMOShowGrossWeight2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtOverPackID3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents imgFacsig As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents txtEmployeeID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtChemicalID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Used as the net quantity text in footer C only when txtUseGrossWeight is zero. It is printed
    ''' as-is, without rounding or units added.
    ''' </summary>
    Private WithEvents txtOverPackQty As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Runs once before any section prints, so the data source is in place before fields bind. The
    ''' Handles clause wires it up, so the method name does not have to match the class name.
    ''' </summary>
    Private Sub LaserMultiModal_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Filled by OpenDataSet. It is read only when that call returns True.
        Dim objData As DataSet = Nothing
        ' The SQL embeds ShipmentID by concatenation, so ShipmentID must already hold the intended
        ' shipment before ReportStart fires.
        Dim strSQL As String = Nothing

        ' The INNER JOIN drops any chemical line that has no PrintPaperWork2 row, and it repeats a
        ' line once per matching PrintPaperWork2 row. Every row shares the one ShipmentID, so the
        ' real order starts with OverPackID descending, then PackageID, then ChemicalID. Rows for
        ' the same overpack therefore arrive together, with the highest OverPackID first. Class is
        ' returned as ClassDOT, so any control bound to the class must use that alias. Columns are
        ' bound by name, so renaming or removing one here breaks the field that reads it.
        strSQL = "SELECT PrintPaperWork.CompanyName, PrintPaperWork.CompanyCity, PrintPaperWork.CompanyState, " &
            "PrintPaperWork.ReferenceNum, PrintPaperWork.Address, PrintPaperWork.Address2, PrintPaperWork.Class As ClassDOT, " &
            "PrintPaperWork.PackGroup, PrintPaperWork.PackageQTY, PrintPaperWork.BoxType, PrintPaperWork.Qty, PrintPaperWork.PackageID, " &
            "PrintPaperWork.OverPackType, PrintPaperWork.ShipmentCount, PrintPaperWork.EmployeeName, " &
            "PrintPaperWork.RegType, PrintPaperWork.Country, PrintPaperWork.Qvalue, PrintPaperWork.RadioTypeDesc, " &
            "PrintPaperWork.Qrequired, PrintPaperWork.ChemicalID, PrintPaperWork.CustomerFirstName, " &
            "PrintPaperWork.CustomerLastName, PrintPaperWork.EmployeeTitle, PrintPaperWork.CompanyCountry, " &
            "PrintPaperWork.Name, PrintPaperWork.ShipmentID, PrintPaperWork.OverPackID, PrintPaperWork.QtyAndUnits, " &
            "PrintPaperWork.NumOverPacks, PrintPaperWork.SubsidiaryLabel, PrintPaperWork.ChemicalWeight, " &
            "PrintPaperWork.OverPackMarkings, PrintPaperWork.MaterialInnerQty, PrintPaperWork.UseGrossWeight, " &
            "PrintPaperWork.GrossWeight, PrintPaperWork.ExtendedDesc, PrintPaperWork.DeptCompanyID, " &
            "PrintPaperWork.DeptName, PrintPaperWork.DeptAdd1, PrintPaperWork.CompanyAdd1, PrintPaperWork.DeptAdd2, " &
            "PrintPaperWork.CompanyAdd2, PrintPaperWork.DeptCity, PrintPaperWork.DeptState, PrintPaperWork.DeptZip, " &
            "PrintPaperWork.DeptCountry, PrintPaperWork.CompanyZip, PrintPaperWork.DeptPhone, " &
            "PrintPaperWork.CompanyPhone, PrintPaperWork.ShipMarine, PrintPaperWork.AddBasic, PrintPaperWork.FlashPoint, " &
            "PrintPaperWork.AirCargo, PrintPaperWork.ModeNum, PrintPaperWork.PhoneNumber, PrintPaperWork.EmergencyNum, " &
            "PrintPaperWork2.MULTI2, PrintPaperWork2.MULTI5, PrintPaperWork2.MULTI10, PrintPaperWork2.MULTI11, " &
            "PrintPaperWork2.MULTI12, PrintPaperWork2.MULTI13, PrintPaperWork2.MULTI15, PrintPaperWork2.MULTI16, " &
            "PrintPaperWork2.MULTI17, PrintPaperWork2.MULTI18, PrintPaperWork2.MULTI19, PrintPaperWork2.MULTI201, " &
            "PrintPaperWork2.MULTI202, PrintPaperWork2.MULTI203, PrintPaperWork2.MULTI211, PrintPaperWork2.MULTI212, " &
            "PrintPaperWork.City, PrintPaperWork.State, PrintPaperWork.PostalCode, PrintPaperWork.RQ, PrintPaperWork.UNNum, " &
            "PrintPaperWork.IMOInstruction, PrintPaperWork.RadioPack, PrintPaperWork.EXPECTED, PrintPaperWork.Units, " &
            "PrintPaperWork2.IMOShowInnerQty, PrintPaperWork2.IMOShowGrossWeight, PrintPaperWork.LTDQTY, PrintPaperWork2.InnerPack, " &
            "PrintPaperWork.LithiumCells, PrintPaperWork.LithiumBatteries, PrintPaperWork.Handling, " &
            "PrintPaperWork.ShippingName, PrintPaperWork.EmployeeID, PrintPaperWork.DOTName, PrintPaperwork.OverPackQty " &
            "FROM PrintPaperWork " &
            "INNER JOIN PrintPaperWork2 ON PrintPaperWork2.ChemicalID = PrintPaperWork.ChemicalID " &
            "WHERE PrintPaperWork.ShipmentID = " & ShipmentID & " " &
            "ORDER BY PrintPaperWork.ShipmentID, PrintPaperWork.OverPackID DESC, PrintPaperWork.PackageID, " &
            "PrintPaperWork.ChemicalID"

        ' DataSource is assigned only when OpenDataSet reports success. On failure the report
        ' keeps whatever source it already had, and nothing is raised here.
        If Sys.objCommonDB.OpenDataSet(strSQL, objData, "ReportData") Then
            ' Only the DataSet's own name changes here. Binding goes through DataMember, which
            ' must name the table "ReportData" that OpenDataSet was given.
            objData.DataSetName = "Report"
            ' DataSource is set before DataMember so that the member name is resolved against this
            ' DataSet.
            Me.DataSource = objData
            ' This must match the table name passed to OpenDataSet ("ReportData"). If the two
            ' differ, the report binds to a table that does not exist.
            Me.DataMember = "ReportData"
        End If

    End Sub

End Class
