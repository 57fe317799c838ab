''' <summary>
''' Builds a FedEx Ground shipping paper report for one shipment from the PrintPaperWork rows whose
''' NoShippingPapers is 0. The caller sets Sys and ShipmentID before the report starts. ReportStart
''' loads those rows into m_objDataSet and binds the report to it, and FetchData advances a row
''' counter as records are read. Each section's Format handler scans every row of the loaded table,
''' not just the current record.
''' </summary>
Public Class FedExGround

    Public Sys As CommonSystem.clsSystem
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' This value is concatenated straight into the WHERE clause, so it must be set before
    ''' ReportStart fires.
    ''' </summary>
    Public ShipmentID As Long

    Private m_objDataSet As System.Data.DataSet = Nothing
    Private m_lngRow As Long

    Private Sub FedExGround_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim strSelect As String

        strSelect = "SELECT DeptCompanyID, DeptFedExNum, CompanyFedExNum, EmergencyNum, UPSName, AddBasic, " & _
                "Class As ClassDOT, DOTName, SubsidiaryLabel, UseNewSubRisk, PackGroup, UNNum, QtyAndUnits, " & _
                "ShippingName, UPSBuild, PackageQty, BoxType, ShipmentID, ChemicalID " & _
                "FROM PrintPaperWork WHERE ShipmentID = " & Me.ShipmentID & " AND NoShippingPapers = 0 "

        If Sys.objCommonDB.OpenDataSet(strSelect, Me.m_objDataSet, "FedExGroundData") Then
            Me.m_objDataSet.DataSetName = "FedExGround"
            Me.DataSource = Me.m_objDataSet
            Me.DataMember = "FedExGroundData"
            ' The counter starts one before the first row, so the first FetchData moves it to 0,
            ' the index of the record being read.
            Me.m_lngRow = -1
        End If

    End Sub

    Private Sub FedExGround_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Me.m_lngRow += 1
    End Sub

    Private Sub Section1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Section1.Format

        Dim lngRow As Integer
        Dim row As System.Data.DataRow
        Dim table As System.Data.DataTable

        table = Me.m_objDataSet.Tables(0)

        For lngRow = 0 To table.Rows.Count - 1

            row = table.Rows(lngRow)

            ' Applies to what is printed in the box 5.  
            ' The CompanyFedExNum should be the default
            ' unless it is overridden by DeptFedExNum.
            txtFedExNum.Text = Utility.CC(row("CompanyFedExNum"))
            ' A blank or whitespace-only DeptCompanyID keeps the company number. Because each row
            ' overwrites the box, the last row decides which number prints.
            If (Len(Trim(Utility.CC(row("DeptCompanyID")))) > 0) Then
                txtFedExNum.Text = Utility.CC(row("DeptFedExNum"))
            End If

        Next

    End Sub

    Private Sub Section5_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Section5.Format

        Dim lngRow As Integer
        Dim row As System.Data.DataRow
        Dim table As System.Data.DataTable

        Dim bAtLeastOneVisible As Boolean = False

        txtUPSName.Text = ""

        table = Me.m_objDataSet.Tables(0)

        For lngRow = 0 To table.Rows.Count - 1

            row = table.Rows(lngRow)

            ' Each section 5 (txtUPSName) only prints info for one Chemical/Material
            ' We only select the ones for the Chem we're on
            If row("ChemicalID") = Utility.NC(txtChemicalID.Value) Then

                ' Materials reported as hidden for this shipment add no text and do not mark the
                ' section as visible.
                If Not CyraFen.IsMaterialHidden(Sys, row("ShipmentID"), row("ChemicalID")) Then

                    bAtLeastOneVisible = True
                    txtUPSName.Text += Utility.CC(row("DOTName"))

                    ' AddBasic is appended after a comma and space only when it has non-blank
                    ' text.
                    If (Len(Trim(Utility.CC(row("AddBasic")))) > 0) Then
                        txtUPSName.Text &= ", " & row("AddBasic")
                    End If

                End If

            End If

        Next

        ' CanGrowWithRunTime settings of the Section5 always render it at least 1/4 inch.
        ' This hack prevents that.
        Section5.CanGrow = True
        ' With no visible material, the section collapses to zero height. CanGrow is set back to
        ' True above so that a later occurrence with visible rows can grow again.
        If Not bAtLeastOneVisible Then
            Section5.CanGrow = False
            Section5.Height = 0
        End If


    End Sub

    Private Sub Section2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Section2.Format

        Dim lngRow As Integer
        Dim row As System.Data.DataRow
        Dim table As System.Data.DataTable

        table = Me.m_objDataSet.Tables(0)

        For lngRow = 0 To table.Rows.Count - 1

            row = table.Rows(lngRow)

            ' Each row overwrites the class and UN number, so the last row's values print. A class
            ' of 3 with a SubsidiaryLabel of 8 gives "3, (8)".
            txtClass.Text = row("ClassDOT")
            If (Len(Trim(Utility.CC(row("SubsidiaryLabel")))) > 0) Then
                txtClass.Text &= ", (" & row("SubsidiaryLabel") & ")"
            End If

            ' Get the UN Num
            txtUNNum.Text = row("UNNum")

        Next

    End Sub


End Class
