' Shows or hides shipment header labels and text boxes as each group header formats, driven by
' flag fields on the current record; header B instead collapses to zero height when its condition
' holds.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Partial Public Class ThreeDBox
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Enumerator ReportType "
#End Region

    Private Sub grpHeaderShipmentID_A_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpHeaderShipmentID_A.Format

        txtCustomerInfo.Visible = txtCustomerInfoVisible.Value
        lblUPSLabel.Visible = txtUPSLabelVisible.Value

        'PTS 38060
        Select Case ReportType
            ' Box reports show at most one burst strength label, the first if its flag is set,
            ' else the second per its own flag.
            Case ReportTypeType.Box
                'PTS 36272
                lblTo1.Visible = txtCustomerInfoVisible.Value
                If txtBurstStrengthVisible.Value Then
                    lblBurstStrength.Visible = True
                    lblBurstStrength2.Visible = False
                Else
                    lblBurstStrength2.Visible = txtBurstStrength2Visible.Value
                    lblBurstStrength.Visible = False
                End If

            Case Else
                lblTo2.Visible = txtCustomerInfoVisible.Value
                ' Clears the flag field itself, so later reads see False.
                txtBurstStrengthVisible.Value = False
        End Select

        txtTotalGrossWeight.Visible = txtTotalGrossWeightVisible.Value
        txtOverPack.Visible = txtOverPackVisible.Value

        txtNonBulk.Visible = txtNonBulkVisible.Value
        txtException.Visible = txtExceptionVisible.Value

        lblAddressPlacement.Visible = Utility.NC(txtRegType7.Value) = 2 And Sys.objSecurity.Flags = "FEDEX"

        ' Runs after the Select, so for these four codes both burst labels end up hidden whatever
        ' the branch chose.
        If txtUNNum7.Text = "UN3090" Or txtUNNum7.Text = "UN3091" Or txtUNNum7.Text = "UN3480" Or txtUNNum7.Text = "UN3481" Then
            lblBurstStrength2.Visible = False
            lblBurstStrength.Visible = False
        End If

    End Sub

    Private Sub grpHeaderShipmentID_B_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpHeaderShipmentID_B.Format

        'PTS38061
        If txtEXPECTED.Value <> 0 Or txtAirEligibleVisible.Visible = False And (Len(Trim(txtRadioActiveLabel.Value)) = 0) Then
            ' And binds before Or, so the band collapses when EXPECTED is nonzero, or when air
            ' eligibility is hidden and the radioactive label text is blank.
            grpHeaderShipmentID_B.CanGrow = False
            grpHeaderShipmentID_B.Height = 0
        Else
            grpHeaderShipmentID_B.CanGrow = True
        End If

    End Sub

End Class
