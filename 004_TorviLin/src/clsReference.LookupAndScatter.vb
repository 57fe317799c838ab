Option Strict Off
Option Explicit On

Imports CommonDBLayer

Partial Public Class clsReference
    'System-level Variables

    'Screen-level Variables

    'This procedure will set the properties for the memo control prior to displaying the
    'memo control in a screen.
    Private Function SetMemoProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As CyleNix.ctlMemo

        Dim ReturnMemo As New CyleNix.ctlMemo
        With ReturnMemo
            ' Tag and UniqueID both carry the setup row index, which ties the control to its row
            ' in arrColumns.
            .Tag = intRow
            .UniqueID = intRow

            'Are there any tooltips defined for the current field?
            .ToolTipText = arrColumns(intRow, 2)

            'Automatically set FormattedText argument based on Reference Setup data
            'but only if the Formatted property is set.
            .UseRTF = IIf(CC(arrColumns(intRow, 44)) = "Y", True, False)

            ' MaxLength stays 0 unless setup column 11 holds a positive number.
            .MaxLength = 0
            'If a value is entered into the maxlength column on the reference setup
            'screen, then use it for the constraint on the textbox.
            If NC(arrColumns(intRow, 11)) > 0 Then
                .MaxLength = arrColumns(intRow, 11)
            End If


            'Is display font specified in reference setup?  If so, use it; otherwise, use the default Microsoft Sans Serif font.
            'Is display font size specified in reference setup?  If so, use it; otherwise, use the default point size.
            'Adjust the bold, italic and underline.
            .Font = CreateFont(IIf(Len(CC(arrColumns(intRow, 35))) > 0, CC(arrColumns(intRow, 35)), "Microsoft Sans Serif") _
                              , IIf(NC(arrColumns(intRow, 36)) > 0, NC(arrColumns(intRow, 36)), 8) _
                              , CC(arrColumns(intRow, 37)) = "Y" _
                              , CC(arrColumns(intRow, 38)) = "Y" Or CC(arrColumns(intRow, 25)) = "Y" _
                              , False)

        End With
        SetMemoProperties = ReturnMemo
    End Function

    'The procedure will set the properties for the lookup control prior to displaying the
    'lookup control in a screen.
    Private Function SetLookupProperties(ByVal arrColumns As Object, ByVal intRow As Integer) As IxvaRio.ctlLookup
        Dim LookupEdit As Boolean
        Dim bolLookupActive As Boolean
        Dim bookmark As Long

        Dim ReturnLookup As New IxvaRio.ctlLookup
        ReturnLookup.AllowEdit = True  'Allow editing in ChooseValue
        CommonQuery2.SetupLookup(objRefCommonDB, objSWCommonDB, intDBType, ReturnLookup, TableNumber, arrColumns(intRow, 15), arrColumns(intRow, 7), MaxRows, WildChar, m_strFlags, bolLookupActive, bookmark)
        ' AllowEdit is True only while SetupLookup runs; LookupEdit is never assigned, so it ends
        ' up False.
        ReturnLookup.AllowEdit = LookupEdit  'Set this back to the original setting for later processing

        'Set the properties
        With ReturnLookup
            .Tag = intRow
            .UniqueID = intRow
            .ToolTip = arrColumns(intRow, 2)
            .FocusSelect = True

            'Does this field allow empty values or is the value required?
            .EmptyIsValid = (arrColumns(intRow, 30) = "Y")
            ' Both flags count only an exact "Y"; any other value, including Nothing, gives False.
            .FieldRequired = (arrColumns(intRow, 8) = "Y")

            'Is display font specified in reference setup?  If so, use it; otherwise, use the default Microsoft Sans Serif font.
            'Is display font size specified in reference setup?  If so, use it; otherwise, use the default point size.
            'Adjust the bold and italic.
            .Font = CreateFont(IIf(Len(CC(arrColumns(intRow, 35))) > 0, CC(arrColumns(intRow, 35)), "Microsoft Sans Serif") _
                              , IIf(NC(arrColumns(intRow, 36)) > 0, NC(arrColumns(intRow, 36)), 8) _
                              , CC(arrColumns(intRow, 37)) = "Y" _
                              , CC(arrColumns(intRow, 38)) = "Y" _
                              , False)


        End With
        SetLookupProperties = ReturnLookup
    End Function

    'This Scatter Function accepts the ROWID(v_objSysRowID) as a parameter
    Private Function Scatter(ByVal v_objSysRowID As Object, Optional ByVal bolRewriteUDFGrid As Boolean = True) As Boolean
        Dim arrData As Arrayset = Nothing 'Data returned from the Screen Table
        Dim intNumFields As Integer
        Dim intFieldCtr As Integer
        Dim intUCtr As Integer 'User-Col counter
        Dim LookupControl As IxvaRio.ctlLookup
        Dim strDataType As String

        ' An empty result or a failed query returns False, and both paths
        ' leave strActivity as "NOACT".
        Scatter = True  'Return value
        'Set selection criteria
        Dim sel As String
        ' The ROWID value is formatted by SQLSysRowIDType for the database type and ROWID type
        ' before it goes into the WHERE text.
        sel = "SELECT " & strScatterCols & " " & "FROM " & strScatterTables & " WHERE " & ConvertSysRowID(strTableName, strSysRowID) & " = " & SQLSysRowIDType(intDBType, v_objSysRowID, strSysRowIDType, "")

        ' Blank or whitespace-only clauses are skipped, so no dangling AND is added.
        If Len(Trim(strDefWhereClause)) > 0 Then
            sel = sel & " AND " & strDefWhereClause
        End If

        If Len(Trim(strScatterJoin)) > 0 Then
            sel = sel & " AND " & strScatterJoin
        End If

        If Not objSWCommonDB.OpenArraySet(sel, arrData) Then
            Scatter = False
            strActivity = "NOACT"
            Exit Function
        End If

        If arrData.IsEmptySet Then
            Scatter = False
            strActivity = "NOACT"
        Else
            strActivity = "LOAD"
            intNumFields = arrData.Fields.Count - 1

            For intFieldCtr = 0 To intNumFields
                ' Row n of arrFieldProp is paired with result field n+1, so its rows must follow
                ' the column order of strScatterCols.
                intUCtr = intFieldCtr

                strDataType = arrFieldProp(intUCtr, 1)
                'Does the control, ucol and field name exist?
                If Not IsNothing(arrFieldProp(intUCtr, 44)) Then
                    Select Case strDataType
                        Case "M" 'Memo
                            arrFieldProp(intUCtr, 44).Text = CheckDecrypt(arrFieldProp(intUCtr, 12), CC(arrData.Fields.Item(intFieldCtr + 1).Value), Nothing, "")

                        Case "C" 'String or Boolean
                            ' Column 9 set to "Y" means the control in column 44 is a lookup, not
                            ' a text box.
                            If arrFieldProp(intUCtr, 9) <> "Y" Then
                                arrFieldProp(intUCtr, 44).Text = CheckDecrypt(arrFieldProp(intUCtr, 12), CC(arrData.Fields.Item(intFieldCtr + 1).Value), Nothing, "")
                            Else
                                LookupControl = arrFieldProp(intUCtr, 44)
                                If Not IsNothing(arrData.Fields.Item(intFieldCtr + 1).Value) Then
                                    LookupControl.Value(False) = CheckDecrypt(arrFieldProp(intUCtr, 12), arrData.Fields.Item(intFieldCtr + 1).Value, Nothing, "")
                                Else
                                    ' A null lookup value becomes "" here, but 0 for Decimal
                                    ' lookups below.
                                    LookupControl.Value(False) = ""
                                End If
                            End If

                        Case "D" 'Date/Time
                            If Not IsNothing(arrData.Fields.Item(intFieldCtr + 1).Value) Then
                                arrFieldProp(intUCtr, 44).Value = arrData.Fields.Item(intFieldCtr + 1).Value
                            Else 'Set default System Date
                                ' A null date shows the current date and time instead of staying
                                ' blank.
                                arrFieldProp(intUCtr, 44).Value = Now()
                            End If

                        ' Integer and Single fields are not filled here, so their controls keep
                        ' whatever they held before.
                        Case "N", "S" 'Integer or Single
                            'Do nothing (except case "ASC") for NV values
                        Case "A" 'Decimal 28 (no iteration)
                            If arrFieldProp(intUCtr, 9) <> "Y" Then
                                Dim ddRefValue As CyleNix.ctlDoubleBox = arrFieldProp(intUCtr, 44)
                                ddRefValue.Value = CheckDecrypt(arrFieldProp(intUCtr, 12), NC(arrData.Fields.Item(intFieldCtr + 1).Value), Nothing, "")
                            Else 'Lookup control
                                LookupControl = arrFieldProp(intUCtr, 44)
                                If Not IsNothing(arrData.Fields.Item(intFieldCtr + 1).Value) Then
                                    'Assign the value to the screen
                                    LookupControl.Value(False) = CheckDecrypt(arrFieldProp(intUCtr, 12), arrData.Fields.Item(intFieldCtr + 1).Value, Nothing, "")
                                Else
                                    LookupControl.Value(False) = 0
                                End If
                            End If

                        Case "B" 'Boolean
                            Dim chkRefValue As CheckBox = arrFieldProp(intUCtr, 44)
                            'Default Setting
                            chkRefValue.Checked = False
                            ' When column 28 is "Y", the field is numeric and any nonzero value
                            ' checks the box. Otherwise only the text "Y" checks it, and an empty
                            ' value leaves it unchecked.
                            If arrFieldProp(intUCtr, 28) = "Y" Then chkRefValue.Checked = IIf(NC(arrData.Fields.Item(intFieldCtr + 1).Value) = 0, False, True) Else If Len(CC(arrData.Fields.Item(intFieldCtr + 1).Value)) > 0 Then chkRefValue.Checked = IIf(CC(arrData.Fields.Item(intFieldCtr + 1).Value) = "Y", True, False)
                    End Select
                End If


            Next intFieldCtr

            'Call the function to check the UCols and rewrite the ValColGrid if necessary
            ValidCol("", 3, False, 0, Nothing, False)
            ' strActivity is "LOAD" only while the fields are filled and the ValidCol pass runs.
            strActivity = "NOACT"
        End If
    End Function
End Class
