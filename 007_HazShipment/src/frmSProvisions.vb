' Lists the special provision codes named in the comma-separated SpecialProvisions string, lets
' the user mark each one YES or NO, and saves the YES codes to the SpecialProvisions table.
' Form_Load builds the grid, looks up each code's description in Regulations, and marks codes
' already saved for ChemicalID as YES. Sys, ShipmentID, PackageID, ChemicalID and
' SpecialProvisions must be set before the form loads, because Load and OK read them. OK replaces
' the saved rows in one transaction and commits only if the shipment still validates. Expand shows
' the selected row in frmSProvisionsExpand.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports CommonDBLayer
Public Class frmSProvisions
	Inherits System.Windows.Forms.Form
	
	Public Sys As CommonSystem.clsSystem
	Public ShipmentID As Long
	Public PackageID As Long
	Public ChemicalID As Long
	Public SpecialProvisions As String
	Public NumProv As Integer
	
    ''' <summary>
    ''' Column indexes into grdSProvisions; they must match the order in which Form_Load adds the
    ''' Selected, Code and Description columns.
    ''' </summary>
    Const pSELECTED As Integer = 0
    Const pCODE As Integer = 1
    Const pDescription As Integer = 2

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

	Private Sub cmdExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExpand.Click
        Dim objectx As frmSProvisionsExpand
        ' With no selected row only a warning is shown; otherwise the row's code and plain-text
        ' description go to a modal dialog.
        If grdSProvisions.SelectedRows.Count > 0 Then
            objectx = New frmSProvisionsExpand
            objectx.SPCode = grdSProvisions.SelectedRows(0).Cells(pCODE).Value
            objectx.SPDescription = grdSProvisions.SelectedRows(0).Cells(pDescription).Value
            objectx.ShowDialog()
            objectx = Nothing
        Else
            MsgBox("Please Select a Special Provision!", MsgBoxStyle.Exclamation, "Haz-Shipper")
        End If
	End Sub

	Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
		HelpFile.ShowHelp(Me, ToolTip1, "1038", False, False)
	End Sub
	
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim i As Integer
        Dim errString As String = ""
        ' The delete, the inserts and the validation share one transaction, so a failure at any
        ' step restores the rows saved before OK was pressed.
        Sys.objCommonDB.BeginTrans()

        ' All saved rows for this chemical are removed first, so after the inserts the table holds
        ' just the rows marked YES in the grid.
        Dim SQL As String = "DELETE FROM SpecialProvisions WHERE ChemicalID = " & ChemicalID
        If Not Sys.objCommonDB.ExecuteSQL(SQL) Then Sys.objCommonDB.RollBack() : Return

        'Insert Special Provision Number into SpecialProvisions database
        With Me.grdSProvisions
            For i = 0 To .Rows.Count - 1
                If grdSProvisions.Rows(i).Cells(pSELECTED).Value = "YES" Then
                    SQL = "INSERT INTO SpecialProvisions " & _
                        "(ShipmentID, PackageID, ChemicalID, RegulationID) " & _
                        "VALUES (" & ShipmentID & ", " & PackageID & ", " & ChemicalID & ", '" & _
                        Replace(grdSProvisions.Rows(i).Cells(pCODE).Value & "", "'", "''") & "')"
                    If Not Sys.objCommonDB.ExecuteSQL(SQL) Then Sys.objCommonDB.RollBack() : Return
                End If
            Next
        End With

        Dim validShip As clsValidShip = Nothing
        ' Validation runs with the new provisions written but not yet committed; if it fails, the
        ' changes are rolled back, errString is shown and the form stays open.
        If Not HazShipperCommon.ValidShipment(Sys, ShipmentID, errString, validShip, False, 0, "", "", "", "", 0.0, "", False, "", 0) Then
            Sys.objCommonDB.RollBack()
            MyMsgBox(errString)
            Return
        End If

        Sys.objCommonDB.CommitTrans()
        Me.Close()
    End Sub
	
	Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lngCommaPosn As Integer
        Dim lngLastPosn As Integer
        Dim adoSProvisions As CommonDBLayer.Arrayset = Nothing
        Dim adoSelected As CommonDBLayer.Arrayset = Nothing
        Dim newColumn As DataGridViewColumn
        Dim newRow As DataGridViewRow = Nothing
        ' Hidden RichTextBox used only to turn RTF descriptions into plain text; it is disposed at
        ' the end of Load.
        Dim tempRTB As New RichTextBox
        Dim sSQL As String
        Dim sWhereArray As String

        ' Create the Required Columns for the grdSProvisions grid
        With grdSProvisions
            newColumn = New DataGridViewColumn()
            newColumn.HeaderText = "Selected"
            newColumn.Width = 50
            newColumn.CellTemplate = New DataGridViewTextBoxCell()
            newColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            newColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            grdSProvisions.Columns.Add(newColumn)

            newColumn = New DataGridViewColumn
            newColumn.HeaderText = "Code"
            newColumn.Width = 33
            newColumn.CellTemplate = New DataGridViewTextBoxCell()
            newColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            newColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            grdSProvisions.Columns.Add(newColumn)

            newColumn = New DataGridViewColumn
            newColumn.HeaderText = "Description"
            newColumn.Width = 333
            newColumn.CellTemplate = New DataGridViewTextBoxCell()
            newColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            newColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            grdSProvisions.Columns.Add(newColumn)
        End With

        'Get Special Provision Numbers Chosen for this Package
        sSQL = "SELECT RegulationID FROM SpecialProvisions WHERE ChemicalID = " & ChemicalID
        ' Codes already saved for this chemical; each grid row is checked against this set to
        ' decide whether it starts as YES or NO.
        Sys.objCommonDB.OpenArraySet(sSQL, adoSelected)

        ' Build WHERE clause for special provision numbers
        sWhereArray = ""
        ' Splits SpecialProvisions on commas into OR'ed tests, so "A1, B2" becomes
        ' Regulations.RegulationID = 'A1' OR Regulations.RegulationID = 'B2', each part trimmed
        ' and its quotes doubled.
        lngLastPosn = 1
        lngCommaPosn = InStr(lngLastPosn, SpecialProvisions, ",")
        Do Until lngCommaPosn = 0
            sWhereArray = sWhereArray & "Regulations.RegulationID = '" & Replace(Trim(Mid(SpecialProvisions, lngLastPosn, lngCommaPosn - lngLastPosn)), "'", "''") & "' OR "
            lngLastPosn = lngCommaPosn + 1
            lngCommaPosn = InStr(lngLastPosn, SpecialProvisions, ",")
        Loop

        ' Adds the text after the last comma, or the whole string when there is no comma.
        sWhereArray = sWhereArray & "Regulations.RegulationID = '" & Replace(Trim(Mid(SpecialProvisions, lngLastPosn)), "'", "''") & "' OR "

        ' Cuts the trailing " OR " (four characters) so the clause ends on a complete comparison.
        sWhereArray = VB.Left(sWhereArray, Len(sWhereArray) - 4)

        'Get list of Special Provision numbers and descriptions
        sSQL = "SELECT RegulationID, Description FROM Regulations WHERE (" & sWhereArray & ")" & _
            " ORDER BY RegulationID"

        ' Descriptions are read through objHazCommonDB while saved selections come from
        ' objCommonDB; if this query fails to open, the grid keeps only its columns.
        If Sys.objHazCommonDB.OpenArraySet(sSQL, adoSProvisions) Then
            With adoSProvisions
                If Not .IsEmptySet() Then
                    .MoveFirst()
                    Do While Not .EOF
                        newRow = New DataGridViewRow()
                        newRow.CreateCells(grdSProvisions)
                        grdSProvisions.Rows.Add(newRow)
                        ' Each new row starts as NO and becomes YES only when its code matches a
                        ' saved RegulationID.
                        grdSProvisions.Rows(grdSProvisions.Rows.Count - 1).Cells(pSELECTED).Value = "NO"

                        If Not adoSelected.IsEmptySet() Then
                            ' The saved set is rewound for every grid row, so matching is a nested
                            ' scan of both result sets that stops at the first match.
                            adoSelected.MoveFirst()
                            Do Until adoSelected.EOF
                                If adoSelected.DefField("RegulationID").Value = .DefField("RegulationID").Value Then
                                    grdSProvisions.Rows(grdSProvisions.Rows.Count - 1).Cells(pSELECTED).Value = "YES"
                                    Exit Do
                                End If
                                adoSelected.MoveNext()
                            Loop
                        End If

                        grdSProvisions.Rows(grdSProvisions.Rows.Count - 1).Cells(pCODE).Value = .DefField("RegulationID").Value

                        ' Descriptions stored as RTF are loaded into the hidden RichTextBox and
                        ' shown as its plain Text; any other description is shown as stored.
                        If VB.Left(adoSProvisions.DefField("Description").Value, 5) = "{\rtf" Then
                            tempRTB.Rtf = adoSProvisions.DefField("Description").Value
                            grdSProvisions.Rows(grdSProvisions.Rows.Count - 1).Cells(pDescription).Value = tempRTB.Text
                        Else
                            grdSProvisions.Rows(grdSProvisions.Rows.Count - 1).Cells(pDescription).Value = adoSProvisions.DefField("Description").Value
                        End If

                        .MoveNext()
                    Loop
                End If
            End With
        End If
        tempRTB.Dispose()
    End Sub
	
    ''' <summary>
    ''' Double-clicking any cell flips the selected row: NO becomes YES and any other value becomes
    ''' NO. This is how the Selected column changes, and cmdOK saves the rows left at YES.
    ''' </summary>
    Private Sub grdSProvisions_DblClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSProvisions.CellDoubleClick
        If grdSProvisions.SelectedRows.Count > 0 Then
            If grdSProvisions.SelectedRows(0).Cells(pSELECTED).Value = "NO" Then
                grdSProvisions.SelectedRows(0).Cells(pSELECTED).Value = "YES"
            Else
                grdSProvisions.SelectedRows(0).Cells(pSELECTED).Value = "NO"
            End If
        End If
    End Sub
End Class
