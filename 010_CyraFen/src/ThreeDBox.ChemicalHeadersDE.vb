Imports GrapeCity.ActiveReports

Imports CommonDBLayer
Imports CommonSystem

Partial Public Class ThreeDBox
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub grpHeaderChemicalID_E_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpHeaderChemicalID_E.Format
        'For bulk chemicals and not EXPECTED, don't print chemical name
        If txtEXPECTED3.Value = 0 Or txtClass1.Text = "7" Then
            grpHeaderChemicalID_E.CanGrow = False
            grpHeaderChemicalID_E.Height = 0 'forces a redraw when switching from pages with multiple chemicals to pages with single chemicals
        Else
            grpHeaderChemicalID_E.CanGrow = True
        End If
        txtClassLabel.Text = CC(txtClass1.Text)
        ' A blank or whitespace-only subsidiary adds nothing. Class "3" with subsidiary "8" gives
        ' "3 (8)".
        If Len(Trim(CC(txtSubsidiaryLabel1.Value))) > 0 Then
            txtClassLabel.Text &= " (" & CC(txtSubsidiaryLabel1.Value) & ")"
        End If
    End Sub

    Private Sub grpHeaderChemicalID_D_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpHeaderChemicalID_D.Format
        Dim RS As Arrayset = Nothing
        'check chemicals HW status
        Dim SQL As String = _
          "SELECT ShipChemical.HazardousWaste, RQ, LTDQTY, UNNum, NoShippingPapers " & _
          "FROM ShipChemical " & _
          "WHERE ShipChemical.ChemicalID = " & NC(txtChemicalID6.Value)
        ' On a failed query or no rows, CanGrow and Height are left as the previous group set
        ' them.
        If Not Sys.objCommonDB.OpenArraySet(SQL, RS) Or RS.IsEmptySet Then Exit Sub
        'don't grow HW, RQ or HPHER
        If _
          EXPECTED1.Value <> 0 Or _
          ShipmentCount1.Value = 1 And OverPackID = 0 Then
            grpHeaderChemicalID_D.CanGrow = False
            ' Zero height forces a redraw, as in grpHeaderChemicalID_E.
            grpHeaderChemicalID_D.Height = 0
        Else
            grpHeaderChemicalID_D.CanGrow = True
        End If
        ' Runs after the grow decision so that it overrides it. Both the UN number match and the
        ' NoShippingPapers flag must hold.
        If InStr("|UN3090|UN3091|UN3480|UN3481|", "|" & CC(RS.DefField("UNNum").Value(-1)) & "|") > 0 And CBool(NC(RS.DefField("NoShippingPapers").Value(-1))) Then
            'Designated batteries, do not print name of company on shipper
            grpHeaderChemicalID_D.CanGrow = False
            grpHeaderChemicalID_D.Height = 0
        End If
    End Sub

End Class
