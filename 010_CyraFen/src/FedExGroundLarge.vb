' Fills a FedEx Ground shipping-papers report for one shipment from PrintPaperWork rows. Sys and
' ShipmentID must be set before the report runs, because ReportStart builds its query from them
' and loads the rows into m_objDataSet. Every Format handler then rescans all of those rows.
' Section5 shows the material for each detail record, and Section1 and Section2 fill the FedEx
' number and address fields.
Imports CommonSystem
Imports GrapeCity.ActiveReports
Imports CommonDBLayer
Partial Public Class FedExGroundLarge
    Public Sys As clsSystem
    Public ShipmentID As Long
    Private m_objDataSet As DataSet = Nothing
    ''' <summary>
    ''' Starts at -1 in ReportStart so that the first FetchData makes it 0, counting the records
    ''' fetched.
    ''' </summary>
    Dim m_lngRow As Long

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub FedExGroundLarge_ReportStart(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Rows flagged NoShippingPapers are left out, so they never reach any section.
        Dim strSQL As String = "SELECT DeptCompanyID, DeptFedExNum, CompanyFedExNum, EmergencyNum, UserField, " _
            & "UPSBuild, EmployeeName, ShippingName, AddBasic, Qty, QtyAndUnits, Name, City, State, PostalCode, ShipmentID, ChemicalID FROM PrintPaperWork WHERE ShipmentID = " _
            & ShipmentID & " AND NoShippingPapers = 0 "
        If Sys.objCommonDB.OpenDataSet(strSQL, m_objDataSet, "FedExGroundLargeData") Then
            m_objDataSet.DataSetName = "FedExGroundLarge"
            Me.DataSource = m_objDataSet
            Me.DataMember = "FedExGroundLargeData"
            m_lngRow = -1
        End If
    End Sub

    Private Sub FedExGroundLarge_FetchData(ByVal Sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        m_lngRow = m_lngRow + 1
    End Sub

    Private Sub Section1_Format(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Section1.Format
        Dim intRecord As Integer
        Dim rowData As DataRow
        Dim objTable As DataTable
        objTable = m_objDataSet.Tables(0)
        ' Each row overwrites the field, so the last row decides the number. Within a row, a
        ' non-blank DeptCompanyID swaps in the department's FedEx number.
        For intRecord = 0 To objTable.Rows.Count - 1
            rowData = objTable.Rows(intRecord)
            txtFedexNum.Text = Utility.CC(rowData.Item("CompanyFedExNum"))
            If Len(Trim(Utility.CC(rowData.Item("DeptCompanyID")))) > 0 Then
                txtFedexNum.Text = Utility.CC(rowData.Item("DeptFedExNum"))
            End If
        Next
    End Sub

    Private Sub Section5_Format(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Section5.Format
        Dim intRecord As Integer
        Dim rowData As DataRow
        Dim objTable As DataTable
        Dim shouldDisplay As Boolean = False
        ' Cleared first because the loop appends to it for each matching row.
        txtShippingName.Text = ""
        objTable = m_objDataSet.Tables(0)
        For intRecord = 0 To objTable.Rows.Count - 1
            rowData = objTable.Rows(intRecord)
            ' Only rows for the current record's chemical that are not hidden for this shipment
            ' add text. Two matching rows put their names back to back, and the last one sets the
            ' quantity; for example, Qty 0 shows Empty.
            If rowData.Item("ChemicalID") = Utility.NC(Me.txtChemicalID.Value) Then
                If Not CyraFen.IsMaterialHidden(Sys, rowData.Item("ShipmentID"), rowData.Item("ChemicalID")) Then
                    shouldDisplay = True
                    txtShippingName.Text += Utility.CC(rowData.Item("ShippingName"))
                    If Len(Trim(Utility.CC(rowData.Item("AddBasic")))) > 0 Then
                        txtShippingName.Text += ", " & rowData.Item("AddBasic")
                    End If
                    If Utility.NC(rowData.Item("Qty")) = 0 Then
                        txtQtyAndUnits.Text = "Empty"
                    Else
                        txtQtyAndUnits.Text = Utility.CC(rowData.Item("QtyAndUnits"))
                    End If
                End If
            End If
        Next
        ' Reset on every record, since an earlier record with nothing to show may have turned it
        ' off. With no visible match, the section collapses to zero height.
        Section5.CanGrow = True
        If Not shouldDisplay Then
            Section5.CanGrow = False
            Section5.Height = 0
        End If

    End Sub

    Private Sub Section2_Format(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Section2.Format
        Dim intRecord As Integer
        Dim rowData As DataRow
        Dim objTable As DataTable
        objTable = m_objDataSet.Tables(0)
        ' As in Section1, the last row's name, city, state and postal code, joined by spaces,
        ' become the address.
        For intRecord = 0 To objTable.Rows.Count - 1
            rowData = objTable.Rows(intRecord)
            Me.txtAddress.Text = Utility.CC(rowData.Item("Name")) & " " & Utility.CC(rowData.Item("City")) & " " & Utility.CC(rowData.Item("State")) & " " & Utility.CC(rowData.Item("PostalCode"))
        Next
    End Sub

End Class
