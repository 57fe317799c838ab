' Works out the hazard labels for one package and saves them on the package record.
' SetPackageLabels reads every chemical row of the package and looks up the four hazard label
' numbers of each chemical's hazmat entry for the shipment's regulation type. It merges the
' flagged labels, then the subsidiary risk and the two radio labels, into nine shared slots, each
' holding a label number, a class and a radio label type. Slots fill in the order the rows and
' steps run, and a label that matches a slot already in use reuses that slot instead of taking a
' new one. All slots are then written in one UPDATE of ShipPackage. Option Compare Text makes the
' string comparisons below, such as the class and packing group checks, ignore case.
Option Compare Text
Option Explicit On

Imports CommonDBLayer

Partial Public Class clsChemical
	
    'Subsidiary Risks and Acceptable Haz Handling Labels
    '----------------------------------------
    'Purpose: sets the plackards on a package.
    '     It picks the approved plackards
    '     and then follows them with the Gov. approved plackards.
    'Inputs:  NA
    'Outputs: NA
    '----------------------------------------
    Private Sub SetPackageLabels()
        Dim rs As Arrayset = Nothing
        ' Slots run from 1 to 9, and element 0 of each array is never read or written. A label
        ' number of 0 marks a free slot. The three arrays share an index, so slot i holds one
        ' label, its class and its radio label type.
        Dim subRiskLabels(9) As Integer
        Dim subRiskClass(9) As String
        Dim subRiskLabelType(9) As String
        Dim i As Integer
        Dim SQL As String
        Dim rsClass As Arrayset = Nothing
        Dim rsHazmat As Arrayset = Nothing
        Dim rsChemicals As Arrayset

        'Default the label types and labels
        For i = 1 To UBound(subRiskLabels)
            subRiskLabels(i) = 0
            subRiskClass(i) = ""
            subRiskLabelType(i) = ""
        Next i

        'Get the existing class , subclass,  radio label types and labels on the package
        SQL = "SELECT ShipChemical.Plackard1, ShipChemical.Plackard2, ShipChemical.Plackard3, ShipChemical.Plackard4, " &
            "ShipChemical.SubRisk, ShipChemical.SubRiskRadio1, ShipChemical.SubRiskRadio2," &
            "ShipChemical.RemoveLabels, ShipChemical.Class, ShipChemical.RadioLabelType, ShipChemical.PkGroup, ShipChemical.HazmatID," &
            "ShipChemical.Subsidiary1, ShipChemical.Subsidiary2 " &
            "FROM ShipChemical WHERE ShipChemical.PackageID = " & Package.PackageID


        ' If the chemical query fails, the method leaves without writing anything, so the package
        ' keeps its previous labels. If the query succeeds with no rows, the loop is skipped and
        ' the UPDATE below still runs, setting every label to 0 and every class and type to an
        ' empty string.
        If Not Sys.objCommonDB.OpenArraySet(SQL, rs) Then
            Exit Sub
        End If

        With rs
            If Not .IsEmptySet Then
                ' Each chemical row is read in turn. rs is both the With target and named
                ' directly, so .DefField and rs.DefField read the same row.
                While Not .EOF
                    'Get the labels for each of the plackards
                    'This is used to determine the proper label image to load on the plackard
                    'Valid values from the INI file are LabelName[x] (where x = 1 to 44)

                    SQL = "SELECT Label1, Label2, Label3, Label4 FROM Hazmat WHERE Hazmat.RegType = " & Shipment.RegType & " AND HazmatID = " & rs.DefField("HazMatID").Value
                    ' The label numbers come from the hazmat entry that matches both the
                    ' shipment's regulation type and the row's HazmatID. A failed or empty lookup
                    ' for any row exits the whole method before the UPDATE, so labels gathered
                    ' from earlier rows are discarded and the saved labels stay as they were.
                    If Not Sys.objHazCommonDB.OpenArraySet(SQL, rsHazmat) Then
                        Exit Sub
                    Else
                        With rsHazmat
                            If .IsEmptySet Then      'If no records returned 
                                Exit Sub
                            End If
                        End With
                    End If

                    'Plackard1
                    If .DefField("Plackard1").Value <> False And .DefField("RemoveLabels").Value = False And Not Package.LabelsExempt Then
                        ' Takes the first slot that is free or that already holds this label
                        ' number under the conditions below, then stops with Exit For. If all nine
                        ' slots hold other labels, this label is dropped.
                        For i = 1 To UBound(subRiskLabels)
                            ' A slot with the same label number is reused when its radio label
                            ' type matches, when its class matches, or when the row's class does
                            ' not start with 1. For example, two rows with Label1 = 3 and class 3
                            ' share one slot. Label 7 for class 1.4, checked against a slot
                            ' holding label 7, class 1.1 and a different radio type, goes to the
                            ' next free slot.
                            If subRiskLabels(i) = 0 Or (subRiskLabels(i) = rsHazmat.DefField("Label1").Value And subRiskLabelType(i) = rs.DefField("RadioLabelType").Value) _
          Or (subRiskLabels(i) = rsHazmat.DefField("Label1").Value And (subRiskClass(i) = rs.DefField("Class").Value Or Left(CStrSafe(rs.DefField("Class").Value), 1) <> "1")) Then
                                subRiskLabels(i) = CIntSafe(rsHazmat.DefField("Label1").Value)
                                ' PKGroup here is the class member, not the row's PkGroup field.
                                ' The override therefore applies to every row of the package alike
                                ' when the member is III and the regulation type is 2.
                                If (Shipment.RegType = 2) And (PKGroup = "III") Then
                                    ' By air, label numbers 5, 12 and 18 are all replaced by 5.
                                    ' For example, a Label1 of 12 is stored as 5.
                                    If Shipment.ModeID = eTransportTypeIDs.Aircraft Then
                                        If (rsHazmat.DefField("Label1").Value = 5) _
                                        Or (rsHazmat.DefField("Label1").Value = 12) _
                                        Or (rsHazmat.DefField("Label1").Value = 18) Then
                                            subRiskLabels(i) = 5
                                        End If

                                    Else
                                        ' And binds tighter than Or, so this empty branch is taken
                                        ' for label 5, or for label 12 on a domestic shipment, and
                                        ' the label stays as set. Only label 18 on a non-domestic
                                        ' shipment becomes 5. Other cases, such as 12 on a
                                        ' non-domestic shipment, keep their number.
                                        If (rsHazmat.DefField("Label1").Value = 5) _
                                                Or (rsHazmat.DefField("Label1").Value = 12) _
                                                And Shipment.Domestic = True Then

                                        ElseIf rsHazmat.DefField("Label1").Value = 18 _
                                                    And Shipment.Domestic = False Then
                                            subRiskLabels(i) = 5
                                        End If

                                    End If
                                End If

                                ' With the first placard, the slot records the row's main class.
                                ' The second placard uses Subsidiary1, and the third and fourth
                                ' both use Subsidiary2.
                                subRiskClass(i) = CStrSafe(rs.DefField("Class").Value)
                                ' Class 6.1 in packing group III gets the suffix III, so the
                                ' slot's class reads 6.1III and no longer equals a plain 6.1 in
                                ' the matching test above. This check uses the row's PkGroup
                                ' field, not the member checked above.
                                If rs.DefField("Class").Value = "6.1" And rs.DefField("PKGroup").Value = "III" Then
                                    subRiskClass(i) = CStrSafe(rs.DefField("Class").Value) & "III"
                                End If
                                ' The radio label type is stored last, and Exit For ends the
                                ' search, so one placard fills at most one slot.
                                subRiskLabelType(i) = CStrSafe(rs.DefField("RadioLabelType").Value)
                                Exit For
                            End If
                        Next i
                    End If
                    'Plackard2
                    If rs.DefField("Plackard2").Value <> False And rs.DefField("RemoveLabels").Value = False And Not Package.LabelsExempt Then
                        For i = 1 To UBound(subRiskLabels)
                            ' Uses the same slot search as the first placard, but with Label2, and
                            ' compares against Subsidiary1 instead of the main class.
                            If subRiskLabels(i) = 0 Or (subRiskLabels(i) = rsHazmat.DefField("Label2").Value And subRiskLabelType(i) = rs.DefField("RadioLabelType").Value) _
                                        Or (subRiskLabels(i) = rsHazmat.DefField("Label2").Value And (subRiskClass(i) = rs.DefField("Subsidiary1").Value Or Left(CStrSafe(rs.DefField("Subsidiary1").Value), 1) <> "1")) Then
                                subRiskLabels(i) = CIntSafe(rsHazmat.DefField("Label2").Value)
                                If (Shipment.RegType = 2) And (PKGroup = "III") Then
                                    If Shipment.ModeID = eTransportTypeIDs.Aircraft Then
                                        If (rsHazmat.DefField("Label2").Value = 5) _
                                                Or (rsHazmat.DefField("Label2").Value = 12) _
                                                Or (rsHazmat.DefField("Label2").Value = 18) Then
                                            subRiskLabels(i) = 5
                                        End If
                                    Else
                                        If (rsHazmat.DefField("Label2").Value = 5) _
                                                Or (rsHazmat.DefField("Label2").Value = 12) _
                                                And Shipment.Domestic = True Then


                                        ElseIf rsHazmat.DefField("Label2").Value = 18 _
                                                    And Shipment.Domestic = False Then
                                            subRiskLabels(i) = 5
                                        End If
                                    End If
                                End If

                                subRiskClass(i) = CStrSafe(rs.DefField("Subsidiary1").Value)
                                If rs.DefField("Subsidiary1").Value = "6.1" And rs.DefField("PKGroup").Value = "III" Then
                                    subRiskClass(i) = CStrSafe(rs.DefField("Subsidiary1").Value) & "III"
                                End If
                                subRiskLabelType(i) = CStrSafe(rs.DefField("RadioLabelType").Value)
                                Exit For
                            End If
                        Next i
                    End If
                    'Plackard3
                    If rs.DefField("Plackard3").Value <> False And rs.DefField("RemoveLabels").Value = False And Not Package.LabelsExempt Then
                        For i = 1 To UBound(subRiskLabels)
                            ' The third placard matches Label3 and compares and stores Subsidiary2
                            ' as its class.
                            If subRiskLabels(i) = 0 Or (subRiskLabels(i) = rsHazmat.DefField("Label3").Value And subRiskLabelType(i) = rs.DefField("RadioLabelType").Value) _
                                        Or (subRiskLabels(i) = rsHazmat.DefField("Label3").Value And (subRiskClass(i) = rs.DefField("Subsidiary2").Value Or Left(CStrSafe(rs.DefField("Subsidiary2").Value), 1) <> "1")) Then
                                subRiskLabels(i) = CIntSafe(rsHazmat.DefField("Label3").Value)
                                If (Shipment.RegType = 2) And (PKGroup = "III") Then
                                    If Shipment.ModeID = eTransportTypeIDs.Aircraft Then
                                        If (rsHazmat.DefField("Label3").Value = 5) _
                                                Or (rsHazmat.DefField("Label3").Value = 12) _
                                                Or (rsHazmat.DefField("Label3").Value = 18) Then
                                            subRiskLabels(i) = 5
                                        End If
                                    Else
                                        If (rsHazmat.DefField("Label3").Value = 5) _
                                            Or (rsHazmat.DefField("Label3").Value = 12) _
                                            And Shipment.Domestic = True Then
                                        ElseIf rsHazmat.DefField("Label3").Value = 18 _
                                                    And Shipment.Domestic = False Then
                                            subRiskLabels(i) = 5
                                        End If
                                    End If
                                End If

                                subRiskClass(i) = CStrSafe(rs.DefField("Subsidiary2").Value)
                                If rs.DefField("Subsidiary2").Value = "6.1" And rs.DefField("PKGroup").Value = "III" Then
                                    subRiskClass(i) = CStrSafe(rs.DefField("Subsidiary2").Value) & "III"
                                End If
                                subRiskLabelType(i) = CStrSafe(rs.DefField("RadioLabelType").Value)
                                Exit For
                            End If
                        Next i
                    End If
                    'Plackard4
                    If rs.DefField("Plackard4").Value <> False And rs.DefField("RemoveLabels").Value = False And Not Package.LabelsExempt Then
                        For i = 1 To UBound(subRiskLabels)
                            ' The fourth placard matches Label4 but, like the third, compares and
                            ' stores Subsidiary2 as its class.
                            If subRiskLabels(i) = 0 Or (subRiskLabels(i) = rsHazmat.DefField("Label4").Value And subRiskLabelType(i) = rs.DefField("RadioLabelType").Value) _
                                        Or (subRiskLabels(i) = rsHazmat.DefField("Label4").Value And (subRiskClass(i) = rs.DefField("Subsidiary2").Value Or Left(CStrSafe(rs.DefField("Subsidiary2").Value), 1) <> "1")) Then
                                subRiskLabels(i) = CIntSafe(rsHazmat.DefField("Label4").Value)
                                If (Shipment.RegType = 2) And (PKGroup = "III") Then
                                    If Shipment.ModeID = eTransportTypeIDs.Aircraft Then
                                        If (rsHazmat.DefField("Label4").Value = 5) _
                                                Or (rsHazmat.DefField("Label4").Value = 12) _
                                                Or (rsHazmat.DefField("Label4").Value = 18) Then
                                            subRiskLabels(i) = 5
                                        End If
                                    Else
                                        If (rsHazmat.DefField("Label4").Value = 5) _
                                            Or (rsHazmat.DefField("Label4").Value = 12) _
                                            And Shipment.Domestic = True Then
                                        ElseIf rsHazmat.DefField("Label4").Value = 18 _
                                                    And Shipment.Domestic = False Then
                                            subRiskLabels(i) = 5
                                        End If
                                    End If
                                End If
                                subRiskClass(i) = CStrSafe(rs.DefField("Subsidiary2").Value)
                                If rs.DefField("Subsidiary2").Value = "6.1" And rs.DefField("PKGroup").Value = "III" Then
                                    subRiskClass(i) = CStrSafe(rs.DefField("Subsidiary2").Value) & "III"
                                End If
                                subRiskLabelType(i) = CStrSafe(rs.DefField("RadioLabelType").Value)
                                Exit For
                            End If
                        Next i
                    End If

                    'Get the acceptable labels for this subrisk
                    'Subrisk
                    If rs.DefField("Plackard2").Value <> False And rs.DefField("RemoveLabels").Value = False And Not Package.LabelsExempt Then
                        ' The subsidiary risk label is added only when the second placard is
                        ' flagged. It takes the first free slot, or a slot that already holds the
                        ' same label number whatever that slot's class or type, and overwrites
                        ' that slot's class with the row's main class.
                        For i = 1 To UBound(subRiskLabels)
                            If subRiskLabels(i) = 0 Or subRiskLabels(i) = rs.DefField("SubRisk").Value Then
                                ' Unlike the CIntSafe conversions elsewhere, CInt throws on a
                                ' value it cannot convert, such as DBNull.
                                subRiskLabels(i) = CInt(rs.DefField("SubRisk").Value)
                                subRiskClass(i) = CStrSafe(rs.DefField("Class").Value)
                                subRiskLabelType(i) = CStrSafe(rs.DefField("RadioLabelType").Value)
                                Exit For
                            End If
                        Next i
                    End If
                    'RadioLabel1
                    If rs.DefField("RemoveLabels").Value = False And Not Package.LabelsExempt And CIntSafe(rs.DefField("SubRiskRadio1").Value) > 0 Then
                        For i = 1 To UBound(subRiskLabels)
                            ' Radio labels never reuse a slot; only the first free slot is
                            ' considered.
                            If subRiskLabels(i) = 0 Then
                                ' SubRiskRadio1 is a ClassID in Labels_Classes, and that row
                                ' supplies the label number and class.
                                SQL = "SELECT LabelID, Class FROM Labels_Classes WHERE ClassID = " & rs.DefField("SubRiskRadio1").Value
                                If Sys.objHazCommonDB.OpenArraySet(SQL, rsClass) Then
                                    If Not rsClass.IsEmptySet Then
                                        subRiskLabels(i) = CInt(rsClass.DefField("labelid").Value)
                                        subRiskClass(i) = CStrSafe(rsClass.DefField("Class").Value)
                                        subRiskLabelType(i) = CStrSafe(rs.DefField("RadioLabelType").Value)
                                    End If
                                End If
                                ' Exit For runs whether or not the lookup succeeds. A failed or
                                ' empty lookup therefore leaves the free slot at 0, and the radio
                                ' label is not placed in any later slot.
                                Exit For
                            End If
                        Next i
                    End If
                    'RadioLabel2
                    If rs.DefField("RemoveLabels").Value = False And Not Package.LabelsExempt And CIntSafe(rs.DefField("SubRiskRadio2").Value) > 0 Then
                        ' The second radio label is handled like the first. When both are set, it
                        ' takes the next free slot after the one the first radio label filled.
                        For i = 1 To UBound(subRiskLabels)
                            If subRiskLabels(i) = 0 Then
                                SQL = "SELECT LabelID, Class FROM Labels_Classes WHERE ClassID = " & rs.DefField("SubRiskRadio2").Value
                                If Sys.objHazCommonDB.OpenArraySet(SQL, rsClass) Then
                                    If Not rsClass.IsEmptySet Then
                                        subRiskLabels(i) = CInt(rsClass.DefField("labelid").Value)
                                        subRiskClass(i) = CStrSafe(rsClass.DefField("Class").Value)
                                        subRiskLabelType(i) = CStrSafe(rs.DefField("RadioLabelType").Value)
                                    End If
                                End If
                                Exit For
                            End If
                        Next i
                    End If
                    ' Moves to the next chemical. The slots carry over, so later rows merge into
                    ' the labels chosen by earlier ones.
                    .MoveNext()
                End While
                rs = Nothing
            End If
        End With

        'Save all of the changes
        SQL = "UPDATE ShipPackage SET "
        ' Builds one UPDATE that covers all nine slots. Slots left free are saved as label 0 with
        ' an empty class, which clears any label stored there before.
        For i = 1 To UBound(subRiskLabels)
            SQL = SQL & "Label" & CStr(i) & " = " & CStr(subRiskLabels(i)) & ", "
            ' Single quotes in the class and type are doubled so each value stays inside its SQL
            ' string literal.
            SQL = SQL & "Class" & CStr(i) & " = '" & Replace(CStr(subRiskClass(i)), "'", "''") & "', "
            ' Only radio label types 1 to 5 are written, so the types of slots 6 to 9 are computed
            ' but not saved.
            If i <= 5 Then '5 Label Types only
                SQL = SQL & "RadioLabelType" & CStr(i) & " = '" & Replace(CStr(subRiskLabelType(i)), "'", "''") & "', "
            End If
        Next
        ' Each assignment ends with a comma and a space. Cutting the last two characters removes
        ' the trailing pair after Class9 before the WHERE clause is added.
        SQL = Left(SQL, Len(SQL) - 2)
        SQL = SQL & " WHERE PackageID = " & CStr(Package.PackageID)
        ' The statement runs once for the package, after all chemical rows have been merged into
        ' the slots.
        Sys.objCommonDB.ExecuteSQL(SQL)
    End Sub

End Class
