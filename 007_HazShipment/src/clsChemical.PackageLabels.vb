' Works out the hazard label set for one shipping package and saves it on the package row.
' SetPackageLabels reads every ShipChemical row for Package.PackageID and looks up each chemical's
' Hazmat labels for Shipment.RegType. It places them into nine parallel slots (label number, class
' text, radio label type), which accumulate across all chemicals. For each chemical it places up
' to four flagged Hazmat labels, a SubRisk label and up to two radio sub-risk labels, either
' reusing a matching slot or taking the first empty one. The nine slots are then written back to
' ShipPackage in one UPDATE, so unused slots overwrite earlier values with zero and empty text.
Option Explicit On

Imports Haz_Shipment.clsShipment
Imports CommonDBLayer

Partial Public Class clsChemical

    ''' <summary>
    ''' Takes no arguments and returns nothing; it relies on Package, Shipment and Sys being set,
    ''' and reads the unqualified PKGroup in the limited quantity checks. A failed or empty Hazmat
    ''' lookup leaves the sub before the UPDATE, so the package's stored labels are left as they
    ''' were.
    ''' </summary>
    Private Sub SetPackageLabels()

        Dim rsChem As Arrayset = Nothing
        Dim rsHaz As Arrayset
        Dim rsLabels As Arrayset
        Dim LabelA(9) As Integer
        Dim ClassA(9) As String
        Dim LabelTypeA(9) As String
        Dim SQLStr As String
        Dim I As Integer

        rsLabels = Nothing

        rsHaz = Nothing
        ' Gives each slot zero and empty text, so an unused slot is saved with label 0 and an
        ' empty class and type.
        For I = 1 To UBound(LabelA)
            LabelA(I) = 0
            ClassA(I) = ""
            LabelTypeA(I) = ""
        Next
        SQLStr = "SELECT ShipChemical.Plackard1, ShipChemical.Plackard2, " _
            & "ShipChemical.Plackard3, ShipChemical.Plackard4, ShipChemical.SubRisk, ShipChemical.SubRiskRadio1, ShipChemical.SubRiskRadio2, " _
            & "ShipChemical.RemoveLabels, ShipChemical.Class, ShipChemical.RadioLabelType, " _
            & "ShipChemical.PkGroup, ShipChemical.HazmatID, ShipChemical.Subsidiary1, ShipChemical.Subsidiary2 FROM ShipChemical WHERE ShipChemical.PackageID = " & Package.PackageID

        ' If this query fails, the chemical loop is skipped but the UPDATE still runs, writing
        ' every slot as empty.
        If Sys.objCommonDB.OpenArraySet(SQLStr, rsChem) Then

            With rsChem
                If Not .IsEmptySet Then
                    ' The slots are not reset for each row, so labels from every chemical in the
                    ' package merge into the same nine slots.
                    Do Until .EOF

                        'Get Haz Data
                        SQLStr = "SELECT Label1, Label2, Label3, Label4 FROM Hazmat WHERE Hazmat.RegType = " & Shipment.RegType _
                            & " AND HazmatID = " & rsChem.DefField("HazMatID").Value

                        ' Hazmat and Labels_Classes are read through objHazCommonDB, not
                        ' objCommonDB. Only the current row of the Hazmat result is used.
                        If Sys.objHazCommonDB.OpenArraySet(SQLStr, rsHaz) Then

                            ' Leaving here also skips the UPDATE, so the results already gathered
                            ' for earlier chemicals are discarded.
                            If rsHaz.IsEmptySet Then Exit Sub

                            'Check Labels
                            'Print 1
                            With rsChem
                                ' Each Print block runs only when its Plackard flag is set,
                                ' RemoveLabels is False and the package is not label exempt; a
                                ' chemical with RemoveLabels set adds nothing.
                                If .DefField("Plackard1").Value <> False And .DefField("RemoveLabels").Value = False And Not Package.LabelsExempt Then

                                    For I = 1 To UBound(LabelA)
                                        ' A slot is taken when it is empty, or when it already
                                        ' holds this label number under the same RadioLabelType
                                        ' and either its class equals this chemical's Class or the
                                        ' Class does not start with "1". So labels of a class
                                        ' starting with "1" merge only with an identical class.
                                        ' For example, slot 1 holding label 3 of class "3" is
                                        ' reused by a second chemical's label 3 with the same
                                        ' type. If none of the nine slots qualifies, the label is
                                        ' dropped.
                                        If LabelA(I) = 0 Or ((LabelA(I) = rsHaz.DefField("Label1").Value And LabelTypeA(I) = .DefField("RadioLabelType").Value) And (LabelA(I) = rsHaz.DefField("Label1").Value And (ClassA(I) = rsChem.DefField("Class").Value Or Left$(rsChem.DefField("Class").Value, 1) <> "1"))) Then
                                            LabelA(I) = rsHaz.DefField("Label1").Value

                                            ' Worked cases: with ModeID 12, label 5, 12 or 18
                                            ' becomes 5. In any other mode, label 5 or 12 on a
                                            ' domestic shipment hits the empty branch and is kept.
                                            ' Label 18 becomes 5 only when the shipment is not
                                            ' domestic, so a domestic 18 stays 18.
                                            If Shipment.RegType = 2 And PKGroup = "III" Then
                                                'Limited Quantity Label
                                                If Shipment.ModeID = 12 Then
                                                    If rsHaz.DefField("Label1").Value = 5 Or rsHaz.DefField("Label1").Value = 12 Or rsHaz.DefField("Label1").Value = 18 Then
                                                        LabelA(I) = 5
                                                    End If
                                                Else
                                                    If (rsHaz.DefField("Label1").Value = 5 Or rsHaz.DefField("Label1").Value = 12) And Shipment.Domestic Then
                                                    ElseIf rsHaz.DefField("Label1").Value = 18 And Not Shipment.Domestic Then
                                                        LabelA(I) = 5
                                                    End If
                                                End If
                                            End If

                                            ' The slot's class is overwritten by the latest
                                            ' chemical merged into it. Class 6.1 in packing group
                                            ' III is stored as "6.1III", so a later exact class
                                            ' comparison sees that combined text.
                                            ClassA(I) = rsChem.DefField("Class").Value
                                            If rsChem.DefField("Class").Value = "6.1" And rsChem.DefField("PKGroup").Value = "III" Then
                                                ClassA(I) = rsChem.DefField("Class").Value & "III"
                                            End If
                                            LabelTypeA(I) = .DefField("RadioLabelType").Value
                                            ' Exit For puts the label into one slot only.
                                            Exit For
                                        End If
                                    Next
                                End If

                            End With

                            'Print 2
                            With rsChem
                                ' Print 2 repeats Print 1 for Label2, matching and recording
                                ' against Subsidiary1 instead of Class.
                                If .DefField("Plackard2").Value <> False And .DefField("RemoveLabels").Value = False And Not Package.LabelsExempt Then

                                    For I = 1 To UBound(LabelA)
                                        If LabelA(I) = 0 Or ((LabelA(I) = rsHaz.DefField("Label2").Value And LabelTypeA(I) = .DefField("RadioLabelType").Value) And (LabelA(I) = rsHaz.DefField("Label2").Value And (ClassA(I) = rsChem.DefField("Subsidiary1").Value Or Left$(rsChem.DefField("Subsidiary1").Value, 1) <> "1"))) Then
                                            LabelA(I) = rsHaz.DefField("Label2").Value


                                            If Shipment.RegType = 2 And PKGroup = "III" Then
                                                If Shipment.ModeID = 12 Then
                                                    If rsHaz.DefField("Label2").Value = 5 Or rsHaz.DefField("Label2").Value = 12 Or rsHaz.DefField("Label2").Value = 18 Then
                                                        LabelA(I) = 5
                                                    End If
                                                Else
                                                    If (rsHaz.DefField("Label2").Value = 5 Or rsHaz.DefField("Label2").Value = 12) And Shipment.Domestic Then
                                                    ElseIf rsHaz.DefField("Label2").Value = 18 And Not Shipment.Domestic Then
                                                        LabelA(I) = 5
                                                    End If
                                                End If
                                            End If

                                            ClassA(I) = .DefField("Subsidiary1").Value
                                            If .DefField("Subsidiary1").Value = "6.1" And rsChem.DefField("PKGroup").Value = "III" Then
                                                ClassA(I) = .DefField("Subsidiary1").Value & "III"
                                            End If
                                            LabelTypeA(I) = .DefField("RadioLabelType").Value
                                            Exit For
                                        End If
                                    Next

                                End If

                            End With

                            'Print 3
                            With rsChem
                                ' Print 3 repeats the same steps for Label3, matching and
                                ' recording against Subsidiary2.
                                If .DefField("Plackard3").Value <> False And .DefField("RemoveLabels").Value = False And Not Package.LabelsExempt Then

                                    For I = 1 To UBound(LabelA)
                                        If LabelA(I) = 0 Or ((LabelA(I) = rsHaz.DefField("Label3").Value And LabelTypeA(I) = .DefField("RadioLabelType").Value) And (LabelA(I) = rsHaz.DefField("Label3").Value And (ClassA(I) = rsChem.DefField("Subsidiary2").Value Or Left$(rsChem.DefField("Subsidiary2").Value, 1) <> "1"))) Then
                                            LabelA(I) = rsHaz.DefField("Label3").Value


                                            If Shipment.RegType = 2 And PKGroup = "III" Then
                                                If Shipment.ModeID = 12 Then
                                                    If rsHaz.DefField("Label3").Value = 5 Or rsHaz.DefField("Label3").Value = 12 Or rsHaz.DefField("Label3").Value = 18 Then
                                                        LabelA(I) = 5
                                                    End If
                                                Else
                                                    If (rsHaz.DefField("Label3").Value = 5 Or rsHaz.DefField("Label3").Value = 12) And Shipment.Domestic Then
                                                    ElseIf rsHaz.DefField("Label3").Value = 18 And Not Shipment.Domestic Then
                                                        LabelA(I) = 5
                                                    End If
                                                End If
                                            End If

                                            ClassA(I) = .DefField("Subsidiary2").Value
                                            If .DefField("Subsidiary2").Value = "6.1" And rsChem.DefField("PKGroup").Value = "III" Then
                                                ClassA(I) = .DefField("Subsidiary2").Value & "III"
                                            End If
                                            LabelTypeA(I) = rsChem.DefField("RadioLabelType").Value
                                            Exit For
                                        End If
                                    Next

                                End If

                            End With

                            'Print 4
                            With rsChem
                                ' Print 4 uses Label4 and, like Print 3, compares against and
                                ' records Subsidiary2.
                                If .DefField("Plackard4").Value <> False And .DefField("RemoveLabels").Value = False And Not Package.LabelsExempt Then

                                    For I = 1 To UBound(LabelA)
                                        If LabelA(I) = 0 Or ((LabelA(I) = rsHaz.DefField("Label4").Value And LabelTypeA(I) = .DefField("RadioLabelType").Value) And (LabelA(I) = rsHaz.DefField("Label4").Value And (ClassA(I) = rsChem.DefField("Subsidiary2").Value Or Left$(rsChem.DefField("Subsidiary2").Value, 1) <> "1"))) Then
                                            LabelA(I) = rsHaz.DefField("Label4").Value

                                            If Shipment.RegType = 2 And PKGroup = "III" Then
                                                If Shipment.ModeID = 12 Then
                                                    If rsHaz.DefField("Label4").Value = 5 Or rsHaz.DefField("Label4").Value = 12 Or rsHaz.DefField("Label4").Value = 18 Then
                                                        LabelA(I) = 5
                                                    End If
                                                Else
                                                    If (rsHaz.DefField("Label4").Value = 5 Or rsHaz.DefField("Label4").Value = 12) And Shipment.Domestic Then
                                                    ElseIf rsHaz.DefField("Label4").Value = 18 And Not Shipment.Domestic Then
                                                        LabelA(I) = 5
                                                    End If
                                                End If
                                            End If

                                            ClassA(I) = .DefField("Subsidiary2").Value
                                            If .DefField("Subsidiary2").Value = "6.1" And rsChem.DefField("PKGroup").Value = "III" Then
                                                ClassA(I) = .DefField("Subsidiary2").Value & "III"
                                            End If
                                            LabelTypeA(I) = .DefField("RadioLabelType").Value
                                            Exit For
                                        End If
                                    Next

                                End If

                            End With

                            'Print 5
                            With rsChem
                                ' Print 5 runs for a chemical with a sub-risk label. It merges on the
                                ' SubRisk value alone, with no label type or class check, and records
                                ' the chemical's main Class.
                                If NC(.DefField("SubRisk").Value) > 0 And .DefField("RemoveLabels").Value = False And Not Package.LabelsExempt Then

                                    ' The SubRisk value itself becomes the label number, and the
                                    ' limited quantity substitution used in Prints 1 to 4 is not
                                    ' applied.
                                    For I = 1 To UBound(LabelA)
                                        If LabelA(I) = 0 Or LabelA(I) = .DefField("SubRisk").Value Then
                                            LabelA(I) = .DefField("SubRisk").Value
                                            ClassA(I) = .DefField("Class").Value
                                            LabelTypeA(I) = .DefField("RadioLabelType").Value
                                            Exit For
                                        End If
                                    Next
                                End If

                            End With

                            With rsChem
                                ' A radio sub-risk never merges with an existing slot; it always
                                ' looks for the first empty one. The ClassID lookup turns it into
                                ' a label and class. For example, SubRiskRadio1 = 7 stores the
                                ' LabelID and Class of the Labels_Classes row with ClassID 7.
                                If .DefField("RemoveLabels").Value = False And Not Package.LabelsExempt And .DefField("SubRiskRadio1").Value > 0 Then
                                    For I = 1 To UBound(LabelA)

                                        If LabelA(I) = 0 Then
                                            SQLStr = "SELECT LabelID, Class FROM Labels_Classes WHERE ClassID = " & .DefField("SubRiskRadio1").Value
                                            If Sys.objHazCommonDB.OpenArraySet(SQLStr, rsLabels) Then
                                                If Not rsLabels.IsEmptySet Then
                                                    LabelA(I) = rsLabels.DefField("labelid").Value
                                                    ClassA(I) = rsLabels.DefField("Class").Value
                                                    LabelTypeA(I) = .DefField("RadioLabelType").Value
                                                End If
                                            End If
                                            ' Exit For runs even when the lookup fails or returns
                                            ' nothing. That slot then stays at 0, so nothing is
                                            ' added and a later label can still fill it.
                                            Exit For
                                        End If
                                    Next
                                End If
                            End With

                            With rsChem
                                ' Same steps as SubRiskRadio1. If that lookup filled a slot, this
                                ' one takes the next empty slot after it.
                                If .DefField("RemoveLabels").Value = False And Not Package.LabelsExempt And .DefField("SubRiskRadio2").Value > 0 Then
                                    For I = 1 To UBound(LabelA)

                                        If LabelA(I) = 0 Then
                                            SQLStr = "SELECT LabelID, Class FROM Labels_Classes WHERE ClassID = " & .DefField("SubRiskRadio2").Value
                                            If Sys.objHazCommonDB.OpenArraySet(SQLStr, rsLabels) Then
                                                If Not rsLabels.IsEmptySet Then
                                                    LabelA(I) = rsLabels.DefField("labelid").Value
                                                    ClassA(I) = rsLabels.DefField("Class").Value
                                                    LabelTypeA(I) = .DefField("RadioLabelType").Value
                                                End If
                                            End If
                                            Exit For
                                        End If
                                    Next
                                End If
                            End With

                        Else
                            Exit Sub
                        End If

                        .MoveNext()
                    Loop
                End If

            End With
        End If

        ' One clause per column is appended for each slot. For example, slot 1 holding label 3
        ' with class "3" and an empty type adds "Label1 = 3, Class1 = '3', RadioLabelType1 = '',
        ' ".
        SQLStr = "UPDATE ShipPackage SET "
        For I = 1 To UBound(LabelA)
            SQLStr = SQLStr & "Label" & I & " = " & LabelA(I) & ", "
            ' Single quotes are doubled so the class text stays inside its SQL string literal.
            SQLStr = SQLStr & "Class" & I & " = '" & Replace(ClassA(I), "'", "''") & "', "
            ' Only slots 1 to 5 have a RadioLabelType column; the types of slots 6 to 9 affect
            ' merging only and are not saved.
            If I < 6 Then SQLStr = SQLStr & "RadioLabelType" & I & " = '" & Replace(LabelTypeA(I), "'", "''") & "', "

        Next

        ' Removes the trailing ", " left by the last slot's clauses.
        SQLStr = Left$(SQLStr, Len(SQLStr) - 2)
        SQLStr = SQLStr & " WHERE PackageID = " & Package.PackageID
        Sys.objCommonDB.ExecuteSQL(SQLStr)

    End Sub

End Class
