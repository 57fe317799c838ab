' Opens list windows (frmSW) for users, shipments and certifications, runs reports, and handles
' logging in again and exiting. Most filters are SQL text that restricts rows to
' objSecurity.CompanyID, with single quotes doubled before the value is spliced in. DetermineCert
' builds and initialises a clsCert, then passes it to ShowCertification or ShowNOTOCTable
' according to its RegType. LoginAsDiffUser closes MDI child forms before calling Main_Login.
' Option Compare Text makes plain string comparisons in this module case-insensitive.
Option Compare Text
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CommonSystem
Imports TorviLin
Imports IxvaRio

Friend Module HazShipperOnly

    Private Declare Function LockWindowUpdate Lib "USER32" (ByVal hwndLock As IntPtr) As Boolean

    Public Sub SecurityUsers(ByVal Sys As clsSystem, ByVal v_blnUserOnly As Boolean)
        Dim swForm As New frmSW(Sys)
        Dim defaultFields As New DefFields
        With swForm
            .objCommonDB = Sys.objCommonDB
            .objRefCommonDB = Sys.objRefCommonDB

            'Changing the Where Clause so it doesn't show 2 records (Enterprise and HazShipper) for the same user.
            If v_blnUserOnly = False Or objSecurity.UserNbr = 0 Then
                defaultFields.Add("COMPANYID", objSecurity.CompanyID)
                .objNewDefaults = defaultFields
                .WhereClause = "SecUsers.CompanyID = '" & Replace(objSecurity.CompanyID, "'", "''") & "'"
            Else
                ' Str keeps a leading space for non-negative numbers, so user 42 is stored as "
                ' 42".
                defaultFields.Add("FIELD1", Str(objSecurity.UserNbr))
                .objNewDefaults = defaultFields

                ' The same DefFields object is assigned again, so objNewDefaults ends up holding
                ' both FIELD1 and FIELD4.
                defaultFields.Add("FIELD4", objSecurity.UserID)
                .objNewDefaults = defaultFields
                ' Field4 is matched against the xx_crypt result of the trimmed user ID, not the
                ' plain ID.
                .WhereClause = "SecUsers.Field4 = '" & Replace(xx_crypt(Trim(CStr(objSecurity.UserID))), "'", "''") & "'"

                .FormOnly = True
            End If

            ' The table number depends only on whether the flag text appears anywhere in
            ' objSecurity.Flags, ignoring case.
            If InStr(objSecurity.Flags, "SELVAVIK", CompareMethod.Text) > 0 Then
                .TableNumber = 63
            Else
                .TableNumber = 4
            End If

            .Text = "Users"
            .MdiParent = g_mdiMain
            .Show()
        End With
    End Sub

    Public Sub DetermineCert(ByVal v_intCertID As Integer, ByVal v_strTitle As String)
        Dim l_objCert As New clsCert

        l_objCert.Sys = Sys
        l_objCert.CertID = v_intCertID
        l_objCert.Init()

        ' Any RegType other than 1 or 2 opens nothing.
        If l_objCert.RegType = 1 Then
            ShowCertification(l_objCert, v_strTitle)
        ElseIf l_objCert.RegType = 2 Then
            l_objCert.Init()
            ShowNOTOCTable(l_objCert.RegAll, l_objCert.ModeID)
        End If

    End Sub

    Public Sub LoginAsDiffUser()
        Dim l_intCounter As Integer


        ' The loop counts down because each Close removes a form from MdiChildren. With three
        ' children it visits indexes 2, 1 and 0, so no index is skipped.
        For l_intCounter = g_mdiMain.MdiChildren.Count - 1 To 0 Step -1
            Dim l_integCount As Integer = g_mdiMain.MdiChildren.Count

            ' Comparing upper-cased names keeps the main window and the splash form open.
            If Not UCase(g_mdiMain.MdiChildren(l_intCounter).Name) = "MDIMAIN" And _
                    Not UCase(g_mdiMain.MdiChildren(l_intCounter).Name) = "FRMSPLASH" Then
                g_mdiMain.MdiChildren(l_intCounter).Close()
                ' If the child count is unchanged, the form refused to close. The sub then exits
                ' without calling Main_Login, and the forms already closed stay closed.
                If l_integCount = g_mdiMain.MdiChildren.Count Then
                    MsgBox("The current form could not be closed automatically." & vbCrLf & vbCrLf &
                           "Please close this form manually, before attempting Login as a Different User.", MsgBoxStyle.OkCancel, "Unable to Auto Close a Form")
                    Exit Sub
                End If
            End If
        Next l_intCounter

        Main_Login()
    End Sub

    Public Sub ShowNOTOCTable(ByVal v_blnAll As Boolean, ByVal v_intModeID As Long)
        Dim l_objfrmSW As New frmSW(Sys) With {.objCommonDB = objCommonDB, .objRefCommonDB = objRefCommonDB}

        Dim l_strWhere As String = "Shipments.CompanyID = '" & Replace(objSecurity.CompanyID, "'", "''") & "'"

        ' A mode of 0 or less keeps only the company filter. A mode of 3 appends " AND
        ' Shipments.ModeID = 3".
        If v_intModeID > 0 Then
            l_strWhere = l_strWhere & " AND Shipments.ModeID = " & v_intModeID
        End If

        l_objfrmSW.WhereClause = l_strWhere
        l_objfrmSW.TableNumber = 50
        l_objfrmSW.MdiParent = g_mdiMain
        l_objfrmSW.Show()
    End Sub

    Public Sub VBP_ExitSystem()
        ' Sys is released before End, which stops the process at once without running further form
        ' events.
        Sys = Nothing
        End
    End Sub

    Public Sub PrintCustomerList(objSecurity As clsSecurity)
        ' Doubling quotes turns a company ID such as O'Neil into O''Neil, so the SQL literal stays
        ' intact.
        RunReport(Sys, "CustomerList", "Customer List", "Customer List", "", "Customers.CompanyID = '" & Replace(objSecurity.CompanyID, "'", "''") & "'", "", "N", "N", "", "", False, True, "", 0, 0, 0, 0, "")
    End Sub

    Public Sub PrintEmployeeList(objSecurity As clsSecurity)
        RunReport(Sys, "EmployeeList", "Employee List", "Employee List", "", "SecUsers.CompanyID = '" & Replace(objSecurity.CompanyID, "'", "''") & "'", "", "N", "N", "", "", False, True, "", 0, 0, 0, 0, "")
    End Sub

    Public Sub PrintTemplateBarCodes(v_intRegType As Integer)
        Dim l_strSQL As String
        ' v_intRegType is appended unquoted as a number after the quoted company filter.
        l_strSQL = "TemplateBarCodes.CompanyID = '" & Replace(objSecurity.CompanyID, "'", "''") & "' AND " & _
                   "TemplateBarCodes.RegType = " & v_intRegType

        RunReport(Sys, "TemplateBarCodes", "Template Bar Codes", "Template Bar Codes", "", l_strSQL, "", "N", "N", "", "", False, True, "", 0, 0, 0, 0, "")
    End Sub

    Public Sub ShowCertification(ByRef r_objCert As clsCert, ByVal v_strTitle As String)
        Dim lngTableNbr As Long
        Dim l_intResponse As Integer
        Dim l_FedExCert As Boolean
        Dim l_objfrmGroundAir As frmGroundAir
        Dim l_fsw As frmSW
        l_FedExCert = r_objCert.ModeID = 10

        l_intResponse = 0
        ' Starting at vbYes means the list window opens directly when the ground/air dialog is not
        ' shown.
        l_intResponse = vbYes

        If InStr(objSecurity.Flags, "LORNEREN", CompareMethod.Text) > 0 And Not l_FedExCert Then
            l_objfrmGroundAir = New frmGroundAir
            l_objfrmGroundAir.Title = "Print Certification for Ground/Air?"
            l_objfrmGroundAir.ShowDialog()
            l_intResponse = l_objfrmGroundAir.Response
            ' A UPSType other than 1 or 2 sets neither restriction. Init is rerun after the
            ' choice, before WhereSQL2 is read below.
            If l_objfrmGroundAir.UPSType = 1 Then
                r_objCert.UPSGroundOnly = True
            ElseIf l_objfrmGroundAir.UPSType = 2 Then
                r_objCert.UPSAirOnly = True
            End If
            r_objCert.Init()
        End If

        If l_intResponse = vbYes Then
            l_fsw = New frmSW(Sys)
            With l_fsw
                .objCommonDB = objCommonDB
                .objRefCommonDB = objRefCommonDB
                If Not l_FedExCert Then
                    .WhereClause = r_objCert.WhereSQL2
                    .Title = v_strTitle
                    lngTableNbr = 69
                Else
                    .Title = "FedEx Daily Report Selection"
                    .WhereClause = r_objCert.WhereSQL2
                    lngTableNbr = 71
                End If
                ' The certificate object itself travels with the window through TagVariant.
                .TagVariant = r_objCert
                .TableNumber = lngTableNbr
                .MdiParent = g_mdiMain
                .Show()
            End With
        End If

    End Sub

End Module
