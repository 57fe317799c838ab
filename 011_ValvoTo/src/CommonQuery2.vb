''' <summary>
''' Configures an IxvaRio.ctlLookup control from reference metadata tables. SetupLookup first counts
''' RefUDFCombo rows for the table/column pair. With none, it builds a column-definition array from
''' RefCombo joined to RefParent and RefColumn, and points the lookup at objSWCommonDB. Otherwise it
''' builds a fixed Code/Description definition over RefUDFCombo and points the lookup at
''' objRefCommonDB. The caller's clause is then ANDed in, and when the flags contain "DPS" the
''' private SetLookups adjusts the definitions or where clause per table number. The table name is
''' assigned last.
''' </summary>
Public Module CommonQuery2

    ''' <summary>
    ''' For table numbers 32, 43, 45, 74, 27 and 30 it sets column 7 to "Y" in the first definition
    ''' row whose column 0 is INCLUDEINLOOKUPLIST. For 30 and 6 it can also replace DefWhereClause
    ''' outright when the table name matches case-insensitively, discarding the clause SetupLookup
    ''' built. Table 34 and any other number leave the lookup unchanged.
    ''' </summary>
    Private Sub SetLookups(ByVal v_lngTableNumber As Long, ByRef r_objLookup As IxvaRio.ctlLookup, ByVal v_strTableName As String)

        Dim tmpArray As Object
        Dim i As Int32
        Dim ubnd As Int32

        Select Case v_lngTableNumber

            Case 32
                ' Skipped when no definitions were assigned, so UBound is never applied to
                ' Nothing.
                If IsNothing(r_objLookup.arrDefinitions) = False Then
                    ' The array is read into a local, edited, and then assigned back to
                    ' arrDefinitions as a whole.
                    tmpArray = r_objLookup.arrDefinitions
                    ubnd = UBound(tmpArray, 1)
                    For i = 0 To ubnd
                        If tmpArray(i, 0) = "INCLUDEINLOOKUPLIST" Then
                            tmpArray(i, 7) = "Y"
                            ' Only the first matching row is changed.
                            Exit For
                        End If
                    Next i
                    r_objLookup.arrDefinitions = tmpArray
                End If

            Case 43, 45, 74
                If IsNothing(r_objLookup.arrDefinitions) = False Then
                tmpArray = r_objLookup.arrDefinitions
                ubnd = UBound(tmpArray, 1)
                For i = 0 To ubnd
                    If tmpArray(i, 0) = "INCLUDEINLOOKUPLIST" Then
                        tmpArray(i, 7) = "Y"
                        Exit For
                    End If
                Next i
                r_objLookup.arrDefinitions = tmpArray
                End If

            Case 27, 30
                If IsNothing(r_objLookup.arrDefinitions) = False Then
                tmpArray = r_objLookup.arrDefinitions
                ubnd = UBound(tmpArray, 1)
                For i = 0 To ubnd
                    If tmpArray(i, 0) = "INCLUDEINLOOKUPLIST" Then
                        tmpArray(i, 7) = "Y"
                        Exit For
                    End If
                Next i
                r_objLookup.arrDefinitions = tmpArray
                End If

                ' Tables 27 and 30 share the flag step, but only 30 with the Results_Projects
                ' table name also gets a replacement where clause.
                If v_lngTableNumber = 30 Then
                    If UCase(v_strTableName) = "RESULTS_PROJECTS" Then
                        r_objLookup.DefWhereClause = "(Results_Projects.ExcludeFromList <> 'Y' OR Results_Projects.ExcludeFromList Is Null)"
                    End If
                End If

            Case 34

            ' Table 6 changes only the where clause and leaves the definitions as they are.
            Case 6
                If UCase(v_strTableName) = "RESULTS_PRODUCTS" Then
                    r_objLookup.DefWhereClause = "Results_Products.Service='Y' AND (Results_Products.ContactID=0 OR Results_Products.ContactID Is Null) AND (Results_Products.Discontinued <> 'Y' OR Results_Products.Discontinued Is Null OR Results_Products.Discontinued = '')"
                End If

            Case Else

        End Select

    End Sub

    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub SetupLookup(ByVal objRefCommonDB As CommonDBLayer.clsCommonDBLayer, ByRef objSWCommonDB As CommonDBLayer.clsCommonDBLayer, ByVal v_intDBType As Integer, ByRef r_objLookup As IxvaRio.ctlLookup, ByVal v_lngTableNumber As Long, ByVal v_lngCol_ID As Long, ByVal v_strCType As String, ByVal v_lngMaxRows As Long, ByVal v_strWildChar As String, ByVal v_strFlags As String, Optional ByRef r_blnAddOnFly As Boolean = False, Optional ByRef r_lngComboTableNumber As Long = 0, Optional ByVal v_strDefWhereClause As String = "")
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        'Purpose   : This procedure set up lookup box.
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Dim varUDFList As Object = Nothing
        Dim tmpArray As Object = Nothing
        Dim rsTemp As CommonDBLayer.Arrayset = Nothing
        Dim i As Int32
        Dim ubnd As Int32

        Dim objUDFRecord2 As CommonDBLayer.Arrayset = Nothing
        Dim objTemp As CommonDBLayer.Arrayset = Nothing

        Dim lngTempRowCount As Int32
        Dim lngTempColWidth As Int32
        Dim strTableName As String = ""
        Dim blnUDFLookup As Boolean = False
        Dim blnUDFCombo As Boolean = False
        Dim strWhereClause As String = ""
        Dim strSQL As String
        Dim strSQL2 As String

        ' The count decides which branch runs. For example, if RefUDFCombo holds rows for this
        ' Tab_LinkID and Col_ID, the count is nonzero and the fixed code/description branch is
        ' used.
        strSQL = "SELECT Count(*) As CountOfCombo FROM RefUDFCombo WHERE Tab_LinkID = " & v_lngTableNumber & " AND Col_ID = " & v_lngCol_ID
        ' On a failed query a message is shown and the sub returns before anything is assigned to
        ' r_objLookup.
        If objRefCommonDB.OpenArraySet(strSQL, rsTemp) = False Then
            MsgBox("Unable to Load Combo Box!!", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If rsTemp.DefField("CountOfCombo").Value(-1) = 0 Then
            ' The position of each selected column matters, because varUDFList is read by index
            ' below: 0 is Combo_Tab_LinkID, 2 is CName, 9 is DefWhereClause, 14 to 17 are the
            ' reference link fields and 19 is AddOnFly. ORDER BY Combo_Ref fixes the order of the
            ' definition rows.
            strSQL = "SELECT RefCombo.Combo_Tab_LinkID, RefParent.TableName, RefColumn.CName, " & _
                "RefCombo.CSize, RefCombo.Col2Bind, RefColumn.SLabel, RefColumn.CType, " & _
                "RefColumn.Encrypt, RefColumn.CUCase, RefParent.DefWhereClause, RefCombo.Col2Sort, " & _
                "RefCombo.Add_Col_ID, RefColumn.CustomFormat, RefCombo.BranchCol, RefColumn.Reference, " & _
                "RefColumn.Link_Tab_LinkID, RefColumn.Link_Col_ID, RefColumn.Link_Disp_Col_ID, RefCombo.DispNode, RefParent.AddOnFly " & _
                "FROM RefCombo, RefParent, RefColumn " & _
                "WHERE RefCombo.Combo_Tab_LinkID = RefParent.Tab_LinkID AND RefCombo.Combo_Tab_LinkID = RefColumn.Tab_LinkID AND RefCombo.Combo_Col_ID = RefColumn.Col_ID " & _
                "AND RefCombo.Tab_LinkId = " & v_lngTableNumber & " AND RefCombo.Col_Id = " & v_lngCol_ID & " ORDER BY RefCombo.Combo_Ref"

            If objRefCommonDB.OpenSQL(strSQL, varUDFList, Nothing, False) = False Then
                MsgBox("Unable to Load Combo Box!!", MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' With no rows, tmpArray stays Nothing and strTableName stays empty, and r_blnAddOnFly
            ' and r_lngComboTableNumber keep the caller's values.
            If IsNothing(varUDFList) = False Then
                ubnd = UBound(varUDFList, 1)
                ' One definition row per combo column, with 15 slots, 0 to 14. Slot 7 is left
                ' Nothing here and may later be set to "Y" by SetLookups.
                ReDim tmpArray(ubnd, 14)
                For i = 0 To ubnd
                    tmpArray(i, 0) = varUDFList(i, 2)
                    tmpArray(i, 1) = Utility.Twips2Pixel(varUDFList(i, 3))
                    tmpArray(i, 2) = varUDFList(i, 5)
                    tmpArray(i, 3) = varUDFList(i, 6)
                    tmpArray(i, 4) = varUDFList(i, 7)
                    tmpArray(i, 5) = Utility.CC(varUDFList(i, 4))
                    tmpArray(i, 6) = Utility.CC(varUDFList(i, 8))
                    tmpArray(i, 7) = Nothing 'Orig: objRecord("SearchDefault")
                    tmpArray(i, 8) = Utility.CC(varUDFList(i, 10))
                    tmpArray(i, 9) = Utility.CC(varUDFList(i, 12))

                    tmpArray(i, 10) = UCase(Utility.CC(varUDFList(i, 13)))        'UDF FLAGs
                    tmpArray(i, 14) = UCase(Utility.CC(varUDFList(i, 18)))

                    If tmpArray(i, 10) = "Y" Then
                        blnUDFCombo = True
                    End If

                    tmpArray(i, 11) = "" 'TableName

                    ' When Reference is "Y", slots 11 to 13 receive the linked table name, the
                    ' link column name and the display column name, read via Link_Tab_LinkID,
                    ' Link_Col_ID and Link_Disp_Col_ID. A failed or empty query leaves slot 11 as
                    ' "" and slots 12 and 13 as Nothing.
                    If varUDFList(i, 14) = "Y" Then
                        'Orig: Reference the RefColumn
                        strSQL2 = "SELECT TableName FROM RefParent WHERE RefParent.Tab_LinkID = " & varUDFList(i, 15)
                        If objRefCommonDB.OpenArraySet(strSQL2, objTemp) = True Then
                            If objTemp.IsEmptySet() = False Then
                                tmpArray(i, 11) = objTemp.DefField("TableName").Value(-1) 'TableName
                            End If
                        End If

                        strSQL2 = "SELECT CName FROM RefColumn WHERE Tab_LinkID = " & varUDFList(i, 15) & " AND Col_ID = " & varUDFList(i, 16)
                        If objRefCommonDB.OpenArraySet(strSQL2, objUDFRecord2) = True Then
                            If objUDFRecord2.IsEmptySet() = False Then
                                tmpArray(i, 12) = objUDFRecord2.DefField("CNAME").Value(-1)
                            End If
                        End If

                        strSQL2 = "SELECT CName FROM RefColumn WHERE Tab_LinkID = " & varUDFList(i, 15) & " AND Col_ID = " & varUDFList(i, 17)
                        If objRefCommonDB.OpenArraySet(strSQL2, objUDFRecord2) = True Then
                            If objUDFRecord2.IsEmptySet() = False Then
                                tmpArray(i, 13) = objUDFRecord2.DefField("CNAME").Value(-1)
                            End If
                        End If
                    End If
                Next i
                ' Table name, where clause, add-on-fly flag and combo table number are taken from
                ' the first row only.
                strTableName = varUDFList(0, 1)
                strWhereClause = strWhereClause & Utility.CC(varUDFList(0, 9))
                ' True only when AddOnFly is exactly "Y" after Utility.CC.
                r_blnAddOnFly = (Utility.CC(varUDFList(0, 19)) = "Y")
                r_lngComboTableNumber = varUDFList(0, 0)
            End If
        Else
            ' Reads the RefCombo rows for this pair only to decide column order and widths for the
            ' two fixed columns.
            strSQL = "SELECT RefCombo.Combo_Col_ID, RefCombo.CSize FROM RefCombo WHERE RefCombo.Tab_LinkId = " & v_lngTableNumber & " AND RefCombo.Col_Id = " & v_lngCol_ID & " ORDER BY RefCombo.Combo_Ref"
            If objRefCommonDB.OpenSQL(strSQL, varUDFList, Nothing, False) = False Then
                MsgBox("Unable to Load Combo Box!!", MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            blnUDFLookup = True

            ' Exactly two definition rows: index 0 and 1 hold the code and description columns in
            ' some order.
            ReDim tmpArray(1, 14)

            Dim lngCodeRow As Int32
            Dim lngDescRow As Int32
            lngCodeRow = 0
            lngDescRow = 1

            ' Defaults apply when fewer than two RefCombo rows come back.
            lngTempRowCount = 50
            lngTempColWidth = 167

            If IsNothing(varUDFList) = False Then
                If UBound(varUDFList, 1) >= 1 Then
                    lngTempRowCount = Utility.Twips2Pixel(varUDFList(0, 1))
                    lngTempColWidth = Utility.Twips2Pixel(varUDFList(1, 1))
                    ' The sizes follow their columns. With rows (1, a) and (2, b), code is row 0
                    ' with width a and description is row 1 with width b. With rows (2, a) and (1,
                    ' b), description moves to row 0 with width a and code to row 1 with width b.
                    If varUDFList(0, 0) = 2 Then
                        lngDescRow = 0
                        lngCodeRow = 1
                        lngTempColWidth = Utility.Twips2Pixel(varUDFList(0, 1))
                        lngTempRowCount = Utility.Twips2Pixel(varUDFList(1, 1))
                    End If
                End If
            End If

            ' The code column takes the caller's column type, while the description column is
            ' always "C".
            tmpArray(lngCodeRow, 0) = "CODE"
            tmpArray(lngCodeRow, 1) = lngTempRowCount
            tmpArray(lngCodeRow, 2) = "Code"
            tmpArray(lngCodeRow, 3) = v_strCType
            tmpArray(lngCodeRow, 4) = "N"
            tmpArray(lngCodeRow, 5) = "Y"
            tmpArray(lngCodeRow, 6) = "Y"
            tmpArray(lngCodeRow, 7) = Nothing
            tmpArray(lngCodeRow, 8) = "N"
            tmpArray(lngCodeRow, 10) = "N"

            tmpArray(lngDescRow, 0) = "DESCRIPTION"
            tmpArray(lngDescRow, 1) = lngTempColWidth
            tmpArray(lngDescRow, 2) = "Description"
            tmpArray(lngDescRow, 3) = "C"
            tmpArray(lngDescRow, 4) = "N"
            tmpArray(lngDescRow, 5) = "N"
            tmpArray(lngDescRow, 6) = "N"
            tmpArray(lngDescRow, 7) = Nothing
            tmpArray(lngDescRow, 8) = "N"

            tmpArray(lngCodeRow, 10) = "N"

            strTableName = "RefUDFCombo"
            ' Restricts the list to the entries for this table/column pair, ordered by their
            ' SortOrder.
            strWhereClause = "RefUDFCombo.Tab_LinkID = " & v_lngTableNumber & " AND RefUDFCombo.Col_ID = " & v_lngCol_ID

            r_objLookup.DefaultOrderBy = "RefUDFCombo.SortOrder"

        End If

        ' The caller's own clause (the search row's) narrows the list further.
        If Len(Trim(v_strDefWhereClause)) > 0 Then strWhereClause = IIf(Len(Trim(strWhereClause)) > 0, strWhereClause & " AND ", "") & v_strDefWhereClause

        ' For example, a metadata clause "A" and a caller clause "B" give "A AND B", and an empty
        ' metadata clause gives just "B".
        r_objLookup.DefWhereClause = strWhereClause

        ' The UDF path reads RefUDFCombo, the table queried through objRefCommonDB above, so it
        ' uses that connection; the combo path uses objSWCommonDB.
        If blnUDFLookup = True Then
            r_objLookup.objCommonDB = objRefCommonDB
        Else
            r_objLookup.objCommonDB = objSWCommonDB
        End If

        r_objLookup.arrDefinitions = tmpArray
        r_objLookup.intDBType = v_intDBType

        ' Any column type other than "C" is treated as "N".
        If v_strCType = "C" Then
            r_objLookup.FieldType = "C"
        Else
            r_objLookup.FieldType = "N"
        End If

        r_objLookup.MaxRows = v_lngMaxRows
        r_objLookup.WildChar = v_strWildChar
        r_objLookup.UDFLookup = blnUDFLookup

        ' SetLookups reads arrDefinitions and may overwrite DefWhereClause, so it must run after
        ' both are assigned here.
        If InStr(v_strFlags, "DPS") > 0 And Len(Trim(v_strFlags)) > 0 Then
            Call SetLookups(v_lngTableNumber, r_objLookup, strTableName)
        End If

        ' TableName is set only after SetLookups, which receives the name as a parameter instead.
        r_objLookup.TableName = strTableName

    End Sub

End Module
