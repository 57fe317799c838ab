Option Compare Text
Option Strict Off
Option Explicit On

Partial Friend Class frmBackupRestoreWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the sections chosen by the check boxes from the backup file at m_strFileName into
    ''' the live database. Company-scoped rows are written under the current CompanyID. The
    ''' function returns False when the user declines the prompt or an error reaches
    ''' ImportError (as a refused insert or a failed identity read does), and otherwise True.
    ''' SetScreen(False) is undone on both return paths.
    ''' </summary>
    Private Function RestoreMDB() As Boolean
        ' Sets named InBox are filled from the backup through objImportDB and walked row by row.
        ' The matching OutBox set of each table is opened through objCommonDB and passed to
        ' GetSameSQL next to it whenever an insert is built. The TechnicalNames pair swaps these
        ' roles, as its own section explains.
        Dim rsInBoxCompanies As CommonDBLayer.Arrayset
        rsInBoxCompanies = Nothing
        Dim rsInBoxCarriers As CommonDBLayer.Arrayset
        rsInBoxCarriers = Nothing
        Dim rsInBoxChemicalNames As CommonDBLayer.Arrayset
        rsInBoxChemicalNames = Nothing
        Dim rsInBoxCustomers As CommonDBLayer.Arrayset
        rsInBoxCustomers = Nothing
        Dim rsInBoxUsers As CommonDBLayer.Arrayset
        rsInBoxUsers = Nothing
        Dim rsOutBoxCompanies As CommonDBLayer.Arrayset
        rsOutBoxCompanies = Nothing
        Dim rsOutBoxCarriers As CommonDBLayer.Arrayset
        rsOutBoxCarriers = Nothing
        Dim rsOutBoxCustomers As CommonDBLayer.Arrayset
        rsOutBoxCustomers = Nothing
        Dim rsOutBoxUsers As CommonDBLayer.Arrayset
        rsOutBoxUsers = Nothing
        Dim rsInBoxShipments As CommonDBLayer.Arrayset
        Dim rsOutBoxShipments As CommonDBLayer.Arrayset
        Dim rsOutBoxShipPackage As CommonDBLayer.Arrayset
        Dim rsOutBoxShipChemicals As CommonDBLayer.Arrayset
        Dim rsInBoxOverPack As CommonDBLayer.Arrayset
        Dim rsOutBoxOverPack As CommonDBLayer.Arrayset
        Dim rsInBoxSP As CommonDBLayer.Arrayset
        Dim rsOutBoxSP As CommonDBLayer.Arrayset
        Dim rsInBoxChemicalNamesOutBox As CommonDBLayer.Arrayset
        rsInBoxChemicalNamesOutBox = Nothing
        Dim rsInBoxInnerPacks As CommonDBLayer.Arrayset
        rsInBoxInnerPacks = Nothing
        Dim rsInBoxOuterPacks As CommonDBLayer.Arrayset
        rsInBoxOuterPacks = Nothing
        Dim rsInBoxInnerPacksOutBox As CommonDBLayer.Arrayset
        rsInBoxInnerPacksOutBox = Nothing
        Dim rsInBoxOuterPacksOutBox As CommonDBLayer.Arrayset
        rsInBoxOuterPacksOutBox = Nothing
        Dim rsInBox_ShipChemicals As CommonDBLayer.Arrayset
        Dim rsOutBox_ShipChemicals As CommonDBLayer.Arrayset
        Dim rsTemp As CommonDBLayer.Arrayset
        ' The shipment-tree sets are reused. For example, rsInBoxShipPackage holds the backup
        ' packages of whichever shipment is current and is reopened for every shipment. A set's
        ' contents are therefore meaningful only until the next OpenArraySet on the same variable.
        rsInBoxShipments = Nothing
        Dim rsInBoxShipPackage As CommonDBLayer.Arrayset
        rsInBoxShipPackage = Nothing
        rsInBox_ShipChemicals = Nothing
        rsOutBoxShipments = Nothing
        rsOutBoxShipPackage = Nothing
        rsOutBox_ShipChemicals = Nothing
        rsOutBoxShipChemicals = Nothing
        rsInBoxSP = Nothing
        rsInBoxOverPack = Nothing
        rsOutBoxSP = Nothing
        rsOutBoxOverPack = Nothing
        ' rsTemp is the scratch set shared by every lookup in this function: the registration
        ' read, the duplicate counts, the template lookups and each identity read. Every use
        ' reopens it, so a value must be copied out of it before the next lookup runs.
        rsTemp = Nothing

        ' The form is switched by SetScreen(False) before the confirmation prompt. That is why the
        ' decline branch must also call SetScreen(True) before it returns.
        SetScreen(False)

        ' lngSourceShipID holds a shipment's ID as it appears inside the backup. It is used only
        ' to query the backup's ShipOverPack and ShipPackage rows for that shipment and is never
        ' written to the live database.
        Dim lngSourceShipID As Long

        ' lngNewShipmentID, lngNewPackageID, lngNewOverPackID and lngNewChemicalID hold identities
        ' that the live database generated for the rows just inserted. They are passed down as
        ' override pairs, so each child row points at its parent's new ID rather than at the ID
        ' the parent had in the backup.
        Dim lngNewShipmentID As Long

        Dim lngNewPackageID As Long
        Dim lngNewOverPackID As Long
        ' Maps an overpack's backup OverPackID to the OverPackID the live database gave its copy.
        ' It is filled and read only in the template section and is cleared for each template
        ' shipment, so a package can never pick up an overpack belonging to another template.
        Dim dicOverPackIDs As New System.Collections.Generic.Dictionary(Of Long, Long)
        Dim lngNewChemicalID As Long

        Dim objImportDB As CommonDBLayer.clsCommonDBLayer
        ' aValues is late bound and rebuilt by ReDim before every GetSameSQL call, so no override
        ' pair from an earlier insert carries over into the next one.
        Dim aValues As Object
        Dim dtNullDate As Date

        Dim strSQL As String
        Dim strRegistration As String

        ' success starts True and is set to False only on the decline branch and at ImportError.
        ' Reaching the normal end of the function therefore returns True even when every section
        ' found an empty table or was skipped.
        Dim success As Boolean = True

        'verify restore
        If MsgBox("Restore from " & m_strFileName & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Haz-Shipper") = MsgBoxResult.No Then
            ' Declining returns before the backup is opened, so neither database is touched.
            success = False
            SetScreen(True)
            Return success
        End If

        ' objImportDB is a second database layer object used only for the backup file. Every
        ' backup read below goes through it, while the deletes, inserts and updates go through
        ' objCommonDB and Sys.objCommonDB.
        objImportDB = New CommonDBLayer.clsCommonDBLayer
        objImportDB.ConnectionType = 0 'ReadOnly
        'open MS Access file

        objImportDB.MSAccessDBName = m_strFileName
        ' The credentials used to open the backup depend on the file name. Names containing
        ' "HazShipperBackup", in any case, use a database password. All others are opened
        ' through the workgroup file.
        If InStr(m_strFileName, "HazShipperBackup", CompareMethod.Text) > 0 Then
            objImportDB.MSDBPassword = "<BACKUP_DB_PASSWORD>"
        Else
            ' An empty MDWPath defaults to HazShipper.mdw in the application folder, and that
            ' path is saved back into Sys.Value.
            If Len(Trim(CStr(Sys.Value("MDWPath")))) = 0 Then
                Sys.Value("MDWPath") = AppPath() & "\HazShipper.mdw"
            End If
            ' The path is read back from Sys.Value after the default may have been stored, so a
            ' default applied just above is used in this same run.
            objImportDB.MSAccessSystemDB = CStr(Sys.Value("MDWPath"))
            objImportDB.MSAccessUserID = "mdwuser"
            objImportDB.MSAccessPassword = "<MDW_PASSWORD>"
        End If

        ' Nulls read from the backup come back as these defaults. dtNullDate is never
        ' assigned, so it holds the default Date value.
        objImportDB.DefNullBoolean = False
        objImportDB.DefNullDate = dtNullDate
        objImportDB.DefNullNumeric = 0
        objImportDB.DefNullString = ""
        ' Silent is set on objCommonDB, the layer that runs the live deletes, inserts and updates
        ' below. Nothing later in this function sets it back.
        objCommonDB.Silent = True
        ' From here, a runtime error jumps to ImportError, which shows the invalid-file message
        ' and closes the backup connection. This mode stays in force until the On Error Resume
        ' Next inside the first section replaces it.
        On Error GoTo ImportError

        ' The basic section restores five reference tables in a fixed order: inner packaging,
        ' outer packaging, users, carriers and technical names. Each follows the same pattern: a
        ' layout set from the live database, a read of the backup table, then a delete and an
        ' insert for every backup row.
        If chkBasic.Checked Or chkAll.Checked Then

            ' On Error Resume Next is reached only when this branch runs. From here to the end
            ' of the function, a statement that raises an error is skipped and the next one
            ' runs; inserts report failure by their return value instead. When
            ' chkBasic and chkAll are both clear it is never reached, so a runtime error in
            ' the Company, Customers or Templates sections is not suppressed and is handled
            ' at ImportError.
            On Error Resume Next
            '===============================pack at=================================
            strSQL = "SELECT * FROM InnerPackaging WHERE InnerPackID = '99999'"
            ' This set is opened from the live database and passed to GetSameSQL only as the
            ' second set; its rows are never read here. The same pattern comes before each
            ' section below.
            objCommonDB.OpenArraySet(strSQL, rsInBoxInnerPacksOutBox)

            ' Ordering by InnerPackID only sets the order in which the progress label steps
            ' through the codes. Each row is deleted and inserted on its own, so the order has no
            ' other effect.
            strSQL = "SELECT * FROM InnerPackaging ORDER BY InnerPackID"
            ' If opening the backup table raises an error, the error is cleared and the whole
            ' section is skipped. A False return also skips it.
            If objImportDB.OpenArraySet(strSQL, rsInBoxInnerPacks) Then
                If Err.Number <> 0 Then
                    Err.Clear()

                Else
                    With rsInBoxInnerPacks
                        ' IsEmptySet is checked before MoveFirst, so an empty backup table skips
                        ' the loop entirely. The loop ends when MoveNext steps past the last row
                        ' and EOF becomes true.
                        If Not .IsEmptySet() Then
                            .MoveFirst()
                            Do While Not .EOF
                                ' DoEvents lets the form repaint the progress label and handle
                                ' other UI messages between rows.
                                Me.lblProgress.Text = "Importing: " & .DefField("InnerPackID").Value
                                Application.DoEvents()
                                ' Delete then insert, so a backup row replaces the live row
                                ' with the same InnerPackID and RegType in the current
                                ' company. Live rows that are not in the backup are left as
                                ' they are.
                                strSQL = "DELETE FROM InnerPackaging WHERE InnerPackID = '" & _
                                    Utility.ApConv(CType(.DefField("InnerPackID").Value, String)) & _
                                    "' AND RegType = " & Val(.DefField("RegType").Value) & " AND CompanyID = '" & _
                                    Sys.objSecurity.CompanyID & "'"
                                ' The delete's return value is ignored. A row with no live match,
                                ' or a delete that fails, still goes on to the insert.
                                objCommonDB.ExecuteSQL(strSQL)

                                ' aValues holds pairs of (column name, SQL literal) passed to
                                ' GetSameSQL. String literals carry their own quotes and
                                ' numeric IDs are given bare. The pair count is the first
                                ' upper bound plus one, so ReDim aValues(2, 1) gives three
                                ' pairs.
                                ReDim aValues(0, 1)
                                ' The single override pair replaces the backup's CompanyID with
                                ' the current one, so the inserted row belongs to the current
                                ' company whatever company the backup row carried.
                                aValues(0, 0) = "COMPANYID"
                                aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                                ' The final argument differs by table. It is "RowID" here and for
                                ' users and customers, "ROWID" for carriers, and empty for outer
                                ' packaging, technical names, companies, departments and special
                                ' provisions. In the shipment tables it names the key column whose
                                ' new value is then read back through @@IDENTITY.
                                strSQL = GetSameSQL(Sys, rsInBoxInnerPacks, rsInBoxInnerPacksOutBox, "InnerPackaging", aValues, "RowID")
                                ' A refused insert ends the restore at ImportError partway
                                ' through. Rows deleted and inserted earlier in this run stay as
                                ' they are, because nothing in this function wraps them in a
                                ' transaction.
                                If Not objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError
                                .MoveNext()
                            Loop
                        End If
                    End With
                End If
            End If

            '===============================pack at=================================
            strSQL = "SELECT * FROM OuterPackaging WHERE OuterPackID = 99999"
            ' Unlike InnerPackID, OuterPackID is compared as a number, both here and in the delete
            ' below.
            objCommonDB.OpenArraySet(strSQL, rsInBoxOuterPacksOutBox)

            strSQL = "SELECT * FROM OuterPackaging ORDER BY OuterPackID"
            If objImportDB.OpenArraySet(strSQL, rsInBoxOuterPacks) Then
                If Err.Number <> 0 Then
                    Err.Clear()

                Else
                    With rsInBoxOuterPacks
                        If Not .IsEmptySet() Then
                            .MoveFirst()
                            Do While Not .EOF
                                Me.lblProgress.Text = "Importing: " & .DefField("OuterPackID").Value
                                Application.DoEvents()
                                ' The delete key has three parts: OuterPackID, RegType and
                                ' CompanyID. Outer packaging with the same ID under another
                                ' company or another RegType is left alone.
                                strSQL = "DELETE FROM OuterPackaging WHERE OuterPackID = " & _
                                    Val(.DefField("OuterPackID").Value) & " AND RegType = " & Val(.DefField("RegType").Value) & _
                                    " AND CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                                objCommonDB.ExecuteSQL(strSQL)

                                ReDim aValues(0, 1)
                                aValues(0, 0) = "COMPANYID"
                                aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                                strSQL = GetSameSQL(Sys, rsInBoxOuterPacks, rsInBoxOuterPacksOutBox, "OuterPackaging", aValues, "")
                                ' A refused insert is handled as in the inner packaging loop. The
                                ' UNSPECBOX check below looks at this same strSQL text, so it must
                                ' run before strSQL is reassigned.
                                If Not objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError

                                ' The check is on the generated SQL text. When it does not
                                ' mention UNSPECBOX, the flag is set to 1 on every outer
                                ' packaging row of the current company, not only on the row
                                ' just inserted. This repeats for every backup row.
                                If InStr(UCase(strSQL), "UNSPECBOX") = 0 Then
                                    'they have a version of the database with the outerpackaging.unspecbox field updated
                                    strSQL = "UPDATE OuterPackaging SET UNSpecBox = 1 WHERE CompanyID = '" & _
                                        Sys.objSecurity.CompanyID & "'"
                                    objCommonDB.ExecuteSQL(strSQL)
                                End If

                                .MoveNext()
                            Loop
                        End If
                    End With
                End If
            End If
            '===============================users pack at=================================
            strSQL = "SELECT * FROM SecUsers WHERE Field4 = '99999'"
            ' Users are matched by Field4 and CompanyID only. The layout set is filtered on Field4
            ' in the same way as the other tables' layout sets are filtered on their keys.
            objCommonDB.OpenArraySet(strSQL, rsOutBoxUsers)

            strSQL = "SELECT * FROM SecUsers"
            ' There is no ORDER BY, so users are processed in whatever order the backup returns
            ' them.
            If objImportDB.OpenArraySet(strSQL, rsInBoxUsers) Then
                If Err.Number <> 0 Then
                    Err.Clear()

                Else
                    With rsInBoxUsers
                        If Not .IsEmptySet() Then
                            .MoveFirst()
                            Do While Not .EOF
                                ' The label shows the value passed through Utility.xx_uncrypt,
                                ' while the delete matches the stored Field4 text as it is.
                                Me.lblProgress.Text = "Importing: " & Utility.xx_uncrypt(CStr(.DefField("Field4").Value))
                                Application.DoEvents()
                                ' Joining with "" gives a String even when the field holds
                                ' Nothing. A user with an empty Field4 therefore deletes the live
                                ' users of this company whose Field4 is empty.
                                strSQL = "DELETE FROM SecUsers WHERE Field4 = '" & _
                                    Utility.ApConv(.DefField("Field4").Value & "") & "' AND CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                                objCommonDB.ExecuteSQL(strSQL)

                                ReDim aValues(0, 1)
                                aValues(0, 0) = "COMPANYID"
                                aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                                ' The user row goes in under the current CompanyID, just as
                                ' packaging rows do.
                                strSQL = GetSameSQL(Sys, rsInBoxUsers, rsOutBoxUsers, "SecUsers", aValues, "RowID")
                                If Not objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError

                                .MoveNext()
                            Loop
                        End If
                    End With
                End If
            End If
            '===============================carriers=================================
            strSQL = "SELECT * FROM Carriers WHERE Carrier = '99999'"
            objCommonDB.OpenArraySet(strSQL, rsOutBoxCarriers)

            strSQL = "SELECT * FROM Carriers ORDER BY Carrier"
            ' Carriers are read in Carrier order. Since each backup carrier deletes live carriers
            ' by name alone, a backup holding the same name twice leaves only the copy inserted
            ' last.
            If objImportDB.OpenArraySet(strSQL, rsInBoxCarriers) Then
                If Err.Number <> 0 Then
                    Err.Clear()

                Else
                    With rsInBoxCarriers
                        If Not .IsEmptySet() Then
                            .MoveFirst()
                            Do While Not .EOF
                                Me.lblProgress.Text = "Importing: " & .DefField("Carrier").Value
                                Application.DoEvents()
                                ' Carriers have no CompanyID filter or override. The delete
                                ' removes every carrier with this name, whatever its company.
                                strSQL = "DELETE FROM Carriers WHERE Carrier = '" & Utility.ApConv(.DefField("Carrier").Value & "") & "'"
                                objCommonDB.ExecuteSQL(strSQL)

                                ' Passing Nothing supplies no override pairs, unlike the
                                ' company-scoped tables above.
                                strSQL = GetSameSQL(Sys, rsInBoxCarriers, rsOutBoxCarriers, "Carriers", Nothing, "ROWID")
                                If Not objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError

                                .MoveNext()
                            Loop
                        End If
                    End With
                End If
            End If
            '===============================technical names=================================
            strSQL = "SELECT * FROM TechnicalNames WHERE TechNamesID = 99999"
            ' The names are swapped in this section: rsInBoxChemicalNames holds the
            ' live-database layout and rsInBoxChemicalNamesOutBox holds the backup rows. This
            ' is the reverse of the other sections.
            objCommonDB.OpenArraySet(strSQL, rsInBoxChemicalNames)

            strSQL = "SELECT * FROM TechnicalNames ORDER BY TechNamesID"
            ' The backup's technical names are read into rsInBoxChemicalNamesOutBox in TechNamesID
            ' order.
            If objImportDB.OpenArraySet(strSQL, rsInBoxChemicalNamesOutBox) Then
                If Err.Number <> 0 Then
                    Err.Clear()

                Else
                    With rsInBoxChemicalNamesOutBox
                        If Not .IsEmptySet() Then
                            .MoveFirst()
                            Do While Not .EOF
                                Me.lblProgress.Text = "Importing: " & .DefField("TechNamesID").Value
                                Application.DoEvents()
                                ' The delete matches TechNamesID alone, and no aValues
                                ' overrides are passed. Technical names are therefore not tied
                                ' to the current company here.
                                strSQL = "DELETE FROM TechnicalNames WHERE TechNamesID = " & Val(.DefField("TechNamesID").Value)
                                ' TechNamesID is embedded as a number. Val turns an empty or
                                ' non-numeric value into 0.
                                objCommonDB.ExecuteSQL(strSQL)

                                ' The argument order still matches the other sections, with the
                                ' backup set first and the live layout set second. Only the
                                ' variable names are reversed.
                                strSQL = GetSameSQL(Sys, rsInBoxChemicalNamesOutBox, rsInBoxChemicalNames, "TechnicalNames", Nothing, "")
                                If Not objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError

                                .MoveNext()
                            Loop
                        End If
                    End With
                End If
            End If
        End If

        ' This section restores the current company's Company row and then the Departments table.
        ' Both are written under the current CompanyID, whatever IDs the backup holds.
        If chkCompany.Checked Or chkAll.Checked Then

            '===============================companies=================================
            strSQL = "SELECT * FROM Company WHERE CompanyID = '99999'"
            ' The layout set for the insert comes from the live Company table.
            objCommonDB.OpenArraySet(strSQL, rsOutBoxCompanies)

            strSQL = "SELECT * FROM Company ORDER BY CompanyID"
            ' Ordering by CompanyID decides which backup row is written last, and so which one
            ' remains, as described in the loop.
            If objImportDB.OpenArraySet(strSQL, rsInBoxCompanies) Then
                If Err.Number <> 0 Then
                    Err.Clear()

                Else
                    With rsInBoxCompanies
                        If Not .IsEmptySet() Then
                            .MoveFirst()
                            Do While Not .EOF
                                Me.lblProgress.Text = "Importing: " & .DefField("CompanyID").Value
                                Application.DoEvents()

                                'get the registration
                                strRegistration = ""
                                ' The current company's Registration is read from the live row
                                ' before that row is deleted. It is then forced back in
                                ' through aValues, so the backup's value never replaces it. An
                                ' empty string is written when the live row is missing or the
                                ' read fails.
                                strSQL = "SELECT Registration FROM Company WHERE CompanyID = '" & _
                                    Sys.objSecurity.CompanyID & "'"
                                ' This read goes to the live database through objCommonDB, not to
                                ' the backup. It must come before the delete below, or the value
                                ' would be gone.
                                If objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                    If Not rsTemp.IsEmptySet() Then
                                        strRegistration = rsTemp.DefField("Registration").Value
                                    End If
                                End If

                                ' Every backup Company row is written under the current
                                ' CompanyID, and each one deletes the row the previous pass
                                ' inserted. With several rows in the backup, the last one in
                                ' CompanyID order remains. Registration is re-read each pass
                                ' from the row just inserted, so it carries through all
                                ' passes.
                                strSQL = "DELETE FROM Company WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                                ' The delete is keyed on the current CompanyID alone, so the
                                ' backup row's own CompanyID plays no part in choosing which live
                                ' row is replaced.
                                objCommonDB.ExecuteSQL(strSQL)

                                ' Two override pairs: index 0 forces COMPANYID and index 1 forces
                                ' REGISTRATION. Like every other text value placed between quotes
                                ' here, the registration passes through Utility.ApConv first.
                                ReDim aValues(1, 1)
                                aValues(0, 0) = "COMPANYID"
                                aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                                aValues(1, 0) = "REGISTRATION"
                                aValues(1, 1) = "'" & Utility.ApConv(strRegistration) & "'"
                                strSQL = GetSameSQL(Sys, rsInBoxCompanies, rsOutBoxCompanies, "Company", aValues, "")
                                If Not objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError

                                .MoveNext()
                            Loop
                        End If
                    End With
                End If
            End If

            '===============================Departments=================================
            strSQL = "SELECT * FROM Departments WHERE CompanyID = '99999'"
            ' The company sets are reused for departments, and both are replaced by these
            ' opens.
            objCommonDB.OpenArraySet(strSQL, rsOutBoxCompanies)

            strSQL = "SELECT * FROM Departments"
            ' There is no ORDER BY, so departments are inserted in the order the backup returns
            ' them.
            If objImportDB.OpenArraySet(strSQL, rsInBoxCompanies) Then
                If Err.Number <> 0 Then
                    Err.Clear()

                Else
                    With rsInBoxCompanies
                        If Not .IsEmptySet() Then

                            ' The current company's departments are cleared once, before the
                            ' loop, and only when the backup has at least one department. An
                            ' empty backup table leaves the live departments in place.
                            strSQL = "DELETE FROM Departments WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                            objCommonDB.ExecuteSQL(strSQL)

                            .MoveFirst()
                            Do While Not .EOF
                                ' The progress label shows the department name of the current
                                ' backup row.
                                Me.lblProgress.Text = "Importing: " & .DefField("Department").Value
                                Application.DoEvents()

                                ReDim aValues(0, 1)
                                aValues(0, 0) = "COMPANYID"
                                aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                                ' Every backup department goes in under the current CompanyID.
                                ' Departments of all companies in the backup therefore end up in
                                ' the current company's list.
                                strSQL = GetSameSQL(Sys, rsInBoxCompanies, rsOutBoxCompanies, "Departments", aValues, "")
                                If Not objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError

                                .MoveNext()
                            Loop
                        End If
                    End With
                End If
            End If

        End If

        '===============================customers=================================
        If chkCustomers.Checked Or chkAll.Checked Then
            ' The customers section runs when chkCustomers or chkAll is checked. It trims each ID
            ' and can rename it before the usual delete and insert.
            strSQL = "SELECT * FROM Customers WHERE CustomerID = '99999'"
            objCommonDB.OpenArraySet(strSQL, rsOutBoxCustomers)

            strSQL = "SELECT * FROM Customers ORDER BY CustomerID"
            ' Each customer is inserted before the next backup row is read. A customer added
            ' earlier in this loop is therefore counted by the duplicate check of any later row
            ' that shares its prefix.
            If objImportDB.OpenArraySet(strSQL, rsInBoxCustomers) Then
                If Not rsInBoxCustomers.IsEmptySet() Then
                    With rsInBoxCustomers
                        .MoveFirst()
                        Do While Not .EOF
                            Me.lblProgress.Text = "Importing: " & .DefField("CustomerID").Value
                            Application.DoEvents()


                            ' The trimmed ID is stored back into the backup set's current row,
                            ' not a local variable. The whole row is handed to GetSameSQL
                            ' below, and the delete reads the same field.
                            .DefField("CustomerID").Value = Trim(CStr(.DefField("CustomerID").Value))
                            ' With keep duplicates, live customers whose ID starts with this
                            ' one are counted, and the row is renamed to the ID plus "-" plus
                            ' count+1. For example, a backup "ACME" with live "ACME" and
                            ' "ACME-2" gives 2 matches, so it is imported as "ACME-3". An ID
                            ' that only begins with the same text, such as "ACMEX", is counted
                            ' too. No rename happens when nothing matches.
                            If chkKeepDuplicates.Checked Then
                                ' The Like pattern is the trimmed ID followed by Sys.DBWildChar.
                                ' It matches the ID itself and every ID that starts with it,
                                ' within the current company only.
                                strSQL = "SELECT * FROM Customers WHERE CustomerID Like '" & Utility.ApConv(CType(rsInBoxCustomers.DefField("CustomerID").Value, String)) & Sys.DBWildChar & "' AND CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                                If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                    If Not rsTemp.IsEmptySet() Then
                                        ' The suffix starts at the match count plus one. The probe
                                        ' loop below raises it until no live customer in this
                                        ' company has that ID.
                                        Dim lngSuffix As Long = rsTemp.ArrayCount + 1
                                        ' For example, "ACME" with live "ACME" and "ACME-3" gives
                                        ' 2 matches, so the first candidate is "ACME-3". That one
                                        ' exists, so the suffix rises to 4, "ACME-4" is free, and
                                        ' the loop stops.
                                        Do
                                            strSQL = "SELECT CustomerID FROM Customers WHERE CustomerID = ? AND CompanyID = ?"
                                            ' This lookup uses ? placeholders, with the candidate
                                            ' ID and the CompanyID passed as extra arguments to
                                            ' OpenArraySet. The loop stops when the candidate is
                                            ' not found or when the lookup itself fails. In both
                                            ' cases the current suffix is used.
                                            If Not (Sys.objCommonDB.OpenArraySet(strSQL, rsTemp, CStr(.DefField("CustomerID").Value) & "-" & lngSuffix, Sys.objSecurity.CompanyID) AndAlso Not rsTemp.IsEmptySet()) Then Exit Do
                                            lngSuffix = lngSuffix + 1
                                        Loop
                                        ' The suffix is appended to the backup set's own field.
                                        ' The delete, the insert and the rest of this pass all see
                                        ' the renamed ID.
                                        .DefField("CustomerID").Value = .DefField("CustomerID").Value & "-" & lngSuffix
                                    End If
                                End If


                            End If

                            ' Without a rename, this replaces an existing customer with the
                            ' same ID in the current company. After a rename the new ID is
                            ' unused, so nothing is removed.
                            strSQL = "DELETE FROM Customers WHERE CustomerID = '" & Utility.ApConv(CType(rsInBoxCustomers.DefField("CustomerID").Value, String)) & "' AND CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                            objCommonDB.ExecuteSQL(strSQL)

                            ReDim aValues(0, 1)
                            aValues(0, 0) = "COMPANYID"
                            aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                            ' The insert reads the possibly renamed CustomerID from the current
                            ' backup row and forces CompanyID to the current company.
                            strSQL = GetSameSQL(Sys, rsInBoxCustomers, rsOutBoxCustomers, "Customers", aValues, "RowID")
                            If Not objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError

                            .MoveNext()
                        Loop
                    End With
                End If
            End If
        End If

        '===============================templates=================================
        If chkTemplates.Checked Then

            ' Fresh layout sets for the five shipment tables. ShipmentID = 0 selects from the
            ' live database, and only the column layout is used.
            strSQL = "SELECT * FROM Shipments WHERE ShipmentID = 0"
            objCommonDB.OpenArraySet(strSQL, rsOutBoxShipments)

            strSQL = "SELECT * FROM ShipPackage WHERE ShipmentID = 0"
            objCommonDB.OpenArraySet(strSQL, rsOutBoxShipPackage)

            strSQL = "SELECT * FROM ShipChemical WHERE ShipmentID = 0"
            objCommonDB.OpenArraySet(strSQL, rsOutBox_ShipChemicals)

            strSQL = "SELECT * FROM SpecialProvisions WHERE ShipmentID = 0"
            objCommonDB.OpenArraySet(strSQL, rsOutBoxSP)

            strSQL = "SELECT * FROM ShipOverPack WHERE ShipmentID = 0"
            objCommonDB.OpenArraySet(strSQL, rsOutBoxOverPack)

            ' Only templates (Template <> 0) are handled in this section, in TemplateName
            ' order.
            strSQL = "SELECT * FROM Shipments where Template <> 0 ORDER BY TemplateName"
            ' The layout sets above are opened once for the whole section. The backup child sets
            ' are reopened for each parent row inside the loop.
            If objImportDB.OpenArraySet(strSQL, rsInBoxShipments) Then
                If Not rsInBoxShipments.IsEmptySet() Then
                    With rsInBoxShipments
                        .MoveFirst()
                        Do While Not .EOF

                            ' The trimmed name is written back into the backup row. The Like
                            ' count, the lookup of an existing template and the insert all use it
                            ' from there.
                            .DefField("TemplateName").Value = Trim(CStr(.DefField("TemplateName").Value))
                            ' The keep-duplicates rule is the same as for customers, but
                            ' limited to templates of this company with the same RegType. For
                            ' example, "Drum kit" with one live "Drum kit" is imported as
                            ' "Drum kit-2".
                            If chkKeepDuplicates.Checked Then
                                ' The pattern is the trimmed name followed by Sys.DBWildChar. It
                                ' is limited to templates (Template <> 0) of this company with the
                                ' backup row's RegType.
                                strSQL = "SELECT Shipments.ShipmentID FROM Shipments WHERE Shipments.CompanyID = '" & Sys.objSecurity.CompanyID & "' AND " & _
                                            "Shipments.TemplateName Like '" & Utility.ApConv(CType(rsInBoxShipments.DefField("TemplateName").Value, String)) & Sys.DBWildChar & "' AND Shipments.Template <> 0 AND " & _
                                            "Shipments.RegType = " & Val(.DefField("RegType").Value)

                                If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                    If Not rsTemp.IsEmptySet() Then
                                        ' Unlike the customer rename, the chosen name is not
                                        ' probed. If a live template already has it, the replace
                                        ' step below removes that template and the backup copy
                                        ' takes its place.
                                        .DefField("TemplateName").Value = .DefField("TemplateName").Value & "-" & (rsTemp.ArrayCount + 1)
                                    End If
                                End If


                            End If

                            ' Shows the row position against the total, for example "(3 /
                            ' 12)".
                            lblProgress.Text = "Importing: " & rsInBoxShipments.DefField("TemplateName").Value & " (" & rsInBoxShipments.AbsolutePosition & " / " & rsInBoxShipments.ArrayCount & ")"
                            Application.DoEvents()

                            ' lngTemplateShipID is declared inside the loop and reset to 0 on each
                            ' pass, so an empty lookup never reuses an earlier template's ID.
                            Dim lngTemplateShipID As Long = 0
                            ' An existing live template with the final name and the same
                            ' RegType is removed before the insert, so the backup template
                            ' replaces it. Its special provisions, chemicals, packages and
                            ' overpacks are deleted first and the shipment row last.
                            strSQL = "SELECT Shipments.ShipmentID FROM Shipments WHERE Shipments.CompanyID = '" & Sys.objSecurity.CompanyID & "' AND " & _
                                "Shipments.TemplateName = '" & Utility.ApConv(CType(rsInBoxShipments.DefField("TemplateName").Value, String)) & "' AND Shipments.Template <> 0 AND " & _
                                "Shipments.RegType = " & Val(rsInBoxShipments.DefField("RegType").Value)
                            If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                If Not rsTemp.IsEmptySet() Then
                                    ' The four child tables are cleared by ShipmentID before the
                                    ' shipment row itself, so none of their rows is left pointing
                                    ' at the removed shipment. None of these delete results is
                                    ' checked.
                                    lngTemplateShipID = rsTemp.DefField("ShipmentID").Value
                                    strSQL = "DELETE FROM SpecialProvisions WHERE SpecialProvisions.ShipmentID = " & lngTemplateShipID
                                    Sys.objCommonDB.ExecuteSQL(strSQL)
                                    strSQL = "DELETE FROM ShipChemical WHERE ShipChemical.ShipmentID = " & lngTemplateShipID
                                    Sys.objCommonDB.ExecuteSQL(strSQL)
                                    strSQL = "DELETE FROM ShipPackage WHERE ShipPackage.ShipmentID = " & lngTemplateShipID
                                    Sys.objCommonDB.ExecuteSQL(strSQL)
                                    ' This delete passes the ShipmentID as a ? parameter to
                                    ' ExecuteSQL, while the other deletes embed the number in the
                                    ' text.
                                    strSQL = "DELETE FROM ShipOverPack WHERE ShipOverPack.ShipmentID = ?"
                                    Sys.objCommonDB.ExecuteSQL(strSQL, lngTemplateShipID)
                                    strSQL = "DELETE FROM Shipments WHERE Shipments.ShipmentID = " & lngTemplateShipID
                                    Sys.objCommonDB.ExecuteSQL(strSQL)
                                End If
                            End If


                            ' The backup ShipmentID is kept only to read the backup's
                            ' overpacks and packages. The new row's ID comes from the identity
                            ' read below.
                            lngSourceShipID = .DefField("ShipmentID").Value
                            ReDim aValues(0, 1)
                            aValues(0, 0) = "COMPANYID"
                            aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                            ' The insert keeps the backup row's columns, forces CompanyID to the
                            ' current company and names SHIPMENTID as the key. The new key value
                            ' is read back just below.
                            strSQL = GetSameSQL(Sys, rsInBoxShipments, rsOutBoxShipments, "Shipments", aValues, "SHIPMENTID")
                            ' On the T-SQL path the insert and the identity read are sent as
                            ' one batch through OpenArraySet. SET NOCOUNT ON keeps the
                            ' insert's row count from coming back ahead of the SELECT, so the
                            ' opened set holds the new ShipmentID. On the other path the
                            ' insert runs first and @@IDENTITY is read by a separate
                            ' statement.
                            If Sys.DBType = 2 Then
                                strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                            Else
                                ' On this path a refused insert goes straight to ImportError,
                                ' before any identity read.
                                If Not Sys.objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError
                                strSQL = "SELECT @@IDENTITY As RowID"
                            End If
                            ' A failed insert or identity read goes to ImportError, so the child
                            ' rows below are never attached to the previous shipment's ID.
                            If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                If Not rsTemp.IsEmptySet() Then
                                    ' RowID is the alias given to @@IDENTITY in both forms of the
                                    ' query, so one field name serves both paths.
                                    lngNewShipmentID = rsTemp.DefField("RowID").Value
                                End If
                            Else
                                GoTo ImportError
                            End If

                            ' Reset for each shipment so that the packages of a shipment
                            ' without overpacks get OverPackID 0 instead of the previous
                            ' shipment's overpack.
                            lngNewOverPackID = 0
                            dicOverPackIDs.Clear()

                            ' The backup's overpacks are found by the backup ShipmentID, not by
                            ' the new one.
                            strSQL = "SELECT * FROM ShipOverPack WHERE ShipmentID = " & lngSourceShipID
                            If objImportDB.OpenArraySet(strSQL, rsInBoxOverPack) Then
                                If Not rsInBoxOverPack.IsEmptySet() Then
                                    With rsInBoxOverPack
                                        .MoveFirst()
                                        Do While Not .EOF

                                            ReDim aValues(0, 1)
                                            aValues(0, 0) = "SHIPMENTID"
                                            ' Numeric IDs are stored without quotes, so the
                                            ' override puts a bare number into the insert.
                                            aValues(0, 1) = lngNewShipmentID
                                            strSQL = GetSameSQL(Sys, rsInBoxOverPack, rsOutBoxOverPack, "ShipOverPack", aValues, "OVERPACKID")
                                            If Sys.DBType = 2 Then
                                                strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                                            Else
                                                If Not Sys.objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError
                                                strSQL = "SELECT @@IDENTITY As RowID"
                                            End If

                                            If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                                If Not rsTemp.IsEmptySet() Then
                                                    lngNewOverPackID = rsTemp.DefField("RowID").Value
                                                    ' The key is the backup OverPackID passed through
                                                    ' Val and CLng, and the value is the new live ID.
                                                    ' For example, backup overpacks 7 and 9 copied as
                                                    ' 120 and 121 give entries 7→120 and 9→121, so a
                                                    ' backup package with OverPackID 9 is written with
                                                    ' 121.
                                                    dicOverPackIDs(CLng(Val(.DefField("OverPackID").Value))) = lngNewOverPackID
                                                End If
                                            Else
                                                GoTo ImportError
                                            End If

                                            .MoveNext()
                                        Loop
                                    End With
                                End If
                            End If

                            ' Packages are read only after all overpacks of this shipment are
                            ' inserted. Every overpack the backup holds for this shipment is
                            ' therefore already in dicOverPackIDs when its packages look it up.
                            strSQL = "SELECT * FROM ShipPackage WHERE ShipmentID = " & lngSourceShipID
                            If objImportDB.OpenArraySet(strSQL, rsInBoxShipPackage) Then
                                If Not rsInBoxShipPackage.IsEmptySet() Then
                                    With rsInBoxShipPackage
                                        .MoveFirst()
                                        Do While Not .EOF

                                            ' Each package gets the new ID of the overpack it
                                            ' belonged to in the backup, or 0 when it had none.
                                            lngNewOverPackID = 0
                                            ' On a miss, TryGetValue itself sets lngNewOverPackID
                                            ' to 0, the default for Long.
                                            dicOverPackIDs.TryGetValue(CLng(Val(.DefField("OverPackID").Value)), lngNewOverPackID)
                                            ' Three pairs are used here: COMPANYID, SHIPMENTID and
                                            ' OVERPACKID, at indices 0 to 2.
                                            ReDim aValues(2, 1)
                                            aValues(0, 0) = "COMPANYID"
                                            aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                                            aValues(1, 0) = "SHIPMENTID"
                                            aValues(1, 1) = lngNewShipmentID
                                            aValues(2, 0) = "OVERPACKID"
                                            aValues(2, 1) = lngNewOverPackID
                                            strSQL = GetSameSQL(Sys, rsInBoxShipPackage, rsOutBoxShipPackage, "ShipPackage", aValues, "PACKAGEID")
                                            If Sys.DBType = 2 Then
                                                strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                                            Else
                                                If Not Sys.objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError
                                                strSQL = "SELECT @@IDENTITY As RowID"
                                            End If

                                            If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                                If Not rsTemp.IsEmptySet() Then
                                                    ' lngNewPackageID becomes the parent ID for this
                                                    ' package's chemicals and their special provisions.
                                                    lngNewPackageID = rsTemp.DefField("RowID").Value
                                                End If
                                            Else
                                                GoTo ImportError
                                            End If

                                            ' Backup children are looked up by the backup's own
                                            ' PackageID. The rows written to the live database
                                            ' get lngNewPackageID, so backup keys are used only
                                            ' for reading.
                                            strSQL = "SELECT * FROM ShipChemical WHERE PackageID = " & rsInBoxShipPackage.DefField("PackageID").Value
                                            If objImportDB.OpenArraySet(strSQL, rsInBox_ShipChemicals) Then
                                                If Not rsInBox_ShipChemicals.IsEmptySet() Then
                                                    With rsInBox_ShipChemicals
                                                        .MoveFirst()
                                                        Do While Not .EOF

                                                            ' A chemical row gets three overrides: the current
                                                            ' company, the new shipment and the new package.
                                                            ReDim aValues(2, 1)
                                                            aValues(0, 0) = "COMPANYID"
                                                            aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                                                            aValues(1, 0) = "SHIPMENTID"
                                                            aValues(1, 1) = lngNewShipmentID
                                                            aValues(2, 0) = "PACKAGEID"
                                                            aValues(2, 1) = lngNewPackageID
                                                            strSQL = GetSameSQL(Sys, rsInBox_ShipChemicals, rsOutBox_ShipChemicals, "ShipChemical", aValues, "CHEMICALID")
                                                            If Sys.DBType = 2 Then
                                                                strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                                                            Else
                                                                If Not Sys.objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError
                                                                strSQL = "SELECT @@IDENTITY As RowID"
                                                            End If

                                                            If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                                                If Not rsTemp.IsEmptySet() Then
                                                                    ' lngNewChemicalID is the parent ID for the special
                                                                    ' provisions of this chemical.
                                                                    lngNewChemicalID = rsTemp.DefField("RowID").Value
                                                                End If
                                                            Else
                                                                GoTo ImportError
                                                            End If

                                                            ' Special provisions are read by the backup
                                                            ' ChemicalID. Each one is written with the four new
                                                            ' or current IDs below.
                                                            strSQL = "SELECT * FROM SpecialProvisions WHERE ChemicalID = " & rsInBox_ShipChemicals.DefField("ChemicalID").Value
                                                            If objImportDB.OpenArraySet(strSQL, rsInBoxSP) Then
                                                                If Not rsInBoxSP.IsEmptySet() Then
                                                                    With rsInBoxSP
                                                                        .MoveFirst()
                                                                        Do While Not .EOF
                                                                            ' ReDim aValues(3, 1) gives four pairs: company,
                                                                            ' shipment, package and chemical.
                                                                            ReDim aValues(3, 1)
                                                                            aValues(0, 0) = "COMPANYID"
                                                                            aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                                                                            aValues(1, 0) = "SHIPMENTID"
                                                                            aValues(1, 1) = lngNewShipmentID
                                                                            aValues(2, 0) = "PACKAGEID"
                                                                            aValues(2, 1) = lngNewPackageID
                                                                            aValues(3, 0) = "CHEMICALID"
                                                                            aValues(3, 1) = lngNewChemicalID
                                                                            ' The final argument is empty and no identity is
                                                                            ' read afterwards, because no table below special
                                                                            ' provisions is copied.
                                                                            strSQL = GetSameSQL(Sys, rsInBoxSP, rsOutBoxSP, "SpecialProvisions", aValues, "")
                                                                            If Not objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError

                                                                            .MoveNext()
                                                                        Loop
                                                                    End With
                                                                End If
                                                            End If

                                                            ' Inside nested With blocks each .MoveNext acts on
                                                            ' the set of the nearest enclosing With. This one
                                                            ' advances rsInBox_ShipChemicals, and the one after
                                                            ' the inner End With advances rsInBoxShipPackage.
                                                            .MoveNext()
                                                        Loop
                                                    End With
                                                End If
                                            End If

                                            ' This MoveNext is in the rsInBoxShipPackage With
                                            ' block and advances to the next package of the
                                            ' current shipment.
                                            .MoveNext()
                                        Loop
                                    End With
                                End If
                            End If

                            ' Re-validates the new template and stores the result in ValidShip
                            ' and InvalidShipReason. When the company row cannot be read, this
                            ' is skipped and the template keeps the validity fields it was
                            ' imported with.
                            If Me.chkImportTemplates.Checked Then
                                ' These locals are declared inside the loop. errString is reset to
                                ' "" for each template before it is passed to ValidShipment as the
                                ' third argument.
                                Dim errString As String = ""
                                Dim rsShip As CommonDBLayer.Arrayset
                                rsShip = Nothing
                                Dim blnValid As Boolean
                                strSQL = "SELECT DefaultMode, DefaultModeIATA, DefaultModeTDG, DefaultModeIMO FROM Company WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "'"

                                ' The company defaults are read from the live database once for
                                ' every template imported.
                                If Sys.objCommonDB.OpenArraySet(strSQL, rsShip) Then
                                    If Not rsShip.IsEmptySet() Then
                                        ' Of the four mode columns selected above, only
                                        ' DefaultModeIMO is passed.
                                        blnValid = ValidShipment(Sys, lngNewShipmentID, errString, Nothing, True, rsShip.DefField("DefaultModeIMO").Value, "", "", "", "", 0, "", True, "", 1)
                                        ' IIf picks 1 for a valid template and 0 otherwise. The
                                        ' reason text passes through Utility.ApConv and is written
                                        ' between quotes, so an empty errString stores an empty
                                        ' reason.
                                        strSQL = "UPDATE Shipments SET ValidShip = " & IIf(blnValid = True, 1, 0) & _
                                                ", InvalidShipReason = '" & Utility.ApConv(errString) & "' " & _
                                        "WHERE ShipmentID = " & lngNewShipmentID
                                        ' The update result is not checked. A failure here leaves
                                        ' the template in place with its imported validity fields.
                                        objCommonDB.ExecuteSQL(strSQL)
                                    End If
                                End If
                            End If
                            ' This MoveNext belongs to the rsInBoxShipments With block and moves
                            ' to the next backup template.
                            .MoveNext()
                        Loop

                        ' This runs once after all templates, over every shipment of the
                        ' current company, not only the ones just imported. The join form sets
                        ' LastChemicalID from one matching chemical and leaves shipments
                        ' without chemicals unchanged. The subquery form sets those to NULL,
                        ' and because there is no ORDER BY, TOP 1 may pick any one of several
                        ' chemicals.
                        If Sys.DBType = 0 Then
                            strSQL = "UPDATE Shipments INNER JOIN ShipChemical ON ShipChemical.ShipmentID = Shipments.ShipmentID " & _
                                "SET Shipments.LastChemicalID = ShipChemical.ChemicalID " & _
                                "WHERE Shipments.CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                        Else
                            strSQL = "UPDATE Shipments SET Shipments.LastChemicalID = " & _
                                "(SELECT TOP 1 ShipChemical.ChemicalID " & _
                                "FROM ShipChemical WHERE ShipChemical.ShipmentID = Shipments.ShipmentID) " & _
                                "WHERE Shipments.CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                        End If
                        ' The result of this update is not checked.
                        objCommonDB.ExecuteSQL(strSQL)
                    End With
                End If
            End If
        End If

        ' In a full restore, templates are replaced by name and RegType as in the section
        ' above, but without trimming, renaming or re-validation. Ordinary shipments are then
        ' appended.
        If chkAll.Checked Then

            ' The live layout sets are reopened here, so this section does not depend on whether
            ' the template section ran first.
            strSQL = "SELECT * FROM Shipments WHERE ShipmentID = 0"
            objCommonDB.OpenArraySet(strSQL, rsOutBoxShipments)

            strSQL = "SELECT * FROM ShipPackage WHERE ShipmentID = 0"
            objCommonDB.OpenArraySet(strSQL, rsOutBoxShipPackage)

            strSQL = "SELECT * FROM ShipChemical WHERE ShipmentID = 0"
            objCommonDB.OpenArraySet(strSQL, rsOutBox_ShipChemicals)

            strSQL = "SELECT * FROM SpecialProvisions WHERE ShipmentID = 0"
            objCommonDB.OpenArraySet(strSQL, rsOutBoxSP)

            strSQL = "SELECT * FROM ShipOverPack WHERE ShipmentID = 0"
            objCommonDB.OpenArraySet(strSQL, rsOutBoxOverPack)

            strSQL = "SELECT * FROM Shipments where Template <> 0 ORDER BY TemplateName"
            ' Templates are read in TemplateName order, as in the template section.
            If objImportDB.OpenArraySet(strSQL, rsInBoxShipments) Then
                If Not rsInBoxShipments.IsEmptySet() Then
                    With rsInBoxShipments
                        .MoveFirst()
                        Do While Not .EOF
                            ' The progress label shows only the template name here, without the
                            ' position count.
                            Me.lblProgress.Text = "Importing: " & .DefField("TemplateName").Value
                            Application.DoEvents()

                            ' The lookup uses the backup's TemplateName exactly as stored, with no
                            ' trimming. It has the same company, Template and RegType conditions
                            ' as the template section.
                            Dim lngTemplateShipID As Long = 0
                            strSQL = "SELECT Shipments.ShipmentID FROM Shipments WHERE Shipments.CompanyID = '" & Sys.objSecurity.CompanyID & "' AND " & _
                                "Shipments.TemplateName = '" & Utility.ApConv(CType(rsInBoxShipments.DefField("TemplateName").Value, String)) & "' AND Shipments.Template <> 0 AND " & _
                                "Shipments.RegType = " & Val(rsInBoxShipments.DefField("RegType").Value)
                            If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                If Not rsTemp.IsEmptySet() Then
                                    lngTemplateShipID = rsTemp.DefField("ShipmentID").Value
                                    strSQL = "DELETE FROM SpecialProvisions WHERE SpecialProvisions.ShipmentID = " & lngTemplateShipID
                                    Sys.objCommonDB.ExecuteSQL(strSQL)
                                    strSQL = "DELETE FROM ShipChemical WHERE ShipChemical.ShipmentID = " & lngTemplateShipID
                                    Sys.objCommonDB.ExecuteSQL(strSQL)
                                    strSQL = "DELETE FROM ShipPackage WHERE ShipPackage.ShipmentID = " & lngTemplateShipID
                                    Sys.objCommonDB.ExecuteSQL(strSQL)
                                    strSQL = "DELETE FROM Shipments WHERE Shipments.ShipmentID = " & lngTemplateShipID
                                    Sys.objCommonDB.ExecuteSQL(strSQL)
                                End If
                            End If


                            ' The backup ID is kept to read this template's overpacks and packages
                            ' from the backup.
                            lngSourceShipID = .DefField("ShipmentID").Value
                            ReDim aValues(0, 1)
                            aValues(0, 0) = "COMPANYID"
                            aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                            ' The shipment insert is built as in the template section, with
                            ' CompanyID forced and SHIPMENTID named as the key.
                            strSQL = GetSameSQL(Sys, rsInBoxShipments, rsOutBoxShipments, "Shipments", aValues, "SHIPMENTID")
                            If Sys.DBType = 2 Then
                                strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                            Else
                                If Not Sys.objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError
                                strSQL = "SELECT @@IDENTITY As RowID"
                            End If
                            If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                If Not rsTemp.IsEmptySet() Then
                                    ' The new shipment ID from the identity read becomes the
                                    ' parent for everything below.
                                    lngNewShipmentID = rsTemp.DefField("RowID").Value
                                End If
                            Else
                                GoTo ImportError
                            End If

                            lngNewOverPackID = 0

                            ' The backup overpacks of this shipment are inserted one by one, each
                            ' under the new shipment ID.
                            strSQL = "SELECT * FROM ShipOverPack WHERE ShipmentID = " & lngSourceShipID
                            If objImportDB.OpenArraySet(strSQL, rsInBoxOverPack) Then
                                If Not rsInBoxOverPack.IsEmptySet() Then
                                    With rsInBoxOverPack
                                        .MoveFirst()
                                        Do While Not .EOF

                                            ReDim aValues(0, 1)
                                            aValues(0, 0) = "SHIPMENTID"
                                            aValues(0, 1) = lngNewShipmentID
                                            strSQL = GetSameSQL(Sys, rsInBoxOverPack, rsOutBoxOverPack, "ShipOverPack", aValues, "OVERPACKID")
                                            If Sys.DBType = 2 Then
                                                strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                                            Else
                                                If Not Sys.objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError
                                                strSQL = "SELECT @@IDENTITY As RowID"
                                            End If

                                            If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                                If Not rsTemp.IsEmptySet() Then
                                                    lngNewOverPackID = rsTemp.DefField("RowID").Value
                                                End If
                                            Else
                                                GoTo ImportError
                                            End If

                                            .MoveNext()
                                        Loop
                                    End With
                                End If
                            End If

                            ' The backup packages are read by the backup shipment ID and written
                            ' under the new shipment ID.
                            strSQL = "SELECT * FROM ShipPackage WHERE ShipmentID = " & lngSourceShipID
                            If objImportDB.OpenArraySet(strSQL, rsInBoxShipPackage) Then
                                If Not rsInBoxShipPackage.IsEmptySet() Then
                                    With rsInBoxShipPackage
                                        .MoveFirst()
                                        Do While Not .EOF

                                            ReDim aValues(2, 1)
                                            aValues(0, 0) = "COMPANYID"
                                            aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                                            aValues(1, 0) = "SHIPMENTID"
                                            aValues(1, 1) = lngNewShipmentID
                                            aValues(2, 0) = "OVERPACKID"
                                            aValues(2, 1) = lngNewOverPackID
                                            strSQL = GetSameSQL(Sys, rsInBoxShipPackage, rsOutBoxShipPackage, "ShipPackage", aValues, "PACKAGEID")
                                            If Sys.DBType = 2 Then
                                                strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                                            Else
                                                If Not Sys.objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError
                                                strSQL = "SELECT @@IDENTITY As RowID"
                                            End If

                                            If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                                If Not rsTemp.IsEmptySet() Then
                                                    lngNewPackageID = rsTemp.DefField("RowID").Value
                                                End If
                                            Else
                                                GoTo ImportError
                                            End If

                                            ' Chemicals are read by the backup PackageID and
                                            ' written with the new shipment and package IDs.
                                            strSQL = "SELECT * FROM ShipChemical WHERE PackageID = " & rsInBoxShipPackage.DefField("PackageID").Value
                                            If objImportDB.OpenArraySet(strSQL, rsInBox_ShipChemicals) Then
                                                If Not rsInBox_ShipChemicals.IsEmptySet() Then
                                                    With rsInBox_ShipChemicals
                                                        .MoveFirst()
                                                        Do While Not .EOF

                                                            ReDim aValues(2, 1)
                                                            aValues(0, 0) = "COMPANYID"
                                                            aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                                                            aValues(1, 0) = "SHIPMENTID"
                                                            aValues(1, 1) = lngNewShipmentID
                                                            aValues(2, 0) = "PACKAGEID"
                                                            aValues(2, 1) = lngNewPackageID
                                                            strSQL = GetSameSQL(Sys, rsInBox_ShipChemicals, rsOutBox_ShipChemicals, "ShipChemical", aValues, "CHEMICALID")
                                                            If Sys.DBType = 2 Then
                                                                strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                                                            Else
                                                                If Not Sys.objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError
                                                                strSQL = "SELECT @@IDENTITY As RowID"
                                                            End If

                                                            If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                                                If Not rsTemp.IsEmptySet() Then
                                                                    lngNewChemicalID = rsTemp.DefField("RowID").Value
                                                                End If
                                                            Else
                                                                GoTo ImportError
                                                            End If

                                                            ' Special provisions are copied with the four IDs,
                                                            ' as in the template section.
                                                            strSQL = "SELECT * FROM SpecialProvisions WHERE ChemicalID = " & rsInBox_ShipChemicals.DefField("ChemicalID").Value
                                                            If objImportDB.OpenArraySet(strSQL, rsInBoxSP) Then
                                                                If Not rsInBoxSP.IsEmptySet() Then
                                                                    With rsInBoxSP
                                                                        .MoveFirst()
                                                                        Do While Not .EOF
                                                                            ReDim aValues(3, 1)
                                                                            aValues(0, 0) = "COMPANYID"
                                                                            aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                                                                            aValues(1, 0) = "SHIPMENTID"
                                                                            aValues(1, 1) = lngNewShipmentID
                                                                            aValues(2, 0) = "PACKAGEID"
                                                                            aValues(2, 1) = lngNewPackageID
                                                                            aValues(3, 0) = "CHEMICALID"
                                                                            aValues(3, 1) = lngNewChemicalID
                                                                            strSQL = GetSameSQL(Sys, rsInBoxSP, rsOutBoxSP, "SpecialProvisions", aValues, "")
                                                                            If Not objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError

                                                                            .MoveNext()
                                                                        Loop
                                                                    End With
                                                                End If
                                                            End If

                                                            ' This MoveNext advances rsInBox_ShipChemicals, the
                                                            ' set of the nearest enclosing With.
                                                            .MoveNext()
                                                        Loop
                                                    End With
                                                End If
                                            End If

                                            ' This MoveNext advances rsInBoxShipPackage.
                                            .MoveNext()
                                        Loop
                                    End With
                                End If
                            End If

                            ' This MoveNext advances rsInBoxShipments to the next backup template.
                            .MoveNext()
                        Loop

                        ' LastChemicalID is refreshed here after the templates and again after the
                        ' ordinary shipments below, each time over every shipment of the current
                        ' company.
                        If Sys.DBType = 0 Then
                            strSQL = "UPDATE Shipments INNER JOIN ShipChemical ON ShipChemical.ShipmentID = Shipments.ShipmentID " & _
                                "SET Shipments.LastChemicalID = ShipChemical.ChemicalID " & _
                                "WHERE Shipments.CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                        Else
                            strSQL = "UPDATE Shipments SET Shipments.LastChemicalID = " & _
                                "(SELECT TOP 1 ShipChemical.ChemicalID " & _
                                "FROM ShipChemical WHERE ShipChemical.ShipmentID = Shipments.ShipmentID) " & _
                                "WHERE Shipments.CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                        End If
                        objCommonDB.ExecuteSQL(strSQL)
                    End With
                End If
            End If


            ' Ordinary shipments (Template = 0) are always inserted as new rows with new IDs,
            ' and nothing is deleted first. Restoring the same backup twice therefore leaves
            ' two copies of each shipment.
            strSQL = "SELECT * FROM Shipments where Template = 0 ORDER BY ShipmentID"
            ' Ordering by ShipmentID means the new identities are issued in the same relative
            ' order as the backup's shipment IDs.
            If objImportDB.OpenArraySet(strSQL, rsInBoxShipments) Then
                If Not rsInBoxShipments.IsEmptySet() Then
                    With rsInBoxShipments
                        .MoveFirst()
                        Do While Not .EOF
                            ' The label shows the backup ShipmentID, not the new one.
                            Me.lblProgress.Text = "Importing Shipment:" & .DefField("ShipmentID").Value
                            Application.DoEvents()
                            ' The backup ID is used only to read this shipment's overpacks and
                            ' packages from the backup.
                            lngSourceShipID = .DefField("ShipmentID").Value
                            ReDim aValues(0, 1)
                            aValues(0, 0) = "COMPANYID"
                            aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                            ' No delete comes before this insert, and no name or ID is checked.
                            ' Each backup row becomes a new live shipment under the current
                            ' company.
                            strSQL = GetSameSQL(Sys, rsInBoxShipments, rsOutBoxShipments, "Shipments", aValues, "SHIPMENTID")
                            If Sys.DBType = 2 Then
                                strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                            Else
                                If Not Sys.objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError
                                strSQL = "SELECT @@IDENTITY As RowID"
                            End If
                            If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                If Not rsTemp.IsEmptySet() Then
                                    lngNewShipmentID = rsTemp.DefField("RowID").Value
                                End If
                            Else
                                GoTo ImportError
                            End If

                            lngNewOverPackID = 0

                            ' The overpacks of the backup shipment are copied under the new
                            ' shipment ID.
                            strSQL = "SELECT * FROM ShipOverPack WHERE ShipmentID = " & lngSourceShipID
                            If objImportDB.OpenArraySet(strSQL, rsInBoxOverPack) Then
                                If Not rsInBoxOverPack.IsEmptySet() Then
                                    With rsInBoxOverPack
                                        .MoveFirst()
                                        Do While Not .EOF

                                            ReDim aValues(0, 1)
                                            aValues(0, 0) = "SHIPMENTID"
                                            aValues(0, 1) = lngNewShipmentID
                                            strSQL = GetSameSQL(Sys, rsInBoxOverPack, rsOutBoxOverPack, "ShipOverPack", aValues, "OVERPACKID")
                                            If Sys.DBType = 2 Then
                                                strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                                            Else
                                                If Not Sys.objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError
                                                strSQL = "SELECT @@IDENTITY As RowID"
                                            End If

                                            If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                                If Not rsTemp.IsEmptySet() Then
                                                    lngNewOverPackID = rsTemp.DefField("RowID").Value
                                                End If
                                            Else
                                                GoTo ImportError
                                            End If

                                            .MoveNext()
                                        Loop
                                    End With
                                End If
                            End If

                            ' Packages are read by the backup shipment ID and written under the
                            ' new shipment ID and the current company.
                            strSQL = "SELECT * FROM ShipPackage WHERE ShipmentID = " & lngSourceShipID
                            If objImportDB.OpenArraySet(strSQL, rsInBoxShipPackage) Then
                                If Not rsInBoxShipPackage.IsEmptySet() Then
                                    With rsInBoxShipPackage
                                        .MoveFirst()
                                        Do While Not .EOF

                                            ReDim aValues(2, 1)
                                            aValues(0, 0) = "COMPANYID"
                                            aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                                            aValues(1, 0) = "SHIPMENTID"
                                            aValues(1, 1) = lngNewShipmentID
                                            aValues(2, 0) = "OVERPACKID"
                                            aValues(2, 1) = lngNewOverPackID
                                            strSQL = GetSameSQL(Sys, rsInBoxShipPackage, rsOutBoxShipPackage, "ShipPackage", aValues, "PACKAGEID")
                                            If Sys.DBType = 2 Then
                                                strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                                            Else
                                                If Not Sys.objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError
                                                strSQL = "SELECT @@IDENTITY As RowID"
                                            End If

                                            If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                                If Not rsTemp.IsEmptySet() Then
                                                    lngNewPackageID = rsTemp.DefField("RowID").Value
                                                End If
                                            Else
                                                GoTo ImportError
                                            End If

                                            ' Chemicals of this package are read by its backup
                                            ' PackageID.
                                            strSQL = "SELECT * FROM ShipChemical WHERE PackageID = " & rsInBoxShipPackage.DefField("PackageID").Value
                                            If objImportDB.OpenArraySet(strSQL, rsInBox_ShipChemicals) Then
                                                If Not rsInBox_ShipChemicals.IsEmptySet() Then
                                                    With rsInBox_ShipChemicals
                                                        .MoveFirst()
                                                        Do While Not .EOF

                                                            ReDim aValues(2, 1)
                                                            aValues(0, 0) = "COMPANYID"
                                                            aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                                                            aValues(1, 0) = "SHIPMENTID"
                                                            aValues(1, 1) = lngNewShipmentID
                                                            aValues(2, 0) = "PACKAGEID"
                                                            aValues(2, 1) = lngNewPackageID
                                                            strSQL = GetSameSQL(Sys, rsInBox_ShipChemicals, rsOutBox_ShipChemicals, "ShipChemical", aValues, "CHEMICALID")
                                                            If Sys.DBType = 2 Then
                                                                strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                                                            Else
                                                                If Not Sys.objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError
                                                                strSQL = "SELECT @@IDENTITY As RowID"
                                                            End If

                                                            If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
                                                                If Not rsTemp.IsEmptySet() Then
                                                                    lngNewChemicalID = rsTemp.DefField("RowID").Value
                                                                End If
                                                            Else
                                                                GoTo ImportError
                                                            End If

                                                            ' Special provisions of this chemical are read by
                                                            ' its backup ChemicalID and written with the four
                                                            ' IDs.
                                                            strSQL = "SELECT * FROM SpecialProvisions WHERE ChemicalID = " & rsInBox_ShipChemicals.DefField("ChemicalID").Value
                                                            If objImportDB.OpenArraySet(strSQL, rsInBoxSP) Then
                                                                If Not rsInBoxSP.IsEmptySet() Then
                                                                    With rsInBoxSP
                                                                        .MoveFirst()
                                                                        Do While Not .EOF
                                                                            ReDim aValues(3, 1)
                                                                            aValues(0, 0) = "COMPANYID"
                                                                            aValues(0, 1) = "'" & Sys.objSecurity.CompanyID & "'"
                                                                            aValues(1, 0) = "SHIPMENTID"
                                                                            aValues(1, 1) = lngNewShipmentID
                                                                            aValues(2, 0) = "PACKAGEID"
                                                                            aValues(2, 1) = lngNewPackageID
                                                                            aValues(3, 0) = "CHEMICALID"
                                                                            aValues(3, 1) = lngNewChemicalID
                                                                            strSQL = GetSameSQL(Sys, rsInBoxSP, rsOutBoxSP, "SpecialProvisions", aValues, "")
                                                                            If Not objCommonDB.ExecuteSQL(strSQL) Then GoTo ImportError

                                                                            .MoveNext()
                                                                        Loop
                                                                    End With
                                                                End If
                                                            End If

                                                            .MoveNext()
                                                        Loop
                                                    End With
                                                End If
                                            End If

                                            .MoveNext()
                                        Loop
                                    End With
                                End If
                            End If

                            ' This MoveNext advances rsInBoxShipments to the next ordinary
                            ' shipment.
                            .MoveNext()
                        Loop

                        ' Here each branch runs its own ExecuteSQL, with the same effect as the
                        ' shared call after the template passes.
                        If Sys.DBType = 0 Then
                            strSQL = "UPDATE Shipments INNER JOIN ShipChemical ON ShipChemical.ShipmentID = Shipments.ShipmentID " & _
                                "SET Shipments.LastChemicalID = ShipChemical.ChemicalID " & _
                                "WHERE Shipments.CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                            objCommonDB.ExecuteSQL(strSQL)
                        Else
                            strSQL = "UPDATE Shipments SET Shipments.LastChemicalID = " & _
                                "(SELECT TOP 1 ShipChemical.ChemicalID " & _
                                "FROM ShipChemical WHERE ShipChemical.ShipmentID = Shipments.ShipmentID) " & _
                                "WHERE Shipments.CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                            objCommonDB.ExecuteSQL(strSQL)
                        End If

                    End With
                End If
            End If
        End If

        ' This runs whichever boxes were checked and covers all companies. It fills
        ' InnerPackaging_RowID on chemical rows where it is 0 or NULL, by matching RegType,
        ' CompanyID and InnerPackID against InnerPackaging.
        If Sys.DBType = 0 Then
            ' On the Access path (DBType 0), the joined update is written in the UPDATE ... INNER
            ' JOIN ... SET form. Only rows without a link yet are touched, so links that are
            ' already set are kept.
            strSQL = "UPDATE ShipChemical INNER JOIN InnerPackaging " & _
                "ON ShipChemical.RegType = InnerPackaging.RegType " & _
                "AND ShipChemical.CompanyID = InnerPackaging.CompanyID " & _
                "AND ShipChemical.InnerPackID = InnerPackaging.InnerPackID " & _
                "SET ShipChemical.InnerPackaging_RowID = InnerPackaging.RowID " & _
                "WHERE ShipChemical.InnerPackaging_RowID = 0 OR ShipChemical.InnerPackaging_RowID Is Null"
            ' The result is not checked, and this update runs whether or not any section inserted
            ' rows.
            objCommonDB.ExecuteSQL(strSQL)

            ' 'PLASTICS' is eight characters, so Mid(..., 9) keeps everything after it. For
            ' example, "PLASTICS DRUM" becomes "PLASTIC DRUM".
            strSQL = "UPDATE OuterPackaging SET OuterPack = 'PLASTIC' & Mid(OuterPack,9) WHERE OuterPack Like 'PLASTICS%'"
            objCommonDB.ExecuteSQL(strSQL)
            ' The same prefix rewrite is applied to OuterPapers.
            strSQL = "UPDATE OuterPackaging SET OuterPapers = 'PLASTIC' & Mid(OuterPapers,9) WHERE OuterPapers Like 'PLASTICS%'"
            objCommonDB.ExecuteSQL(strSQL)

        Else
            ' The other path uses the UPDATE ... FROM join form. IsNull(..., 0) = 0 selects the
            ' same rows as the Access WHERE clause: a link that is 0 or NULL.
            strSQL = "UPDATE ShipChemical SET ShipChemical.InnerPackaging_RowID = InnerPackaging.RowID " & _
                "FROM ShipChemical INNER JOIN InnerPackaging " & _
                "ON ShipChemical.RegType = InnerPackaging.RegType " & _
                "AND ShipChemical.CompanyID = InnerPackaging.CompanyID " & _
                "AND ShipChemical.InnerPackID = InnerPackaging.InnerPackID " & _
                "WHERE IsNull(ShipChemical.InnerPackaging_RowID,0) = 0"
            objCommonDB.ExecuteSQL(strSQL)

            ' REPLACE changes every occurrence in the value, not only the leading one.
            ' "PLASTICS BOX, PLASTICS BAG" becomes "PLASTIC BOX, PLASTIC BAG", whereas the
            ' Access form above changes only the prefix.
            strSQL = "UPDATE OuterPackaging SET OuterPack = REPLACE(OuterPack,'PLASTICS','PLASTIC') WHERE OuterPack Like 'PLASTICS%'"
            objCommonDB.ExecuteSQL(strSQL)
            ' The same REPLACE rewrite is applied to OuterPapers.
            strSQL = "UPDATE OuterPackaging SET OuterPapers = REPLACE(OuterPapers,'PLASTICS','PLASTIC') WHERE OuterPapers Like 'PLASTICS%'"
            objCommonDB.ExecuteSQL(strSQL)

        End If

        ' The backup connection is closed only after all sections have finished, because each
        ' nested loop above reads from it.
        objImportDB.CloseConnection()
        ' The object is released only after the connection is closed.
        objImportDB = Nothing
        ' The label reads "Done" before the completion message box appears.
        lblProgress.Text = "Done"
        Application.DoEvents()
        ' The completion message appears whether or not any section found rows to import.
        MsgBox("Restore Complete!", MsgBoxStyle.Exclamation, "Haz-Shipper")
        SetScreen(True)
        ' success is still True here, since only the decline branch and ImportError set it to
        ' False.
        Return success

' Reached by an explicit GoTo after a refused insert or a failed identity read, or by a runtime
' error raised while On Error GoTo ImportError is the active mode.
ImportError:
        ' The same message is shown whatever the cause, including a refused insert into a valid
        ' backup.
        MsgBox("Invalid Import File! Please select another file!", MsgBoxStyle.Critical, "Haz-Shipper")
        SetScreen(True)

        ' Setting success to False here is what makes the caller see the restore as failed.
        success = False

        ' Every way into ImportError comes after objImportDB was created above, so CloseConnection
        ' always has an object to act on.
        objImportDB.CloseConnection()
        objImportDB = Nothing
        Return success

    End Function

End Class
