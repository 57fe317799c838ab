Partial Public Class LaserGroundBillPF
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format
        'Grosswt & PlWt Support
        Dim MyArray As CommonDBLayer.Arrayset = Nothing
        Dim strSQL As String

        ' Reg type 4 prints the total in kg and hides the pallet and gross rows. Any other value
        ' prints lbs and looks up the pallet weight.
        If Utility.NC(txtRegType.Value) <> 4 Then
            txtTotalWeight.Text = m_dblQty & " lbs"
            'GrossWt & PlWt Added in case new LPF is used. Were on old one but just prepping in case we switch...
            strSQL = "SELECT PalletWeight FROM Shipments WHERE ShipmentID = " & ShipmentID
            If Sys.objCommonDB.OpenArraySet(strSQL, MyArray) Then
                If Not MyArray.IsEmptySet Then
                    ' A pallet weight of zero or less hides the pallet row, the gross row and the
                    ' separator line.
                    If MyArray.DefField("PalletWeight").Value > 0 Then
                        txtPalletWeight.Text = MyArray.DefField("PalletWeight").Value & " lbs"
                        ' The + runs before the &, so the weights are summed before " lbs" is
                        ' added. For example, a pallet of 40 and a total of 260 print "300 lbs".
                        txtGrossWeight.Text = MyArray.DefField("PalletWeight").Value + m_dblQty & " lbs"
                    Else
                        lblPalletWeight.Visible = False
                        txtPalletWeight.Visible = False
                        lblGrossWeight.Visible = False
                        txtGrossWeight.Visible = False
                        Line15.Visible = False
                    End If
                End If
            Else
                ' When the pallet query cannot be opened, the gross weight shows the total weight
                ' alone.
                txtGrossWeight.Text = m_dblQty & " lbs"
            End If
        Else
            txtTotalWeight.Text = m_dblQty & " kg"
            lblPalletWeight.Visible = False
            txtPalletWeight.Visible = False
            lblGrossWeight.Visible = False
            txtGrossWeight.Visible = False
            Line15.Visible = False
        End If
    End Sub

    Private Sub grpHeaderOverpackType_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpHeaderOverpackType.Format
        l_lngShipmentCount = Utility.NC(txtShipmentCount3.Value)
    End Sub

    Private Sub grpFooterShipmentID_Format(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Dim MyArray As CommonDBLayer.Arrayset = Nothing
        Dim strSQL As String

        ' Only mode 15 prints a reference number, which is taken from the user field.
        If Utility.NC(txtModeID.Value) = 15 Then
            txtReferenceNum.Text = Utility.CC(txtUserField.Text)
        End If


        ' The ship date is reformatted as yyyy-MM-dd. A blank or unparseable date is replaced by
        ' today's date.
        If IsDate(Field6.Text) Then
            Field6.Text = Format(CDate(Field6.Text), "yyyy-MM-dd")
        Else
            Field6.Text = Format(Now(), "yyyy-MM-dd")
        End If

        ' new version of PrintPaperWork2 uses FedExShipperName
        strSQL = "SELECT PrintPaperWork2.FedExShipperName FROM PrintPaperWork2 WHERE PrintPaperWork2.ShipmentID = " & ShipmentID

        'changed the select above, but they're filling these fields in the class module without changing those in the rpt file.  Just
        'put the data in those fields in the rpt until some devloper with enough spare time decides to clean up their programming.

        If Sys.objCommonDB.OpenArraySet(strSQL, MyArray) Then
            ' The shipper name is appended to the field's existing text after a comma.
            Field16.Text = Utility.CC(Field16.Text) & ", " & MyArray.DefField("FedExShipperName").Value
        End If
    End Sub


End Class
