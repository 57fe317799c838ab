' Formats the header and footer sections of a shipment bill report as each one renders. The page
' header fills in the reference number, the date and the shipper line. The group footer shows the
' total, pallet and gross weights, using m_dblQty and the shipment's PalletWeight row. m_blnIsKG
' decides whether weights print in kg or lbs.
Imports CommonSystem
Imports CommonDBLayer
Imports GrapeCity.ActiveReports

Partial Public Class LaserGroundBill
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub grpHeaderOverpackType_Format(pSender As System.Object, pEventArgs As System.EventArgs) Handles grpHeaderOverpackType.Format
        ' Copies the group's shipment count into the class-level counter each time this group
        ' header formats.
        l_lngShipmentCount = NC(txtShipmentCount3.Value)
    End Sub

    Private Sub PageHeader_Format(pSender As Object, pEventArgs As EventArgs) Handles PageHeader.Format
        '0.15.839 deal with synthesia stuff
        If NC(txtModeID.Value) = 15 Then
            txtReferenceNum.Text = CC(txtUserField.Text)
        End If

        ' A date that parses is rewritten as yyyy-MM-dd; any other text, including blank, is
        ' replaced with today's date.
        If IsDate(Field6.Text) Then
            Field6.Text = Format(CDate(Field6.Text), "yyyy-MM-dd")
        Else
            Field6.Text = Format(Now, "yyyy-MM-dd")
        End If

        Dim l_strSQL As String
        l_strSQL = "SELECT PrintPaperWork2.FedExShipperName " & _
                    "FROM PrintPaperWork2 " & _
                    "WHERE PrintPaperWork2.ShipmentID = " & ShipmentID
        Dim l_rsInfo As Arrayset = Nothing
        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsInfo) = True AndAlso Not l_rsInfo.IsEmptySet Then
            ' Appends the shipper name after a comma. If the query fails or finds no row, the field
            ' keeps its bound text.
            Field16.Text = CC(Field16.Text) & ", " & l_rsInfo("FedExShipperName").Value
        End If
    End Sub

    Private Sub GroupFooter1_Format(pSender As Object, pEventArgs As EventArgs) Handles GroupFooter1.Format
        Dim l_strSQL As String
        Dim l_rsPallet As Arrayset = Nothing

        'dont show weight is reg type = 4 (UN Retail)
        If NC(txtRegType.Value) <> 4 Then

            ' In kg mode, m_dblQty is divided by 2.205 and rounded to two places, so 441 prints as
            ' 200 kg; otherwise the raw value prints with lbs.
            txtTotalWeight.Text = IIf(m_blnIsKG <> False, Math.Round(Divz(m_dblQty, 2.205, 0), 2) & " kg", m_dblQty & " lbs")

            l_strSQL = "SELECT PalletWeight FROM Shipments WHERE ShipmentID = " & ShipmentID

            If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsPallet) = True AndAlso Not l_rsPallet.IsEmptySet Then
                ' A pallet weight of zero or less hides the pallet and gross rows and the
                ' separator line.
                If l_rsPallet("PalletWeight").Value > 0 Then
                    txtPalletWeight.Text = IIf(m_blnIsKG <> False, Math.Round(Divz(l_rsPallet("PalletWeight").Value, 2.205, 0), 2) & " kg", l_rsPallet("PalletWeight").Value & " lbs")
                    ' Gross weight adds the pallet weight to m_dblQty before converting, so 50 +
                    ' 441 gives 491 lbs or 222.68 kg.
                    txtGrossWeight.Text = IIf(m_blnIsKG <> False, Math.Round(Divz(l_rsPallet("PalletWeight").Value + m_dblQty, 2.205, 0), 2) & " kg", l_rsPallet("PalletWeight").Value + m_dblQty & " lbs")
                Else
                    lblPalletWeight.Visible = False
                    txtPalletWeight.Visible = False
                    lblGrossWeight.Visible = False
                    txtGrossWeight.Visible = False
                    Line15.Visible = False
                End If
            Else
                ' When the query fails or finds no row, gross weight equals the net total.
                txtGrossWeight.Text = IIf(m_blnIsKG <> False, Math.Round(Divz(m_dblQty, 2.205, 0), 2) & " kg", m_dblQty & " lbs")
            End If
        Else
            ' Printed with a kg suffix and no conversion.
            txtTotalWeight.Text = m_dblQty & " kg"
            lblPalletWeight.Visible = False
            txtPalletWeight.Visible = False
            lblGrossWeight.Visible = False
            txtGrossWeight.Visible = False
            Line15.Visible = False
        End If

    End Sub
End Class
