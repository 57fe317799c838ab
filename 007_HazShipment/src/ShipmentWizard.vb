''' <summary>
''' Runs a chain of modal forms that builds one hazardous-material shipment, package and chemical,
''' all held in a single clsValidShip object that every screen reads and edits. StartPackageWizard
''' picks where to begin from the IDs it is given, then moves between the Get* helpers using labels
''' and GoTo. Each helper shows its form, usually in a loop until the matching ValidShip check
''' passes, and reports through its return value and a ByRef back flag. A False return with the back
''' flag set sends the wizard to an earlier screen; a False return without it ends the wizard with
''' result 0. The shipment, package and chemical are saved together in one transaction, and only
''' after the package screen succeeds.
''' </summary>
Public Module ShipmentWizard


    ''' <summary>
    ''' Returns the ID of the saved shipment, or 0 when the user cancels any screen. Where it starts
    ''' depends on the arguments: a chemical ID goes straight to the package screen, an existing
    ''' shipment ID starts at the chemical screen, an import line may become a template copy, and
    ''' otherwise the shipment screen comes first. The local blnOK2Continue receives each helper's
    ''' ByRef back flag, not its success, so "If blnOK2Continue" below means "user pressed Back".
    ''' </summary>
    Public Function StartPackageWizard(ByVal Sys As CommonSystem.clsSystem, ByVal v_lngRegType As Integer,
                                   Optional ByVal v_lngShipmentID As Long = 0, Optional ByVal v_lngPackageID As Long = 0,
                                   Optional ByVal v_lngChemicalID As Long = 0, Optional ByVal v_lngTemplateID As Long = 0,
                                   Optional ByVal v_intDefaultModeID As Integer = 0, Optional ByVal v_strCustomerID As String = "",
                                   Optional ByVal v_lngImportLineNum As Long = 0, Optional v_lngImportNum As Long = 0,
                                   Optional ByVal v_blnExternal As Boolean = False, Optional ByRef r_blnUnload As Boolean = False,
                                   Optional ByVal v_blnVALVIDORShipment As Boolean = False) As Long

        Dim blnOK2Continue As Boolean
        Dim blnContinue As Boolean
        Dim strErrMsg As String = ""
        Dim lngNewShipmentID As Long
        ' The single object shared by every screen below; helpers change its Shipment, Package and
        ' Chemical in place.
        Dim ValidShip As New clsValidShip

        ValidShip.Sys = Sys

        lngNewShipmentID = 0

        ' LoadShipment takes no arguments, so the ID must be on the object before it runs.
        ValidShip.Shipment.ShipmentID = v_lngShipmentID
        ValidShip.Shipment.RegType = v_lngRegType

        If v_lngShipmentID > 0 Then
            ValidShip.Shipment.LoadShipment()
        End If

        ' A value of 0 means no default, so the mode from a loaded shipment is kept.
        If v_intDefaultModeID > 0 Then
            ValidShip.Shipment.ModeID = v_intDefaultModeID
        End If

        If v_blnVALVIDORShipment Then
            ValidShip.Shipment.VALVIDORShipment = v_blnVALVIDORShipment
        End If

        ' A blank or whitespace-only customer ID is ignored and does not overwrite a loaded one.
        If Len(Trim(v_strCustomerID)) > 0 Then
            ValidShip.Shipment.CustomerID = v_strCustomerID
        End If

        ValidShip.Package.PackageID = v_lngPackageID

        If v_lngPackageID > 0 Then
            ValidShip.Package.LoadPackage()
        End If

        ValidShip.Chemical.ChemicalID = v_lngChemicalID

        ' When a chemical ID is given, the shipment and chemical are already known, so the wizard
        ' jumps past the shipment, chemical and extra screens to the package screen.
        If v_lngChemicalID > 0 Then
            ValidShip.Chemical.LoadChemical()
            GoTo CreateAPackage1
        Else

            ' Inside this Else the chemical ID is always 0, so the test reduces to "a shipment ID
            ' was given", which starts the wizard at the chemical screen.
            If v_lngShipmentID > 0 And (v_lngPackageID = 0 Or v_lngChemicalID = 0) Then
                GoTo CreateAPackage
            Else

                If v_lngImportLineNum > 0 Then

                    Dim lngPackageNum As Long = 0

                    ' IsImportTemplate decides whether the import line names a template and leaves
                    ' that template number in lngPackageNum. If it does not name one, the import
                    ' number is recorded at once. A template number of 0 leaves the wizard on the
                    ' normal shipment screen.
                    If Not ValidShip.IsImportTemplate(v_lngImportLineNum, lngPackageNum) Then
                        ValidShip.SetImportNum(v_lngImportLineNum, v_blnExternal)
                    End If
                    ValidShip.Shipment.TemplateID = lngPackageNum

                    If ValidShip.Shipment.TemplateID > 0 Then
                        ' Keeping the template ID here lets GetShipmentInfo preset it if no copy
                        ' is made below or if the copy returns 0.
                        v_lngTemplateID = ValidShip.Shipment.TemplateID

                        If v_blnExternal Then
                            ' The template is copied here only for external imports. Both outcomes
                            ' of the validation continue at the extra chemical screens; the import
                            ' number is set only when validation passes. The wizard's ValidShip
                            ' still holds its own state and not the copied shipment.
                            v_lngShipmentID = HazShipperCommonAll.CopyShipment(Sys, ValidShip.Shipment.TemplateID, "", "", 0, ValidShip.Shipment.CustomerID, False, ValidShip.Shipment.UserField, ValidShip.Shipment.ImportNum, ValidShip.Shipment.RegType, 0, 0, "", "")
                            If v_lngShipmentID > 0 Then
                                ' Each of the three IIf arguments passes the chemical's quantity,
                                ' units or explosive ID only when the security flags match the
                                ' literal list, and 0 or empty otherwise. InStr looks for the
                                ' flags text inside the literal, so any flags value that is a
                                ' piece of the literal gives a positive position. InStr returns 1
                                ' for an empty search string, which is why the Len(Trim) test is
                                ' needed to stop blank flags from matching.
                                If HazShipperCommon.ValidShipment(Sys, v_lngShipmentID, strErrMsg, ValidShip, False, ValidShip.Shipment.ModeID, ValidShip.Shipment.UPSNum, ValidShip.Shipment.Handling, ValidShip.Shipment.WayBill, ValidShip.Shipment.AirportArr, IIf(InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) > 0 And Len(Trim(Sys.objSecurity.Flags)) > 0, ValidShip.Chemical.Qty, 0), IIf(InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) > 0 And Len(Trim(Sys.objSecurity.Flags)) > 0, ValidShip.Chemical.UnitsAbbr, ""), False, IIf(InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) > 0 And Len(Trim(Sys.objSecurity.Flags)) > 0, ValidShip.Chemical.ExplosiveID, ""), 0) Then
                                    ValidShip.SetImportNum(v_lngImportLineNum, v_blnExternal)
                                    GoTo CreateChemicalInfo2
                                Else
                                    MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
                                    GoTo CreateChemicalInfo2
                                End If
                            End If
                        End If

                    End If
                End If
            End If
        End If

        ' create a shipment if we do not have one
getshipmentinfo:

        ' GetShipmentInfo returns False on Back or Cancel. There is no earlier screen, so Back
        ' simply shows this screen again, while Cancel ends with 0.
        If Not GetShipmentInfo(Sys, ValidShip, blnOK2Continue, v_lngTemplateID, v_intDefaultModeID) Then
            If blnOK2Continue Then
                GoTo getshipmentinfo
            Else
                GoTo Done
            End If
        Else
            ' A template picked on the shipment screen is copied into a new shipment and returned
            ' at once if it validates, skipping the chemical and package screens. If validation
            ' fails or the copy returns 0, the wizard continues at the chemical screen. Unlike the
            ' import path, LoadNum and UPSNumValvidor are carried into the copy.
            If ValidShip.Shipment.TemplateID > 0 Then
                v_lngShipmentID = HazShipperCommonAll.CopyShipment(Sys, ValidShip.Shipment.TemplateID, "", "", 0, ValidShip.Shipment.CustomerID,
                                                                   False, ValidShip.Shipment.UserField, ValidShip.Shipment.ImportNum, ValidShip.Shipment.RegType,
                                                                   0, 0, ValidShip.Shipment.LoadNum, ValidShip.Shipment.UPSNumValvidor)
                If v_lngShipmentID > 0 Then
                    If HazShipperCommon.ValidShipment(Sys, v_lngShipmentID, strErrMsg, ValidShip, False, ValidShip.Shipment.ModeID, ValidShip.Shipment.UPSNum, ValidShip.Shipment.Handling, ValidShip.Shipment.WayBill, ValidShip.Shipment.AirportArr, IIf(InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) > 0 And Len(Trim(Sys.objSecurity.Flags)) > 0, ValidShip.Chemical.Qty, 0), IIf(InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) > 0 And Len(Trim(Sys.objSecurity.Flags)) > 0, ValidShip.Chemical.UnitsAbbr, ""), False, IIf(InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) > 0 And Len(Trim(Sys.objSecurity.Flags)) > 0, ValidShip.Chemical.ExplosiveID, ""), 0) Then
                        lngNewShipmentID = v_lngShipmentID
                        GoTo Done
                    Else
                        MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
                    End If
                Else
                    'Template ID  > 0 but copy shipment unsuccessful
                End If
            Else
                'Shipment info added
            End If
        End If

CreateAPackage:

        ' Back on the chemical screen returns to the shipment screen. A pass leads to the reminder
        ' screen only when all three tests below hold.
        If Not GetChemicalInfo(Sys, ValidShip, blnOK2Continue) Then
            If blnOK2Continue Then
                GoTo getshipmentinfo
            Else
                GoTo Done
            End If
        ElseIf (ValidShip.Shipment.ModeNum = 6 Or ValidShip.Shipment.ModeNum = 7) And ValidShip.Shipment.RegType = 1 And Not ValidShip.Chemical.IsVALVIDORUnrestricted Then
            If Not GetShipmentReminder(Sys, ValidShip, blnOK2Continue) Then
                If blnOK2Continue Then
                    GoTo CreateAPackage
                Else
                    GoTo Done
                End If
            End If
        End If

' Reached from the chemical screen, from the external import path, and from Back on the package
' screen. Each optional screen below appears only when the chemical's properties call for it, and
' Back on any of them returns to the chemical screen.
CreateChemicalInfo2:

        ' Any one of these chemical flags, or one of the listed UN numbers, brings up the second
        ' chemical screen.
        If ValidShip.Chemical.InhaleHazard Or ValidShip.Chemical.ClassDOT = "7" Or ValidShip.Chemical.ExplosiveNumRequired Or ValidShip.Chemical.UNNum = "UN3316" Or ValidShip.Chemical.DisplayRQ Or ValidShip.Chemical.GetAuth Or ValidShip.Chemical.GetConcentration Or ValidShip.Chemical.DeltaVariation Or ValidShip.Chemical.GetClosedCup Or ValidShip.Chemical.GetRiskGroup4 Or ValidShip.Chemical.UNNum = "UN3269" Or ValidShip.Chemical.UNNum = "UN3527" Or ValidShip.Chemical.UNNum = "UN3499" Or ValidShip.Chemical.UNNum = "UN3508" Or ValidShip.Chemical.ShowInHalationToxicity Or ValidShip.Chemical.ERAPRequired Then

            ' blnContinue is cleared whenever an optional screen is shown. A later Back from the
            ' package screen then stops at this screen instead of going on to the chemical screen.
            blnContinue = False

            If Not GetChemicalInfo2(Sys, ValidShip, blnOK2Continue) Then
                If blnOK2Continue Then
                    GoTo CreateAPackage
                Else
                    GoTo Done
                End If
            End If

        End If

        ' The organic and RQ screens exclude each other: an organic chemical never reaches
        ' GetRQInfo. An NOS chemical skips the RQ screen when its UNNum is "IMO" or when
        ' IsCFRNOSSampleANDNoTechName is set.
        If ValidShip.Chemical.IsOrganic Then
            blnContinue = False
            If Not GetOrganicInfo(Sys, ValidShip, blnOK2Continue) Then
                If blnOK2Continue Then
                    GoTo CreateAPackage
                Else
                    GoTo Done
                End If

            End If

        ElseIf ValidShip.Chemical.NOS And Not (ValidShip.Chemical.UNNum = "IMO") And Not ValidShip.Chemical.IsCFRNOSSampleANDNoTechName Then
            blnContinue = False
            If Not GetRQInfo(Sys, ValidShip, blnOK2Continue) Then
                If blnOK2Continue Then
                    GoTo CreateAPackage
                Else
                    GoTo Done
                End If
            End If
        End If

        ' Needs the Explosive flag, RegType 1 and a class whose first character is "1". For
        ' example, ClassDOT "1.4" passes and "7" does not.
        If ValidShip.Chemical.Explosive And ValidShip.Shipment.RegType = 1 And Left(ValidShip.Chemical.ClassDOT, 1) = "1" Then
            blnContinue = False
            If Not GetShipmentExplosive(Sys, ValidShip, blnOK2Continue) Then
                If blnOK2Continue Then
                    GoTo CreateAPackage
                Else
                    GoTo Done
                End If
            End If
        End If


        If ValidShip.Chemical.IsLithiumBattery Then
            blnContinue = False
            If Not GetShipmentLithiumBatteries(Sys, ValidShip, blnOK2Continue) Then
                If blnOK2Continue Then
                    GoTo CreateAPackage
                Else
                    GoTo Done
                End If
            End If
        End If

        ' blnContinue is True only when the package screen sent Back and none of the optional
        ' screens above was shown, so the wizard steps back once more to the chemical screen.
        ' Example: a chemical that is not organic, NOS, explosive or lithium and meets no
        ' second-screen test goes from Back on the package screen straight to the chemical screen.
        If blnContinue Then
            blnContinue = False
            GoTo CreateAPackage
        End If

CreateAPackage1:
        ' creating a package
        blnContinue = False
        ' ChemicalOnly is True when the caller supplied an existing package ID. On Back,
        ' blnContinue records that the move came from the package screen and blnOK2Continue is
        ' reset, so the flag does not leak into the optional screens.
        If Not GetPackageInfo(Sys, ValidShip, blnOK2Continue, (v_lngPackageID > 0)) Then
            blnContinue = blnOK2Continue
            If blnOK2Continue Then
                blnOK2Continue = False
                GoTo CreateChemicalInfo2
            Else
                GoTo Done
            End If
        Else

            ' Save order matters. The package takes the shipment ID read after SaveShipment, and
            ' the chemical takes both IDs, so each save must follow the one it depends on.
            Sys.objCommonDB.BeginTrans()

            ValidShip.Shipment.ValidShip = True
            ValidShip.Shipment.InvalidShipReason = ""
            ' Replaces whatever ImportNum holds with the argument. This is 0 when the caller
            ' passed none, even on the import path that set it earlier.
            ValidShip.Shipment.ImportNum = v_lngImportNum
            ValidShip.Shipment.SaveShipment()
            ValidShip.Package.ShipmentID = ValidShip.Shipment.ShipmentID
            ValidShip.Package.SavePackage()

            ' The chemical gets the shipment and package objects as well as their IDs before it is
            ' saved.
            ValidShip.Chemical.Shipment = ValidShip.Shipment
            ValidShip.Chemical.Package = ValidShip.Package

            ValidShip.Chemical.ShipmentID = ValidShip.Shipment.ShipmentID
            ValidShip.Chemical.PackageID = ValidShip.Package.PackageID
            ValidShip.Chemical.SaveChemical()

            ' Re-checks the saved shipment when asked to, or whenever it carries a template name.
            ' On failure, the rollback discards all three saves and the package screen is shown
            ' again. Clearing ReValidateShipment does not stop the next check if the template name
            ' is still set.
            If ValidShip.ReValidateShipment Or Len(Trim(ValidShip.Shipment.TemplateName)) > 0 Then
                ' Unlike the earlier calls, this one passes Nothing for the object and zero or
                ' empty values for every optional input, so validation works from the shipment ID
                ' alone.
                If Not HazShipperCommon.ValidShipment(Sys, ValidShip.Shipment.ShipmentID, strErrMsg, Nothing, False, 0, "", "", "", "", 0, "", False, "", 0) Then
                    MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
                    Sys.objCommonDB.RollBack()
                    ValidShip.ReValidateShipment = False
                    GoTo CreateAPackage1
                End If
            End If

            Sys.objCommonDB.CommitTrans()

            ' Set only after a successful commit; every other route to Done leaves 0, except the
            ' validated template copy above.
            lngNewShipmentID = ValidShip.Shipment.ShipmentID

        End If

' Every Cancel lands here, so the caller can treat a result of 0 as "nothing created".
Done:

        Return lngNewShipmentID

    End Function


    ''' <summary>
    ''' Shows the first chemical form until ValidChemical passes, copying the chemical's options
    ''' into the form and back out. Returns True when valid; returns False on Back or Cancel, with
    ''' r_blnBackOne True only for Back.
    ''' </summary>
    Public Function GetChemicalInfo(ByVal Sys As CommonSystem.clsSystem, ByRef ValidShip As clsValidShip, ByRef r_blnBackOne As Boolean)

        Dim screenChemInfo As frmShipWizChemical
        Dim strErrMsg As String
        Dim blnOK2Continue As Boolean

        Do
            ' Reset on every pass so a failed attempt's message or back flag does not carry into
            ' the next one.
            r_blnBackOne = False
            strErrMsg = ""
            blnOK2Continue = True

            ' A new form is created on each pass, and the previous one has already been disposed
            ' before validation.
            screenChemInfo = New frmShipWizChemical
            screenChemInfo.Sys = Sys
            screenChemInfo.ValidShip = ValidShip

            screenChemInfo.AddLTDQTYRadioActive = ValidShip.Chemical.AddLTDQTYRadioActive
            screenChemInfo.AddMixture = ValidShip.Chemical.AddMixture
            screenChemInfo.AddSolution = ValidShip.Chemical.AddSolution
            screenChemInfo.AddSample = ValidShip.Chemical.AddSample

            screenChemInfo.HazMatID = ValidShip.Chemical.HazmatID
            screenChemInfo.ModeDesc = ValidShip.Shipment.ModeDesc
            screenChemInfo.CustomerID = ValidShip.Shipment.CustomerID

            screenChemInfo.ShipMarine = ValidShip.Chemical.ShipMarine
            screenChemInfo.HazardousWaste = ValidShip.Chemical.HazardousWaste
            screenChemInfo.AddExemptions = ValidShip.Chemical.AddExemptions
            screenChemInfo.Shipping173_301 = ValidShip.Chemical.Shipping173_301
            screenChemInfo.NOS = ValidShip.Chemical.NOS
            screenChemInfo.PreApproval = ValidShip.Chemical.PreApproval
            screenChemInfo.ReverseLogistics = ValidShip.Chemical.ReverseLogistics

            screenChemInfo.ShowDialog()
            ' On Back or Cancel, nothing entered on the form is copied into ValidShip.
            If screenChemInfo.BackOne Then
                blnOK2Continue = False
                r_blnBackOne = True
                GoTo CleanUp
            ElseIf Not screenChemInfo.OK2Continue Then
                blnOK2Continue = False
                GoTo CleanUp
            End If

            ValidShip.Chemical.AddLTDQTYRadioActive = screenChemInfo.AddLTDQTYRadioActive
            ValidShip.Chemical.AddMixture = screenChemInfo.AddMixture
            ValidShip.Chemical.AddSolution = screenChemInfo.AddSolution
            ValidShip.Chemical.AddSample = screenChemInfo.AddSample

            ValidShip.Chemical.HazardousWaste = screenChemInfo.HazardousWaste
            ValidShip.Chemical.AddExemptions = screenChemInfo.AddExemptions
            ValidShip.Chemical.Shipping173_301 = screenChemInfo.Shipping173_301
            ValidShip.Chemical.PreApproval = screenChemInfo.PreApproval
            ValidShip.Chemical.ReverseLogistics = screenChemInfo.ReverseLogistics

            'If a different chemical was chosen, reset the Chemical object to clear out all the old values.
            If ValidShip.Chemical.HazmatID <> screenChemInfo.HazMatID Then
                ValidShip.Chemical.ResetChemical()
            End If
            ' HazmatID is set after the reset so the reset cannot clear it. NOS stays True when
            ' NOSHazmatID is set, even if the user cleared the box on the form.
            ValidShip.Chemical.HazmatID = screenChemInfo.HazMatID
            ValidShip.Chemical.ShipMarine = screenChemInfo.ShipMarine
            ValidShip.Chemical.NOS = (screenChemInfo.NOS) Or ValidShip.Chemical.NOSHazmatID

            screenChemInfo.Dispose()
            screenChemInfo = Nothing

            ' On failure the loop reopens the form, now filled with the values just copied back,
            ' so the user's entries are kept.
            If ValidShip.ValidChemical(strErrMsg) Then
                Exit Do
            Else
                MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
            End If
        Loop

        ' Reached only after validation passed, so this shows a message the validator left even
        ' though it returned True.
        If Len(strErrMsg) > 0 Then
            MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
        End If

