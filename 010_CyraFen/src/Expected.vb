' Builds a per-chemical shipping label for one shipment. At report start, the ChemicalID rows for
' ShipmentID become the report's data source, so the detail section formats once per chemical.
' Each Detail1 format runs its own query by the bound txtChemicalID and fills the name, address,
' class and UN number boxes. It then shows either the radioactive or the non-radioactive layout.
' Sys and ShipmentID must be set before the report runs.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class Expected

    Public Sys As CommonSystem.clsSystem
    Public ShipmentID As Long

    Private Sub LaserLabel_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Dim rsData As DataSet = Nothing

        Dim debugsql As String
        debugsql = "SELECT ChemicalID FROM PrintPaperWork WHERE ShipmentID = " & ShipmentID

        ' If OpenDataSet returns False, no data source is bound and the detail section gets no
        ' rows from this query.
        If Sys.objCommonDB.OpenDataSet(debugsql, rsData, "LaserAirBillData") Then
            rsData.DataSetName = "LaserAirBill"
            Me.DataSource = rsData
            ' DataMember must match the table name passed to OpenDataSet above.
            Me.DataMember = "LaserAirBillData"
        End If

    End Sub


    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        Dim lRst As CommonDBLayer.Arrayset = Nothing

        ' The query repeats for every detail row; an empty result leaves all controls untouched.
        If Sys.objCommonDB.OpenArraySet("SELECT RegType, DeptCompanyID, DeptName, CompanyName, DeptAdd1, CompanyAdd1, DeptCity, DeptState, DeptZip, DeptCountry, CompanyCity, CompanyState, CompanyZip, CompanyCountry, Class As ClassDOT, SubsidiaryLabel, UNNum FROM PrintPaperWork WHERE ChemicalID = " & Utility.NC(Me.txtChemicalID.Value), lRst) Then
            If lRst.IsEmptySet() = False Then

                ' Cleared first because the address is built by appending.
                txtCompanyAddress.Text = ""

                ' A non-blank DeptCompanyID selects the department name and address; the city line
                ' below must use the same test.
                If Len(Trim(lRst.DefField("DeptCompanyID").Value)) > 0 Then
                    txtCompanyName.Text = lRst.DefField("DeptName").Value
                    txtCompanyAddress.Text &= lRst.DefField("DeptAdd1").Value
                Else
                    txtCompanyName.Text = lRst.DefField("CompanyName").Value
                    txtCompanyAddress.Text &= lRst.DefField("CompanyAdd1").Value
                End If

                txtCompanyAddress.Text &= " "

                If Len(Trim(lRst.DefField("DeptCompanyID").Value)) > 0 Then
                    ' The country is appended only when RegType equals 2; otherwise the line ends
                    ' with a trailing space.
                    txtCompanyAddress.Text &= lRst.DefField("DeptCity").Value & ", " & lRst.DefField("DeptState").Value & "  " & lRst.DefField("DeptZip").Value & " " & IIf(lRst.DefField("RegType").Value = 2, lRst.DefField("DeptCountry").Value, "")
                Else
                    txtCompanyAddress.Text &= lRst.DefField("CompanyCity").Value & ", " & lRst.DefField("CompanyState").Value & "  " & lRst.DefField("CompanyZip").Value & " " & IIf(lRst.DefField("RegType").Value = 2, lRst.DefField("CompanyCountry").Value, "")
                End If

                txtClassWithSub.Text = lRst.DefField("ClassDOT").Value

                If Len(Trim(lRst.DefField("SubsidiaryLabel").Value)) > 0 Then
                    ' For example, class "3" with subsidiary "8" gives "3 (8)".
                    txtClassWithSub.Text &= " (" & lRst.DefField("SubsidiaryLabel").Value & ")"
                End If


                ' Mid is 1-based, so this drops the first two characters, e.g. "UN1234" gives
                ' "1234".
                txtUNNumStripped.Text = Mid(lRst.DefField("UNNum").Value, 3)


                ' Both branches set all six controls, so each row's visibility never depends on
                ' the previous row.
                If lRst.DefField("ClassDOT").Value = "7" Then

                    Me.picNonRadioActive.Visible = False
                    Me.txtClassWithSub.Visible = False
                    Me.txtCompanyAddress.Visible = False
                    Me.txtCompanyName.Visible = False
                    Me.picRadioActive.Visible = True
                    Me.txtUNNumStripped.Visible = True

                Else


                    Me.picRadioActive.Visible = False
                    Me.txtUNNumStripped.Visible = False
                    Me.picNonRadioActive.Visible = True
                    Me.txtClassWithSub.Visible = True
                    Me.txtCompanyAddress.Visible = True
                    Me.txtCompanyName.Visible = True

                End If


            End If
        End If

    End Sub
End Class
