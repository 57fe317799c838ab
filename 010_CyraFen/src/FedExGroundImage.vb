' Loads the shipment's package rows from PrintPaperWork when the report starts and binds them as
' the report's data. When the report header formats, it walks those rows in PackageID order and
' builds one multi-line text of shipping descriptions. After each package with more than one row
' it adds an indented overpack-type line, then an overpack note. The FedEx number is taken from
' the first row. ShipmentID and Sys must be set before the report runs.
Imports CommonSystem

Public Class FedExGroundImage
    Public Sys As CommonSystem.clsSystem
    Public Sub New()
        InitializeComponent()
    End Sub
    Public ShipmentID As Long
    Private m_objDataSet As DataSet = Nothing

    Private Sub FedExGroundImage_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Const cstrTableName = "FedExGroundData"
        Dim lstrSQL As String

        ' Rows of the same package must be adjacent, because the header loop finds a new package
        ' by comparing each row's PackageID with the previous one.
        lstrSQL = "SELECT * FROM PrintPaperWork WHERE " &
            "ShipmentID = " & ShipmentID &
            " AND NoShippingPapers = 0" &
            " ORDER BY ShipmentID, PackageID"

        ' The dataset is bound to the report only when it opens successfully.
        If Sys.objCommonDB.OpenDataSet(lstrSQL, m_objDataSet, cstrTableName) Then
            m_objDataSet.DataSetName = "FedExGround"
            Me.DataSource = m_objDataSet
            Me.DataMember = cstrTableName
        End If
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
        Dim objDataTable As DataTable
        Dim lintRowCnt As Integer
        Dim lintRowNum As Integer
        Dim lintPackCnt As Integer
        ' Zero means "no previous package", so the first row never counts as a package change.
        Dim llngPackageID As Long = 0
        Dim objDataRow As DataRow
        Dim lstrDisp As String = ""

        lintPackCnt = 0
        txtPrintDate1.Text = Format(Now, "Short Date")

        objDataTable = m_objDataSet.Tables(0)

        For lintRowNum = 0 To objDataTable.Rows.Count - 1
            objDataRow = objDataTable.Rows(lintRowNum)

            ' The count is raised after the package-change check, so a reset to 0 keeps the
            ' current row.

            If (llngPackageID <> 0 And llngPackageID <> objDataRow.Item("PackageID")) Then
                'Must be a new package
                If lintPackCnt > 1 Then
                    ' Row lintRowNum - 1 is the last row of the package just finished; carriage
                    ' returns become spaces so its overpack type stays on one indented line.
                    lstrDisp = lstrDisp & "        " & Replace(objDataTable.Rows(lintRowNum - 1).Item("OverPackType"), vbCr, " ") & vbCrLf
                End If

                lintPackCnt = 0
            End If

            lintPackCnt = lintPackCnt + 1

            llngPackageID = objDataRow.Item("PackageID")

            lstrDisp = lstrDisp & objDataRow.Item("ShippingName")

            If Len(Trim(CC(objDataRow.Item("Labels")))) > 0 Then
                lstrDisp = lstrDisp & ", " & Trim(objDataRow.Item("Labels"))
            End If

            If objDataRow.Item("ShipmentCount") = 1 Then
                ' The package count appears only for single-package shipments, with its fraction
                ' dropped, so a PackageQty of 2.7 prints as "2".
                lstrDisp = lstrDisp & ", " & Math.Truncate(objDataRow.Item("PackageQty")) & " " & objDataRow.Item("BoxType")
            End If

            If NC(objDataRow.Item("Qty")) > 0 Then
                lstrDisp = lstrDisp & " x " & objDataRow.Item("QtyAndUnits")
            Else
                lstrDisp = lstrDisp & " Empty"
            End If

            If NC(objDataRow.Item("ShipMarine")) <> 0 Then
                lstrDisp = lstrDisp & ",  MARINE POLLUTANT"
            End If

            If Len(Trim(CC(objDataRow.Item("AddBasic")))) > 0 Then
                lstrDisp = lstrDisp & ", " & objDataRow.Item("AddBasic")
            End If

            lstrDisp = lstrDisp & vbCrLf

            'Use FedExNum of first package
            If lintRowNum = 0 Then
                txtFedExNum.Text = CC(objDataRow.Item("CompanyFedExNum"))
                ' A non-blank DeptCompanyID makes the department's FedEx number replace the
                ' company's.
                If Len(Trim(CC(objDataRow.Item("DeptCompanyID")))) > 0 Then
                    txtFedExNum.Text = CC(objDataRow.Item("DeptFedExNum"))
                End If
            End If

        Next

        If objDataTable.Rows.Count >= 1 Then
            objDataRow = objDataTable.Rows(0)

            'Check if last package is overpack
            If (objDataTable.Rows(objDataTable.Rows.Count - 1).Item("ShipmentCount") > 1 And lintPackCnt > 1) Then
                lstrDisp = lstrDisp & "        " & Replace(objDataTable.Rows(objDataTable.Rows.Count - 1).Item("OverPackType"), vbCr, " ") & vbCrLf
            End If

            ' OverPackID and NumOverPacks come from the first row only; NumOverPacks 3 gives
            ' "Overpack Used x 3", and 1 gives no count.
            If objDataRow.Item("OverPackID") > 1 Then
                lstrDisp = lstrDisp & "        Overpack Used"

                If NC(objDataRow.Item("NumOverPacks")) > 1 Then
                    lstrDisp = lstrDisp & " x " & objDataRow.Item("NumOverPacks")
                End If

            End If
        End If

        Me.txtShippingName.Text = lstrDisp

    End Sub

End Class
