' Chooses the hazard label pictures and their text boxes for the shipment footer, and decides
' whether the chemical header band is shown. CheckLabel says whether two label code and class
' pairs count as the same label, with codes 5 and 12 treated as a match. SetLabels takes a slot
' number and a label code. It finds that slot's controls by building their names, loads a bitmap
' from the report images folder, and shows extra text boxes based on other report fields. The
' grpHeaderChemicalID_F Format handler runs as ActiveReports lays out that group header, and
' either collapses it to zero height or shows it with the UN number and cylinder pictures. Both
' subs read values already bound to other report controls, so their results depend on those values
' at the moment they run.
Option Strict Off
Option Explicit On

Imports CommonSystem.Utility
Imports CommonDBLayer
Imports GrapeCity.ActiveReports

Partial Public Class ThreeDBox
    Inherits GrapeCity.ActiveReports.SectionReport


    Public Enum ReportTypeType
        Box
        Drum
        Cylinder
    End Enum


    ''' <summary>
    ''' Returns True when both the codes and the classes are equal, or when the codes are 5 and 12
    ''' in either order, whatever the classes. For example, (12, 5, "6.1", "8") gives True, while
    ''' (5, 5, "6.1", "6.2") gives False because the classes differ. Each comparison has no side
    ''' effects, so the non-short-circuit And only costs evaluating both sides.
    ''' </summary>
    Private Function CheckLabel(ByVal v_intLabel1 As Integer, ByVal v_intLabel2 As Integer, ByVal v_strClass1 As String, ByVal v_strClass2 As String) As Boolean

        ' Any pair that matches none of the branches below keeps this False.
        CheckLabel = False

        'Checks if the labels are equal
        If ((v_intLabel1 = v_intLabel2) And (v_strClass1 = v_strClass2)) Then
            CheckLabel = True

            'Checks if label 1 must be displayed if label 2 exists
        ElseIf (v_intLabel1 = 12) And (v_intLabel2 = 5) Then
            CheckLabel = True

            'Checks if label 2 must be displayed if label 1 exists
        ElseIf (v_intLabel1 = 5) And (v_intLabel2 = 12) Then
            CheckLabel = True
        End If

    End Function

    ''' <summary>
    ''' Fills slot v_intLabelNum with the picture for label code v_intLabel. The slot's controls are
    ''' found by the names imgLabel{n}, txtLabelClass{n} and txtLTDQTYY{n}, so each slot number
    ''' passed in needs matching controls in grpFooterShipmentID_B. v_strLabelClass is used only by
    ''' code 15, v_strRadioNum only by code 16, and v_strUNNum only by code 99.
    ''' </summary>
    Private Sub SetLabels(v_intLabelNum As Integer, v_intLabel As Integer, v_strLabelClass As String, v_strRadioNum As String, ByVal v_strUNNum As String)

        Dim imgLabel As SectionReportModel.Picture
        Dim txtLabelClass As SectionReportModel.TextBox
        Dim lblLTDQTYY As SectionReportModel.Label
        Dim strSQL As String
        Dim txtRADIOLABELTYPE As SectionReportModel.TextBox
        Dim arsData As Arrayset

        imgLabel = grpFooterShipmentID_B.Controls("imgLabel" & v_intLabelNum)
        txtLabelClass = grpFooterShipmentID_B.Controls("txtLabelClass" & v_intLabelNum)
        ' With Option Strict Off this assignment casts late-bound, so the control named
        ' txtLTDQTYY{n} must be a Label or the cast fails at run time.
        lblLTDQTYY = grpFooterShipmentID_B.Controls("txtLTDQTYY" & v_intLabelNum)

        ' Only slots 1 to 5 have a txtRADIOLABELTYPE control. Higher slots get a standalone
        ' TextBox that is not added to any section, so the variable is never Nothing.
        If v_intLabelNum <= 5 Then
            txtRADIOLABELTYPE = grpFooterShipmentID_B.Controls("txtRADIOLABELTYPE" & v_intLabelNum)
        Else
            txtRADIOLABELTYPE = New SectionReportModel.TextBox()
            txtRADIOLABELTYPE.Value = "" ' Set an empty value
        End If

        ' Codes with no Case here, such as 0 or 20, change nothing. The slot then keeps whatever
        ' image and visibility it already had.
        Select Case v_intLabel
            Case 1
                ' Every picture loads from Sys.Value("ServerPathReports") followed by "images\",
                ' so that setting must end with a path separator. The read throws if the
                ' file is missing.
                imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class3.bmp")))
                imgLabel.Visible = True
            Case 2
                imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class4FlammableSolid.bmp")))
                imgLabel.Visible = True
            Case 3
                imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class51.bmp")))
                imgLabel.Visible = True
            Case 4
                imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class8.bmp")))
                imgLabel.Visible = True

            Case 5 ' Inhalation Label - No Exceptions
                ' When RegType1 is 1, and also for USA-to-USA shipments, the hazard zone picks the
                ' picture: a blank zone or "No Zone" gives Class6, and any other zone gives
                ' Class6Inhale. For example, RegType1 = 2, both countries "USA" and zone "no zone"
                ' upper-case to "NO ZONE", which gives Class6.bmp.
                If RegType1.Value = 1 Then
                    If Len(Trim(CC(txtHazardZone2.Value))) = 0 Or UCase(CC(txtHazardZone2.Value)) = "NO ZONE" Then
                        imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class6.bmp")))
                    Else
                        imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class6Inhale.bmp")))
                    End If
                Else
                    ' Only the customer country goes through CC before the compare; the company
                    ' country text is compared as it stands.
                    If CC(txtCustomerCountry.Text) = "USA" And txtCompanyCountry.Text = "USA" Then
                        If Len(Trim(CC(txtHazardZone2.Value))) = 0 Or UCase(CC(txtHazardZone2.Value)) = "NO ZONE" Then
                            imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class6.bmp")))
                        Else
                            imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class6Inhale.bmp")))
                        End If
                    Else
                        imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class6.bmp")))
                        ' Outside the USA-to-USA case the picture is always Class6, and the one
                        ' shared lblInhalationHazard label is only ever switched on here, never
                        ' hidden.
                        If NC(txtInhaleHazard2.Value) <> 0 Or UCase(CC(txtHazardZone2.Value)) = "NO ZONE" Or UCase(CC(txtHazardZone1.Value)) = "" Then
                            lblInhalationHazard.Visible = True
                        End If
                    End If
                End If
                ' The PG III marker exists only for slots 1 to 3. It needs mode ID 305 or ModeNum4
                ' 7, plus pack group text exactly "III". For example, slot 4 never shows it, and
                ' slot 2 with ModeNum4 7 and "III" does. Cases 12 and 18 repeat this same test.
                If v_intLabelNum <= 3 And (NC(txtModeID.Value) = 305 Or NC(txtModeNum4.Value) = 7) And txtPackGroup.Text = "III" Then
                    grpFooterShipmentID_B.Controls("txtPGIII" & v_intLabelNum).Visible = True
                End If
                imgLabel.Visible = True
            Case 6
                imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class22.bmp")))
                imgLabel.Visible = True
            Case 7
                imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class21.bmp")))
                imgLabel.Visible = True
            Case 8
                ' RegType1 = 1 picks the inhalation-hazard gas picture; every other value picks
                ' the toxic gas picture.
                If RegType1.Value = 1 Then
                    imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class2InhalationHazard.bmp")))
                Else
                    imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class2ToxicGas.bmp")))
                End If
                imgLabel.Visible = True
            Case 9
                imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class4SpontaneouslyCombustible.bmp")))
                imgLabel.Visible = True
            Case 10
                imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class4DangerousWhenWet.bmp")))
                imgLabel.Visible = True
            Case 11
                imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class52.bmp")))
                imgLabel.Visible = True
            Case 12
                ' A RegType1 value other than 1, 2 or 3 matches no inner Case, so the slot is left
                ' untouched.
                Select Case RegType1.Value
                    Case 1
                        imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class6KeepAway.bmp")))
                        imgLabel.Visible = True
                    Case 2
                        imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class6.bmp")))
                        imgLabel.Visible = True
                        If v_intLabelNum <= 3 And (NC(txtModeID.Value) = 305 Or NC(txtModeNum4.Value) = 7) And txtPackGroup.Text = "III" Then
                            grpFooterShipmentID_B.Controls("txtPGIII" & v_intLabelNum).Visible = True
                        End If
                    Case 3
                        imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class6Inhale.bmp")))
                        imgLabel.Visible = True
                End Select

            Case 13
                imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class6Infectious.bmp")))
                imgLabel.Visible = True
            Case 14
                'Code added on 5/21/2015 DCR-C1602502
                If Len(Trim(GetLithBattUNNums(PackageID, OverPackID))) > 0 Then
                    imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class9Lithium.bmp")))
                Else
                    imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class9.bmp")))
                End If
                imgLabel.Visible = True
            Case 15
                ' Class strings are matched by prefix or exactly. For example, "1.4S" gives
                ' Class14 and shows "S" from the last character, "1.6N" and "1.5D" must match in
                ' full, and "1.5C" falls to the generic picture without the class box being shown.
                If Left(v_strLabelClass, 3) = "1.4" Then
                    imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class14.bmp")))
                    imgLabel.Visible = True
                    txtLabelClass.Text = Right(v_strLabelClass, 1)
                    txtLabelClass.Visible = True
                ElseIf v_strLabelClass = "1.6N" Then
                    imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class16.bmp")))
                    imgLabel.Visible = True
                ElseIf v_strLabelClass = "1.5D" Then
                    imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class15.bmp")))
                    imgLabel.Visible = True
                Else
                    imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class111213.bmp")))
                    imgLabel.Visible = True
                    If Left(v_strLabelClass, 3) = "1.1" Or Left(v_strLabelClass, 3) = "1.2" Or Left(v_strLabelClass, 3) = "1.3" Then
                        ' For 1.1 to 1.3 the class box is made visible, but its text is not set
                        ' here, so it shows whatever it already holds.
                        txtLabelClass.Visible = True
                    End If
                End If
            Case 16
                ' The match is exact and case-sensitive. Any value other than "I", "II" or "III"
                ' leaves the slot unchanged.
                If v_strRadioNum = "III" Then
                    imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class7III.bmp")))
                    imgLabel.Visible = True
                ElseIf v_strRadioNum = "II" Then
                    imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class7II.bmp")))
                    imgLabel.Visible = True
                ElseIf v_strRadioNum = "I" Then
                    imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class7I.bmp")))
                    imgLabel.Visible = True
                End If
            Case 17 'PG3 Inhalation Hazard Label
                ' Code 17 acts only when RegType1 is 1 and code 18 only when it is 2. For any
                ' other value, both codes leave the slot as it was.
                If RegType1.Value = 1 Then
                    If (NC(txtInhaleHazard2.Value) = 0) Or (UCase(CC(txtHazardZone2.Value)) = "NO ZONE") Then
                        imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class6PGIII.bmp")))
                    Else
                        imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class6Inhale.bmp")))
                    End If
                    imgLabel.Visible = True
                End If

            Case 18 'Packaging Group III Label in addition to other labels
                If RegType1.Value = 2 Then
                    imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class6PGIII.bmp")))
                    imgLabel.Visible = True
                    If v_intLabelNum <= 3 And (NC(txtModeID.Value) = 305 Or NC(txtModeNum4.Value) = 7) And txtPackGroup.Text = "III" Then
                        grpFooterShipmentID_B.Controls("txtPGIII" & v_intLabelNum).Visible = True
                    End If
                End If
            Case 19
                imgLabel.Image = System.Drawing.Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Class7Fissile.bmp")))
                imgLabel.Visible = True
            Case 99
                'Reverse Logistics
                strSQL = "SELECT ShipChemical.ReverseLogistics FROM ShipChemical WHERE ShipChemical.ChemicalID = " & NC(txtChemicalID5.Text)
                ' If the query fails or returns no rows, leaving the Select shows nothing for this
                ' slot.
                If Not Sys.objCommonDB.OpenArraySet(strSQL, arsData) Or arsData.IsEmptySet Then
                    Exit Select
                End If
                ' A non-zero ReverseLogistics value in the first row shows the reverse logistics
                ' text instead of a picture. Zero shows the limited-quantity picture.
                If NC(arsData.DefField("ReverseLogistics").Value(0)) Then
                    txtReverseLogistics.Visible = True
                Else
                    imgLabel.Image = Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\LTDQTY.bmp")))
                    imgLabel.Visible = True
                    ' The limited-quantity text box also shows when ModeNum4 is 2, 3 or 7, or when
                    ' the UN number is exactly "ID8000".
                    If (NC(txtModeNum4.Value) = 2 Or NC(txtModeNum4.Value) = 3 Or NC(txtModeNum4.Value) = 7) Or v_strUNNum = "ID8000" Then
                        lblLTDQTYY.Visible = True
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The band is collapsed unless the chemical passes one of two tests. The first is an expected
    ''' value with class 7, or a UN number among UN2908 to UN2911. The second is txtShipExc4 set
    ''' with a UN number in the second list. For example, class "3", UN1993 and no ship exception
    ''' collapses it. InStr does a substring search of the pipe list, so a value that appears inside
    ''' it, not only a whole entry, counts as listed.
    ''' </summary>
    Private Sub grpHeaderChemicalID_F_Format(sender As Object, e As EventArgs) Handles grpHeaderChemicalID_F.Format
        'Adds the UN/NA to the UN/NA number and creates hides the cylinder if not a cylinder

        If ((txtEXPECTED3.Value = 0 Or txtClass1.Text <> "7") And InStr("UN2908|UN2909|UN2910|UN2911", CC(UNNum1.Value)) = 0) And (txtShipExc4.Value = False Or InStr("UN2912|UN3321|UN3322|UN2913", CC(txtUNNum1.Value)) = 0) Then
            'Changed this condition on 01/23/2020 DCR-C2001732
            'Previously didn't arrive at this line if Shipment Exception was D, F or K that created NO exception space. New line allows
            'ship exception D, F or K that creates NO exception space to pass on through to this part of procedure and set grpHeaderChemicalID_F.Height = 0
            grpHeaderChemicalID_F.CanGrow = False
            ' CanGrow is turned off first so the section cannot expand back to fit its controls
            ' after the height is set to zero.
            grpHeaderChemicalID_F.Height = 0
        Else
            grpHeaderChemicalID_F.CanGrow = True
            ' Mid from position 3 drops the first two characters, so "UN2908" becomes "2908".
            UNNum1.Text = Mid(CC(UNNum1.Value), 3)
            'changed order of the next two lines on 11/12/2018
            'DCR C1805319 switched from txtEXPECTED3 to txtRegType8 to determine whether or not to display empty cylinder picture.
            picEmpty.Visible = False
            ' Picture1 shows when the expected value is non-zero or RegType8 is not 1.
            Picture1.Visible = (txtEXPECTED3.Value <> 0) Or NC(txtRegType8.Value) <> 1

            ' When the cylinder picture is hidden, the prefix is put back. For example, "2908"
            ' becomes "UN2908" again.
            If Not Picture1.Visible Then UNNum1.Text = "UN" & UNNum1.Text

            'Added on 10/22/18 per DCR C1805319 starts
            If UNNum1.Value = "UN2908" Then
                ' For UN2908, RegType8 = 1 shows the empty picture; any other RegType8 collapses
                ' the band the same way as the first branch.
                If NC(txtRegType8.Value) = 1 Then
                    picEmpty.Visible = True
                Else
                    grpHeaderChemicalID_F.CanGrow = False
                    grpHeaderChemicalID_F.Height = 0
                End If
            End If
            'Added on 10/22/18 per DCR C1805319 ends
        End If
    End Sub

End Class
