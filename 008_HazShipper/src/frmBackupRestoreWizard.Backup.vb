' Backs up shipping data into a new Access file named by m_strFileName, inside the wizard form. It
' confirms the target with the user, copies a template database from the application folder to
' that path, then connects to the copy and fills it one table at a time through CopySQLData.
' Reference tables go first, then customers and shipments, then the tables keyed by ShipmentID.
' When chkBackupTemplatesOnly is checked, only template shipments and their child rows are copied.
' Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Partial Friend Class frmBackupRestoreWizard
    Inherits System.Windows.Forms.Form

    '##ModelId=3B5BEFD900AB

    Private Function BackupMDB() As Boolean
        ' Never assigned, so DefNullDate below receives the default Date value.
        Dim dtNull As Date
        Dim strTables() As String
        Dim oDB As CommonDBLayer.clsCommonDBLayer
        Dim strPath As String = Strings.Left(CurDir(), 1) & ":\HazShipper"

        ' The form is disabled before the handler is set up; every exit path below, including the
        ' error handler, calls SetScreen(True) again.
        SetScreen(False)
        On Error GoTo BackupMDB_Err
        ' The result is False only when the user declines a prompt; on an error the function
        ' rethrows instead of returning False.
        BackupMDB = True

        If MsgBox("Backup to " & m_strFileName & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Haz-Shipper") = MsgBoxResult.No Then
            BackupMDB = False
            SetScreen(True)
        Else
            ' Dir returns a non-empty name only when the file already exists.
            If Len(Dir(m_strFileName, FileAttribute.Normal)) > 0 Then
                If MsgBox("Overwrite the existing backup file?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Haz-Shipper") = MsgBoxResult.No Then
                    BackupMDB = False
                    SetScreen(True)
                    Exit Function
                End If
                ' The old backup is deleted so the FileCopy that follows writes a fresh copy.
                Kill(m_strFileName)
            End If

            lblProgress.Text = "Creating Database"
            Application.DoEvents()
            ' The destination starts as a copy of HazShipperBackup.mdb from the application
            ' folder, and the table copies below write into it.
            FileCopy(HazShipperCommon.AppPath() & "\HazShipperBackup.mdb", m_strFileName)

            ReDim strTables(12)
            strTables(0) = "Customers"
            strTables(1) = "Shipments"
            strTables(2) = "ShipPackage"
            strTables(3) = "ShipChemical"
            strTables(4) = "SpecialProvisions"
            strTables(5) = "ShipOverPack"
            strTables(6) = "TechnicalNames"
            strTables(7) = "Carriers"
            strTables(8) = "SecUsers"
            strTables(9) = "OuterPackaging"
            strTables(10) = "InnerPackaging"
            strTables(11) = "Company"
            strTables(12) = "Departments"

            ' The connection targets the new backup file rather than the live database.
            oDB = New CommonDBLayer.clsCommonDBLayer
            With oDB
                .ConnectionType = CommonDBLayer.clsCommonDBLayer.ConnectionTypeType.MSAccess
                .DefNullBoolean = False
                .DefNullNumeric = 0
                .DefNullString = ""
                .DefNullDate = dtNull
                .MSAccessDBName = m_strFileName
                .MSDBPassword = "<backup-db-password>"
            End With

            lblProgress.Text = "Copying Company Information"
            Application.DoEvents()
            ' Reference tables are copied before Customers and Shipments, and the tables keyed by
            ' ShipmentID come last.
            CopySQLData(oDB, "Company", False, "")

            lblProgress.Text = "Copying Departments Information"
            Application.DoEvents()
            CopySQLData(oDB, "Departments", False, "")

            lblProgress.Text = "Copying Technical Names"
            Application.DoEvents()
            CopySQLData(oDB, "TechnicalNames", False, "")

            lblProgress.Text = "Copying Carriers"
            Application.DoEvents()
            CopySQLData(oDB, "Carriers", False, "")

            lblProgress.Text = "Copying Outer Packing"
            Application.DoEvents()
            CopySQLData(oDB, "OuterPackaging", False, "")

            lblProgress.Text = "Copying Inner Packaging"
            Application.DoEvents()
            CopySQLData(oDB, "InnerPackaging", False, "")

            lblProgress.Text = "Copying Employees"
            Application.DoEvents()
            CopySQLData(oDB, "SecUsers", False, "")

            lblProgress.Text = "Copying Customers"
            Application.DoEvents()
            CopySQLData(oDB, "Customers", False, "")

            lblProgress.Text = "Copying Shipments"
            Application.DoEvents()
            ' Template-only mode keeps only shipments whose Template flag is non-zero.
            If chkBackupTemplatesOnly.Checked Then
                CopySQLData(oDB, "Shipments", False, "Shipments.Template <> 0")
            Else
                CopySQLData(oDB, "Shipments", False, "")
            End If

            lblProgress.Text = "Copying Packages"
            Application.DoEvents()
            If chkBackupTemplatesOnly.Checked Then
                ' The child-table filters repeat the Template condition as a subquery. If
                ' shipments 5 and 9 are templates, only packages with ShipmentID 5 or 9 are
                ' copied.
                CopySQLData(oDB, "ShipPackage", False, "ShipPackage.ShipmentID IN (SELECT Shipments.ShipmentID FROM Shipments WHERE Shipments.Template <> 0)")
            Else
                CopySQLData(oDB, "ShipPackage", False, "")
            End If

            lblProgress.Text = "Copying Materials"
            Application.DoEvents()
            If chkBackupTemplatesOnly.Checked Then
                CopySQLData(oDB, "ShipChemical", False, "ShipChemical.ShipmentID IN (SELECT Shipments.ShipmentID FROM Shipments WHERE Shipments.Template <> 0)")
            Else
                CopySQLData(oDB, "ShipChemical", False, "")
            End If

            lblProgress.Text = "Copying Special Provisions"
            Application.DoEvents()
            If chkBackupTemplatesOnly.Checked Then
                CopySQLData(oDB, "SpecialProvisions", True, "SpecialProvisions.ShipmentID IN (SELECT Shipments.ShipmentID FROM Shipments WHERE Shipments.Template <> 0)")
            Else
                CopySQLData(oDB, "SpecialProvisions", True, "")
            End If

            lblProgress.Text = "Copying Overpack"
            Application.DoEvents()
            If chkBackupTemplatesOnly.Checked Then
                CopySQLData(oDB, "ShipOverPack", True, "ShipOverPack.ShipmentID IN (SELECT Shipments.ShipmentID FROM Shipments WHERE Shipments.Template <> 0)")
            Else
                CopySQLData(oDB, "ShipOverPack", True, "")
            End If

            ' The connection is closed before the success message is shown.
            oDB.CloseConnection()
            lblProgress.Text = "Done"
            Application.DoEvents()
            MsgBox("Backup Complete!", MsgBoxStyle.Exclamation, "Haz-Shipper")
            SetScreen(True)
        End If
        Exit Function

BackupMDB_Err:
        ' The exception is captured first, so the cleanup calls that follow cannot replace it; it
        ' is then rethrown to the caller.
        Dim exErr As Exception = Err.GetException()
        SetScreen(True)
        ' oDB is still Nothing when the failure happens before it is created, for example during
        ' the file copy.
        If Not oDB Is Nothing Then oDB.CloseConnection()
        Throw exErr
    End Function

End Class
