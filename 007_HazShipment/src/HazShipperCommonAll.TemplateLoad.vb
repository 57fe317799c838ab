' Copies a saved template shipment's packages, chemicals and overpacks into a working shipment
' inside one database transaction, and formats a hazard class string with its subsidiary risks.
' For each chemical row under each template package, a fresh clsValidShip is loaded with the
' target shipment, a package and the chemical, validated, and then saved. A validation failure
' rolls back everything written so far. Overpack rows are copied last, and the target's package
' rows are then repointed from the template's overpack IDs to the newly inserted ones.
Imports CommonSystem.modDBMaintenanceTypes
Imports CommonDBLayer
Imports CommonDBLayer.clsDBConst
Imports VB = Microsoft.VisualBasic
Imports CommonSystem.modCommon
Imports CommonSystem.modConstants
Imports IxvaRio.clsLookup
Imports CyraFen

Partial Public Module HazShipperCommonAll

#Region "This extends types to allow the needed function to be transparent to the Interface Code..."
    ''' <summary>
    ''' Returns True after commit and False after a rollback, since Exit Function leaves the default
    ''' False as the result. With v_lngPackageID = 0, every template chemical goes into one package:
    ''' the first save produces r_lngNewPackageID, and later chemicals, even from other template
    ''' packages, reload that package. With a package ID given, only the first template package is
    ''' copied, its weight is added to that package, and overpacks are skipped.
    ''' </summary>
    Public Function LoadTemplateIntoShipment(Sys As CommonSystem.clsSystem,
                                             v_lngShipmentID As Long,
                                             v_lngPackageID As Long,
                                             v_lngTemplateID As Long,
                                             ByRef r_strErrors As String,
                                             Optional ByRef r_lngNewPackageID As Long = 0,
                                             Optional ByRef r_lngNewChemicalID As Long = 0) As Boolean

        Dim l_TempArrayset As Arrayset
        Dim l_rsTemp As Arrayset
        ' Despite its name, this holds the template's TemplateName row, which is stamped on each
        ' saved chemical.
        Dim l_rsOverPack As Arrayset = Nothing
        ' Reused later for the template's ShipOverPack rows.
        Dim l_rsPackage As Arrayset = Nothing
        Dim l_strSQL As String
        Dim l_blnOk As Boolean = True
        Dim l_lngOverPackID As Long
        Dim l_lngNewOverPackID As Long

        l_TempArrayset = Nothing
        l_rsTemp = Nothing
        ' Cleared first because a non-zero r_lngNewPackageID switches later iterations onto the
        ' already created package.
        r_lngNewPackageID = 0
        r_lngNewChemicalID = 0

        ' Every write below belongs to this transaction, so a validation failure undoes the
        ' packages and chemicals saved for earlier chemicals.
        Sys.objCommonDB.BeginTrans()

        '------------------------------------------
        'First get the template name so we can add it to any system created shipHazmat records.
        l_strSQL = "SELECT TemplateName FROM Shipments WHERE ShipmentID = " & v_lngTemplateID
        Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsOverPack)

        'Then loop through the Package table and add it to the shipment working record.
        l_strSQL = "SELECT PackageID, Weight, WeightType FROM ShipPackage WHERE ShipmentID = " & v_lngTemplateID
        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsPackage) Then
            If Not l_rsPackage.IsEmptySet Then
                l_rsPackage.MoveFirst()
                Do While l_rsPackage.EOF = False
                    l_strSQL = "SELECT ChemicalID FROM ShipChemical WHERE PackageID = " & l_rsPackage.DefField("PackageID").Value
                    If Sys.objCommonDB.OpenArraySet(l_strSQL, l_TempArrayset) Then
                        If Not l_TempArrayset.IsEmptySet Then
                            l_TempArrayset.MoveFirst()
                            Do While Not l_TempArrayset.EOF
                                Dim l_objValidship As New clsValidShip
                                l_objValidship.Sys = Sys
                                l_objValidship.Shipment.ShipmentID = v_lngShipmentID
                                ' Reloaded per chemical so each pass sees the package and shipment
                                ' state saved by the previous pass.
                                l_objValidship.Shipment.LoadShipment()

                                'If only a package was selected then use it directly
                                'otherwise load the first (hopefully only) available package
                                If v_lngPackageID = 0 Then
                                    If r_lngNewPackageID > 0 Then
                                        l_objValidship.Package.PackageID = r_lngNewPackageID
                                    Else
                                        l_objValidship.Package.PackageID = l_rsPackage.DefField("PackageID").Value
                                    End If
                                    l_objValidship.Package.LoadPackage()
                                Else
                                    l_objValidship.Package.PackageID = v_lngPackageID
                                    l_objValidship.Package.LoadPackage()
                                    ' Adds the template package weight in the target package's
                                    ' unit. For example, a 10 lbs template package into a kg
                                    ' package adds 10 * 0.4536 = 4.536. A unit pair other than
                                    ' kg/lbs adds nothing.
                                    If l_rsPackage.DefField("WeightType").Value = l_objValidship.Package.WeightType Then
                                        l_objValidship.Package.Weight += l_rsPackage.DefField("Weight").Value
                                    Else
                                        'Convert for imperial and metric users
                                        If l_objValidship.Package.WeightType = "kg" And l_rsPackage.DefField("WeightType").Value = "lbs" Then
                                            l_objValidship.Package.Weight += l_rsPackage.DefField("Weight").Value * 0.4536
                                        ElseIf l_objValidship.Package.WeightType = "lbs" And l_rsPackage.DefField("WeightType").Value = "kg" Then
                                            l_objValidship.Package.Weight += l_rsPackage.DefField("Weight").Value * 2.205
                                        End If
                                    End If
                                End If

                                'Load the Chemical summary fields just in case we need to auto overpack
                                l_objValidship.Chemical.ChemicalID = l_TempArrayset.DefField("ChemicalID").Value
                                l_objValidship.Chemical.LoadChemical()
                                'AutoOverPack if required
                                If l_objValidship.Chemical.ForceOverPack = True Then
                                    l_objValidship.Package.OverPacked = True
                                    If l_objValidship.Package.OverPackID = 0 Then
                                        l_objValidship.Package.OverPackedID = l_objValidship.Package.OuterPackID
                                    End If
                                End If

                                'Validate from the Chemical table
                                'On an error exit the DO and the IF.
                                If l_objValidship.ShipmentValidate(r_strErrors) = False Then
                                    l_blnOk = False
                                    Sys.objCommonDB.RollBack()
                                    Exit Function
                                End If

                                ' Set only after ShipmentValidate passed for this chemical.
                                l_objValidship.Shipment.ValidShip = True    'never send non-valid shipping information to the DB
                                l_objValidship.Shipment.SaveShipment()

                                ' On the first pass of a template-driven copy, the template's
                                ' package ID is cleared so the template row is not the one saved
                                ' for the shipment. The ID read back after SavePackage is reused
                                ' by later passes.
                                If v_lngPackageID = 0 Then
                                    If r_lngNewPackageID = 0 Then
                                        l_objValidship.Package.PackageID = 0
                                    End If
                                End If
                                l_objValidship.Package.ShipmentID = v_lngShipmentID
                                l_objValidship.Package.SavePackage()
                                r_lngNewPackageID = l_objValidship.Package.PackageID

                                l_objValidship.Chemical.ShipmentID = v_lngShipmentID
                                l_objValidship.Chemical.PackageID = l_objValidship.Package.PackageID
                                ' Zeroed so the template chemical's own ID is not kept for the
                                ' shipment's copy. The resulting ID is reported through
                                ' r_lngNewChemicalID, which ends as the last chemical saved.
                                l_objValidship.Chemical.ChemicalID = 0
                                l_objValidship.Chemical.TemplateName = l_rsOverPack.DefField("TemplateName").Value
                                l_objValidship.Chemical.SaveChemical()
                                r_lngNewChemicalID = l_objValidship.Chemical.ChemicalID

                                l_TempArrayset.MoveNext()
                            Loop
                        End If
                    End If
                    ' With a chosen package, the copy stops after the first template package and
                    ' jumps straight to commit, bypassing the overpack copy.
                    If v_lngPackageID > 0 Then GoTo CommitWork
                    l_rsPackage.MoveNext()
                Loop
            End If
        End If

        'Now get any overpacks from the template
        l_strSQL = "SELECT * FROM ShipOverPack WHERE ShipmentID = " & v_lngTemplateID
        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsPackage) Then
            'Add it to the shipment and package tables
            With l_rsPackage
                .MoveFirst()

                While .EOF = False
                    ' The template's overpack ID is kept so that package rows still pointing at it
                    ' can be found after the insert.
                    l_lngOverPackID = .DefField("OverPackID").Value
                    .DefField("ShipmentID").Value = v_lngShipmentID
                    ' The row, now owned by the target shipment, is added, presumably with
                    ' OVERPACKID left to the database as the identity column read back next.
                    .AddToDB("OVERPACKID")
                    ' @@IDENTITY returns the last identity value generated on this connection,
                    ' which is the overpack row just added.
                    l_strSQL = "SELECT @@IDENTITY As RowID"
                    If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsTemp) Then
                        If l_rsTemp.IsEmptySet = False Then
                            l_lngNewOverPackID = l_rsTemp.DefField("RowID").Value
                        End If
                    End If
                    ' Package rows copied from the template still carry the template's overpack
                    ' ID. Repointing them links them to the new overpack, limited to the target
                    ' shipment.
                    l_strSQL = "UPDATE ShipPackage SET OverPackID = " & l_lngNewOverPackID & " WHERE ShipmentID = " & v_lngShipmentID & " AND OverPackID = " & l_lngOverPackID
                    Sys.objCommonDB.ExecuteSQL(l_strSQL)

                    .MoveNext()
                End While

            End With
        End If

CommitWork:
        Sys.objCommonDB.CommitTrans()

        Return l_blnOk
    End Function
#End Region

	''' <summary>The class with its subsidiary risks, e.g. "3 (8, 6.1)".</summary>
	Public Function BuildClass(ByVal v_strClass As String, ByVal v_strSubsidiary1 As String, ByVal v_strSubsidiary2 As String) As String
		' Appending "" turns a Nothing argument into an empty string before trimming.
		Dim strSubs As String = Trim(v_strSubsidiary1 & "")
		' The second subsidiary is appended only when non-blank, with a comma only if the first
		' exists. For example, ("3", "", "6.1") gives "6.1".
		If Len(Trim(v_strSubsidiary2 & "")) > 0 Then strSubs = IIf(Len(strSubs) > 0, strSubs & ", ", "") & Trim(v_strSubsidiary2)
		' Parentheses are added only when there is a subsidiary, so ("3", "", "") returns "3".
		Return Trim(v_strClass & "") & IIf(Len(strSubs) > 0, " (" & strSubs & ")", "")
	End Function

End Module