CleanUp:
        ' Back and Cancel jump here before the in-loop Dispose, so the form is disposed here
        ' instead.
        If screenChemInfo IsNot Nothing Then
            screenChemInfo.Dispose()
            screenChemInfo = Nothing
        End If

        Return blnOK2Continue

    End Function

    ''' <summary>
    ''' Same loop pattern as GetChemicalInfo for the organic form, ending when ValidOrganic passes.
    ''' ScreenOnly is passed on to the form.
    ''' </summary>
    Public Function GetOrganicInfo(ByVal Sys As CommonSystem.clsSystem, ByVal ValidShip As clsValidShip, ByRef r_blnBackOne As Boolean, Optional ByVal v_blnScreenOnly As Boolean = False) As Boolean

        Dim screenOrganics As frmShipWizOrganic
        Dim strErrMsg As String
        Dim blnOK2Continue As Boolean

        Do
            r_blnBackOne = False
            strErrMsg = ""
            blnOK2Continue = True

            screenOrganics = New frmShipWizOrganic
            screenOrganics.Sys = Sys
            screenOrganics.ValidShip = ValidShip


            screenOrganics.OrganicID = ValidShip.Chemical.OrganicID
            screenOrganics.OrganicPackID = ValidShip.Chemical.OrganicPackID
            screenOrganics.UNNum = ValidShip.Chemical.UNNum
            screenOrganics.Material = ValidShip.Chemical.Material
            screenOrganics.ClassDOT = ValidShip.Chemical.ClassDOT
            screenOrganics.PKGroup = ValidShip.Chemical.PKGroup
            screenOrganics.ModeDesc = ValidShip.Shipment.ModeDesc
            screenOrganics.CustomerID = ValidShip.Shipment.CustomerID
            screenOrganics.Concentration = ValidShip.Chemical.Concentration
            screenOrganics.ScreenOnly = v_blnScreenOnly


            screenOrganics.ShowDialog()
            If screenOrganics.BackOne Then
                blnOK2Continue = False
                r_blnBackOne = True
                GoTo CleanUp
            ElseIf Not screenOrganics.OK2Continue Then
                blnOK2Continue = False
                GoTo CleanUp
            End If

            ValidShip.Chemical.OrganicID = screenOrganics.OrganicID
            ValidShip.Chemical.OrganicPackID = screenOrganics.OrganicPackID
            ValidShip.Chemical.InnerPackID = screenOrganics.InnerPackID
            ' The outer pack ID is written to both the package and the chemical so the two agree.
            ValidShip.Package.OuterPackID = screenOrganics.OuterPackID
            ValidShip.Chemical.OuterPackID = screenOrganics.OuterPackID
            ValidShip.Chemical.Concentration = screenOrganics.Concentration
            ValidShip.Chemical.ProperName = screenOrganics.ProperName

            screenOrganics = Nothing

            If ValidShip.ValidOrganic(strErrMsg) Then
                Exit Do
            Else
                MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
            End If
        Loop

        If Len(strErrMsg) > 0 Then
            MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
        End If

