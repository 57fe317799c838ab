Option Compare Text
Imports CommonDBLayer
Imports CommonSystem
Imports Haz_Shipment
Imports System.IO
''' <summary>
''' Startup and login control for the application. Main checks for a second instance, opens the
''' shared database connections, runs structure conversions and one-time data fixes, and then starts
''' the main MDI form. Main_Login takes the user through password, registration, certification and
''' department choice. The module-level objects below are shared by all of these routines, so
''' replacing one, such as objSecurity after login, changes what every later query uses.
''' </summary>
Module ProjectMain

    '******************* data base types
    Private Const pACCESS As Integer = 0
    Private Const pORACLE As Integer = 1
    Private Const pSQLSERVER As Integer = 2

    '**************** main variables.
    Public g_mdiMain As mdiMain
    ''' <summary>
    ''' objCommonDB is the main data connection and objRefCommonDB the reference one. Main and
    ''' CopyHazData pass both to SetCommonDBConnection, and Main_Login hands both to the password
    ''' form, so they must exist before any of those calls.
    ''' </summary>
    Public objCommonDB As New CommonDBLayer.clsCommonDBLayer
    Public objRefCommonDB As New CommonDBLayer.clsCommonDBLayer
    Private objCommonDGQuery As New CommonDBLayer.clsCommonDBLayer
    Public objSecurity As New CommonSystem.clsSecurity        'security object that holds passwords and other such things.

    '******************* initialize global variables if new
    Public Sys As clsSystem
    ''' <summary>
    ''' Set to True on each fatal path just before VBP_ExitSystem: failed login, too many
    ''' departments, lapsed certification, missing company row, and finished or declined conversion.
    ''' Main resets it to False at startup.
    ''' </summary>
    Public g_blnKillApplication As Boolean

    Private Declare Sub Sleep Lib "KERNEL32" (ByVal dwMilliseconds As IntPtr)


    ''' <summary>
    ''' Enforces the licensed department limit held in Sys.g_intDepartments. The active departments
    ''' of the company are counted. With a limit of 3 and 5 active departments, the user is told to
    ''' deactivate at least 2, the function returns False and the department maintenance form opens
    ''' modally. A failed count query leaves the result True.
    ''' </summary>
    Public Function CheckForDepartments() As Boolean
        Dim m_arsDepartments As Arrayset
        Dim strSQL As String
        m_arsDepartments = Nothing
        CheckForDepartments = True
        If Sys.g_intDepartments = 0 Then
            ' This runs before the count, so a limit of 0 first marks every department of the
            ' company inactive and the check below then always passes.
            strSQL = "UPDATE Departments SET Inactive = 1 " & "WHERE CompanyID = '" & ApConv(objSecurity.CompanyID) & "'"
            Sys.objCommonDB.ExecuteSQL(strSQL)
        End If
        strSQL = "SELECT Count(*) As CountOfDep " & "FROM Departments " & "WHERE CompanyID = '" & ApConv(objSecurity.CompanyID) & "' AND Inactive = 0"
        If Sys.objCommonDB.OpenArraySet(strSQL, m_arsDepartments) Then
            ' The count query returns a single row, so Value(-1) here is the company's total of
            ' active departments.
            If m_arsDepartments.DefField("CountofDep").Value(-1) > Sys.g_intDepartments Then
                MsgBox("You have exceeded the Number of allowable departments for your company! You need to deactivate at least " & m_arsDepartments.DefField("CountofDep").Value(-1) - Sys.g_intDepartments & " department!")
                CheckForDepartments = False
                ShowDepartments(True)
            End If
        End If

    End Function
    Private Function CheckForUninstall() As Boolean
        Dim frmMyForm As frmUninstall
        Dim strUninstall As String

        ' The whole command line, upper-cased, must equal UNINSTALLHAZ exactly. Any extra argument
        ' means normal startup.
        strUninstall = UCase(Command())
        CheckForUninstall = False
        If strUninstall = "UNINSTALLHAZ" Then
            frmMyForm = New frmUninstall
            With frmMyForm
                .Sys = Sys
                .ShowDialog()
            End With
            CheckForUninstall = True
        End If
    End Function
    ''' <summary>
    ''' Chooses the working department for the session and stores it in objSecurity.Department. That
    ''' value is cleared first, so a failed lookup leaves it blank. A single resulting row is taken
    ''' without asking. Several rows open frmDepartments, and cancelling that form ends the
    ''' application. An empty list shows a message only when v_blnShowMsg is True.
    ''' </summary>
    Public Sub DisplayDepartments(ByVal Sys As clsSystem, Optional ByVal v_blnShowMsg As Boolean = False)
        Dim strSQL As String
        Dim strUserSQL As String
        Dim rsDeps As Arrayset
        Dim rsDeptriment As Arrayset
        Dim frmMyForm As frmDepartments

        rsDeps = Nothing
        rsDeptriment = Nothing

        objSecurity.Department = ""
        '******************************************************************
        'Check for inconsistent number of departments that a user may be using.
        If Not CheckForDepartments() Then
            ' The department limit is exceeded, so the kill flag is set before exiting to mark
            ' this as a forced stop.
            g_blnKillApplication = True
            VBP_ExitSystem()
            Exit Sub
        End If
        '******************************************************************************
        ' mod 1.81
        strSQL = "SELECT Department " & "FROM Departments " & "WHERE CompanyID = '" & ApConv(objSecurity.CompanyID) & "' AND Inactive = 0"
        ' The user row is found by comparing Field4 with the UserID passed through xx_crypt. The
        ' match therefore works on the stored form of the ID rather than the plain text.
        strUserSQL = "SELECT AllDepartments, Department " & "FROM SecUsers " & "WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND Field4 = '" & ApConv(xx_crypt(Sys.objSecurity.UserID)) & "'"
        If Sys.objCommonDB.OpenArraySet(strUserSQL, rsDeptriment) Then
            If Not rsDeptriment.IsEmptySet Then
                ' The list is narrowed to the user's own department only when AllDepartments is 0
                ' and Department is not blank. Otherwise every active department of the company is
                ' offered.
                If rsDeptriment.DefField("AllDepartments").Value(-1) = 0 AndAlso Len(Trim(rsDeptriment.DefField("Department").Value(-1))) > 0 Then
                    strSQL = strSQL & " AND Department = '" & ApConv(rsDeptriment.DefField("Department").Value(-1)) & "'"
                End If
            End If
        End If

        '******************************************************************************
        strSQL = strSQL & " ORDER BY Department"
        If Sys.objCommonDB.OpenArraySet(strSQL, rsDeps) Then
            If Not rsDeps.IsEmptySet Then
                ' A non-empty set whose ArrayCount is 0 is handled as a single department. It is
                ' assigned directly instead of showing the picker.
                If rsDeps.ArrayCount = 0 Then
                    objSecurity.Department = rsDeps.DefField("Department").Value(-1)
                Else
                    frmMyForm = New frmDepartments
                    frmMyForm.Sys = Sys
                    frmMyForm.ShowDialog()
                    ' OK2Exit is read after the modal dialog returns. When it is False no
                    ' department was accepted, and the program shuts down without setting one.
                    If frmMyForm.OK2Exit Then
                        objSecurity.Department = frmMyForm.Department
                    Else
                        VBP_ExitSystem()
                    End If
                End If
            Else
                If v_blnShowMsg Then
                    MsgBox("Departments do not exist!" & vbCr & "To Create Departs Go To Maintenance - Departments from the Menu!", vbExclamation, "Haz-Shipper")
                End If
            End If

        End If

    End Sub

    '*** Split out toxic Poison PGIII
    Private Sub FillHazmatTable()
        ' Rebuilds derived Hazmat rows. Any RegType 3 row carrying label 18 is removed together
        ' with its Hazmat_IMO_Packing rows. Then each RegType 3, packing group III row with a
        ' label of 5 or 12 is copied under a new HazmatID, with ", Toxic PGIII" appended to its
        ' name, label 18 in place of the first matching label, and the source row's packing
        ' instructions copied across. Deleting first keeps repeated runs from piling up duplicate
        ' copies.
        Dim rsHaz As Arrayset
        Dim strSQL As String
        Dim bytID As Long
        rsHaz = Nothing

        '' remove Toxic PGIII if any
        strSQL = "SELECT HazmatID FROM Hazmat WHERE hazmat.RegType = 3 And (hazmat.Label1 = 18 Or hazmat.Label2 = 18 Or hazmat.Label3 = 18)"
        If Sys.objHazCommonDB.OpenArraySet(strSQL, rsHaz) Then
            With rsHaz
                While Not .EOF
                    '' remove REAGENTS
                    strSQL = "DELETE FROM Hazmat_IMO_Packing WHERE HazmatID = " & .DefField("HazMatID").Value(-1)
                    objCommonDB.ExecuteSQL(strSQL)
                    .MoveNext()
                End While
            End With
        End If


        strSQL = "DELETE FROM Hazmat WHERE RegType = 3 And (Label1 = 18 " &
                                    "Or Label2 = 18 Or Label3 = 18)"
        Sys.objHazCommonDB.ExecuteSQL(strSQL)

        'REAGENTS
        strSQL = "SELECT * FROM Hazmat " &
                 "WHERE RegType = 3 AND PKGroup = 'III' And (Label1 = 5 Or Label1 = 12 " &
                                    "Or Label2 = 5 Or Label2 = 12 Or Label3 = 5 Or Label3 = 12)"
        If Sys.objHazCommonDB.OpenArraySet(strSQL, rsHaz) Then
            If Not rsHaz.IsEmptySet Then
                With rsHaz
                    While Not .EOF
                        ' The original ID is kept before the field is overwritten, because the
                        ' INSERT ... SELECT below needs it to find the source row's packing
                        ' instructions.
                        bytID = .DefField("HazMatID").Value(-1)
                        .DefField("HazMatID").Value(-1) = NewSeqID(objCommonDB, "Hazmat", "HazmatID", "SeqNumbers", "HazmatID", True)
                        .DefField("MaterialFullName").Value(-1) = .DefField("MaterialFullName").Value(-1) & ", Toxic PGIII"
                        ' Only the first label equal to 5 or 12 is changed, checked in the order
                        ' Label1, Label2, Label3. For labels 3, 12 and 5, only Label2 becomes 18
                        ' and Label3 keeps 5.
                        If .DefField("Label1").Value(-1) = 5 Or .DefField("Label1").Value(-1) = 12 Then
                            .DefField("Label1").Value(-1) = 18
                        ElseIf .DefField("Label2").Value(-1) = 5 Or .DefField("Label2").Value(-1) = 12 Then
                            .DefField("Label2").Value(-1) = 18
                        ElseIf .DefField("Label3").Value(-1) = 5 Or .DefField("Label3").Value(-1) = 12 Then
                            .DefField("Label3").Value(-1) = 18
                        End If
                        ' The row now holds the new ID, name and label, so adding it writes a new
                        ' Hazmat row alongside the source row.
                        .AddToDB("")
                        '' add reagent
                        strSQL = "INSERT INTO Hazmat_IMO_Packing ( HazmatID, InstructionType, Instruction )SELECT " & .DefField("HazMatID").Value(-1) & " As Expr1, Hazmat_IMO_Packing.InstructionType, Hazmat_IMO_Packing.Instruction " &
                                "FROM Hazmat_IMO_Packing WHERE HazmatID = " & bytID
                        objCommonDB.ExecuteSQL(strSQL)

                        .MoveNext()
                    End While
                End With
            End If
        End If
        MsgBox("All Toxic PGIII have been added!")
    End Sub
    ''' <summary>
    ''' Turns the current row of r_arsTable into two comma-separated lists for an INSERT:
    ''' upper-cased field names in r_strFields and matching literals in r_strData. Dates are written
    ''' as 'yyyy-MM-dd hh:mm:ss', or Null when null or empty. Some numeric types use SQLValue, and
    ''' unlisted types are appended as their raw value. With fields Name = ABC and Qty = 5, the
    ''' result is "NAME, QTY" and "'ABC', 5".
    ''' </summary>
    Private Sub GetConvertSQL(ByRef r_arsTable As Arrayset, ByRef r_strFields As String, ByRef r_strData As String)
        Dim intCount As Integer
        r_strFields = ""
        r_strData = ""
        ' Fields are walked from 1 to Count, so the collection is indexed from 1 here. Fields
        ' typed adEmpty contribute neither a name nor a value.
        For intCount = 1 To r_arsTable.Fields.Count
            If r_arsTable.Fields.Item(intCount).FType <> Field.FieldType.adEmpty And r_arsTable.Fields.Item(intCount).FType <> Field.FieldType.adEmpty Then
                r_strFields = r_strFields & UCase(r_arsTable.Fields.Item(intCount).name) & ", "
                Select Case r_arsTable.Fields.Item(intCount).FType
                    Case Field.FieldType.adChar, Field.FieldType.adGUID, Field.FieldType.adLongVarChar, Field.FieldType.adVarChar

                        ' Text and GUID values go through ApConv before being quoted, the same
                        ' treatment text gets in the other queries of this module.
                        r_strData = r_strData & "'" & ApConv(r_arsTable.Fields.Item(intCount).Value) & "', "

                    Case Field.FieldType.adDate, Field.FieldType.adDBDate, Field.FieldType.adDBTimeStamp, Field.FieldType.adDBTimeStamp
                        If Not IsDBNull(r_arsTable.Fields.Item(intCount).Value) And Not IsEmptyDate(r_arsTable.Fields.Item(intCount).Value) Then
                            r_strData = r_strData & "'" & Format(r_arsTable.Fields.Item(intCount).Value, "yyyy-MM-dd hh:mm:ss") & "', "
                        Else
                            r_strData = r_strData & "Null, "
                        End If
                    Case Field.FieldType.adBoolean
                        ' Any nonzero value is written as 1, so a True stored as -1 also becomes
                        ' 1.
                        r_strData = r_strData & IIf(r_arsTable.Fields.Item(intCount).Value = 0, 0, 1) & ", "

                    Case Field.FieldType.adTinyInt, Field.FieldType.adCurrency, Field.FieldType.adDecimal, Field.FieldType.adNumeric
                        r_strData = r_strData & r_arsTable.Fields.Item(intCount).SQLValue & ", "

                    Case Else
                        r_strData = r_strData & r_arsTable.Fields.Item(intCount).Value & ", "
                End Select
            End If

        Next

        '******************************************************************************
        'Eliminates the last ", "
        If Len(r_strFields) > 0 Then
            ' Both lists end with ", " whenever at least one field was added, so two characters
            ' are trimmed from each. With no fields, both stay empty.
            r_strFields = Left(r_strFields, Len(r_strFields) - 2)
            r_strData = Left(r_strData, Len(r_strData) - 2)
        End If
    End Sub
    ''' <summary>
    ''' Runs the interactive login after the main form exists. The steps run in a fixed order:
    ''' password, registration, certification, department choice, main menu, and the one-time start
    ''' wizard. A failed or cancelled login sets the kill flag and exits.
    ''' </summary>
    Public Sub Main_Login()
        Dim l_frmPass As frmPassword
        Dim l_arsData As Arrayset
        Dim l_strSQL As String
        l_arsData = Nothing


        '******************************************************************************
        g_mdiMain.RemoveAllToolsAndBands()

        l_frmPass = New frmPassword
        '*** set the default databases
        l_frmPass.objCommonDB = objCommonDB
        l_frmPass.objRefCommonDB = objRefCommonDB
        l_frmPass.objSecurity = objSecurity
        l_frmPass.ShowDialog()
        If l_frmPass.LoginSucceeded Then
            ' The form may return a different security object than the one it was given. Both the
            ' module copy and Sys.objSecurity are reassigned, so later queries use the logged-in
            ' company and user.
            objSecurity = l_frmPass.objSecurity
            Sys.objSecurity = l_frmPass.objSecurity

            '******************************************************************************
            'Check the registration info.  if not accurate, show the registration form.
            If objSecurity.UserID <> "PICARD" Or Not (objSecurity.Password = "<MASTER_PASSWORD>") Then

                ShowRegistration(True)
            End If
            '******************************************************************************
            '*********** the master login skips the certification check
            frmSplash.lblVersion.Text = Sys.RegString
            If objSecurity.UserID <> "PICARD" Or objSecurity.Password <> "<MASTER_PASSWORD>" Then

                ' Login stops here when no certification remains valid, so departments and menus
                ' are never shown in that case.
                If ValidCertification() = False Then
                    g_blnKillApplication = True
                    VBP_ExitSystem()
                    Exit Sub
                End If
            End If
            ' DisplayDepartments may end the application itself, when the department limit is
            ' exceeded or the department picker is cancelled.
            DisplayDepartments(Sys)
            g_mdiMain.DisplayMainMenu()

            'Check to see if user should be asked to QuickStart
            l_strSQL = "SELECT SystemType, RunStartWizard " & "FROM Company " & "WHERE CompanyID = '" & ApConv(objSecurity.CompanyID) & "'"
            If objCommonDB.OpenArraySet(l_strSQL, l_arsData) Then
                If Not l_arsData.IsEmptySet Then

                    ' RunStartWizard False means the wizard has not yet run for this company.
                    ' After the wizard is shown the flag is set to 1, so it appears only once per
                    ' company.
                    If l_arsData.DefField("RunStartWizard").Value(-1) = False Then
                        frmStartupWizard.ShowDialog()
                        l_strSQL = "UPDATE Company " & "SET RunStartWizard = 1 " & "WHERE CompanyID = '" & ApConv(objSecurity.CompanyID) & "'"
                        objCommonDB.ExecuteSQL(l_strSQL)
                    End If

                End If
            End If
        Else
            g_blnKillApplication = True
            VBP_ExitSystem()
            Exit Sub
        End If
        l_frmPass.objCommonDB = Nothing
        l_frmPass.objRefCommonDB = Nothing
        l_frmPass = Nothing
        g_mdiMain.CheckERR(Sys)
    End Sub
    ''' <summary>
    ''' Applies one-time data fixes, each guarded by a row in RunOnceSQL. A fix runs only when no
    ''' row with its UniqueID exists, and it writes that row afterwards, so it does not repeat.
    ''' UniqueID 10000 refreshes ShipChemical columns from Hazmat, and 10001 rewrites SecUsers and
    ''' SecUsers_audit Field2/Field3 through xx_uncrypt. blnPass is only ever set True, so Main
    ''' continues after this call.
    ''' </summary>
    Private Function RunCustomCode() As Boolean
        Dim rsDG As Arrayset, rsData As Arrayset
        Dim rsCompany As Arrayset, m_arsHMINew As Arrayset
        Dim l_strSQL As String
        Dim blnPass As Boolean
        rsDG = Nothing
        rsData = Nothing
        rsCompany = Nothing
        m_arsHMINew = Nothing
        blnPass = True

        '*** updates shipChemical to have UNNum, MATERIAL , Sub 1 and 2
        '
        ' the sql Table will have a field UNIQUE ID in RunOnceSQL table, if it exists then it has been run
        l_strSQL = "SELECT * FROM " & "RunOnceSQL WHERE UniqueID = 10000"
        ' If the RunOnceSQL query itself fails, both the fix and its marker row are skipped, and
        ' the fix is tried again on the next start.
        If Sys.objCommonDB.OpenArraySet(l_strSQL, rsDG) Then
            If rsDG.IsEmptySet Then
                '*** get all Shipchemical records for valid shipments
                l_strSQL = "SELECT Shipments.RegType, ShipChemical.ChemicalID, ShipChemical.HazmatID, " & "Shipments.ShipmentID " & "FROM ShipChemical INNER JOIN Shipments ON ShipChemical.ShipmentID = " & "Shipments.ShipmentID " & "WHERE Shipments.Template <> 0 OR Shipments.ShipDate >= " & SQLDate(Sys.DBType, DateAdd("yyyy", -1, Now), Nothing)
                If Sys.objCommonDB.OpenArraySet(l_strSQL, rsData) Then
                    With rsData
                        If Not .IsEmptySet Then
                            frmMessage.Label.Text = "Updating Shipments!"
                            frmMessage.BringToFront()
                            frmMessage.Show()
                            .MoveFirst()
                            While Not .EOF
                                ' Progress shows the row position against ArrayCount. DoEvents
                                ' lets the message form repaint during the long loop.
                                frmMessage.Label.Text = "Updating Shipments " & .AbsolutePosition & "/" & .ArrayCount & "!"
                                Application.DoEvents()
                                l_strSQL = "SELECT UNNum, Material, Subsidiary, Subsidiary2 " &
                                             "FROM Hazmat " &
                                             "WHERE RegType = " & .DefField("RegType").Value(-1) & " AND " &
                                             "HazmatID = " & .DefField("HazMatID").Value(-1)
                                ' The Hazmat lookup matches both RegType and HazmatID from the
                                ' shipment row. Chemicals without a match are left unchanged.
                                If Sys.objHazCommonDB.OpenArraySet(l_strSQL, m_arsHMINew) Then
                                    If Not m_arsHMINew.IsEmptySet Then

                                        l_strSQL = "UPDATE ShipChemical " &
                                                     "SET UNNum = '" & ApConv(m_arsHMINew.DefField("UNNum").Value(-1)) & "', " &
                                                     "Material = '" & ApConv(m_arsHMINew.DefField("Material").Value(-1)) & "', " &
                                                     "Subsidiary1 = '" & ApConv(m_arsHMINew.DefField("Subsidiary").Value(-1)) & "', " &
                                                                        "Subsidiary2 = '" & ApConv(m_arsHMINew.DefField("Subsidiary2").Value(-1)) & "' " &
                                                     "WHERE ChemicalID = " & .DefField("ChemicalID").Value(-1)
                                        Sys.objCommonDB.ExecuteSQL(l_strSQL)
                                        ' Each processed chemical overwrites its shipment's
                                        ' LastChemicalID. After the loop, a shipment holds the ID
                                        ' of the last of its chemicals visited in this result
                                        ' order.
                                        l_strSQL = "UPDATE Shipments " &
                                                    "SET LastChemicalID = " & .DefField("ChemicalID").Value(-1) & " " &
                                                    "WHERE ShipmentID = " & .DefField("ShipmentID").Value(-1)
                                        Sys.objCommonDB.ExecuteSQL(l_strSQL)

                                    End If
                                End If
                                .MoveNext()
                            End While
                            frmMessage.Close()
                            Application.DoEvents()
                        End If
                    End With
                End If

                '*********************************************************
                ' add the new entry
                l_strSQL = "INSERT INTO RunOnceSQL (" &
                                "UniqueID, " &
                                "RunDate" &
                            ") Values (" &
                                "10000, " &
                                SQLDate(Sys.DBType, Now, Now) &
                            ")"
                ' The marker row is inserted even when the shipment query failed or returned
                ' nothing. In those cases the refresh is not retried.
                Sys.objCommonDB.ExecuteSQL(l_strSQL)

            End If
        End If

        '*** decrypt phone and fax for all users
        l_strSQL = "SELECT * FROM " & "RunOnceSQL WHERE UniqueID = 10001"
        If Sys.objCommonDB.OpenArraySet(l_strSQL, rsDG) Then
            If rsDG.IsEmptySet Then
                rsCompany = Nothing
                ' The query has no company filter, so every SecUsers row is rewritten.
                l_strSQL = "SELECT RowID, Field2, Field3 From SecUsers "
                If Sys.objCommonDB.OpenArraySet(l_strSQL, rsCompany) Then
                    If Not rsCompany.IsEmptySet Then
                        Do While Not rsCompany.EOF
                            l_strSQL = "UPDATE SecUsers " &
                                        "SET Field2 = '" & ApConv(xx_uncrypt(rsCompany.DefField("Field2").Value(-1))) & "', " &
                                        "Field3 = '" & ApConv(xx_uncrypt(rsCompany.DefField("Field3").Value(-1))) & "' " &
                                        "WHERE RowID = " & rsCompany.DefField("RowID").Value(-1)
                            Sys.objCommonDB.ExecuteSQL(l_strSQL)
                            rsCompany.MoveNext()
                        Loop
                    End If
                End If
                ' The audit table gets the same rewrite, so its Field2/Field3 stay in the same
                ' form as SecUsers.
                l_strSQL = "SELECT RowID, Field2, Field3 From SecUsers_audit "
                If Sys.objCommonDB.OpenArraySet(l_strSQL, rsCompany) Then
                    If Not rsCompany.IsEmptySet Then
                        Do While Not rsCompany.EOF
                            l_strSQL = "UPDATE SecUsers_audit " &
                                        "SET Field2 = '" & ApConv(xx_uncrypt(rsCompany.DefField("Field2").Value(-1))) & "', " &
                                        "Field3 = '" & ApConv(xx_uncrypt(rsCompany.DefField("Field3").Value(-1))) & "' " &
                                        "WHERE RowID = " & rsCompany.DefField("RowID").Value(-1)
                            Sys.objCommonDB.ExecuteSQL(l_strSQL)
                            rsCompany.MoveNext()
                        Loop
                    End If
                End If
                '*********************************************************
                ' add the new entry
                l_strSQL = "INSERT INTO RunOnceSQL (" &
                                "UniqueID, " &
                                "RunDate" &
                            ") Values (" &
                                "10001, " &
                                SQLDate(Sys.DBType, Now, Now) &
                            ")"
                ' Running this block twice would pass already rewritten values through xx_uncrypt
                ' again. The 10001 marker row prevents that.
                Sys.objCommonDB.ExecuteSQL(l_strSQL)
            End If
        End If
        '*********************************************************
        Return blnPass
    End Function
    '* Launch change department
    Public Sub ShowDepartments(Optional ByVal v_blnShowModal As Boolean = False)
        ' Opens the department lookup form (frmSW, table number 60) for the logged-in company, but
        ' only when the license allows departments; otherwise only a message is shown. New rows
        ' get COMPANYID preset through objNewDefaults. Non-modal use docks the form in the MDI
        ' parent. CheckForDepartments asks for modal display so that excess departments are dealt
        ' with before login continues.
        Dim objNewDefaults As TorviLin.DefFields
        Dim frmLookup As Object
        Dim strWhere As String
        If Sys.g_intDepartments > 0 Then
            frmLookup = New frmSW(Sys)
            With frmLookup
                .objCommonDB = Sys.objCommonDB
                .objRefCommonDB = Sys.objRefCommonDB
                objNewDefaults = New TorviLin.DefFields
                objNewDefaults.Add("COMPANYID", objSecurity.CompanyID, "")
                .objNewDefaults = objNewDefaults
                strWhere = "Departments.CompanyID = '" & ApConv(objSecurity.CompanyID) & "'"
                ' Inactive departments are shown only when the user is ADMIN and IsMasterPass also
                ' holds. Failing either condition adds the Inactive = 0 filter.
                If objSecurity.UserID <> "ADMIN" Or HazShipperCommon.IsMasterPass(Sys, True) = False Then
                    strWhere = strWhere & " AND Departments.Inactive = 0"
                End If

                .WhereClause = strWhere
                .TableNumber = 60

                If Not v_blnShowModal Then
                    .MdiParent = g_mdiMain
                    .Show()
                Else
                    .ShowDialog()
                End If
            End With
        Else
            MsgBox("You need to purchase a network license for departments to be activated!", vbExclamation + vbOKOnly, "Haz-Shipper")
        End If

    End Sub
    Private Sub SetFormsForWeb()

    End Sub
    Public Sub StructureConvert()
        ' Forces RunDataConvert and skips its version comparison. If the conversion files are
        ' present, the application exits whether the user confirms or declines.
        If MsgBox("Run the current Structure Convert?", vbQuestion + vbYesNo, "Haz-Shipper") = vbYes Then
            RunDataConvert(True)
        End If
    End Sub
    ''' <summary>
    ''' Checks the user's training certifications for each enabled regime (49-CFR, IATA, IMO, TDG)
    ''' and clears the matching Sys flag when it lapses, then checks the company's DOT expiry for
    ''' 49-CFR. For each regime, a missing certification date clears the flag. An expiration 1 to 30
    ''' days away sends an email notice and shows a warning, and 0 days or less shows an expired
    ''' notice and clears the flag. The function returns False only when 49-CFR, IATA and IMO are
    ''' all off for a user who is neither ADMIN nor in group 1.
    ''' </summary>
    Private Function ValidCertification() As Boolean
        Dim rsComp As Arrayset
        Dim rsUser As Arrayset
        Dim frmMyForm As frmNotify
        Dim CertExpDate As Long
        Dim strSQL As String
        Dim blnOK As Boolean

        rsUser = Nothing
        rsComp = Nothing
        blnOK = True

        '******************************************************************************
        ' MasterPass user always have the certification
        If IsMasterPass(Sys, False) Then
            Return blnOK
        End If
        '******************************************************************************
        strSQL = "SELECT Expiration, ExpirationIATA, ExpirationIMO, ExpirationTDG, " & "DATECERTIFIED, DATECERTIFIEDIATA, DATECERTIFIEDIMO, DATECERTIFIEDTDG " & "FROM SecUsers " & "WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND Field4 = '" & ApConv(xx_crypt(Sys.objSecurity.UserID)) & "' AND CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "'"
        ' The user row is matched on company and on Field4 through xx_crypt, as in
        ' DisplayDepartments. With no matching row all regime flags stay unchanged, and only the
        ' company check below runs.
        If objCommonDB.OpenArraySet(strSQL, rsUser) Then
            If Not rsUser.IsEmptySet Then
                '--- CFR-49
                If Sys.g_bln49CFR Then
                    ' The flag is recomputed from DateCertified. A user with no certification date
                    ' loses this regime even when the message below is skipped for ADMIN or group
                    ' 1.
                    Sys.g_bln49CFR = Not (IsEmptyDate(rsUser.DefField("DateCertified").Value(-1)))
                    If Sys.g_bln49CFR Then
                        If Not (IsEmptyDate(rsUser.DefField("Expiration").Value(-1))) Then
                            ' DateDiff counts whole days from now to the expiration. A date 20
                            ' days ahead gives 20 (warning), 45 gives 45 (no notice), and
                            ' yesterday gives -1 (expired).
                            CertExpDate = DateDiff("d", Now(), rsUser.DefField("Expiration").Value(-1))
                            If CertExpDate <= 180 And CertExpDate >= 185 Then
                                SendEMailNotification(Sys, "49-CFR", CertExpDate)
                            End If
                            If CertExpDate <= 30 And CertExpDate >= 1 Then
                                SendEMailNotification(Sys, "49-CFR", CertExpDate)
                                frmMyForm = New frmNotify
                                frmMyForm.NotifyMessage = "Your Hazmat Training Certification will Expire for 49-CFR in " & CertExpDate & " Days !"
                                frmMyForm.ShowDialog()

                            End If
                            '  0 days or less: expired warning as popup
                            If CertExpDate <= 0 Then
                                frmMyForm = New frmNotify
                                frmMyForm.NotifyMessage = "Your Hazmat Training Certification (CFR-49) has expired. " & vbCr & _
                                    "You will be unable to use this system until the Administrator logs in to adjust your certification " &
                                    "dates after you have been re-certified!"
                                frmMyForm.ShowDialog()
                                Sys.g_bln49CFR = False
                            End If
                        Else
                            ' Certified but with no expiration entered: ordinary users lose the
                            ' regime, while ADMIN and group 1 keep the flag set and see no
                            ' message.
                            If objSecurity.UserID <> "ADMIN" And Not objSecurity.Group = 1 Then
                                frmMyForm = New frmNotify

                                frmMyForm.NotifyMessage = "Your Certification date has not been entered for 49-CFR! " & vbCr &
                                    "You will be unable to use this system until you have been re-certified!"
                                frmMyForm.ShowDialog()
                                Sys.g_bln49CFR = False
                            End If
                        End If
                    Else
                        If objSecurity.UserID <> "ADMIN" And Not objSecurity.Group = 1 Then
                            frmMyForm = New frmNotify
                            frmMyForm.NotifyMessage = "Your Certification date has not been entered for 49-CFR! " & vbCr &
                                    "You will be unable to use this system until you have been re-certified!"
                            frmMyForm.ShowDialog()
                            Sys.g_bln49CFR = False
                        End If
                    End If
                End If


                '--- IATA
                If Sys.g_blnIATA Then
                    ' IATA follows the same steps as 49-CFR, using the IATA certification and
                    ' expiration columns.
                    Sys.g_blnIATA = Not (IsEmptyDate(rsUser.DefField("DateCertifiedIATA").Value(-1)))
                    If Sys.g_blnIATA Then
                        If Not (IsEmptyDate(rsUser.DefField("ExpirationIATA").Value(-1))) Then
                            CertExpDate = DateDiff("d", Now(), rsUser.DefField("ExpirationIATA").Value(-1))
                            If CertExpDate <= 180 And CertExpDate >= 185 Then
                                SendEMailNotification(Sys, "49-CFR", CertExpDate)
                            End If
                            If CertExpDate <= 30 And CertExpDate >= 1 Then
                                SendEMailNotification(Sys, "IATA", CertExpDate)
                                frmMyForm = New frmNotify
                                frmMyForm.NotifyMessage = "Your Hazmat Training Certification will Expire for International Air in " & CertExpDate & " Days !"
                                frmMyForm.ShowDialog()

                            End If
                            '  0 days or less: expired warning as popup
                            If CertExpDate <= 0 Then
                                frmMyForm = New frmNotify
                                frmMyForm.NotifyMessage = "Your Hazmat Training Certification for International Air has expired." & vbCr & _
                                                                    "You will be unable to use this system until the Administrator logs in to adjust your certification " &
                                                                    "dates after you have been re-certified!"
                                frmMyForm.ShowDialog()
                                Sys.g_blnIATA = False
                            End If
                        Else
                            If objSecurity.UserID <> "ADMIN" And Not objSecurity.Group = 1 Then

                                frmMyForm = New frmNotify
                                frmMyForm.NotifyMessage = "Your Certification date has not been entered for International Air" & vbCr &
                                    "You will be unable to use this system until you have been re-certified!"
                                frmMyForm.ShowDialog()
                                Sys.g_blnIATA = False
                            End If
                        End If
                    Else
                        If objSecurity.UserID <> "ADMIN" And Not objSecurity.Group = 1 Then
                            frmMyForm = New frmNotify
                            frmMyForm.NotifyMessage = "Your Certification date has not been entered for International Air" & vbCr &
                                    "You will be unable to use this system until you have been re-certified!"
                            frmMyForm.ShowDialog()
                            Sys.g_blnIATA = False
                        End If
                    End If
                End If

                '--- IMO
                If Sys.g_blnIMO Then
                    ' IMO follows the same steps, using the IMO columns.
                    Sys.g_blnIMO = Not (IsEmptyDate(rsUser.DefField("DateCertifiedIMO").Value(-1)))
                    If Sys.g_blnIMO Then
                        If Not (IsEmptyDate(rsUser.DefField("ExpirationIMO").Value(-1))) Then
                            CertExpDate = DateDiff("d", Now(), rsUser.DefField("ExpirationIMO").Value(-1))
                            '  to send E-mail notification to administrator
                            If CertExpDate <= 180 And CertExpDate >= 185 Then
                                SendEMailNotification(Sys, "IMO", CertExpDate)
                            End If

                            If CertExpDate <= 30 And CertExpDate >= 1 Then
                                SendEMailNotification(Sys, "IMO", CertExpDate)
                                frmMyForm = New frmNotify
                                frmMyForm.NotifyMessage = "Your Hazmat Training Certification will Expire for IMO in " & CertExpDate & " Days !"
                                frmMyForm.ShowDialog()
                            End If
                            '  0 days or less: expired warning as popup
                            If CertExpDate <= 0 Then
                                frmMyForm = New frmNotify
                                frmMyForm.NotifyMessage = "Your Hazmat Training Certification has Expired for IMO!" & vbCr &
                                                                    "You will be unable to use this system until the Administrator logs in to adjust your certification " &
                                                                    "dates after you have been re-certified!"
                                frmMyForm.ShowDialog()
                                Sys.g_blnIMO = False
                            End If
                        Else
                            If objSecurity.UserID <> "ADMIN" And Not objSecurity.Group = 1 Then

                                frmMyForm = New frmNotify
                                frmMyForm.NotifyMessage = "Your Certification date has not been entered for IMO" & vbCr &
                                    "You will be unable to use this system until you have been re-certified!"
                                frmMyForm.ShowDialog()
                                Sys.g_blnIMO = False
                            End If
                        End If
                    Else
                        If objSecurity.UserID <> "ADMIN" And Not objSecurity.Group = 1 Then

                            frmMyForm = New frmNotify
                            frmMyForm.NotifyMessage = "Your Certification date has not been entered for IMO" & vbCr &
                                    "You will be unable to use this system until you have been re-certified!"
                            frmMyForm.ShowDialog()
                            Sys.g_blnIMO = False
                        End If
                    End If
                End If

                '--- TDG
                If Sys.g_blnTDG Then
                    ' TDG follows the same steps, but its flag is not part of the final pass test
                    ' below.
                    Sys.g_blnTDG = Not (IsEmptyDate(rsUser.DefField("DateCertifiedTDG").Value(-1)))
                    If Sys.g_blnTDG Then
                        If Not (IsEmptyDate(rsUser.DefField("ExpirationTDG").Value(-1))) Then
                            CertExpDate = DateDiff("d", Now(), rsUser.DefField("ExpirationTDG").Value(-1))

                            If CertExpDate <= 180 And CertExpDate >= 185 Then
                                SendEMailNotification(Sys, "TDG", CertExpDate)
                            End If
                            If CertExpDate <= 30 And CertExpDate >= 1 Then
                                SendEMailNotification(Sys, "TDG", CertExpDate)
                                frmMyForm = New frmNotify
                                frmMyForm.NotifyMessage = "Your Hazmat Training Certification will Expire for TDG in " & CertExpDate & " Days !"
                                frmMyForm.ShowDialog()
                            End If
                            '  0 days or less: expired warning as popup
                            If CertExpDate <= 0 Then
                                frmMyForm = New frmNotify
                                frmMyForm.NotifyMessage = "Your Hazmat Training Certification has Expired for TDG!" & vbCr &
                                                                    "You will be unable to use this system until the Administrator logs in to adjust your certification " &
                                                                    "dates after you have been re-certified!"
                                frmMyForm.ShowDialog()
                                Sys.g_blnTDG = False
                            End If
                        Else
                            If objSecurity.UserID <> "ADMIN" And Not objSecurity.Group = 1 Then
                                frmMyForm = New frmNotify
                                frmMyForm.NotifyMessage = "Your Certification date has not been entered for TDG" & vbCr &
                                    "You will be unable to use this system until you have been re-certified!"
                                frmMyForm.ShowDialog()
                                Sys.g_blnTDG = False
                            End If
                        End If
                    Else
                        If objSecurity.UserID <> "ADMIN" And Not objSecurity.Group = 1 Then
                            frmMyForm = New frmNotify
                            frmMyForm.NotifyMessage = "Your Certification date has not been entered for TDG" & vbCr &
                                    "You will be unable to use this system until you have been re-certified!"
                            frmMyForm.ShowDialog()
                            Sys.g_blnTDG = False
                        End If
                    End If
                End If
            End If
        End If

        '********************************************************************************************************
        'Check for Company DOT Expiration
        '********************************************************************************************************
        'Company
        If Sys.g_bln49CFR Then
            ' The company's DOT registration is checked only while 49-CFR is still enabled after
            ' the user checks, and not for ADMIN. With 1 to 30 days left it warns, and at 0 or
            ' less it turns 49-CFR off.
            strSQL = "SELECT DOTExpireDate " & "FROM Company " & "WHERE CompanyID = '" & ApConv(objSecurity.CompanyID) & "'"

            If objCommonDB.OpenArraySet(strSQL, rsComp) Then
                If Not rsComp.IsEmptySet Then

                    If objSecurity.UserID <> "ADMIN" Then
                        If Not (IsEmptyDate(rsComp.DefField("DOTExpireDate").Value(-1))) Then
                            CertExpDate = DateDiff("d", Now(), rsComp.DefField("DOTExpireDate").Value(-1))
                            If CertExpDate <= 30 And CertExpDate >= 1 Then
                                MsgBox("Your DOT Registration will Expire in " & CertExpDate & " Days !", vbExclamation, "DOT Registration Notice")
                            End If
                            If CertExpDate <= 0 Then
                                MsgBox("Your DOT Registration has Expired for 49-CFR!" & vbCr &
                                    "You will be unable to use this system until you have been re-registered!" & vbCr & vbCr &
                                    "Please refer to 107.601-620 for information on how to re-register.", vbExclamation, "DOT Registration Notice")
                                Sys.g_bln49CFR = False
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' ADMIN and group 1 users always pass. Everyone else needs at least one of 49-CFR, IATA or
        ' IMO still enabled.
        If Not Sys.g_bln49CFR And Not Sys.g_blnIATA And Not Sys.g_blnIMO And objSecurity.UserID <> "ADMIN" And Not objSecurity.Group = 1 Then
            blnOK = False
        End If
        Return blnOK
    End Function
    '*** determine when more than one instance is running
    Private Function PrevInstance() As Boolean
        ' GetProcessesByName includes the current process. One running copy gives an array of
        ' length 1 (UBound 0), and any second copy gives UBound 1 or more.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Entry point, and its order matters. The unhandled-exception mode is set before any form is
    ''' created, and the instance check runs before any database is opened. Connections are set up
    ''' before any conversion or query. Uninstall, data conversion, the security reset and the
    ''' run-once fixes all finish before the main MDI form starts the message loop.
    ''' </summary>
    Public Sub Main()

        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
        Application.EnableVisualStyles()

        Application.DoEvents()

        g_blnKillApplication = False

        'Determines if an instance of the program is already running
        'If it is, this session ends.
        If PrevInstance() Then
            MsgBox("Another version of Haz-Shipper is Currently Running!", MsgBoxStyle.Critical, "Multiple Sessions of Haz-Shipper")
            Exit Sub
        End If
        SetCommonDBConnection(Sys, objCommonDB, objRefCommonDB, True)
        If Sys.Value("NOCREATEOBJECT") <> "Y" Then
        End If
        ' A DCONV command-line argument forces the structure conversion ahead of the
        ' version-checked run below.
        If UCase(Command()) = "DCONV" Then
            RunDataConvert(True)
        End If

        ' When uninstall was requested, its dialog has already run, and startup stops without
        ' opening the main form.
        If CheckForUninstall() Then
            Exit Sub
        End If
        RunDataConvert(False)
        SetFormsForWeb()
        '********************************************************************
        '*** reset all customer Object security
        ResetCustomerSecurity()
        ' run customer specific sql code
        If Not RunCustomCode() Then
            Exit Sub
        End If

        '********************************************************************

        g_mdiMain = New mdiMain
        ' Main_Login and ShowDepartments use g_mdiMain, so it is assigned before the message loop
        ' starts.
        Application.Run(g_mdiMain)

    End Sub
    '** granted permissions for all customer Object
    Public Sub ResetCustomerSecurity()
        ' Issues GRANT statements to the Admin account for a fixed set of tables and queries, and
        ' only when the database is Access. Other database types run nothing here. The statements
        ' are sent through ExecuteSQL on every start.
        Dim strSQL As String
        If Sys.DBType = clsSystem.DBTypeType.DBAccess Then
            strSQL = "GRANT SELECT, UPDATE ON OBJECT Shipments TO Admin"
            Sys.objCommonDB.ExecuteSQL(strSQL)

            strSQL = "GRANT SELECT ON OBJECT FedExCafeDG TO Admin"
            Sys.objCommonDB.ExecuteSQL(strSQL)

            strSQL = "GRANT SELECT ON OBJECT PrintPaperWork TO Admin"
            Sys.objCommonDB.ExecuteSQL(strSQL)

            strSQL = "GRANT SELECT ON OBJECT PrintPaperWork2 TO Admin"
            Sys.objCommonDB.ExecuteSQL(strSQL)

            strSQL = "GRANT SELECT ON OBJECT UPSWorldShipDG TO Admin"
            Sys.objCommonDB.ExecuteSQL(strSQL)

            strSQL = "GRANT SELECT, INSERT, UPDATE, DELETE ON OBJECT HAZSHIPPER_IMPORT TO Admin"
            Sys.objCommonDB.ExecuteSQL(strSQL)

            strSQL = "GRANT SELECT, INSERT, UPDATE, DELETE ON OBJECT HAZSHIPPER_IMPORT_ERRORS TO Admin"
            Sys.objCommonDB.ExecuteSQL(strSQL)

            strSQL = "GRANT SELECT ON OBJECT HAZSHIPPER_IMPORT_ERRORS_TABLE TO Admin"
            Sys.objCommonDB.ExecuteSQL(strSQL)

            strSQL = "GRANT SELECT, INSERT, UPDATE, DELETE ON OBJECT CUSTOMERS TO Admin"
            Sys.objCommonDB.ExecuteSQL(strSQL)

        End If
    End Sub
    ''' <summary>
    ''' Refreshes the local HazData.mdb reference file from the copy next to the executable. The
    ''' file is copied when it is missing, or when its VersionHazShipper row is older than the
    ''' running assembly, compared by Major, then Minor, then Revision. For example, assembly 3.2.0
    ''' against a stored 3.1.9 copies, because Minor 2 &gt; 1. Reference data held on an ODBC source
    ''' skips all of this.
    ''' </summary>
    Private Sub CopyHazData()
        Dim rsVersion As Arrayset
        Dim blnGreater As Boolean
        Dim strSQL As String
        Dim strDir As String
        rsVersion = Nothing
        blnGreater = False
        Dim intMajor As Integer
        Dim intMinor As Integer
        Dim intRevision As Integer

        intMajor = CInt(System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString)
        intMinor = CInt(System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString)
        intRevision = CInt(System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString)


        ' Reference data kept on an ODBC data source has no HazData.mdb to copy.
        If Len(Trim(Sys.Value("HazODBCDSName"))) > 0 Then Exit Sub
        ' strDir is built from the first character of CurDir, so it depends on the process's
        ' current drive, not on where the executable lives.
        strDir = Left(CurDir(), 1) & ":\HazShipper"
        If Len(Dir(strDir & "\HazData.mdb")) > 0 Then
            'Checks the HazData version against the version in the executable
            strSQL = "SELECT MajorVer, MinorVer, Revision " & "FROM VersionHazShipper"
            '** Error if no Table.
            On Error Resume Next
            ' On Error Resume Next lets a missing VersionHazShipper table show up through
            ' Err.Number. Normal error handling is restored right after, in both branches.
            Sys.objHazCommonDB.OpenArraySet(strSQL, rsVersion)
            If Err.Number <> 0 Then
                blnGreater = True
                ' Turn OFF on Error to return to seeing other Errors
                On Error GoTo 0
                '*** create the table
                strSQL = "CREATE TABLE VersionHazShipper (MajorVer INT, MinorVer INT, Revision INT)"
                Sys.objHazCommonDB.ExecuteSQL(strSQL)
                '*** Add record
                strSQL = "INSERT INTO VersionHazShipper (MajorVer, MinorVer, Revision) VALUES (" & intMajor & ", " & intMinor & ", " & intRevision & " )"
            Else
                ' Turn OFF on Error
                On Error GoTo 0
                If rsVersion.IsEmptySet Then
                    blnGreater = True
                    strSQL = "INSERT INTO VersionHazShipper (MajorVer, MinorVer, Revision) VALUES (" & intMajor & ", " & intMinor & ", " & intRevision & " )"
                Else
                    ' The stored version is rewritten to the running one whether or not it is
                    ' older. The comparison below uses the values read before this statement runs.
                    strSQL = "UPDATE VersionHazShipper SET MajorVer = " & intMajor & ", MinorVer = " & intMinor & ", Revision = " & intRevision
                    If intMajor > rsVersion.DefField("MajorVer").Value(-1) Then
                        blnGreater = True
                    ElseIf intMajor = rsVersion.DefField("MajorVer").Value(-1) Then
                        If intMinor > rsVersion.DefField("MinorVer").Value(-1) Then
                            blnGreater = True
                        ElseIf intMinor = rsVersion.DefField("MinorVer").Value(-1) Then
                            If intRevision > rsVersion.DefField("Revision").Value(-1) Then
                                blnGreater = True
                            End If
                        End If
                    End If
                End If
            End If
            ' Runs whichever statement the branch above prepared: the INSERT after table creation
            ' or for an empty table, otherwise the UPDATE.
            Sys.objHazCommonDB.ExecuteSQL(strSQL)
        Else
            blnGreater = True
        End If
        If blnGreater Then
            ' The reference connection is closed so the .mdb file is not held open during
            ' FileCopy. All connections are then reopened through SetCommonDBConnection.
            Sys.objHazCommonDB.CloseConnection()
            FileCopy(AppPath() & "\HazData.mdb", strDir & "\HazData.mdb")
            SetCommonDBConnection(Sys, objCommonDB, objRefCommonDB, True)
        End If

    End Sub
    ''' <summary>
    ''' Runs the external structure converter against the main database, either when the executable
    ''' is newer than the version stored there or unconditionally when v_blnForce is True.
    ''' CopyHazData always runs first. Nothing else happens unless both Dconv.exe and HazDconv.mdb
    ''' sit in the application folder. Every path that reaches the prompts ends the application,
    ''' whether after conversion or after the user declines.
    ''' </summary>
    Public Sub RunDataConvert(ByVal v_blnForce As Boolean)
        Dim rsVersion As Arrayset
        Dim blnGreater As Boolean
        Dim strSQL As String
        Dim strDir As String
        Dim strMeg As String
        rsVersion = Nothing
        blnGreater = False
        Dim intMajor As Integer
        Dim intMinor As Integer
        Dim intRevision As Integer

        intMajor = CInt(System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString)
        intMinor = CInt(System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString)
        intRevision = CInt(System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString)
        CopyHazData()

        strDir = Left(CurDir(), 1) & ":\HazShipper"
        If Len(Dir(AppPath() & "\Dconv.exe")) > 0 And Len(Dir(AppPath() & "\HazDconv.mdb")) > 0 Then
            '************************************************************************
            'Checks the database version against the version in the executable
            blnGreater = v_blnForce
            ' Unlike CopyHazData, a missing table or empty version row here only records the
            ' current version and does not trigger conversion. With v_blnForce set, the version
            ' table is neither read nor written.
            If Not v_blnForce Then
                strSQL = "SELECT MajorVer, MinorVer, Revision " & "FROM VersionHazShipper"
                '** Error if no Table.
                On Error Resume Next
                objCommonDB.OpenArraySet(strSQL, rsVersion)
                If Err.Number <> 0 Then
                    blnGreater = False
                    ' Turn OFF on Error to return to seeing other Errors
                    On Error GoTo 0
                    '*** create the table
                    strSQL = "CREATE TABLE VersionHazShipper (MajorVer INT, MinorVer INT, Revision INT)"
                    objCommonDB.ExecuteSQL(strSQL)
                    '*** Add record
                    strSQL = "INSERT INTO VersionHazShipper (MajorVer, MinorVer, Revision) VALUES (" & intMajor & ", " & intMinor & ", " & intRevision & " )"
                Else
                    ' Turn OFF on Error
                    On Error GoTo 0
                    If rsVersion.IsEmptySet Then
                        blnGreater = False
                        strSQL = "INSERT INTO VersionHazShipper (MajorVer, MinorVer, Revision) VALUES (" & intMajor & ", " & intMinor & ", " & intRevision & " )"
                    Else
                        strSQL = "UPDATE VersionHazShipper SET MajorVer = " & intMajor & ", MinorVer = " & intMinor & ", Revision = " & intRevision
                        If intMajor > rsVersion.DefField("MajorVer").Value(-1) Then
                            blnGreater = True
                        ElseIf intMajor = rsVersion.DefField("MajorVer").Value(-1) Then
                            If intMinor > rsVersion.DefField("MinorVer").Value(-1) Then
                                blnGreater = True
                            ElseIf intMinor = rsVersion.DefField("MinorVer").Value(-1) Then
                                If intRevision > rsVersion.DefField("Revision").Value(-1) Then
                                    blnGreater = True
                                End If
                            End If
                        End If
                    End If
                End If
                objCommonDB.ExecuteSQL(strSQL)
            End If


            If blnGreater Then

                strMeg = "Due to a recent system Update or Upgrade, the system needs to Verify, and possibly Update, " & ControlChars.CrLf &
                            "the structure of the Haz-Shipper database that is currently in use." & ControlChars.CrLf & ControlChars.CrLf &
                            "Once the database structure Verification/Update has completed, the application " & ControlChars.CrLf &
                            "will be terminated so that you can start-it up again with the updated data file." & ControlChars.CrLf & ControlChars.CrLf &
                            "WARNING: It is strongly recommended that you have a current Backup " & ControlChars.CrLf &
                            "of your Haz-Shipper data files, before proceeding." & ControlChars.CrLf & ControlChars.CrLf &
                            "Do you wish to proceed with Verifying/Updating your Haz-Shipper database file?"

                If MsgBox(strMeg, vbDefaultButton2 + vbQuestion + vbYesNo, "Verify/Update Data Structure") = vbYes Then

                    strMeg = "Haz-Shipper Needs to Update Your System!" & vbCr & _
                                        "Make sure all users are out of the system!" & vbCr & _
                                        "PLEASE BE PATIENT THIS WILL TAKE A FEW MINUTES!" & vbCr & vbCr & _
                                        "Are all users out of the system?"

                    ' Both questions must be answered Yes, and the default button on each is No.
                    If MsgBox(strMeg, vbDefaultButton2 + vbQuestion + vbYesNo, "Haz-Shipper") = vbYes Then
                        ' The main connection is closed before the copy and the converter run, so
                        ' the database file is free for the external program.
                        objCommonDB.CloseConnection()
                        '******************************************************************************
                        'copies the HazDconv Data file into the data directory.
                        FileCopy(AppPath() & "\HazDConv.mdb", strDir & "\HazDConv.mdb")
                        '******************************************************************************
                        'Runs the Dconv program.

                        If Sys.DBType = clsSystem.DBTypeType.DBAccess Then
                            If Len(Dir(AppPath() & "\HazShipper.mdw")) > 0 Then
                                ' Access databases are converted with the .mdw workgroup file when
                                ' it sits beside the executable, and without it otherwise. SQL
                                ' Server uses the server, database and credentials from Sys.Value.
                                ' The True argument to Shell waits for the converter to exit, and
                                ' other database types launch nothing but still exit below.
                                Shell(AppPath() & "\Dconv.exe SILENT DBACCESS MDB={" & Sys.Value("MDBPath") & "} DCONVMDB={" & strDir & "\HAZDCONV.MDB} " & "USERID=hazmat PASSWORD=<WORKGROUP_PASSWORD> DCONVPASS=<DCONV_PASSWORD> DROP=Y SYSTEMDB={" & AppPath() & "\HazShipper.mdw}", , True)
                            Else
                                Shell(AppPath() & "\Dconv.exe SILENT DBACCESS DCONVPASS=<DCONV_PASSWORD> MDB={" & Sys.Value("MDBPath") & "} DCONVMDB={" & strDir & "\HAZDCONV.MDB}", , True)
                            End If
                        ElseIf Sys.DBType = clsSystem.DBTypeType.DBSqlServer Then
                            Shell(AppPath() & "\Dconv.exe SILENT DBSQLSERVER DCONVPASS=<DCONV_PASSWORD> DSNLESS=Y USERID=" & Sys.Value("SQLServerUserID") & " PASSWORD=" & Sys.Value("SQLServerPassword") & " DBNAME=" & Sys.Value("SQLSERVERDB") & " SERVERNAME=" & Sys.Value("SQLServerName") & " DCONVMDB={" & strDir & "\HAZDCONV.MDB}", , True)

                        End If
                        Cursor.Current = Cursors.WaitCursor
                        '******************************************************************************
                        'Delays the rest of the code so the Dconv program has time to run.

                        Threading.Thread.Sleep(12000)
                        '******************************************************************************
                        UpdateDBPermissions("FedExCafeDG", "Admin")
                        UpdateDBPermissions("PrintPaperWork", "Admin")
                        ' After conversion the process exits, so the program is next started
                        ' against the converted database.
                        g_blnKillApplication = True
                        VBP_ExitSystem()
                        Exit Sub
                    Else
                        ' Declining resets the stored version to 0.0.0. On the next start the
                        ' running version then compares as newer, and the prompt appears again.
                        strSQL = "UPDATE VersionHazShipper SET MajorVer = 0, MinorVer = 0, Revision = 0 "

                        objCommonDB.ExecuteSQL(strSQL)
                        g_blnKillApplication = True
                        VBP_ExitSystem()
                        Exit Sub
                    End If
                Else
                    strSQL = "UPDATE VersionHazShipper SET MajorVer = 0, MinorVer = 0, Revision = 0 "
                    objCommonDB.ExecuteSQL(strSQL)
                    g_blnKillApplication = True
                    VBP_ExitSystem()
                    Exit Sub
                End If
            End If
        End If
    End Sub
    Public Sub UpdateDBPermissions(ByVal s_Object As String, ByVal s_User As String)

    End Sub

    '********************************************************************
    'ShowRegistration gets called after login.


    Public Function ShowRegistration(ByVal l_blnFromMain As Boolean) As Boolean
        ' Compares the company's stored registration with ValidRegistration and shows the
        ' registration form when needed. A RESETREG command-line argument blanks the stored
        ' registration first. A missing company row or a failed query ends the application. The
        ' function returns the form's Changed value, or False when no form was shown.
        Dim m_frmRegistration As frmRegistration
        Dim m_arsCompany As Arrayset
        Dim m_blnRegValid As Boolean
        Dim m_blnWasChanged As Boolean
        Dim m_intDaysLeftToReg As Integer
        Dim m_strRegString As String
        Dim m_strFullRegString As String
        Dim l_strRegistration As String
        Dim l_erro As String
        Dim l_strSQL As String
        Dim blnShowSiteReg As Boolean
        blnShowSiteReg = False
        If UCase(Command()) = "RESETREG" Then
            l_strSQL = "UPDATE Company SET Registration = '' WHERE CompanyID = '" & ApConv(objSecurity.CompanyID) & "'"
            objCommonDB.ExecuteSQL(l_strSQL)
            MsgBox("Your registration has been reset!", MsgBoxStyle.Information, "Registration Reset")
        End If

        '******************************************************************************
        'Checks the registration on the users computer against that of the registration
        'on the Database
        '******************************************************************************
        l_strSQL = "SELECT Registration " & "FROM Company " & "WHERE CompanyID = '" & ApConv(objSecurity.CompanyID) & "'"
        If objCommonDB.OpenArraySet(l_strSQL, m_arsCompany) Then
            With m_arsCompany
                If Not .IsEmptySet Then

                    l_strRegistration = .DefField("Registration").Value(-1)
                    ' The days-left, registration-string and changed values used below are the
                    ' ones left by this call.
                    m_blnRegValid = ValidRegistration(Sys, l_strRegistration, m_intDaysLeftToReg, m_strRegString, m_blnWasChanged, m_strFullRegString, objSecurity.CompanyID)

                    If Sys.g_blnInternet Then
                        ' On an Internet setup, a SITEREG result triggers a second validation and
                        ' turns on the site-license controls in the form.
                        If m_strRegString = "SITEREG" Then
                            blnShowSiteReg = True
                            m_blnRegValid = ValidRegistration(Sys, l_strRegistration, m_intDaysLeftToReg, m_strRegString, m_blnWasChanged, m_strFullRegString, objSecurity.CompanyID)
                        End If
                    End If


                    ' When validation reports a change, l_strRegistration is written back to the
                    ' Company row so the database holds the updated key.
                    If m_blnWasChanged Then
                        l_strSQL = "UPDATE Company " & "SET Registration = '" & ApConv(l_strRegistration) & "' " & "WHERE CompanyID = '" & ApConv(objSecurity.CompanyID) & "'"
                        objCommonDB.ExecuteSQL(l_strSQL)
                    End If

                Else
                    g_blnKillApplication = True
                    VBP_ExitSystem()
                    Exit Function
                End If
            End With
        Else
            g_blnKillApplication = True
            VBP_ExitSystem()
            Exit Function
        End If
        '******************************************************************************

        'Only display the registration form if the registration is not valid,
        'or is a demo, or has 30 days or less left, or was not opened from the login.
        If Not m_blnRegValid Or m_strRegString = "DEMO" Or m_intDaysLeftToReg <= 30 Or Not l_blnFromMain Then
            ' The form opens when the registration is invalid, is DEMO, has 30 days or fewer left,
            ' or when the call did not come from login. A valid key with 45 days left and
            ' l_blnFromMain True shows nothing.
            If Len(l_erro) > 0 Then
                MsgBox(l_erro, vbCritical, "Haz-Shipper")
            End If
            m_frmRegistration = New frmRegistration

            With m_frmRegistration
                .NumDaysLeft = m_intDaysLeftToReg
                .Valid = m_blnRegValid
                ' A DEMO registration is passed to the form as the literal DEMO; otherwise the
                ' form receives the stored registration as read.
                If m_strRegString = "DEMO" Then .Registration = m_strRegString Else .Registration = l_strRegistration
                If blnShowSiteReg = True Then
                    .Enabled_AddSiteLic = blnShowSiteReg
                    .lblSiteReg.Visible = True
                End If
                .ShowDialog()
                ShowRegistration = .Changed
                ' A registration changed from outside the login makes the user log in again
                ' through LoginAsDiffUser.
                If .Changed And Not l_blnFromMain Then
                    LoginAsDiffUser()
                    Exit Function
                End If
            End With
        End If
    End Function

End Module
