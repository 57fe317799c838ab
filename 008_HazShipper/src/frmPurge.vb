''' <summary>
''' Purge Shipments: deletes the company's shipments (not templates) shipped before the date chosen, with their
''' packages, chemicals, special provisions and overpacks, as deleting one shipment on its screen does.
''' </summary>
Public Class frmPurge
    Inherits System.Windows.Forms.Form

    Public WithEvents lblDate As New Label With {.Location = New Point(12, 16), .AutoSize = True, .Text = "Purge shipments shipped before:"}
    Public WithEvents dtpDate As New DateTimePicker With {.Location = New Point(200, 12), .Size = New Size(172, 20), .Format = DateTimePickerFormat.Short}
    Public WithEvents cmdPurge As New Button With {.Location = New Point(184, 48), .Size = New Size(90, 25), .Text = "&Purge"}
    Public WithEvents cmdCancel As New Button With {.Location = New Point(282, 48), .Size = New Size(90, 25), .Text = "&Cancel"}

    Public Sub New()
        MyBase.New()
        Me.Text = "Purge Shipments"
        Me.ClientSize = New Size(384, 84)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.AddRange(New Control() {lblDate, dtpDate, cmdPurge, cmdCancel})
        Me.CancelButton = cmdCancel
        ' The default cutoff is one year before today.
        dtpDate.Value = DateAdd(DateInterval.Year, -1, Today)
    End Sub

    Private Sub cmdPurge_Click(sender As Object, e As EventArgs) Handles cmdPurge.Click
        Dim ars As Arrayset = Nothing

        ' DefaultButton2 makes No the default, and any answer but Yes leaves without deleting.
        If MsgBox("Delete all shipments shipped before " & Format(dtpDate.Value, "d") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Purge Shipments") <> MsgBoxResult.Yes Then Exit Sub
        ' Only non-template shipments of the logged-in company are chosen, and the cutoff uses the
        ' date part only, so shipments dated on the chosen day are kept; if the query fails,
        ' nothing is deleted and the form stays open.
        If Not Sys.objCommonDB.OpenArraySet("SELECT ShipmentID FROM Shipments WHERE Template = 0 AND CompanyID = ? AND ShipDate < ?", ars, objSecurity.CompanyID, dtpDate.Value.Date) Then Exit Sub
        Do While Not ars.IsEmptySet AndAlso Not ars.EOF
            ' The dependent tables are cleared before Shipments, each by the same ShipmentID.
            For Each strTable As String In New String() {"ShipPackage", "ShipChemical", "SpecialProvisions", "ShipOverPack", "Shipments"}
                ' Each delete runs whatever the result of the one before it.
                Sys.objCommonDB.ExecuteSQL("DELETE FROM " & strTable & " WHERE ShipmentID = ?", CLng(ars.DefField("ShipmentID").Value(-1)))
            Next
            ars.MoveNext()
        Loop
        MsgBox(IIf(ars.IsEmptySet, 0, ars.ArrayCount + 1) & " shipment(s) purged!", MsgBoxStyle.Information, "Purge Shipments")
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
