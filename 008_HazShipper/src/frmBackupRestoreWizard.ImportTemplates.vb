' Copies each import template that has a hazmat into the shipment tables as a template shipment
' for one regulation type picked by the user (1, 2 or 3). Templates whose name already has a
' shipment for that type and company are skipped. For each remaining template the handler inserts
' a Shipments row, then a ShipPackage row pointing at it, then a ShipChemical row pointing at
' both. Each new ID is read back through @@IDENTITY before the next insert uses it. Column and
' value lists are built side by side from the template's fields, then the shipment is validated
' and its ValidShip flag and reason are written back. Option Compare Text makes string comparisons
' case-insensitive, which also governs the 'LBS' match in the chemical columns.
Option Compare Text
#Region "Imports"
Imports CommonSystem
Imports CommonDBLayer
Imports Haz_Shipment.clsShipment
Imports CyraFen.clsExcelConversion
Imports VbLookup
#End Region
Partial Friend Class frmBackupRestoreWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The whole import runs on the UI thread, and progress shows only through lblFileName and
    ''' Application.DoEvents. DoEvents keeps the form repainting, but it also lets other pending
    ''' window messages, including clicks, be processed while the import is still running.
    ''' </summary>
    Private Sub cmdImportTemplates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImportTemplates.Click
        Dim arImportTemplate As CommonDBLayer.Arrayset = Nothing
        Dim arHazmat As CommonDBLayer.Arrayset = Nothing

        Dim blnValid As Boolean
        ' dblPackageWeight, intInnerQty, dblQty, strRegUnits and lngHazmatID are declared once for
        ' the whole run, not per template. They hold correct values for each row only because
        ' every row of arImportTemplate has the same column set, so the field loops overwrite them
        ' on every pass.
        Dim dblPackageWeight As Double
        Dim intInnerQty As Integer
        Dim dblQty = 0.0#
        Dim intFieldCount As Integer
        Dim intPCtr As Integer
        Dim intAccountID As Integer
        Dim lngHazmatID As Long = 0
        Dim lngShipmentID As Long
        Dim lngPackageID As Long = 0
        Dim lngChemicalID As Long = 0
        Dim strSQL As String
        Dim strInvalidShipReason = ""
        Dim arTemp As CommonDBLayer.Arrayset = Nothing
        Dim strSQLPackage As String
        Dim strSQLChemical As String
        Dim strRegUnits As String = ""
        Dim strAccountType As String

        Dim arConversions As CommonDBLayer.Arrayset = Nothing
        Dim arRowID As CommonDBLayer.Arrayset = Nothing

        ' The prompts are asked in order and the first Yes wins. Yes to CFR gives RegType 1; No
        ' then Yes gives 2; No, No, Yes gives 3. Three Noes leave before any database work or
        ' label change.
        If MsgBox("Import CFR?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            intAccountID = 1
        Else
            If MsgBox("Import IATA?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                intAccountID = 2
            Else
                If MsgBox("Import IMO?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    intAccountID = 3
                Else
                    Exit Sub
                End If
            End If
        End If

        lblFileName.Visible = True
        lblFileName.Text = "Retrieving Templates..."
        ' DoEvents lets the label repaint before the template query runs.
        Application.DoEvents()

        ' Only templates with a positive HazmatID are taken, because the chemical row and the
        ' Hazmat lookup further down are keyed by that ID.
        strSQL = "SELECT * FROM ImportTemplate WHERE HazmatID > 0 ORDER BY TemplateName"

        If objCommonDB.OpenArraySet(strSQL, arImportTemplate) Then
            With arImportTemplate
                If Not .IsEmptySet Then
                    Do While Not .EOF
                        ' AbsolutePosition over ArrayCount gives a running count such as "Adding 3
                        ' / 40".
                        lblFileName.Text = "Adding " & .AbsolutePosition & " / " & .ArrayCount
                        Application.DoEvents()

                        ' A template counts as already imported when a shipment with the same
                        ' TemplateName exists for this regulation type and the current company.
                        ' Both text values pass through Utility.ApConv before being quoted into
                        ' the literal.
                        strSQL = "SELECT Count(*) As CountOfTemplate FROM Shipments " & _
                            "WHERE TemplateName = '" & Utility.ApConv(.DefField("TemplateName").Value) & "' " & _
                            "AND Regtype = " & intAccountID & _
                            " AND CompanyID = '" & Utility.ApConv(Sys.objSecurity.CompanyID) & "'"

                        If objCommonDB.OpenArraySet(strSQL, arTemp) Then
                            If arTemp.DefField("CountOfTemplate").Value = 0 Then

                                ' Column names go into strSQL and their values into strSQLChemical
                                ' in the same step, so the two lists stay aligned position for
                                ' position. Template is fixed at 1, and ShipDate and LastEdited
                                ' both take Now as formatted by SQLDate for the current database
                                ' type.
                                strSQL = "INSERT INTO Shipments (RegType, CompanyID, Template, ShipDate, LastEdited, EmployeeID, "
                                strSQLChemical = " VALUES (" & intAccountID & ", '" & Utility.ApConv(objSecurity.CompanyID) & "', 1, " & _
                                    SQLDate(Sys.DBType, Now, Nothing) & ", " & SQLDate(Sys.DBType, Now, Nothing) & ", " & _
                                    "'" & Utility.ApConv(objSecurity.UserID) & "', "
                                intFieldCount = arImportTemplate.Fields.Count

                                ' Only the five listed template columns are copied here. HazmatID
                                ' and OuterPackID are renamed to LastHazmatID and LastOuterPackID,
                                ' and any other column in the template row is ignored.
                                For intPCtr = 1 To intFieldCount
                                    Select Case UCase(arImportTemplate.Fields.Item(intPCtr).name)
                                        Case "MODEID"
                                            strSQL = strSQL & arImportTemplate.Fields.Item(intPCtr).name & ", "
                                            ' A blank or all-space ModeID is written as 0, so the
                                            ' VALUES list never gets an empty slot between two
                                            ' commas. IIf evaluates both branches, so DefField is
                                            ' read even when the result is 0.
                                            strSQLChemical = strSQLChemical & IIf(Len(Trim(arImportTemplate.DefField("ModeID").Value)) = 0, 0, arImportTemplate.DefField("ModeID").Value) & ", "
                                        Case "HAZMATID"
                                            strSQL = strSQL & "LastHazmatID, "
                                            strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                        Case "OUTERPACKID"
                                            strSQL = strSQL & "LastOuterPackID, "
                                            strSQLChemical = strSQLChemical & IIf(Len(Trim(arImportTemplate.DefField("OuterPackID").Value)) = 0, 0, arImportTemplate.DefField("OuterPackID").Value) & ", "
                                        Case "TEMPLATENAME"
                                            strSQL = strSQL & arImportTemplate.Fields.Item(intPCtr).name & ", "
                                            strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                        Case "TEMPLATENOTES"
                                            strSQL = strSQL & arImportTemplate.Fields.Item(intPCtr).name & ", "
                                            strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                    End Select
                                Next

                                ' Every appended piece ends with ", ", so cutting two characters
                                ' and adding ")" closes each list. The fixed leading columns mean
                                ' there is always something to cut.
                                strSQL = Strings.Left(strSQL, Len(strSQL) - 2) & ")"
                                strSQLChemical = Strings.Left(strSQLChemical, Len(strSQLChemical) - 2) & ")"
                                strSQL = strSQL & strSQLChemical

                                ' On SQL Server the insert and the identity query run as one
                                ' batch. NOCOUNT stops the insert's row count from coming back
                                ' ahead of the RowID result. On other database types the insert
                                ' runs first, and @@IDENTITY is read in a separate call through
                                ' the same Sys.objCommonDB.
                                If Sys.DBType = clsSystem.DBTypeType.SQLServer Then
                                    strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                                Else
                                    Sys.objCommonDB.ExecuteSQL(strSQL)
                                    strSQL = "SELECT @@IDENTITY As RowID"
                                End If

                                ' lngShipmentID becomes the ShipmentID key for both the package
                                ' row and the chemical row below.
                                If Sys.objCommonDB.OpenArraySet(strSQL, arRowID) Then
                                    If Not arRowID.IsEmptySet Then lngShipmentID = arRowID.DefField("RowID").Value
                                End If

                                strSQL = "INSERT INTO ShipPackage (CompanyID, RegType, ShipmentID, "
                                strSQLPackage = " VALUES ('" & Utility.ApConv(Sys.objSecurity.CompanyID) & "', " & intAccountID & ", " & _
                                    lngShipmentID & ", "
                                intFieldCount = arImportTemplate.Fields.Count

                                ' This pass copies OuterPackID, OuterQty and WeightType, and maps
                                ' UnitsAbbr to RegUnits. Weight, InnerQty and Qty are only
                                ' remembered, because the package weight is written after the
                                ' check below rather than straight from the template.
                                For intPCtr = 1 To intFieldCount
                                    Select Case UCase(arImportTemplate.Fields.Item(intPCtr).name)
                                        Case "OUTERPACKID"
                                            strSQL = strSQL & "OuterPackID, "
                                            strSQLPackage = strSQLPackage & IIf(Len(Trim(arImportTemplate.DefField("OuterPackID").Value)) = 0, 0, arImportTemplate.DefField("OuterPackID").Value) & ", "
                                        Case "UNITSABBR"
                                            strSQL = strSQL & "RegUnits, "
                                            strSQLPackage = strSQLPackage & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                            ' The raw unit text is kept for the Conversions lookup
                                            ' and the KG test that follow.
                                            strRegUnits = arImportTemplate.Fields.Item(intPCtr).Value
                                        Case "WEIGHT"
                                            dblPackageWeight = arImportTemplate.Fields.Item(intPCtr).Value
                                        Case "OUTERQTY", "WEIGHTTYPE"
                                            strSQL = strSQL & arImportTemplate.Fields.Item(intPCtr).name & ", "
                                            strSQLPackage = strSQLPackage & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                        Case "INNERQTY"
                                            intInnerQty = arImportTemplate.Fields.Item(intPCtr).Value
                                        Case "QTY"
                                            dblQty = arImportTemplate.Fields.Item(intPCtr).Value
                                    End Select
                                Next

                                'Access package weight is in kg not lbs, or it would be compared against the max in lbs. & vice versa
                                Dim dblConversion As Double = 1

                                ' The lookup key is the template unit with KG appended, so a unit
                                ' of L searches UnitUnit = 'LKG'. If no row matches or the query
                                ' fails, the factor stays 1.
                                Dim strQuery As String = "SELECT Factor, RegUnits FROM Conversions WHERE UnitUnit = '" & Utility.ApConv(UCase(strRegUnits)) & "KG'"

                                If Sys.objHazCommonDB.OpenArraySet(strQuery, arConversions) Then
                                    If Not arConversions.IsEmptySet Then
                                        With arConversions
                                            dblConversion = .DefField("Factor").Value
                                        End With
                                    End If
                                End If

                                strSQL = strSQL & "WEIGHT, "
                                ' For KG units the package weight must exceed factor × InnerQty ×
                                ' Qty. With factor 1, InnerQty 4 and Qty 2.5 the product is 10, so
                                ' a template weight of 8 is raised to 11 while 12 is kept. Any
                                ' other unit keeps the template weight unchanged.
                                If UCase(strRegUnits) = "KG" And dblPackageWeight <= dblConversion * intInnerQty * dblQty Then
                                    dblPackageWeight = dblConversion * intInnerQty * dblQty + 1
                                End If
                                ' InvariantCulture keeps a decimal point in the literal whatever
                                ' the regional settings. Otherwise 11.5 could become 11,5 and be
                                ' read as two values.
                                strSQLPackage = strSQLPackage & dblPackageWeight.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "

                                strSQL = Strings.Left(strSQL, Len(strSQL) - 2) & ")"
                                strSQLPackage = Strings.Left(strSQLPackage, Len(strSQLPackage) - 2) & ")"
                                strSQL = strSQL & strSQLPackage

                                If Sys.DBType = clsSystem.DBTypeType.SQLServer Then
                                    strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                                Else
                                    Sys.objCommonDB.ExecuteSQL(strSQL)
                                    strSQL = "SELECT @@IDENTITY As RowID"
                                End If

                                ' lngPackageID links the chemical row below to this package.
                                If Sys.objCommonDB.OpenArraySet(strSQL, arRowID) Then
                                    If Not arRowID.IsEmptySet Then lngPackageID = arRowID.DefField("RowID").Value
                                End If

                                ' strAccountType is only used in the Debug.Print lines after
                                ' validation.
                                strAccountType = UCase(arImportTemplate.DefField("TemplateName").Value)

                                ' ValidChemical is fixed at 1 here; the shipment-level result
                                ' comes later from ValidShipment.
                                strSQL = "INSERT INTO ShipChemical (CompanyID, RegType, ShipmentID, PackageID, ValidChemical, "
                                strSQLChemical = " VALUES ('" & Utility.ApConv(Sys.objSecurity.CompanyID) & "', " & intAccountID & ", " & _
                                    lngShipmentID & ", " & lngPackageID & ", 1, "
                                intFieldCount = arImportTemplate.Fields.Count

                                For intPCtr = 1 To intFieldCount
                                    Select Case UCase(arImportTemplate.Fields.Item(intPCtr).name)
                                        Case "HAZMATID"
                                            strSQL = strSQL & "HazmatID, "
                                            strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                            ' The ID is also kept for the Hazmat lookup after the
                                            ' loop, which adds NOS and PKGroup.
                                            lngHazmatID = arImportTemplate.Fields.Item(intPCtr).Value
                                        Case "SHIPBULK"
                                            strSQL = strSQL & "ShipBulk, "
                                            strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                        Case "SHIPNONBULK"
                                            strSQL = strSQL & "ShipNonBulk, "
                                            strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                        Case "SHIPEXC"
                                            strSQL = strSQL & arImportTemplate.Fields.Item(intPCtr).name & ", "
                                            strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                        Case "UNITSABBR"
                                            strSQL = strSQL & "UnitsAbbr, "
                                            ' Under Option Compare Text this match ignores case,
                                            ' so 'lbs' or 'Lbs' also becomes 'LB' in UnitsAbbr.
                                            ' RegUnits, filled on the next lines, keeps the
                                            ' original text.
                                            Select Case arImportTemplate.Fields.Item(intPCtr).SQLValue
                                                Case "'LBS'"
                                                    strSQLChemical = strSQLChemical & "'LB', "
                                                Case Else
                                                    strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                            End Select
                                            strSQL = strSQL & "RegUnits, "
                                            strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                        Case "INNERPACKID"
                                            strSQL = strSQL & "InnerPackID, "
                                            strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                        Case "OUTERPACKID"
                                            strSQL = strSQL & "OuterPackID, "
                                            ' Blank OuterPackID becomes 0, the same rule as in the
                                            ' shipment and package inserts.
                                            strSQLChemical = strSQLChemical & IIf(Len(Trim(arImportTemplate.DefField("OuterPackID").Value)) = 0, 0, arImportTemplate.DefField("OuterPackID").Value) & ", "
                                        Case "INNERQTY"
                                            strSQL = strSQL & "InnerQty, "
                                            ' InnerQty is written from the raw Value passed
                                            ' through Max with 1, not from SQLValue. The weight
                                            ' comparisons in this method use the unmodified
                                            ' intInnerQty.
                                            strSQLChemical = strSQLChemical & Max(arImportTemplate.Fields.Item(intPCtr).Value, 1) & ", "
                                        Case "QTY"
                                            strSQL = strSQL & "Qty, "
                                            strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                        Case "TECHNICALNAME", "EXPLOSIVEID"
                                            strSQL = strSQL & arImportTemplate.Fields.Item(intPCtr).name & ", "
                                            strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                        Case "CHEMICALWEIGHT"
                                            strSQL = strSQL & "WEIGHT, "
                                            'Do not include net weight if the weight matches the calculation.  This forces recalculation
                                            'on validation to ensure a net weight is present in case the limit is exceeded.  This also prevents the
                                            'net weight from being off by only a digit and not entered when required.
                                            If arImportTemplate.Fields.Item(intPCtr).SQLValue > 0 Then
                                                ' dblPackageWeight here is the value after the KG
                                                ' adjustment above. For example, chemical weight 2,
                                                ' InnerQty 4 and Qty 2.5 give 20: a package weight
                                                ' of 11 is not above that, so 0.01 is stored,
                                                ' whereas 25 keeps 2. A chemical weight of zero or
                                                ' less is written as 1.
                                                If dblPackageWeight <= (arImportTemplate.Fields.Item(intPCtr).SQLValue * intInnerQty * dblQty) Then
                                                    strSQLChemical = strSQLChemical & " 0.01, "
                                                Else
                                                    strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                                End If
                                            Else
                                                strSQLChemical = strSQLChemical & "1, "
                                            End If
                                        Case "HZONES"
                                            strSQL = strSQL & "HZones, "
                                            strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                        Case "FLASHPOINT"
                                            strSQL = strSQL & "FLASHPOINT, "
                                            strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                        Case "IMOINSTRUCTION"
                                            strSQL = strSQL & "IMOINSTRUCTION, "
                                            strSQLChemical = strSQLChemical & arImportTemplate.Fields.Item(intPCtr).SQLValue & ", "
                                    End Select
                                Next

                                ' NOS and PKGroup come from the Hazmat table in objHazCommonDB for
                                ' the same ID and regulation type. When no row is found, both
                                ' columns are left out of the insert rather than written as null.
                                strQuery = "SELECT NOS, PKGroup FROM Hazmat WHERE HazmatID = " & lngHazmatID & " AND RegType = " & intAccountID

                                If Sys.objHazCommonDB.OpenArraySet(strQuery, arHazmat) Then
                                    If Not arHazmat.IsEmptySet Then
                                        'NOS & PG
                                        strSQL = strSQL & " NOS, "
                                        strSQLChemical = strSQLChemical & arHazmat.DefField("NOS").SQLValue & ", "
                                        strSQL = strSQL & " PKGroup, "
                                        strSQLChemical = strSQLChemical & arHazmat.DefField("PKGroup").SQLValue & ", "
                                    End If
                                End If

                                ' The two-character trim works whether or not NOS and PKGroup were
                                ' added, because each appended pair ends with ", " either way.
                                strSQL = Strings.Left(strSQL, Len(strSQL) - 2) & ")"
                                strSQLChemical = Strings.Left(strSQLChemical, Len(strSQLChemical) - 2) & ")"
                                strSQL = strSQL & strSQLChemical

                                If Sys.DBType = clsSystem.DBTypeType.SQLServer Then
                                    strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                                Else
                                    Sys.objCommonDB.ExecuteSQL(strSQL)
                                    strSQL = "SELECT @@IDENTITY As RowID"
                                End If

                                If Sys.objCommonDB.OpenArraySet(strSQL, arRowID) Then
                                    If Not arRowID.IsEmptySet Then lngChemicalID = arRowID.DefField("RowID").Value
                                End If

                                ' Validation runs only after all three rows have been inserted,
                                ' and it is given lngShipmentID as the key to this shipment.
                                ' strInvalidShipReason is the text the UPDATE below stores.
                                blnValid = HazShipperCommon.ValidShipment(Sys, lngShipmentID, strInvalidShipReason, Nothing, True, 0, "", "", "", "", 0, "", True, "", 0)

                                ' Debug.Print output appears only in debug builds. The Invalid
                                ' line also shows EXPLOSIVEID to help trace why a template failed.
                                If blnValid = False Then
                                    Debug.Print("Invalid: " & strAccountType & " " & .DefField("TemplateName").Value & " " & arImportTemplate.Fields("EXPLOSIVEID").Value)
                                Else
                                    Debug.Print("Valid:   " & strAccountType & " " & .DefField("TemplateName").Value)
                                End If

                                ' ValidShip stores 1 or 0 from the validation result. The reason
                                ' text goes through Utility.ApConv before being quoted.
                                strSQL = "UPDATE Shipments SET ValidShip = " & IIf(blnValid, 1, 0) & ", InvalidShipReason = '" & Utility.ApConv(strInvalidShipReason) & "' " & _
                                    "WHERE ShipmentID = " & lngShipmentID

                                ' A failed update stops the whole import at this template.
                                ' Remaining rows are not processed, and the label keeps its last
                                ' "Adding" text instead of "Completed.".
                                If Not objCommonDB.ExecuteSQL(strSQL) Then
                                    Exit Sub
                                End If
                                ' Each branch calls MoveNext; without it the Do While loop would
                                ' never reach EOF.
                                .MoveNext()
                            Else
                                ' A template whose shipment already exists is skipped and the
                                ' loop moves on from here.
                                .MoveNext()
                            End If
                        Else
                            ' When the count query itself fails, the template is skipped rather
                            ' than created.
                            .MoveNext()
                        End If
                    Loop
                End If
            End With
        End If

        ' This line is reached when the loop ends, and also when the template query fails or
        ' returns no rows. So "Completed." does not by itself mean any template was imported.
        lblFileName.Text = "Completed."
        Application.DoEvents()
    End Sub
End Class
