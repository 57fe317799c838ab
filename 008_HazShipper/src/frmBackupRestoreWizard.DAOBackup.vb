' Backs up the signed-in company's data into a new Access file by copying a template database to
' the chosen path, rebuilding the field layout of 13 tables in it from the live database through
' DAO, and then filling each table. When the live store is Access, each backup table is linked
' into the live database under its name plus "X", and INSERT ... SELECT statements copy the rows
' filtered by company ID. For any other store, each table goes to CopySQLData with an optional
' WHERE filter. The links are dropped at the end and again on failure, and any error is rethrown
' after cleanup. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Partial Friend Class frmBackupRestoreWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the backup finishes and False when the user declines either prompt. Errors
    ''' are not turned into False; they are rethrown to the caller.
    ''' </summary>
    Private Function BackupMDB2() As Boolean
        Dim db As Object
        Dim tdf As Object
        Dim dbTemp As Object
        Dim tdfNew As Object
        Dim fld As Object
        Dim strSQL As String
        Dim tbls() As String
        Dim objWSObject As Object
        Dim dblWSDatabases As Object
        Dim ts As Integer
        Dim ti As Integer
        Dim strFnm As String
        Dim exErr As Exception

        ' The live database folder is built from the drive letter of the current directory, so a
        ' current directory of "D:\Work" gives "D:\HazShipper".
        strFnm = Strings.Left(CurDir(), 1) & ":\HazShipper"
        ' Every exit path below, including the error cleanup, calls SetScreen(True) to undo this
        ' call.
        SetScreen(False)
        On Error GoTo BackupMDB2_Err
        BackupMDB2 = True

        If MsgBox("Backup to " & m_strFileName & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Haz-Shipper") = MsgBoxResult.No Then
            BackupMDB2 = False
            SetScreen(True)
            Exit Function
        End If

        ' Dir returns an empty string when the file does not exist, so a length above zero means a
        ' backup is already at this path. It is deleted only after the user agrees to overwrite
        ' it.
        If Len(Dir(m_strFileName)) > 0 Then
            If MsgBox("Overwrite the existing backup file?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Haz-Shipper") = MsgBoxResult.No Then
                BackupMDB2 = False
                SetScreen(True)
                Exit Function
            End If

            Kill(m_strFileName)
        End If

        lblProgress.Text = "Creating Database"
        Application.DoEvents()

        ' The backup starts as a copy of the template file beside the application, and tables are
        ' then created inside it. If the template already held one of these table names, appending
        ' the TableDef would fail and jump to the cleanup.
        FileCopy(HazShipperCommon.AppPath() & "\HazShipperBackup.mdb", m_strFileName)

        ' ReDim tbls(12) gives 13 entries, indexes 0 to 12. This list drives schema creation, link
        ' creation and both link cleanups, while the row copies below follow their own fixed
        ' order.
        ReDim tbls(12)
        tbls(0) = "Customers"
        tbls(1) = "Shipments"
        tbls(2) = "ShipPackage"
        tbls(3) = "ShipChemical"
        tbls(4) = "SpecialProvisions"
        tbls(5) = "ShipOverPack"
        tbls(6) = "TechnicalNames"
        tbls(7) = "Carriers"
        tbls(8) = "SecUsers"
        tbls(9) = "OuterPackaging"
        tbls(10) = "InnerPackaging"
        tbls(11) = "Company"
        tbls(12) = "Departments"

        ' db is the live database, opened late-bound through the COM layer with a workgroup file
        ' and user credentials.
        objWSObject = CreateObject("CommonDBLayerCOM.clsCommonDBLayer")
        With objWSObject
            .ConnectionType = CommonDBLayer.clsCommonDBLayer.ConnectionTypeType.DAODatabaseConnection
            .MSAccessDBName = strFnm & "\HazShipper.mdb"
            .MSAccessSystemDB = HazShipperCommon.AppPath & "\HazShipper.mdw"
            .MSAccessUserID = "hazmat"
            .MSAccessPassword = "<ACCESS_DB_PASSWORD>"
            db = .DAODatabase
        End With
        ' dbTemp is the layer object for the backup file, which is opened with a database
        ' password. CopySQLData receives dbTemp, and dblWSDatabases is its DAO database.
        dbTemp = CreateObject("CommonDBLayerCOM.clsCommonDBLayer")
        With dbTemp
            .ConnectionType = CommonDBLayer.clsCommonDBLayer.ConnectionTypeType.DAODatabaseConnection
            .MSAccessDBName = m_strFileName
            .MSDBPassword = "<BACKUP_DB_PASSWORD>"
            dblWSDatabases = .DAODatabase
        End With

        ' Copies only the field definitions of each table (name, type, size, attributes, default,
        ' ordinal position and whether the field is required). The loop does not copy indexes or
        ' relations.
        For ts = 0 To UBound(tbls)
            tdf = db.TableDefs(tbls(ts))
            tdfNew = dblWSDatabases.CreateTableDef(tbls(ts))

            For ti = 0 To tdf.Fields.Count - 1
                fld = tdfNew.CreateField(tdf.Fields(ti).name, tdf.Fields(ti).Type, tdf.Fields(ti).Size)
                ' Text and memo fields in the backup are set to accept zero-length strings,
                ' whatever the source setting is, so empty strings in the copied rows can be
                ' stored.
                If fld.Type = dbMemo Or fld.Type = dbText Then
                    fld.AllowZeroLength = True
                End If
                fld.Attributes = tdf.Fields(ti).Attributes
                fld.DefaultValue = tdf.Fields(ti).DefaultValue
                fld.OrdinalPosition = tdf.Fields(ti).OrdinalPosition
                fld.Required = tdf.Fields(ti).Required
                tdfNew.Fields.Append(fld)
            Next ti
            dblWSDatabases.TableDefs.Append(tdfNew)
        Next ts

        If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
            For ts = 0 To UBound(tbls)
                ' A link left over from an earlier failed run would block CreateTableDef under the
                ' same name, so it is deleted first. Resume Next covers the usual case where no
                ' such link exists, and the handler is restored straight after.
                On Error Resume Next
                db.TableDefs.Delete(tbls(ts) & "X")
                On Error GoTo BackupMDB2_Err
                tdf = db.CreateTableDef(tbls(ts) & "X")
                With tdf
                    ' The link points at the backup file with its password, and SourceTableName
                    ' maps, for example, "CustomersX" in the live database to "Customers" in the
                    ' backup.
                    .Connect = ";DATABASE=" & m_strFileName & ";PWD=<BACKUP_DB_PASSWORD>;"
                    .SourceTableName = tbls(ts)
                End With
                db.TableDefs.Append(tdf)
                Application.DoEvents()
                db.TableDefs(tbls(ts) & "X").RefreshLink()
                objWSObject.Idle()
            Next ts
            Application.DoEvents()
        End If

        lblProgress.Text = "Copying Company Information"
        Application.DoEvents()
        If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
            ' Doubling single quotes keeps the company ID a single SQL literal, so an ID of A'B
            ' becomes 'A''B'. The statement runs against the live database, where CompanyX
            ' resolves through the link into the backup file.
            strSQL = "INSERT INTO CompanyX SELECT Company.* FROM Company WHERE CompanyID = '" & Replace(ProjectMain.Sys.objSecurity.CompanyID, "'", "''") & "'"
            ProjectMain.objCommonDB.ExecuteSQL(strSQL)
        Else
            ' The third argument to CopySQLData is True only for SpecialProvisions and
            ' ShipOverPack, and the fourth is a WHERE filter that is left empty here.
            CopySQLData(dbTemp, "Company", False, "")
        End If

        lblProgress.Text = "Copying Departments Information"
        Application.DoEvents()
        If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
            strSQL = "INSERT INTO DepartmentsX SELECT Departments.* FROM Departments WHERE CompanyID = '" & Replace(ProjectMain.Sys.objSecurity.CompanyID, "'", "''") & "'"
            ProjectMain.objCommonDB.ExecuteSQL(strSQL)
        Else
            CopySQLData(dbTemp, "Departments", False, "")
        End If

        lblProgress.Text = "Copying Technical Names"
        Application.DoEvents()
        If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
            ' Technical names and carriers are copied in full in both branches, with no company
            ' filter.
            strSQL = "INSERT INTO TechnicalNamesX SELECT TechnicalNames.* FROM TechnicalNames"
            ProjectMain.objCommonDB.ExecuteSQL(strSQL)
        Else
            CopySQLData(dbTemp, "TechnicalNames", False, "")
        End If

        lblProgress.Text = "Copying Carriers"
        Application.DoEvents()
        If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
            strSQL = "INSERT INTO CarriersX SELECT Carriers.* FROM Carriers"
            ProjectMain.objCommonDB.ExecuteSQL(strSQL)
        Else
            CopySQLData(dbTemp, "Carriers", False, "")
        End If

        lblProgress.Text = "Copying Outer Packing"
        Application.DoEvents()
        If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
            strSQL = "INSERT INTO OuterPackagingX SELECT OuterPackaging.* FROM OuterPackaging WHERE CompanyID = '" & Replace(ProjectMain.Sys.objSecurity.CompanyID, "'", "''") & "'"
            ProjectMain.objCommonDB.ExecuteSQL(strSQL)
        Else
            CopySQLData(dbTemp, "OuterPackaging", False, "")
        End If

        lblProgress.Text = "Copying Inner Packaging"
        Application.DoEvents()
        If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
            strSQL = "INSERT INTO InnerPackagingX SELECT InnerPackaging.* FROM InnerPackaging WHERE CompanyID = '" & Replace(ProjectMain.Sys.objSecurity.CompanyID, "'", "''") & "'"
            ProjectMain.objCommonDB.ExecuteSQL(strSQL)
        Else
            CopySQLData(dbTemp, "InnerPackaging", False, "")
        End If

        lblProgress.Text = "Copying Employees"
        Application.DoEvents()
        If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
            strSQL = "INSERT INTO SecUsersX SELECT SecUsers.* FROM SecUsers WHERE CompanyID = '" & Replace(ProjectMain.Sys.objSecurity.CompanyID, "'", "''") & "'"
            ProjectMain.objCommonDB.ExecuteSQL(strSQL)
        Else
            CopySQLData(dbTemp, "SecUsers", False, "")
        End If

        lblProgress.Text = "Copying Customers"
        Application.DoEvents()
        If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
            strSQL = "INSERT INTO CustomersX SELECT Customers.* FROM Customers WHERE CompanyID = '" & Replace(ProjectMain.Sys.objSecurity.CompanyID, "'", "''") & "'"
            ProjectMain.objCommonDB.ExecuteSQL(strSQL)
        Else
            CopySQLData(dbTemp, "Customers", False, "")
        End If

        lblProgress.Text = "Copying Shipments"
        Application.DoEvents()
        If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
            strSQL = "INSERT INTO ShipmentsX SELECT Shipments.* FROM Shipments WHERE Shipments.CompanyID = '" & Replace(ProjectMain.Sys.objSecurity.CompanyID, "'", "''") & "'"
            ProjectMain.objCommonDB.ExecuteSQL(strSQL)
        Else
            ' This branch filters on Template instead of company ID, with IsNull treating a
            ' missing Template as 0, so shipments whose Template is null or 0 are left out.
            CopySQLData(dbTemp, "Shipments", False, "IsNull(Shipments.Template,0) <> 0")
        End If

        lblProgress.Text = "Copying Packages"
        Application.DoEvents()
        If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
            ' ShipPackage has no company filter of its own here, so it joins to the live Shipments
            ' table and copies only packages of this company's shipments. The materials, special
            ' provisions and overpack copies below use the same pattern.
            strSQL = "INSERT INTO ShipPackageX SELECT ShipPackage.* FROM ShipPackage INNER JOIN Shipments ON Shipments.ShipmentID = ShipPackage.ShipmentID WHERE Shipments.CompanyID = '" & Replace(ProjectMain.Sys.objSecurity.CompanyID, "'", "''") & "'"
            ProjectMain.objCommonDB.ExecuteSQL(strSQL)
        Else
            ' The subquery keeps only child rows whose shipment passes the same Template filter
            ' used for Shipments, so packages match the shipments that were copied.
            CopySQLData(dbTemp, "ShipPackage", False, "ShipPackage.ShipmentID IN (SELECT Shipments.ShipmentID FROM Shipments WHERE IsNull(Shipments.Template,0) <> 0)")
        End If

        lblProgress.Text = "Copying Materials"
        Application.DoEvents()
        If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
            strSQL = "INSERT INTO ShipChemicalX SELECT ShipChemical.* FROM ShipChemical INNER JOIN Shipments ON Shipments.ShipmentID = ShipChemical.ShipmentID WHERE Shipments.CompanyID = '" & Replace(ProjectMain.Sys.objSecurity.CompanyID, "'", "''") & "'"
            ProjectMain.objCommonDB.ExecuteSQL(strSQL)
        Else
            CopySQLData(dbTemp, "ShipChemical", False, "ShipChemical.ShipmentID IN (SELECT Shipments.ShipmentID FROM Shipments WHERE IsNull(Shipments.Template,0) <> 0)")
        End If

        lblProgress.Text = "Copying Special Provisions"
        Application.DoEvents()
        If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
            strSQL = "INSERT INTO SpecialProvisionsX SELECT SpecialProvisions.* FROM SpecialProvisions INNER JOIN Shipments ON Shipments.ShipmentID = SpecialProvisions.ShipmentID WHERE Shipments.CompanyID = '" & Replace(ProjectMain.Sys.objSecurity.CompanyID, "'", "''") & "'"
            ProjectMain.objCommonDB.ExecuteSQL(strSQL)
        Else
            CopySQLData(dbTemp, "SpecialProvisions", True, "SpecialProvisions.ShipmentID IN (SELECT Shipments.ShipmentID FROM Shipments WHERE IsNull(Shipments.Template,0) <> 0)")
        End If

        lblProgress.Text = "Copying Overpack"
        Application.DoEvents()
        If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
            strSQL = "INSERT INTO ShipOverPackX SELECT ShipOverPack.* FROM ShipOverPack INNER JOIN Shipments ON Shipments.ShipmentID = ShipOverPack.ShipmentID WHERE Shipments.CompanyID = '" & Replace(ProjectMain.Sys.objSecurity.CompanyID, "'", "''") & "'"
            ProjectMain.objCommonDB.ExecuteSQL(strSQL)
        Else
            CopySQLData(dbTemp, "ShipOverPack", True, "ShipOverPack.ShipmentID IN (SELECT Shipments.ShipmentID FROM Shipments WHERE IsNull(Shipments.Template,0) <> 0)")
        End If

        ' Unlike the delete before each link was created, these deletes are not guarded. If one
        ' fails, control goes to the handler, which tries all the deletes again while ignoring
        ' errors.
        If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
            For ts = 0 To UBound(tbls)
                db.TableDefs.Delete(tbls(ts) & "X")
            Next ts
            objWSObject.Idle()
            Application.DoEvents()
        End If

        ' The backup database is closed before the live one.
        dblWSDatabases.Close()
        db.Close()

        lblProgress.Text = "Done"
        Application.DoEvents()

        MsgBox("Backup Complete!", MsgBoxStyle.Exclamation, "Haz-Shipper")

        SetScreen(True)
        Exit Function

' The exception is captured before Resume, because Resume clears the error state. After that, the
' cleanup runs as ordinary code with its own error mode.
BackupMDB2_Err:
        exErr = Err.GetException()
        Resume BackupMDB2_Cleanup
BackupMDB2_Cleanup:
        SetScreen(True)
        On Error Resume Next
        ' db is still Nothing if the failure came before the live database was opened, and in that
        ' case there are no links to remove. Resume Next lets links that were never created be
        ' skipped.
        If Not db Is Nothing Then
            If ProjectMain.Sys.DBType = CommonSystem.clsSystem.DBTypeType.dbACCESS Then
                For ts = 0 To UBound(tbls)
                    db.TableDefs.Delete(tbls(ts) & "X")
                Next ts
            End If
        End If
        If Not dblWSDatabases Is Nothing Then dblWSDatabases.Close()
        If Not db Is Nothing Then db.Close()
        On Error GoTo 0
        ' The original exception reaches the caller only after the screen is restored and both
        ' databases are closed.
        Throw exErr
    End Function

End Class