CleanUp:

        Return blnOK2Continue

    End Function

    ''' <summary>
    ''' The second chemical form edits ValidShip directly, so nothing is copied back here. The
    ''' authorization rules below are checked before ValidChemical2, and any failure reopens the
    ''' form.
    ''' </summary>
    Public Function GetChemicalInfo2(ByVal Sys As CommonSystem.clsSystem, ByVal ValidShip As clsValidShip, ByRef r_blnBackOne As Boolean, Optional ByVal v_blnScreenOnly As Boolean = False) As Boolean

        Dim screenChemInfo2 As frmShipWizChemical2
        Dim strErrMsg As String
        Dim blnOK2Continue As Boolean

        Do
            r_blnBackOne = False
            strErrMsg = ""
            blnOK2Continue = True

            screenChemInfo2 = New frmShipWizChemical2
            screenChemInfo2.Sys = Sys
            screenChemInfo2.ValidShip = ValidShip
            screenChemInfo2.ScreenOnly = v_blnScreenOnly


            screenChemInfo2.ShowDialog()
            If screenChemInfo2.BackOne Then
                blnOK2Continue = False
                r_blnBackOne = True
                GoTo CleanUp
            ElseIf Not screenChemInfo2.OK2Continue Then
                blnOK2Continue = False
                GoTo CleanUp
            End If

            screenChemInfo2 = Nothing

            'Need to do validations here so user does not get stuck
            'Should validate all other fields on screen too.

            If ValidShip.Shipment.RegType = 2 And ValidShip.Chemical.Auth = "" And (InStr(ValidShip.Chemical.Special, "A2,") > 0 Or ValidShip.Chemical.Special = "A2") Then
                ' Applies when RegType is 2, Auth is empty and A2 appears as "A2," in the list
                ' (e.g. "A1,A2,") or is the whole value. Nothing else follows in the loop body, so
                ' the form reopens.
                strErrMsg &= "You must supply Authorization information before you can ship this Hazardous Material!"
                MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
            Else

                ' Non-bulk A1 rule: UN1005 is always refused, and any other UN number needs an
                ' ExplosiveID. When ExplosiveID is present, the checks fall through to the bulk
                ' rule.
                If ValidShip.Shipment.RegType = 2 And ValidShip.Chemical.Auth = "" And (InStr(ValidShip.Chemical.Special, "A1,") > 0 Or ValidShip.Chemical.Special = "A1") And ValidShip.Chemical.ShipNonBulk Then

                    If ValidShip.Chemical.UNNum = "UN1005" Then
                        strErrMsg &= "You cannot ship this Hazardous Material on a Passenger Aircraft!"
                        MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
                        ' Continue Do restarts the loop, which clears strErrMsg and shows the form
                        ' again.
                        Continue Do
                    ElseIf ValidShip.Chemical.ExplosiveID = "" Then
                        strErrMsg &= "You must supply Authorization information before you can ship this Hazardous Material on a Passenger Aircraft!"
                        MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
                        Continue Do
                    End If

                End If

                ' Bulk A1 rule: only UN1005 is checked, and only when the customer country or the
                ' company ID is "USA" and ExplosiveID is empty. Both the non-bulk and bulk rules
                ' can apply in the same pass.
                If ValidShip.Shipment.RegType = 2 And ValidShip.Chemical.Auth = "" And (InStr(ValidShip.Chemical.Special, "A1,") > 0 Or ValidShip.Chemical.Special = "A1") And ValidShip.Chemical.ShipBulk Then

                    If ValidShip.Chemical.UNNum = "UN1005" And (ValidShip.Shipment.CustomerCountry = "USA" Or Sys.objSecurity.CompanyID = "USA") And ValidShip.Chemical.ExplosiveID = "" Then
                        strErrMsg &= "You must supply Authorization information before you can ship this Hazardous Material on a Cargo Aircraft!"
                        MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
                        Continue Do
                    End If

                End If

                ' ValidChemical2 runs only after every rule above has passed.
                If ValidShip.ValidChemical2(strErrMsg) Then
                    Exit Do
                Else
                    MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
                End If

            End If
        Loop

        If Len(strErrMsg) > 0 Then
            MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
        End If

CleanUp:

        Return blnOK2Continue

    End Function

    ''' <summary>
    ''' Shows the reminder once, with no loop and no validation. Returns False for Back or Cancel
    ''' and True otherwise.
    ''' </summary>
    Public Function GetShipmentReminder(ByVal Sys As CommonSystem.clsSystem, ByVal ValidShip As clsValidShip, ByRef r_blnBackOne As Boolean, Optional ByVal v_blnShowScreenOnly As Boolean = False) As Boolean

        r_blnBackOne = False

        Dim screenShippingReminder As frmShipWizReminder
        Dim strErrMsg As String = ""
        Dim blnOK2Continue As Boolean = True

        screenShippingReminder = New frmShipWizReminder
        screenShippingReminder.Sys = Sys
        screenShippingReminder.ValidShip = ValidShip

        screenShippingReminder.UNNum = ValidShip.Chemical.UNNum
        screenShippingReminder.Material = ValidShip.Chemical.Material
        screenShippingReminder.ClassDOT = ValidShip.Chemical.ClassDOT
        screenShippingReminder.PKGroup = ValidShip.Chemical.PKGroup
        screenShippingReminder.ModeDesc = ValidShip.Shipment.ModeDesc
        screenShippingReminder.CustomerID = ValidShip.Shipment.CustomerID
        screenShippingReminder.ShowScreenOnly = v_blnShowScreenOnly
        screenShippingReminder.ValidShip = ValidShip


        screenShippingReminder.ShowDialog()

        If screenShippingReminder.BackOne Then
            blnOK2Continue = False
            r_blnBackOne = True
            GoTo CleanUp
        ElseIf Not screenShippingReminder.OK2Continue Then
            blnOK2Continue = False
            GoTo CleanUp
        End If

        'Nothing - No user entry - just reminder text.
        screenShippingReminder = Nothing

        If Len(strErrMsg) > 0 Then
            MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
        End If


CleanUp:


        Return blnOK2Continue

    End Function

    ''' <summary>
    ''' Shows the explosive form once. Its entries are not validated here, so the result reflects
    ''' only Back or Cancel.
    ''' </summary>
    Public Function GetShipmentExplosive(ByVal Sys As CommonSystem.clsSystem, ByVal ValidShip As clsValidShip, ByRef r_blnBackOne As Boolean, Optional ByVal v_blnShowScreenOnly As Boolean = False) As Boolean


        r_blnBackOne = False

        Dim screenShippingExplosive As frmShipWizExplosive
        Dim strErrMsg As String = ""
        Dim blnOK2Continue As Boolean = True

        screenShippingExplosive = New frmShipWizExplosive
        screenShippingExplosive.Sys = Sys
        screenShippingExplosive.ValidShip = ValidShip

        screenShippingExplosive.ShowDialog()
        If screenShippingExplosive.BackOne Then
            blnOK2Continue = False
            r_blnBackOne = True
            GoTo CleanUp
        ElseIf Not screenShippingExplosive.OK2Continue Then
            blnOK2Continue = False
            GoTo CleanUp
        End If

        screenShippingExplosive = Nothing

        If Len(strErrMsg) > 0 Then
            MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
        End If


CleanUp:


        Return blnOK2Continue

    End Function

    ''' <summary>
    ''' Repeats the lithium battery form until ValidLithiumBatteries passes; Back and Cancel return
    ''' False as in the other helpers.
    ''' </summary>
    Public Function GetShipmentLithiumBatteries(ByVal Sys As CommonSystem.clsSystem, ByVal ValidShip As clsValidShip, ByRef r_blnBackOne As Boolean, Optional ByVal v_blnShowScreenOnly As Boolean = False) As Boolean

        Dim screenShippingLithium As frmShipWizLithium
        Dim strErrMsg As String
        Dim blnOK2Continue As Boolean

        Do
            r_blnBackOne = False
            strErrMsg = ""
            blnOK2Continue = True

            screenShippingLithium = New frmShipWizLithium
            screenShippingLithium.Sys = Sys
            screenShippingLithium.ValidShip = ValidShip

            screenShippingLithium.ShowDialog()
            If screenShippingLithium.BackOne Then
                blnOK2Continue = False
                r_blnBackOne = True
                GoTo CleanUp
            ElseIf Not screenShippingLithium.OK2Continue Then
                blnOK2Continue = False
                GoTo CleanUp
            End If

            screenShippingLithium = Nothing

            If ValidShip.ValidLithiumBatteries(strErrMsg) Then
                Exit Do
            Else
                MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
            End If

        Loop

        If Len(strErrMsg) > 0 Then
            MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
        End If

CleanUp:

        Return blnOK2Continue

    End Function

    ''' <summary>
    ''' Repeats the RQ form until ValidRQ passes, and may also store the chemical's proper name as a
    ''' technical name for the company.
    ''' </summary>
    Public Function GetRQInfo(ByVal Sys As CommonSystem.clsSystem, ByVal ValidShip As clsValidShip, ByRef r_blnBackOne As Boolean, Optional ByVal v_blnScreenOnly As Boolean = False) As Boolean

        Dim objTNArrayset As CommonDBLayer.Arrayset
        objTNArrayset = Nothing
        Dim strTNSQL As String

        Dim screenRQ As frmShipWizRQ
        Dim strErrMsg As String
        Dim blnOK2Continue As Boolean

        Do
            r_blnBackOne = False
            strErrMsg = ""
            blnOK2Continue = True

            screenRQ = New frmShipWizRQ
            screenRQ.Sys = Sys
            screenRQ.ValidShip = ValidShip
            screenRQ.ScreenOnly = v_blnScreenOnly

            screenRQ.ShowDialog()
            If screenRQ.BackOne Then
                blnOK2Continue = False
                r_blnBackOne = True
                GoTo CleanUp
            ElseIf Not screenRQ.OK2Continue Then
                blnOK2Continue = False
                GoTo CleanUp
            End If

            ' Stores the proper name for this company and UN number unless that exact triple
            ' already exists; the lookup before the insert keeps duplicates out. This runs before
            ' ValidRQ and outside the transaction StartPackageWizard opens later, so the row stays
            ' even if validation fails or the wizard is cancelled.
            If screenRQ.SaveTechnicalName Then

                strTNSQL = "SELECT UNNum FROM TechnicalNames WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND UnNum = '" & ApConv(ValidShip.Chemical.UNNum) & "' AND TechnicalName = '" & ApConv(ValidShip.Chemical.ProperName) & "'"
                If Sys.objCommonDB.OpenArraySet(strTNSQL, objTNArrayset) Then

                    If objTNArrayset.IsEmptySet Then

                        ' NewSeqID supplies the next TechNamesID, and the chemical's RQ is stored
                        ' with the name.
                        strTNSQL = "INSERT INTO TechnicalNames (CompanyID, TechNamesID, TechnicalName, UNNum, RQ) VALUES ('" & ApConv(Sys.objSecurity.CompanyID) & "', " & NewSeqID(Sys.objCommonDB, "TechnicalNames", "TechNamesID", "SeqNumbers", "TechNamesID", False) & ", '" & ApConv(ValidShip.Chemical.ProperName) & "', '" & ApConv(ValidShip.Chemical.UNNum) & "', '" & ApConv(ValidShip.Chemical.RQ) & "')"
                        Sys.objCommonDB.ExecuteSQL(strTNSQL)

                    End If

                End If

            End If

            screenRQ = Nothing

            If ValidShip.ValidRQ(strErrMsg) Then
                Exit Do
            Else
                MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
            End If
        Loop

        If Len(strErrMsg) > 0 Then
            MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
        End If

CleanUp:

        Return blnOK2Continue

    End Function


    ''' <summary>
    ''' Repeats the package form until ValidPackage passes, passing ChemicalOnly on to the form.
    ''' Back and Cancel return False, with r_blnBackOne set only for Back.
    ''' </summary>
    Public Function GetPackageInfo(ByVal Sys As CommonSystem.clsSystem, ByRef ValidShip As clsValidShip, ByRef r_blnBackOne As Boolean, ByVal v_blnChemicalOnly As Boolean)
        r_blnBackOne = False

        Dim screenPackageInfo As frmShipWizPackage
        Dim strErrMsg As String
        Dim blnOK2Continue As Boolean

        Do
            r_blnBackOne = False
            strErrMsg = ""
            blnOK2Continue = True

            screenPackageInfo = New frmShipWizPackage
            screenPackageInfo.Sys = Sys
            screenPackageInfo.ValidShip = ValidShip
            screenPackageInfo.ChemicalOnly = v_blnChemicalOnly

            screenPackageInfo.ShowDialog()
            If screenPackageInfo.BackOne Then
                r_blnBackOne = True
                blnOK2Continue = False
                GoTo CleanUp
            ElseIf Not screenPackageInfo.OK2Continue Then
                blnOK2Continue = False
                GoTo CleanUp
            End If

            If ValidShip.ValidPackage(strErrMsg) Then
                Exit Do
            Else
                MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
            End If
        Loop

        If Len(strErrMsg) > 0 Then
            MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
        End If

CleanUp:

        Return blnOK2Continue

    End Function

    ''' <summary>
    ''' Shows the shipment form chosen by RegType and the user's security settings until
    ''' ValidShipment passes, then shows any notes stored on the chosen template. TemplateID is
    ''' preset from the argument only for a new shipment (ShipmentID 0), so a loaded shipment keeps
    ''' its own template.
    ''' </summary>
    Public Function GetShipmentInfo(ByVal Sys As CommonSystem.clsSystem, ByVal ValidShip As clsValidShip, ByRef r_blnBackOne As Boolean, ByVal v_lngTemplateID As Long, ByVal v_lngDefaultModeID As Long)

        Dim screenNewMain As Object = Nothing
        Dim strErrMsg As String = ""
        Dim objArrayset As CommonDBLayer.Arrayset = Nothing
        Dim blnOK2Continue As Object = True
        r_blnBackOne = False

        If ValidShip.Shipment.ShipmentID = 0 Then
            ValidShip.Shipment.TemplateID = v_lngTemplateID
        End If

        Do

            strErrMsg = ""

            ' Only RegType 1 to 4 select a form, so any other value leaves screenNewMain unset.
            ' For RegType 1 the flag tests come first; otherwise group 3 always gets the template
            ' form.
            If ValidShip.Shipment.RegType = 1 Then 'Establish which shipment screen to use
                ' The flags text is searched for inside each literal, and the Len(Trim) guard
                ' stops blank flags from matching, since InStr returns 1 for an empty search
                ' string.
                If Len(Trim(Sys.objSecurity.Flags)) > 0 And InStr("LORNEREN", Sys.objSecurity.Flags) > 0 Then
                    screenNewMain = New frmShipWizLorneren
                ElseIf Len(Trim(Sys.objSecurity.Flags)) > 0 And InStr("TALVEDEX|TALVEDEXAIR", Sys.objSecurity.Flags) > 0 Then
                    screenNewMain = New frmShipWizTalvedex
                ElseIf Sys.objSecurity.Group = 3 Then
                    screenNewMain = New frmShipWizTemplate
                Else
                    screenNewMain = New frmShipWizMain
                End If
            ElseIf ValidShip.Shipment.RegType = 2 Then 'IATA
                If Sys.objSecurity.Group = 3 Then
                    screenNewMain = New frmShipWizTemplate
                Else
                    screenNewMain = New frmShipWizMainIATA
                End If
            ElseIf ValidShip.Shipment.RegType = 3 Then
                If Sys.objSecurity.Group = 3 Then
                    screenNewMain = New frmShipWizTemplate
                Else
                    screenNewMain = New frmShipWizMainIMO
                End If
            ElseIf ValidShip.Shipment.RegType = 4 Then
                If Sys.objSecurity.Group = 3 Then
                    screenNewMain = New frmShipWizTemplate
                Else
                    screenNewMain = New frmShipWizMainIMO
                End If
            End If

            ' screenNewMain is declared as Object, so these members bind late at run time. Every
            ' form chosen above must expose Sys, ValidShip, DefaultModeID, BackOne and
            ' OK2Continue.
            screenNewMain.Sys = Sys
            screenNewMain.ValidShip = ValidShip
            screenNewMain.DefaultModeID = v_lngDefaultModeID
            screenNewMain.ShowDialog()

            If screenNewMain.BackOne Then
                blnOK2Continue = False
                r_blnBackOne = True
                GoTo CleanUp
            ElseIf Not screenNewMain.OK2Continue Then
                blnOK2Continue = False
                GoTo CleanUp
            End If

            If ValidShip.ValidShipment(strErrMsg) Then
                Exit Do
            Else
                MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
            End If
        Loop


        ' Template notes are read from the Shipments row whose ShipmentID is the template ID. They
        ' are shown only after the shipment passes validation, and never after Back or Cancel.
        If ValidShip.Shipment.TemplateID > 0 Then

            Dim strSQL As String

            strSQL = "SELECT TemplateNotes FROM Shipments WHERE ShipmentID = " & ValidShip.Shipment.TemplateID
            If Sys.objCommonDB.OpenArraySet(strSQL, objArrayset) Then
                If Not objArrayset.IsEmptySet Then
                    If Len(Trim(objArrayset.DefField("TemplateNotes").Value)) > 0 Then
                        MsgBox(objArrayset.DefField("TemplateNotes").Value, vbExclamation + vbOKOnly, "Compliance Checklist")
                    End If
                End If
            End If
        End If

        screenNewMain = Nothing

        If Len(strErrMsg) > 0 Then
            MsgBox(strErrMsg, vbExclamation + vbOKOnly, "Haz-Shipper")
        End If

CleanUp:

        Return blnOK2Continue

    End Function


#Region "Utilities"

    ''' <summary>
    ''' Tells the user no shipping papers are needed and offers a box view. Yes saves the shipment,
    ''' package and chemical, runs the 3DBox report for the package, then deletes that shipment's
    ''' rows from five tables, so the records exist only long enough to print. No returns True with
    ''' nothing saved; Cancel returns False.
    ''' </summary>
    Private Function SaveAndShow3DBox(ByVal Sys As CommonSystem.clsSystem, ByRef ValidShip As clsValidShip) As Boolean
        Dim lngSel As Integer = 0
        Dim strHazInstr As String = ""
        Dim strSQL As String
        Dim blnOK2Continue As Boolean = True

        'Check Packing Instruction 173.185 for further information.
        If ValidShip.Shipment.RegType = 1 Then
            strHazInstr = "Check Packing Instruction " & IIf(ValidShip.Chemical.LithiumSize = 1, "173.185", "173.185") & " for further information."
            'Check Section II of Packing Instruction 902 for further information.
        ElseIf ValidShip.Shipment.RegType = 2 Then
            ' For RegType 2 the chemical's NonBulk value is used as the instruction number; for
            ' example, NonBulk "965" gives "Check Section II of Packing Instruction 965 ...". Any
            ' other RegType leaves the instruction line blank.
            strHazInstr = "Check Section II of Packing Instruction " & ValidShip.Chemical.NonBulk & " for further information."
        End If

        lngSel = MsgBox("No Hazardous Materials Shipping Papers Required!" &
                                       vbCr & vbCr & strHazInstr &
                                       vbCr & vbCr & "View 3D Box?",
                                       MsgBoxStyle.YesNoCancel)

        ' Saves in the same dependency order as the wizard: shipment, then package with the
        ' shipment ID, then chemical with both IDs.
        If lngSel = vbYes Then

            ValidShip.Shipment.ValidShip = True
            ValidShip.Shipment.InvalidShipReason = ""
            ValidShip.Shipment.SaveShipment()

            ValidShip.Package.ShipmentID = ValidShip.Shipment.ShipmentID
            ValidShip.Package.SavePackage()
            ValidShip.Chemical.Shipment = ValidShip.Shipment
            ValidShip.Chemical.Package = ValidShip.Package
            ValidShip.Chemical.ShipmentID = ValidShip.Shipment.ShipmentID
            ValidShip.Chemical.PackageID = ValidShip.Package.PackageID
            ValidShip.Chemical.SaveChemical()

            ' The report filters on PrintPaperWork.PackageID, so it must run after SavePackage has
            ' produced the ID.
            RunReport(Sys, "3DBox", "Box Packaging Instructions", "Box Packaging Instructions", "", "PrintPaperWork.PackageID = " & ValidShip.Package.PackageID, "", "N", "N", "OverPack", "N", False, False, "", 0, ValidShip.Package.PackageID, 0, 0, "", 1)

            'Deleting Shipment
            strSQL = "DELETE FROM Shipments WHERE ShipmentID = " & ValidShip.Shipment.ShipmentID
            ' The deletes are keyed on the shipment ID and also clear special provision and
            ' overpack rows tied to the shipment.
            Sys.objCommonDB.ExecuteSQL(strSQL)

            'Deleting Package
            strSQL = "DELETE FROM ShipPackage WHERE ShipmentID = " & ValidShip.Shipment.ShipmentID
            Sys.objCommonDB.ExecuteSQL(strSQL)

            'Deleting Chemical
            strSQL = "DELETE FROM ShipChemical WHERE ShipmentID = " & ValidShip.Shipment.ShipmentID
            Sys.objCommonDB.ExecuteSQL(strSQL)

            'Deleting Special Provision Lines
            strSQL = "DELETE FROM SpecialProvisions WHERE ShipmentID = " & ValidShip.Shipment.ShipmentID
            Sys.objCommonDB.ExecuteSQL(strSQL)

            'Deleting OverPack
            strSQL = "DELETE FROM ShipOverPack WHERE ShipmentID = " & ValidShip.Shipment.ShipmentID
            Sys.objCommonDB.ExecuteSQL(strSQL)
        ElseIf lngSel = vbCancel Then
            blnOK2Continue = False
        End If

        Return blnOK2Continue

    End Function

#End Region

End Module
