' Runs the program's MDI main window: it builds the menu strip from the SecNodes security table,
' sets toolbar button visibility from the regulation and carrier flags on Sys, and routes every
' menu and toolbar click through StartEvent. DisplayMainMenu queries and decodes the menu rows.
' GetNextMenu turns them recursively into ToolStrip items: leaves get the StartEvent handler, and
' "Print Certification" gets a certification list from AddCertificationMenu. StartEvent closes the
' open child windows, then opens the screen chosen by Tag, caption or control name, most often a
' frmSW given the shared connections, a company-scoped WHERE clause and a table number. Form
' events run the first login, place the splash, warn about pending shipments on close and repeat a
' registration check that can end the program. Option Compare Text makes every string = and InStr
' here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports CommonDBLayer
Imports CommonDBLayer.ErrorSolveModule
Imports CommonDBLayer.GeneralModule
Imports CommonDBLayer.Arrayset
Imports CommonDBLayer.Recordset
Imports CommonDBLayer.clsCommonDBLayer
Imports CommonSystem
Imports TorviLin.ScreenDefModule
Imports TorviLin.DefFields
Imports HazShipper.Utility
Imports HazShipper.HazShipperCommon
Imports HazShipper.ProjectMain
Imports System.IO
''' <summary>
''' The form keeps little state of its own: the menu-build flag and counters below and the splash
''' reference. The connections, the signed-in user and the licence flags are read from objCommonDB,
''' objRefCommonDB, objSecurity and Sys.
''' </summary>
Public Class mdiMain

    ''' <summary>
    ''' ANSI Win32 call that writes the Windows folder into a string the caller has already sized
    ''' and returns the path length, or 0 on failure. GetWindowsDir therefore passes a buffer filled
    ''' with spaces.
    ''' </summary>
    Private Declare Function GetWindowsDirectory Lib "KERNEL32" Alias "GetWindowsDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Long) As Long
    ''' <summary>
    ''' Win32 call that stops one window from repainting. StartEvent locks the main window while it
    ''' hides and closes children, then unlocks it by passing 0.
    ''' </summary>
    Private Declare Function LockWindowUpdate Lib "USER32" (ByVal hwndLock As IntPtr) As Boolean
    ''' <summary>
    ''' Reset to 0 before each menu build and increased on every GetNextMenu call and every
    ''' AddExtraMenuItems call.
    ''' </summary>
    Private intCounter As Integer
    ''' <summary>
    ''' Column positions in the menu array built by DisplayMainMenu. They follow the order of its
    ''' SELECT: Field3 title, Field1 child ID, Field4 description, Field2 parent ID, Field7 table
    ''' link, Field8 begin-group, Field9 shortcut, Field10 sort order.
    ''' </summary>
    Private Const pTITLE = 0
    Private Const pCHILD = 1
    Private Const pDESC = 2
    Private Const pPARENT = 3
    ''' <summary>
    ''' This column becomes the menu item's Tag. StartEvent treats a nonzero Tag as the table number
    ''' to open through Reference.
    ''' </summary>
    Private Const pTAB_LINKID = 4
    ''' <summary>
    ''' A value of 1 puts a separator before the item inside its parent's drop-down.
    ''' </summary>
    Private Const pBEGINGROUP = 5
    Private Const pSHORTCUT = 6
    ''' <summary>
    ''' The sort-order column is read only to build the title prefix. The decoding loop stops one
    ''' column short of it, so it is never passed through xx_uncrypt.
    ''' </summary>
    Private Const pSORTORDER = 7
    ''' <summary>
    ''' Set when GetNextMenu has already inserted the Security menu ahead of a top-level Help item,
    ''' so DisplayMainMenu does not add it a second time at the end.
    ''' </summary>
    Private m_blnAddedExtraMenus As Boolean
    ''' <summary>
    ''' Timer tick counter. Timer1_Timer acts only on every 60th tick and then resets it to 0.
    ''' </summary>
    Private m_intCount As Integer
    ''' <summary>
    ''' Makes the Shown handler run the login only on the first showing.
    ''' </summary>
    Private m_blnFirstTime As Boolean = True
    ''' <summary>
    ''' Splash form shown as an MDI child on the first resize after g_mdiMain exists, then
    ''' re-centred on every later resize.
    ''' </summary>
    Private m_frmSplash As frmSplash

    ''' <summary>
    ''' Adds one drop-down entry under r_objPrevTool for each Certification row of the given
    ''' RegType, in CertName order, keeping only rows the current carrier flags allow. The only call
    ''' in this form passes RegType 1 from GetNextMenu.
    ''' </summary>
    Private Sub AddCertificationMenu(v_intRegType As Integer, ByRef r_objPrevTool As System.Windows.Forms.ToolStripMenuItem)

        Dim l_rsCert As Arrayset
        Dim objTool As System.Windows.Forms.ToolStripMenuItem
        Dim objSQL As String

        objSQL = "SELECT UPSGround, UPSAir, UPSAll, CertID, CertName, ModeID FROM Certification " & _
                 "WHERE RegType = " & v_intRegType & " ORDER BY CertName"

        ' When the query fails nothing is added, and the parent item is left with an empty
        ' drop-down and no click handler of its own.
        If objCommonDB.OpenArraySet(objSQL, l_rsCert) Then

            With l_rsCert
                If Not .IsEmptySet Then
                    .MoveFirst()
                    Do While Not .EOF
                        ' A row is kept when g_blnUPSOnly is on and any of UPSGround, UPSAll or
                        ' UPSAir is nonzero, when g_blnFedEx is on and ModeID is 10, or whenever
                        ' g_blnCommon is on. Example: with only g_blnFedEx set, a row with ModeID
                        ' 6 and all three UPS columns 0 is skipped.
                        If ((Sys.g_blnUPSOnly And ((.DefField("UPSGround").Value() <> 0) Or (.DefField("UPSAll").Value() <> 0) Or (.DefField("UPSAir").Value() <> 0))) Or (Sys.g_blnFedEx And (.DefField("ModeID").Value() = 10)) Or Sys.g_blnCommon) Then

                            objTool = New ToolStripMenuItem
                            ' Names start at 30001 plus the row position. StartEvent therefore
                            ' sees a number of 30000 or more (for a non-negative position) and
                            ' sends the click to DetermineCert instead of opening a table.
                            objTool.Name = "menu" & (30001 + .AbsolutePosition)
                            ' The leading & makes the first letter of the certification name the
                            ' keyboard mnemonic. StartEvent strips every & before handing the name
                            ' to DetermineCert.
                            objTool.Text = "&" & .DefField("CertName").Value()
                            ' CertID travels in Tag and reaches DetermineCert as its first
                            ' argument.
                            objTool.Tag = .DefField("CertID").Value()
                            AddHandler objTool.Click, AddressOf StartEvent
                            r_objPrevTool.DropDownItems.Add(objTool)

                        End If

                        ' Each row is tested on its own, so a skipped row does not stop the rest
                        ' of the list.
                        .MoveNext()
                    Loop

                End If
            End With

            l_rsCert = Nothing

        End If

    End Sub

    ' This function is to verify that the registrant
    '   is set up and to fill in his information.
    Public Sub CheckERR(ByRef Sys As clsSystem)

        Dim rsCheck As Arrayset
        Dim strSQL As String

        ' With no department the registrant is read from the company row, otherwise from that
        ' department's row. A failed query or missing row leaves everything unchanged and shows
        ' nothing.
        If Len(Trim(objSecurity.department)) = 0 Then
            strSQL = "SELECT FedExShipperName FROM Company WHERE CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"
        Else
            strSQL = "SELECT FedExShipperName FROM Departments " & _
                     "WHERE CompanyID = '" & SqlText(objSecurity.CompanyID) & "' " & _
                     "AND Department = '" & SqlText(objSecurity.department) & "'"
        End If

        If (Sys.objCommonDB.OpenArraySet(strSQL, rsCheck)) Then
            If (Not rsCheck.IsEmptySet()) Then
                If (Len(Trim(rsCheck.DefField("FedExShipperName").Value())) = 0) Then

                    ' Only a value that is blank after Trim triggers the warning, and the user is
                    ' then sent to the screen where that field is edited.
                    MsgBox("The Emergency Response Registrant field must be filled!" & vbCrLf & vbCrLf & "Please fill out the Emergency Response Registrant field on the next screen.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Emergency Response Registrant")

                    If (Len(Trim(objSecurity.department)) = 0) Then

                        ' Company case: the same company record screen the &COMPANY menu opens
                        ' (table 7, single form, no add or delete), limited to the current
                        ' company.
                        Dim frmSW As New frmSW(Sys)

                        frmSW.objCommonDB = objCommonDB
                        frmSW.objRefCommonDB = objRefCommonDB
                        frmSW.WhereClause = "Company.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"
                        frmSW.FormOnly = True
                        frmSW.HideAdd = True
                        frmSW.HideDelete = True
                        frmSW.TableNumber = 7
                        frmSW.MdiParent = ProjectMain.g_mdiMain
                        frmSW.Show()
                    Else
                        ' With a department set, the registrant belongs to the department row, so
                        ' the departments screen is shown instead.
                        ShowDepartments(False)
                    End If

                End If
            End If
        End If

        rsCheck = Nothing

    End Sub

    Public Sub RemoveAllToolsAndBands()
        ' Clears every top-level item, including any Security menu added by AddExtraMenuItems.
        ' DisplayMainMenu calls this before rebuilding.
        SOLLETROMenuStrip.Items.Clear()
    End Sub

    ''' <summary>
    ''' Returns the Windows folder path, or an empty string when the API reports 0.
    ''' </summary>
    Private Function GetWindowsDir() As String

        Dim ret As Long
        Dim buf As String
        Dim l_strWinDir As String

        l_strWinDir = ""

        ' A 255-space buffer receives the path. StringFromBuffer then cuts it at the first null,
        ' so the padding after the path is dropped.
        buf = Space(255)
        ret = GetWindowsDirectory(buf, 255)
        If (ret <> 0) Then
            l_strWinDir = StringFromBuffer(buf)
        End If

        Return l_strWinDir

    End Function

    ''' <summary>
    ''' Opens screen table 68 against two training database files, named by the ini settings
    ''' MDBTrainPath and MDBTrainRefPath, instead of the live connections.
    ''' </summary>
    Private Sub RunTraining()

        Dim frmSW As frmSW
        ' These locals hide the form-wide objCommonDB and objRefCommonDB, so everything below in
        ' this method works on the training files.
        Dim objCommonDB As clsCommonDBLayer
        Dim objRefCommonDB As clsCommonDBLayer

        ' Both paths must be non-blank. The first missing one is reported as critical, and no
        ' connection or screen is created.
        If Len(Trim(Sys.Value("MDBTrainPath"))) = 0 Then

            MsgBox("A path for the Training Database has not been set in the HazShipper.ini file!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Haz-Shipper")

        Else

            If Len(Trim(Sys.Value("MDBTrainRefPath"))) = 0 Then

                MsgBox("A path for the Training Reference Database has not been set in the HazShipper.ini file!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Haz-Shipper")

            Else

                ' Each training connection is a new clsCommonDBLayer of MSDBType pointed at its
                ' own file, and the screen receives both.
                objCommonDB = New clsCommonDBLayer
                objCommonDB.ConnectionType = clsCommonDBLayer.ConnectionTypeType.MSDBType
                objCommonDB.MSDBPassword = "YOUR_TRAINING_DB_PASSWORD"
                objCommonDB.MSAccessDBName = Sys.Value("MDBTrainPath")

                objRefCommonDB = New clsCommonDBLayer
                objRefCommonDB.ConnectionType = clsCommonDBLayer.ConnectionTypeType.MSDBType
                objRefCommonDB.MSDBPassword = "YOUR_TRAINING_DB_PASSWORD"
                objRefCommonDB.MSAccessDBName = Sys.Value("MDBTrainRefPath")

                frmSW = New frmSW(Sys)
                frmSW.objCommonDB = objCommonDB
                frmSW.objRefCommonDB = objRefCommonDB
                frmSW.TableNumber = 68
                frmSW.MdiParent = ProjectMain.g_mdiMain
                frmSW.Show()

            End If

        End If

    End Sub

    ''' <summary>
    ''' The Groups screen's "Assign Users" button: frmGroupUsers for the selected SecGroups row, whose Field1 holds
    ''' the group number through xx_crypt.
    ''' </summary>
    Private Sub AssignGroupUsers(ByVal lngTableNumber As Long, ByVal strFieldKey As String, ByVal strFieldKeyType As String, ByVal varValue As Object, ByVal r_objSW As TorviLin.clsSW)

        Dim frmGroup As New frmGroupUsers
        Dim rs As Arrayset = Nothing

        ' varValue is bound to the ? placeholder, while strFieldKey is placed into the SQL text
        ' itself. Nothing opens when the query fails or returns no row.
        If objCommonDB.OpenArraySet("SELECT Field1 FROM SecGroups WHERE " & strFieldKey & " = ?", rs, varValue) AndAlso Not rs.IsEmptySet Then
            frmGroup.objCommonDB = objCommonDB
            frmGroup.objSecurity = objSecurity
            ' The stored Field1 is passed through xx_uncrypt and then Nc to give GroupNbr. The
            ' dialog is modal, so the Groups screen waits until it closes.
            frmGroup.GroupNbr = Nc(xx_uncrypt(rs.DefField(1).Value(-1)))
            frmGroup.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Opens the program's web page with the system's default handler for the address. Any error is
    ''' reported with its number and description instead of being raised to the caller.
    ''' </summary>
    Private Sub ShowWebSite()

        Dim lngReturnValue As Long

        On Error GoTo L0

        Process.Start("http://www.shipping-software.example")

        Exit Sub

L0:
        MsgBox("Error: " & Err.Number & " " & Err.Description)
    End Sub

    ''' <summary>
    ''' Single click handler for SecNodes menu items, certification entries, the Security menu and
    ''' the toolbar buttons. It reads Tag, caption and the number after "menu" in the control name,
    ''' and closes the open child windows. It then opens the table in Tag through Reference, or
    ''' dispatches on the caption, or on the control name when v_blnUseName is True, as every
    ''' toolbar handler passes.
    ''' </summary>
    Private Sub StartEvent(ByVal sender As Object, ByVal e As System.EventArgs, Optional ByVal v_blnUseName As Boolean = False)

        Dim l_intIndex As Integer
        Dim l_intChildIndex As Integer
        Dim l_intMaxIndex As Integer
        Dim l_strName As String
        Dim l_lngNumber As Long

        ' Relies on late binding under Option Strict Off. An empty Tag converts to 0, which sends
        ' the click to the Select below.
        l_intIndex = sender.tag
        l_strName = sender.text
        ' For a menu item named menu42 this gives 42. Certification entries give 30001 or more.
        l_lngNumber = Nc(Replace(sender.name, "menu", ""))

        If v_blnUseName Then
            l_strName = sender.name
        End If

        ' Captured once. Both loops count down, so a closed child dropping out of MdiChildren does
        ' not shift the indexes still to be visited.
        l_intMaxIndex = (Me.MdiChildren.Count - 1)

        On Error Resume Next
        ' Repainting of the main window is held off while children are hidden and closed. A
        ' failure of the API call is ignored.
        LockWindowUpdate(Me.Handle)
        On Error GoTo 0

        For l_intChildIndex = l_intMaxIndex To 0 Step -1
            ' The main form and the splash are skipped in both passes, so the splash stays open
            ' while other screens come and go.
            If (Not UCase(Me.MdiChildren(l_intChildIndex).Name) = "MDIMAIN") And (Not UCase(Me.MdiChildren(l_intChildIndex).Name) = "FRMSPLASH") Then
                Me.MdiChildren(l_intChildIndex).Visible = False
            End If
        Next l_intChildIndex

        ' Closing starts only after every other child has been hidden in the loop above.
        For l_intChildIndex = l_intMaxIndex To 0 Step -1
            If (Not UCase(Me.MdiChildren(l_intChildIndex).Name) = "MDIMAIN") And (Not UCase(Me.MdiChildren(l_intChildIndex).Name) = "FRMSPLASH") Then
                Me.MdiChildren(l_intChildIndex).Close()
            End If
        Next l_intChildIndex

        On Error Resume Next
        ' Passing 0 releases the lock. DoEvents lets pending close and repaint messages run before
        ' the next screen is created.
        LockWindowUpdate(0)

        Application.DoEvents()
        On Error GoTo 0

        ' A nonzero Tag with a name number below 30000 is a table link and goes to Reference, with
        ' the caption as the security key. Example: Tag 5 on item menu120 calls Reference(5,
        ' caption). A Tag of 0, or a number of 30000 and up, falls through to the Select.
        If (Not l_intIndex = 0) And (l_lngNumber < 30000) Then
            Reference(l_intIndex, l_strName, "")
        Else

            ' Matching ignores case, and captions keep their & mnemonic, so a SecNodes title must
            ' equal one of these strings apart from case to be handled here. Anything else reaches
            ' Case Else.
            Select Case UCase(l_strName)
                Case "&LOGIN AS A DIFFERENT USER"
                    HazShipperOnly.LoginAsDiffUser()

                Case "E&XIT"

                    ' VBP_ExitSystem runs only when the user answers Yes.
                    If MsgBox("Are you sure you want to exit Haz-Shipper?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Haz-Shipper") = MsgBoxResult.Yes Then

                        Call VBP_ExitSystem()

                    End If

                ' Template screens filter by company only. The shipment list screens further down
                ' also add the department when one is set.
                Case "MAINTAIN TEMPLATES (49-CFR)"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.WhereClause = "Shipments.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"
                    frmSW.TableNumber = 22
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "VIEW ALL SHIPMENTS (49-CFR)"

                    Dim frmSW As frmSW
                    Dim strWhere As String

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB

                    ' Example: company A with department B gives Shipments.CompanyID = 'A' AND
                    ' Shipments.Department='B'. With no department, only the company test remains.
                    ' SqlText doubles any quote in either value.
                    strWhere = "Shipments.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"

                    If Len(Trim(objSecurity.department)) > 0 Then
                        strWhere = strWhere & " AND Shipments.Department='" & SqlText(objSecurity.department) & "'"
                    End If

                    frmSW.WhereClause = strWhere
                    ' The 49-CFR, Int Air, IMO and TDG shipment lists share this filter and differ
                    ' only in their table numbers: 28, 35, 77 and 120.
                    frmSW.TableNumber = 28
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "MAINTAIN TEMPLATES (INT AIR)"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.WhereClause = "Shipments.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"
                    frmSW.TableNumber = 36
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "VIEW ALL SHIPMENTS (INT AIR)"

                    Dim frmSW As frmSW
                    Dim strWhere As String

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB

                    strWhere = "Shipments.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"

                    If Len(Trim(objSecurity.department)) > 0 Then
                        strWhere = strWhere & " AND Shipments.Department='" & SqlText(objSecurity.department) & "'"
                    End If

                    frmSW.WhereClause = strWhere
                    frmSW.TableNumber = 35
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "VIEW ALL SHIPMENTS (IMO)"

                    Dim frmSW As frmSW
                    Dim strWhere As String

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB

                    strWhere = "Shipments.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"

                    If Len(Trim(objSecurity.department)) > 0 Then
                        strWhere = strWhere & " AND Shipments.Department='" & SqlText(objSecurity.department) & "'"
                    End If

                    frmSW.WhereClause = strWhere
                    frmSW.TableNumber = 77
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "VIEW ALL SHIPMENTS (TDG)"

                    Dim frmSW As frmSW
                    Dim strWhere As String

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB

                    strWhere = "Shipments.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"

                    If Len(Trim(objSecurity.department)) > 0 Then
                        strWhere = strWhere & " AND Shipments.Department='" & SqlText(objSecurity.department) & "'"
                    End If

                    frmSW.WhereClause = strWhere
                    frmSW.TableNumber = 120
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "MAINTAIN TEMPLATES (IMO)"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.WhereClause = "Shipments.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"
                    frmSW.TableNumber = 79
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "MAINTAIN TEMPLATES (TDG)"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.WhereClause = "Shipments.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"
                    frmSW.TableNumber = 121
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "RECOVER SHIPMENTS"

                    Dim frmSW As frmSW
                    Dim strWhere As String

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB

                    ' Same company and department filter as the shipment lists. GetNextMenu shows
                    ' this item only when the security Flags equal RECOVER, unless an admin
                    ' override applies.
                    strWhere = "Shipments.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"

                    If Len(Trim(objSecurity.department)) > 0 Then
                        strWhere = strWhere & " AND Shipments.Department='" & SqlText(objSecurity.department) & "'"
                    End If

                    frmSW.WhereClause = strWhere
                    frmSW.TableNumber = 134
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "CUSTOMERS", "CMDCUSTOMERS"

                    Dim frmSW As frmSW
                    Dim objNewDefaults As TorviLin.DefFields

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    ' The current company ID is handed over both as the COMPANYID entry in
                    ' objNewDefaults and in the WHERE clause on Customers.
                    objNewDefaults = New TorviLin.DefFields
                    objNewDefaults.Add("COMPANYID", objSecurity.CompanyID, "")
                    frmSW.objNewDefaults = objNewDefaults
                    frmSW.WhereClause = "Customers.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"
                    frmSW.TableNumber = 5
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "&MAINTAIN CERTIFICATIONS"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB

                    ' Add and Delete stay available only when IsMasterPass returns True. It is
                    ' evaluated separately for each setting.
                    frmSW.HideAdd = Not (IsMasterPass(ProjectMain.Sys, False))
                    frmSW.HideDelete = Not (IsMasterPass(ProjectMain.Sys, False))

                    frmSW.TableNumber = 52
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "ENTER SHIPMENTS (49-CFR)", "CMDCFR", "CMDTITLECFR"
                    ' The main form's layout is suspended while ShowShipment builds the general
                    ' 49-CFR entry, and resumed afterwards.
                    Me.SuspendLayout()
                    ' The second argument is the regulation type, using the same numbers as the
                    ' packaging filters (1 49-CFR, 2 Int Air, 3 IMO, 4 TDG). The fourth is a
                    ' ModeID, 0 for the general entries.
                    ShowShipment(Sys, 1, 0, 0, False)
                    Me.ResumeLayout()

                Case "CMDCFRFEDEX"

                    ' On a system whose g_strSysType is "S", a g_strRegs of "U" blocks this
                    ' button. Every other combination opens 49-CFR entry with ModeID 10, the
                    ' ModeID that AddCertificationMenu ties to g_blnFedEx.
                    If (Sys.g_strRegs = "U") And (Sys.g_strSysType = "S") Then
                        MsgBox("Not Availabile on your System!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Haz-Shipper")
                    Else
                        ShowShipment(Sys, 1, 0, 10, False)
                    End If

                Case "CMDCFRUPS"

                    ' Mirror of the previous case: g_strRegs "F" on an "S" system is blocked, and
                    ' otherwise ModeID 6 is used.
                    If (Sys.g_strRegs = "F") And (Sys.g_strSysType = "S") Then
                        MsgBox("Not Availabile on your System!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Haz-Shipper")
                    Else
                        ShowShipment(Sys, 1, 0, 6, False)
                    End If

                Case "CMDCFRAIRBORNE"

                    ' Blocked on every "S" system, whatever g_strRegs holds.
                    If Sys.g_strSysType = "S" Then
                        MsgBox("Not Availabile on your System!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Haz-Shipper")
                    Else
                        ShowShipment(Sys, 1, 0, 11, False)
                    End If

                Case "CMDCFRTRUCK"

                    ' Blocked on an "S" system when g_strRegs is either "F" or "U". Otherwise
                    ' ModeID 5 is used.
                    If ((Sys.g_strRegs = "F") Or (Sys.g_strRegs = "U")) And (Sys.g_strSysType = "S") Then
                        MsgBox("Not Availabile on your System!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Haz-Shipper")
                    Else
                        ShowShipment(Sys, 1, 0, 5, False)
                    End If

                Case "CMDCFRCOMAT"

                    ' VALVIDOR entry uses the same regulation and mode as UPS 49-CFR entry, with the
                    ' last argument set to True.
                    ShowShipment(Sys, 1, 0, 6, True)

                Case "ENTER SHIPMENTS (INT AIR)", "CMDIATA", "CMDTITLEIATA"
                    ShowShipment(Sys, 2, 0, 0, False)

                Case "CMDIATAUPS"

                    ' Int Air counterparts follow the same g_strRegs and g_strSysType gates as the
                    ' 49-CFR buttons, with their own ModeIDs (7, 12, 207).
                    If (Sys.g_strRegs = "F") And (Sys.g_strSysType = "S") Then
                        MsgBox("Not Availabile on your System!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Haz-Shipper")
                    Else
                        ShowShipment(Sys, 2, 0, 7, False)
                    End If

                Case "CMDIATAFEDEX"

                    If (Sys.g_strRegs = "U") And (Sys.g_strSysType = "S") Then
                        MsgBox("Not Availabile on your System!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Haz-Shipper")
                    Else
                        ShowShipment(Sys, 2, 0, 12, False)
                    End If

                Case "CMDIATAAIRBORNE"

                    If Sys.g_strSysType = "S" Then
                        MsgBox("Not Availabile on your System!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Haz-Shipper")
                    Else
                        ShowShipment(Sys, 2, 0, 207, False)
                    End If

                Case "ENTER SHIPMENTS (IMO)", "CMDIMO", "CMDTITLEIMO"
                    ShowShipment(Sys, 3, 0, 0, False)

                Case "ENTER SHIPMENTS (TDG)", "CMDTDG", "CMDTITLETDG"
                    ' TDG is the only general entry that passes a nonzero ModeID, 500.
                    ShowShipment(Sys, 4, 0, 500, False)

                Case "END OF DAY UPDATE"

                    Call EndOfDayProcessingIATA(ProjectMain.Sys)

                Case "PRINT CUSTOMER LIST"

                    Call PrintCustomerList(objSecurity)

                Case "PRINT BAR-CODE LIST (49-CFR)"

                    ' Unlike the other bar-code lists, the 49-CFR list requires g_bln49CFR and a
                    ' g_strSysType of "G". The Int Air, IMO and TDG lists print without any check.
                    If (Sys.g_bln49CFR) And (Sys.g_strSysType = "G") Then
                        Call PrintTemplateBarCodes(1)
                    Else
                        MsgBox("Not Availabile on your System!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Haz-Shipper")
                    End If

                Case "PRINT BAR-CODE LIST (INT AIR)"
                    PrintTemplateBarCodes(2)

                Case "PRINT BAR-CODE LIST (IMO)"
                    PrintTemplateBarCodes(3)

                Case "PRINT BAR-CODE LIST (TDG)"
                    PrintTemplateBarCodes(4)

                Case "PRINT EMPLOYEE LIST"
                    Call PrintEmployeeList(objSecurity)

                Case "PRINT A CHECKLIST (INT AIR)", "PRINT A NON-RADIOACTIVE CHECKLIST"

                    Call PrintCheckList(ProjectMain.Sys)

                Case "PRINT A CHECKLIST (CFR)"
                    Call PrintCheckListCFR(ProjectMain.Sys)

                Case "&PURGE SHIPMENTS"

                    Dim frmPurge As frmPurge

                    frmPurge = New frmPurge
                    frmPurge.ShowDialog()

                Case "REPRINT A NOTOC"

                    Dim frmReprint As frmReprintCert

                    frmReprint = New frmReprintCert
                    ' The NOTOC reprint uses RegType 2. The three certification reprints below use
                    ' RegType 1, each with its own SystemType value.
                    frmReprint.RegType = 2
                    frmReprint.ShowDialog()

                Case "UPS RE-PRINT CERTIFICATION"

                    Dim frmReprint As frmReprintCert

                    frmReprint = New frmReprintCert
                    frmReprint.RegType = 1
                    frmReprint.SystemType = frmReprintCert.SystemTypeType.SysUPS
                    frmReprint.ShowDialog()

                Case "UPS RE-PRINT CROSS BORDER CANADA"

                    Dim frmReprint As frmReprintCert

                    frmReprint = New frmReprintCert
                    frmReprint.RegType = 1
                    frmReprint.SystemType = frmReprintCert.SystemTypeType.SysUPSCanada
                    frmReprint.ShowDialog()

                Case "FEDEX RE-PRINT CERTIFICATION"

                    Dim frmReprint As frmReprintCert

                    frmReprint = New frmReprintCert
                    frmReprint.RegType = 1
                    frmReprint.SystemType = frmReprintCert.SystemTypeType.SysFedEx
                    frmReprint.ShowDialog()

                Case "&BACKUP"

                    ' Backup and restore share one wizard form, switched by WizardType before the
                    ' modal dialog opens.
                    Dim frmSW As New frmBackupRestoreWizard
                    frmSW.WizardType = frmBackupRestoreWizard.WizardTypeType.Backup
                    frmSW.ShowDialog()

                Case "REST&ORE"

                    Dim frmSW As New frmBackupRestoreWizard
                    frmSW.WizardType = frmBackupRestoreWizard.WizardTypeType.Restore
                    frmSW.ShowDialog()

                Case "&COMPANY"

                    Dim frmSW As frmSW
                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB

                    frmSW.WhereClause = "Company.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"
                    frmSW.FormOnly = True

                    frmSW.HideAdd = True
                    frmSW.HideDelete = True

                    frmSW.TableNumber = 7

                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "&DEPARTMENTS"

                    ShowDepartments(False)

                Case "&REPORT DEFAULTS"

                    Dim frmSW As frmSW
                    Dim objNewDefaults As TorviLin.DefFields

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB

                    objNewDefaults = New TorviLin.DefFields
                    objNewDefaults.Add("COMPANYID", objSecurity.CompanyID, "")
                    frmSW.objNewDefaults = objNewDefaults

                    frmSW.WhereClause = "Reports.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"

                    frmSW.TableNumber = 72

                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "&CHANGE DEPARTMENTS"

                    ' The caption changes only when a department is set after the dialog. An empty
                    ' department leaves the previous caption in place.
                    Call DisplayDepartments(ProjectMain.Sys, True)

                    If Len(objSecurity.department) > 0 Then
                        Me.Text = "Haz-Shipper, Department: " & objSecurity.department
                    End If

                Case "COMPATABILITY"

                    Dim frmCompat As frmCompatability

                    frmCompat = New frmCompatability
                    frmCompat.MdiParent = Me
                    frmCompat.Show()

                Case "COMPATIBILITY FOR EXPLOSIVES"

                    Dim frmCompatEx As frmCompatibleExplosives

                    frmCompatEx = New frmCompatibleExplosives
                    frmCompatEx.MdiParent = Me
                    frmCompatEx.Show()

                Case "&REGISTRATION"

                    ' A True result rebuilds the whole menu and toolbar, so the filtering in
                    ' GetNextMenu and DisplayMainMenu uses the current Sys flags.
                    If ShowRegistration(False) Then
                        Call DisplayMainMenu()
                    End If

                Case "SETUP INNER PACKAGING"

                    Dim frmSW As frmSW
                    Dim objNewDefaults As TorviLin.DefFields
                    Dim strWhere As String

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    objNewDefaults = New TorviLin.DefFields
                    objNewDefaults.Add("COMPANYID", objSecurity.CompanyID, "")
                    frmSW.objNewDefaults = objNewDefaults

                    strWhere = "InnerPackaging.CompanyID = '" & SqlText(objSecurity.CompanyID) & "' AND ("

                    ' Builds an OR list of the enabled regulation types, then trims the tail.
                    ' Example with 49-CFR and IMO on: "... AND (InnerPackaging.RegType = 1 OR
                    ' InnerPackaging.RegType = 3 OR " loses its last 4 characters (" OR ") and
                    ' gets ")". With none on, the last 6 characters (" AND (") are cut, leaving
                    ' only the company test.
                    If Sys.g_bln49CFR Then strWhere = strWhere & "InnerPackaging.RegType = " & 1 & " OR "
                    If Sys.g_blnIATA Then strWhere = strWhere & "InnerPackaging.RegType = " & 2 & " OR "
                    If Sys.g_blnIMO Then strWhere = strWhere & "InnerPackaging.RegType = " & 3 & " OR "
                    If Sys.g_blnTDG Then strWhere = strWhere & "InnerPackaging.RegType = " & 4 & " OR "

                    If Sys.g_bln49CFR Or Sys.g_blnIATA Or Sys.g_blnIMO Or Sys.g_blnTDG Then
                        strWhere = Strings.Left(strWhere, Len(strWhere) - 4) & ")"
                    Else
                        strWhere = Strings.Left(strWhere, Len(strWhere) - 6)
                    End If

                    frmSW.WhereClause = strWhere
                    frmSW.TableNumber = 8
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "SETUP OUTER PACKAGING"

                    Dim frmSW As frmSW
                    Dim objNewDefaults As TorviLin.DefFields
                    Dim strWhere As String

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    objNewDefaults = New TorviLin.DefFields
                    objNewDefaults.Add("COMPANYID", objSecurity.CompanyID, "")
                    frmSW.objNewDefaults = objNewDefaults

                    strWhere = "OuterPackaging.CompanyID = '" & SqlText(objSecurity.CompanyID) & "' AND ("

                    ' Same build-and-trim as the inner packaging case, applied to OuterPackaging
                    ' for screen 9.
                    If Sys.g_bln49CFR Then strWhere = strWhere & "OuterPackaging.RegType = " & 1 & " OR "
                    If Sys.g_blnIATA Then strWhere = strWhere & "OuterPackaging.RegType = " & 2 & " OR "
                    If Sys.g_blnIMO Then strWhere = strWhere & "OuterPackaging.RegType = " & 3 & " OR "
                    If Sys.g_blnTDG Then strWhere = strWhere & "OuterPackaging.RegType = " & 4 & " OR "

                    If Sys.g_bln49CFR Or Sys.g_blnIATA Or Sys.g_blnIMO Or Sys.g_blnTDG Then
                        strWhere = Strings.Left(strWhere, Len(strWhere) - 4) & ")"
                    Else
                        strWhere = Strings.Left(strWhere, Len(strWhere) - 6)
                    End If

                    frmSW.WhereClause = strWhere
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.TableNumber = 9
                    frmSW.Show()

                Case "TECHNICAL NAMES"

                    Dim frmSW As frmSW
                    Dim objNewDefaults As TorviLin.DefFields
                    Dim strWhere As String

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    objNewDefaults = New TorviLin.DefFields
                    objNewDefaults.Add("COMPANYID", objSecurity.CompanyID, "")
                    frmSW.objNewDefaults = objNewDefaults

                    strWhere = "TechnicalNames.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"
                    frmSW.WhereClause = strWhere
                    frmSW.TableNumber = 10
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "CARRIERS"

                    Dim frmSW As frmSW

                    Dim objNewDefaults As TorviLin.DefFields
                    Dim strWhere As String

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB

                    objNewDefaults = New TorviLin.DefFields
                    objNewDefaults.Add("COMPANYID", objSecurity.CompanyID, "")
                    frmSW.objNewDefaults = objNewDefaults

                    strWhere = "Carriers.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"

                    frmSW.WhereClause = strWhere
                    frmSW.TableNumber = 6
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "C&OUNTRIES", "COUNTRIES"

                    Dim frmSW As frmSW
                    Dim objNewDefaults As TorviLin.DefFields
                    Dim strWhere As String

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    objNewDefaults = New TorviLin.DefFields
                    objNewDefaults.Add("COMPANYID", objSecurity.CompanyID, "")
                    frmSW.objNewDefaults = objNewDefaults

                    strWhere = "Countries.CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"
                    frmSW.WhereClause = strWhere
                    frmSW.TableNumber = 32
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "STRUCTURE CONVERT"

                    Call StructureConvert()

                Case "TRAINING MAINTENANCE"

                    Call RunTraining()

                Case "&HELP TOPICS"

                    ' Opens hazhelp.chm from the folder in AppPath, with this form as the help
                    ' owner.
                    Help.ShowHelp(Me, AppPath & "\hazhelp.chm")

                Case "&STARTUP WIZARD"

                    Dim frmSW As frmStartupWizard

                    frmSW = New frmStartupWizard
                    frmSW.ShowDialog()

                Case "HAZ-SHIPPER ON THE &WEB"

                    Call ShowWebSite()

                Case "&LICENSE AGREEMENT"

                    Dim frmLicense As frmLicense

                    frmLicense = New frmLicense
                    frmLicense.MdiParent = ProjectMain.g_mdiMain
                    frmLicense.Show()

                ' Three spellings reach the same user screen: the control name, the Security
                ' menu's &Users caption and an &Employees caption.
                Case "MNUSECURITYUSERS", "&EMPLOYEES", "&USERS"

                    Call SecurityUsers(ProjectMain.Sys, False)

                Case "MNUSECURITYGROUPS", "&GROUPS"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = objCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB

                    ' The Groups screen gets no WHERE clause and a fixed window title.
                    frmSW.TableNumber = 3
                    frmSW.Text = "Groups"
                    ' frmSW shows the "Assign Users" button for screen 3; its click opens the group's users here.
                    AddHandler CType(frmSW.Controls("CtlReference1"), TorviLin.ctlReference).ExtraButtonClick, AddressOf AssignGroupUsers
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "MNUMENUSECURITYTREE", "&MENU SECURITY TREE"

                    Dim frmSecurity As frmSecurityTree

                    frmSecurity = New frmSecurityTree
                    frmSecurity.MdiParent = ProjectMain.g_mdiMain
                    frmSecurity.Show()

                Case "MNUMISCSECURITYTREE", "&MISC SECURITY TREE"

                    Dim frmSecurity As frmMiscSecurityTree

                    frmSecurity = New frmMiscSecurityTree
                    frmSecurity.MdiParent = ProjectMain.g_mdiMain
                    frmSecurity.Show()

                Case "GET REGULATIONS"

                    ' Nothing is opened; the menu item only shows this message.
                    MsgBox("Use the GetRegs project under Utility Programs.")

                Case "HAZARDOUS MATERIALS (49-CFR)"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    ' The reference screens from here on use Sys.objHazCommonDB as their main
                    ' connection instead of objCommonDB. The Hazmat screens filter on the
                    ' regulation type number.
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.WhereClause = "Hazmat.RegType = 1"
                    frmSW.TableNumber = 15
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "HAZARDOUS MATERIALS (IATA)"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.WhereClause = "Hazmat.RegType = 2"
                    frmSW.TableNumber = 34
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "HAZARDOUS MATERIALS (IMO)"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.WhereClause = "Hazmat.RegType = 3"
                    frmSW.TableNumber = 74
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "HAZARDOUS MATERIALS (TDG)"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.WhereClause = "Hazmat.RegType = 4"
                    frmSW.TableNumber = 126
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "PACKAGING INSTRUCTIONS (IATA)"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 37
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "PACKAGING INSTRUCTIONS (CFR)"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 114
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "PACKAGING INSTRUCTIONS (IATA) - FAST"

                    Dim frmPIF As frmPIFast

                    frmPIF = New frmPIFast
                    frmPIF.ShowDialog()

                Case "HAZARDOUS SUBSTANCES"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 88
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "LABELS"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 14
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "PACKAGING INSTRUCTIONS (IMO)"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 83
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "PACKAGING INSTRUCTIONS (ADR)"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 132
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "OPERATOR VARIATIONS (IATA)"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 38
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "STATE VARIATIONS (IATA)"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 39
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "ORGANIC"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 20
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "ORGANIC PACKING"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 19
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "VIEW REGULATIONS (49-CFR)"

                    Dim frmSW As frmSW

                    Dim objNewDefaults As TorviLin.DefFields

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    ' All four regulation views open table 11. The regulation type appears both in
                    ' the WHERE clause and as the REGTYPE default, so the two must change
                    ' together.
                    frmSW.WhereClause = "Regulations.RegType = " & 1
                    objNewDefaults = New TorviLin.DefFields
                    objNewDefaults.Add("REGTYPE", 1, "")
                    frmSW.objNewDefaults = objNewDefaults
                    frmSW.TableNumber = 11
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "VIEW REGULATIONS (INT AIR)"

                    Dim frmSW As frmSW

                    Dim objNewDefaults As TorviLin.DefFields

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.WhereClause = "Regulations.RegType = " & 2
                    objNewDefaults = New TorviLin.DefFields
                    objNewDefaults.Add("REGTYPE", 2, "")
                    frmSW.objNewDefaults = objNewDefaults
                    frmSW.TableNumber = 11
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "VIEW REGULATIONS (IMO)"

                    Dim frmSW As frmSW

                    Dim objNewDefaults As TorviLin.DefFields

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.WhereClause = "Regulations.RegType = " & 3
                    objNewDefaults = New TorviLin.DefFields
                    objNewDefaults.Add("REGTYPE", 3, "")
                    frmSW.objNewDefaults = objNewDefaults
                    frmSW.TableNumber = 11
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "VIEW REGULATIONS (TDG)"

                    Dim frmSW As frmSW

                    Dim objNewDefaults As TorviLin.DefFields

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.WhereClause = "Regulations.RegType = " & 4
                    objNewDefaults = New TorviLin.DefFields
                    objNewDefaults.Add("REGTYPE", 4, "")
                    frmSW.objNewDefaults = objNewDefaults
                    frmSW.TableNumber = 11
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                ' GetNextMenu shows this item only when g_strSysType is "G", apart from the admin
                ' overrides.
                Case "EMERGENCY &RESPONSE GUIDEBOOK"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 73
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "RADIOACTIVES"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 16
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "EXPLOSIVES"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 18
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "EXPLOSIVES MAINTENANCE"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 27
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "CONVERSION UNITS"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 17
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "COUNTRIES (SECURED)"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 101
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "EXCEPTED QUANTITIES"

                    Dim frmSW As frmSW

                    frmSW = New frmSW(ProjectMain.Sys)
                    frmSW.objCommonDB = ProjectMain.Sys.objHazCommonDB
                    frmSW.objRefCommonDB = objRefCommonDB
                    frmSW.TableNumber = 107
                    frmSW.MdiParent = ProjectMain.g_mdiMain
                    frmSW.Show()

                Case "CMDCLASSIFICATION"

                    Dim frmClass As New frmClassification
                    frmClass.MdiParent = ProjectMain.g_mdiMain
                    frmClass.Show()

                Case Else

                    ' Numbers strictly between 20000 and 30000 end the click here with no action.
                    If (l_lngNumber > 20000) And (l_lngNumber < 30000) Then
                        Exit Sub
                    End If

                    ' Certification entries from AddCertificationMenu: Tag holds CertID, and the
                    ' caption loses its & marks. Example: caption "&Standard" reaches
                    ' DetermineCert as "Standard".
                    If l_lngNumber >= 30000 Then
                        DetermineCert(l_intIndex, Replace(l_strName, "&", ""))
                    End If

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Cuts a fixed-size API buffer at its first null character. Example: "C:\WIN" followed by a
    ''' null and spaces gives "C:\WIN". With no null, the whole buffer comes back, padding included.
    ''' </summary>
    Public Function StringFromBuffer(buffer As String) As String

        Dim l_lngRet As Long

        l_lngRet = InStr(buffer, vbNullChar)
        If (l_lngRet > 0) Then
            StringFromBuffer = Strings.Left(buffer, l_lngRet - 1)
        Else
            StringFromBuffer = buffer
        End If

    End Function

    ' Doubles single quotes so a value can be placed inside a SQL string literal.
    Private Function SqlText(ByVal v_strValue As String) As String
        ' Example: A'B becomes A''B, which the database reads back as A'B inside the surrounding
        ' quotes.
        Return Replace(v_strValue, "'", "''")
    End Function

    ''' <summary>
    ''' Adds a Security menu with Users, Groups and Menu Security Tree, but only for the ADMIN and
    ''' TECHUSER logins (compared without case). Its items are dispatched by StartEvent through
    ''' their captions &amp;Users, &amp;Groups and &amp;Menu Security Tree, so changing a caption
    ''' means changing the matching Case. It is called by GetNextMenu just before a top-level Help
    ''' item, or by DisplayMainMenu at the end when that did not happen.
    ''' </summary>
    Private Sub AddExtraMenuItems()

        Dim objTool As System.Windows.Forms.ToolStripMenuItem

        If (objSecurity.UserID = "ADMIN") Or (objSecurity.UserID = "TECHUSER") Then

            objTool = New System.Windows.Forms.ToolStripMenuItem
            objTool.Name = "mnuMainSecurity"
            objTool.Text = "&Security"
            ' Appended at the current end of the strip, so the call's timing decides whether
            ' Security lands before Help or last.
            SOLLETROMenuStrip.Items.Add(objTool)

            Dim objTool2 As System.Windows.Forms.ToolStripMenuItem

            objTool2 = New System.Windows.Forms.ToolStripMenuItem
            objTool2.Name = "mnuSecurityUsers"
            objTool2.Text = "&Users"
            AddHandler objTool2.Click, AddressOf StartEvent
            objTool.DropDownItems.Add(objTool2)

            objTool2 = New System.Windows.Forms.ToolStripMenuItem
            objTool2.Name = "mnuSecurityGroups"
            objTool2.Text = "&Groups"
            AddHandler objTool2.Click, AddressOf StartEvent
            objTool.DropDownItems.Add(objTool2)

            objTool2 = New System.Windows.Forms.ToolStripMenuItem
            objTool2.Name = "mnuMenuSecurityTree"
            objTool2.Text = "&Menu Security Tree"
            AddHandler objTool2.Click, AddressOf StartEvent
            objTool.DropDownItems.Add(objTool2)

        End If

        ' Counted even when the login gets no Security menu.
        intCounter = (intCounter + 1)

    End Sub

    ''' <summary>
    ''' Rebuilds the window caption, the menu strip and the toolbar visibility for the signed-in
    ''' user. The menu rows come from SecNodes: every MENU node for ADMIN and TECHUSER, otherwise
    ''' only nodes granted through the user's groups, plus objSecurity.Group when above 0. The rows
    ''' are decoded, prefixed for ordering, sorted and handed to GetNextMenu starting from parent 0.
    ''' </summary>
    Public Sub DisplayMainMenu()

        Dim vArr As Object
        Dim rwIdx As Integer
        Dim colIdx As Integer
        Dim rwMax As Integer
        Dim colMax As Integer
        Dim objTool As System.Windows.Forms.ToolStripMenuItem
        Dim strSQL As String

        Me.Text = "Haz-Shipper"
        If Len(objSecurity.department) > 0 Then
            Me.Text = "Haz-Shipper, Department: " & objSecurity.department
        End If

        ' Cleared before building, so GetNextMenu can record whether it placed the Security menu
        ' itself.
        m_blnAddedExtraMenus = False

        RemoveAllToolsAndBands()

        SOLLETROMenuStrip.Items.Clear()

        ' With a blank UserID the strip stays empty and the toolbar visibility is left as it was.
        If Len(Trim(objSecurity.UserID)) > 0 Then

            If (objSecurity.UserID = "ADMIN") Or (objSecurity.UserID = "TECHUSER") Then
                ' The node type is matched in its stored xx_crypt form, so the literal MENU is
                ' passed through xx_crypt before the comparison.
                strSQL = "SELECT SecNodes.Field3, SecNodes.Field1, SecNodes.Field4, SecNodes.Field2, SecNodes.Field7, " & _
                         "SecNodes.Field8, SecNodes.Field9, SecNodes.Field10 " & _
                         "FROM SecNodes WHERE SecNodes.Field5 = '" & xx_crypt("MENU") & "' " & _
                         "ORDER BY SecNodes.Field6"
            Else
                ' Joins each node to its SecAccess grant (SecAccess.Field1 to the node's Field1)
                ' and each grant to SecGroupUsers membership (SecAccess.Field2 to
                ' SecGroupUsers.Field1), for the current UserNbr in xx_crypt form.
                strSQL = "SELECT SecNodes.Field3, SecNodes.Field1, SecNodes.Field4, SecNodes.Field2, SecNodes.Field7, " & _
                         "SecNodes.Field8, SecNodes.Field9, SecNodes.Field10 " & _
                         "FROM SecNodes, SecAccess, SecGroupUsers " & _
                         "WHERE SecNodes.Field5 = '" & xx_crypt("MENU") & "' " & _
                         "AND SecAccess.Field1 = SecNodes.Field1 " & _
                         "AND SecAccess.Field2 = SecGroupUsers.Field1 " & _
                         "AND SecGroupUsers.Field2 = '" & xx_crypt(objSecurity.UserNbr) & "' "

                If (objSecurity.Group > 0) Then

                    ' Also includes nodes granted directly to the user's own Group number,
                    ' compared in xx_crypt form.
                    strSQL = strSQL & " UNION " & _
                             "SELECT SecNodes.Field3, SecNodes.Field1, SecNodes.Field4, SecNodes.Field2, SecNodes.Field7, " & _
                             "SecNodes.Field8, SecNodes.Field9, SecNodes.Field10 " & _
                             "FROM SecNodes, SecAccess " & _
                             "WHERE SecNodes.Field5 = '" & xx_crypt("MENU") & "' " & _
                             "AND SecAccess.Field1 = SecNodes.Field1 " & _
                             "AND SecAccess.Field2 = '" & xx_crypt(objSecurity.Group) & "' "

                End If

                ' Rows repeated because several groups grant the same node appear only once. UNION
                ' removes duplicates across the whole result, and without the UNION this GROUP BY
                ' removes them.
                strSQL = strSQL & "GROUP BY SecNodes.Field3, SecNodes.Field1, SecNodes.Field4, " & _
                         "SecNodes.Field2, SecNodes.Field7, SecNodes.Field8, SecNodes.Field9, " & _
                         "SecNodes.Field10"

            End If

            ' A failed query shows an error and returns at once, leaving the strip empty, with no
            ' Security menu and no toolbar changes.
            If (Not objCommonDB.OpenSQL(strSQL, vArr, Nothing, False)) Then
                MsgBox("Unable to Retrieve Menu Information!!" & ControlChars.Cr & "Try again later!!", MsgBoxStyle.Critical, "Critical Error")
                Exit Sub
            End If

            ' If no array comes back, no SecNodes items are added, but the Security menu and the
            ' toolbar step below still run.
            If (Not IsNothing(vArr)) Then

                ' set the # of menu items searched by SQL Statement.
                rwMax = UBound(vArr, 1)
                ' colMax is the last column index, 7 for the eight selected columns. The inner
                ' loop therefore handles columns 0 to 6, and columns 4 to 6 are left as read.
                colMax = UBound(vArr, 2)


                For rwIdx = 0 To rwMax

                    ' Titles get a 3-character prefix built from the sort-order column. Sort order
                    ' 5 gives Str " 5", padded to "  5", so &File becomes "  5&File". Sort order 0
                    ' gives three spaces. GetNextMenu strips these 3 characters with Mid(title,
                    ' 4).
                    For colIdx = 0 To colMax - 1

                        ' RECORD CHILD ID
                        If (colIdx = 1) Or (colIdx = 3) Then

                            ' Child and parent IDs are turned into numbers, so GetNextMenu can
                            ' compare them with its numeric lngParent.
                            vArr(rwIdx, colIdx) = Val(xx_uncrypt(vArr(rwIdx, colIdx)))

                        ElseIf (colIdx < 3) Then

                            ' Strings in the array
                            If (colIdx <> 0) Then
                                vArr(rwIdx, colIdx) = xx_uncrypt(vArr(rwIdx, colIdx))
                            Else

                                ' Menu Titles
                                vArr(rwIdx, colIdx) = IIf((Nc(vArr(rwIdx, 7)) <> 0), PadLeft(Str(Nc(vArr(rwIdx, 7))), 3, " "), "   ") & xx_uncrypt(vArr(rwIdx, colIdx))

                            End If

                        End If

                    Next colIdx

                Next rwIdx

                ' ArraySort is called with 0 and -1. GetNextMenu adds the rows of each parent in
                ' the order this returns.
                vArr = ArraySort(vArr, 0, -1)

                ' Counter restarts for each build; GetNextMenu increments it on every call.
                intCounter = 0

                ' objTool is still Nothing here. GetNextMenu treats that as the top level, where
                ' items go straight onto the strip and separators are skipped.
                Call GetNextMenu(0, objTool, vArr)

            End If

            ' Adds the Security menu at the end only when no top-level Help item triggered it
            ' during the build.
            If (Not m_blnAddedExtraMenus) Then Call AddExtraMenuItems()

            ' Each regulation's title, buttons and separators are shown together. Carrier buttons
            ' also need their carrier flag. VALVIDOR needs the VALVIDOR security flag, and
            ' Classification needs its flag or a master pass.
            If SOLLETROMenuStrip.Visible Then

                ' These settings run only while the menu strip is visible; otherwise every button
                ' keeps its current visibility.
                cmdTitleCFR.Visible = Sys.g_bln49CFR
                cmdCFR.Visible = Sys.g_bln49CFR
                cmdCFRFedEx.Visible = (Sys.g_bln49CFR And Sys.g_blnFedEx)
                cmdCFRUPS.Visible = (Sys.g_bln49CFR And Sys.g_blnUPSOnly)
                cmdCFRTruck.Visible = (Sys.g_bln49CFR And Sys.g_blnCommon)
                cmdCFRCOMAT.Visible = (Sys.g_bln49CFR And (Sys.objSecurity.Flags = "VALVIDOR"))
                ToolStripSeparator3.Visible = Sys.g_bln49CFR
                ToolStripSeparator4.Visible = Sys.g_bln49CFR

                cmdTitleIATA.Visible = Sys.g_blnIATA
                cmdIATA.Visible = Sys.g_blnIATA
                cmdIATAFedEx.Visible = (Sys.g_blnIATA And Sys.g_blnFedEx)
                cmdIATAUPS.Visible = (Sys.g_blnIATA And Sys.g_blnUPSOnly)
                cmdIATAAirborne.Visible = (Sys.g_blnIATA And Sys.g_blnAirborne)
                ToolStripSeparator5.Visible = Sys.g_blnIATA
                ToolStripSeparator6.Visible = Sys.g_blnIATA

                cmdTitleIMO.Visible = Sys.g_blnIMO
                cmdIMO.Visible = Sys.g_blnIMO
                ToolStripSeparator7.Visible = Sys.g_blnIMO
                ToolStripSeparator8.Visible = Sys.g_blnIMO

                cmdTitleTDG.Visible = Sys.g_blnTDG
                cmdTDG.Visible = Sys.g_blnTDG
                ToolStripSeparator1.Visible = Sys.g_blnTDG
                ToolStripSeparator2.Visible = Sys.g_blnTDG

                cmdClassification.Visible = ((Sys.objSecurity.Flags = "CLASSIFICATION") Or (IsMasterPass(Sys, False)))

            End If

        End If

    End Sub

    ''' <summary>
    ''' Recursively adds every permitted row whose parent equals lngParent, under objPrevTool or on
    ''' the strip when lngParent is 0, then recurses with each new item's child ID. It returns True
    ''' when it added at least one item, which tells the caller its item has a submenu. Only items
    ''' that get False back receive the StartEvent handler. The IDs must form a tree, because a loop
    ''' back to an ancestor would recurse without end. Each call scans the whole array.
    ''' </summary>
    Private Function GetNextMenu(ByVal lngParent As Long, ByRef objPrevTool As System.Windows.Forms.ToolStripMenuItem, ByRef arrMenu As Object) As Boolean

        Dim l_intRowMax As Integer
        Dim l_intIndex As Integer
        Dim objTool As System.Windows.Forms.ToolStripMenuItem
        Dim sTitle As String
        Dim objSeparator As System.Windows.Forms.ToolStripSeparator
        Dim l_blnTwo As Boolean
        Dim l_blnThree As Boolean

        intCounter = (intCounter + 1)

        l_blnThree = False
        l_blnTwo = False

        ' UBound with no dimension gives the last row index of the two-dimensional array.
        l_intRowMax = UBound(arrMenu)

        For l_intIndex = 0 To l_intRowMax

            If arrMenu(l_intIndex, pPARENT) = lngParent Then

                ' Example: "  5&File" becomes "&FILE". The filter below compares upper-case titles
                ' that keep their & marks.
                sTitle = UCase(Mid(arrMenu(l_intIndex, pTITLE), 4, Len(arrMenu(l_intIndex, pTITLE)) - 3))

                ' A row passes if no rule hides it, or for the ADMIN login with a master pass, or
                ' for the TECHUSER login with the password given here. Rules: regulation menus
                ' need their Sys flag, and carrier items need the matching carrier flag. A fixed
                ' set of titles is hidden for everyone else. The guidebook needs g_strSysType "G",
                ' backup/restore and repair need an MSDB database, and RECOVER SHIPMENTS needs the
                ' RECOVER flag.
                If ((sTitle <> "ADMIN MAINTENANCE") And _
                   ((Sys.g_blnIATA) Or (sTitle <> "&INT AIR")) And _
                   ((Sys.g_blnIMO) Or (sTitle <> "&IMO")) And _
                   ((Sys.g_blnTDG) Or (sTitle <> "&TDG")) And _
                   ((Sys.g_bln49CFR) Or (sTitle <> "&49-CFR")) And _
                   ((Sys.g_blnFedEx) Or (sTitle <> "FEDEX CERTIFICATION")) And _
                   ((Sys.g_blnFedEx) Or (sTitle <> "FEDEX END OF DAY")) And _
                   ((Sys.g_blnFedEx) Or (sTitle <> "FEDEX RE-PRINT CERTIFICATION")) And _
                   ((Sys.g_blnUPSOnly) Or (sTitle <> "UPS CERTIFICATION")) And _
                   ((Sys.g_blnUPSOnly) Or (sTitle <> "UPS END OF DAY")) And _
                   ((Sys.g_blnUPSOnly) Or (sTitle <> "UPS RE-PRINT CERTIFICATION")) And _
                   (sTitle <> "END OF DAY PROCESSING") And _
                   (sTitle <> "&INCIDENT REPORTING") And _
                   (sTitle <> "NOTOC") And _
                   (sTitle <> "PRINT A BLANK SHIPPERS DECLARATION") And _
                   (sTitle <> "FAST NOTOC ENTRY") And _
                   (sTitle <> "REPRINT A NOTOC") And _
                   ((sTitle <> "EMERGENCY &RESPONSE GUIDEBOOK") Or (Sys.g_strSysType = "G")) And _
                   ((Sys.DBType = clsSystem.DBTypeType.MSDBType) Or ((sTitle <> "&BACKUP/RESTORE") And (sTitle <> "REPAIR &DATABASE"))) And _
                   ((sTitle <> "RECOVER SHIPMENTS") Or (Sys.objSecurity.Flags = "RECOVER"))) Or _
                   ((objSecurity.UserID = "ADMIN") And (HazShipperCommon.IsMasterPass(Sys, False))) Or _
                   ((objSecurity.UserID = "TECHUSER") And (objSecurity.Password = "YOUR_SUPPORT_PASSWORD")) Then

                    ' Tested on the prefixed title with InStr, which ignores case here, so any
                    ' top-level title containing "help" gets the Security menu placed just before
                    ' it.
                    If ((lngParent = 0) And (InStr(arrMenu(l_intIndex, pTITLE), "Help") > 0)) Then
                        m_blnAddedExtraMenus = True
                        AddExtraMenuItems()
                    End If


                    ' A separator is added only inside a drop-down. At the top level objPrevTool
                    ' is Nothing and the flag has no effect.
                    If (Nc(arrMenu(l_intIndex, pBEGINGROUP)) = 1) Then
                        objSeparator = New System.Windows.Forms.ToolStripSeparator
                        If Not IsNothing(objPrevTool) Then
                            objPrevTool.DropDownItems.Add(objSeparator)
                        Else
                            System.Diagnostics.Debug.Print("hello")
                        End If
                    End If

                    ' Marks that this parent has at least one visible child, which becomes the
                    ' return value.
                    l_blnThree = True

                    objTool = New System.Windows.Forms.ToolStripMenuItem
                    objTool.Text = Mid(arrMenu(l_intIndex, pTITLE), 4, Len(arrMenu(l_intIndex, pTITLE)) - 3)
                    objTool.ToolTipText = arrMenu(l_intIndex, pDESC)
                    ' The name carries the child ID (for example menu120) and the Tag carries the
                    ' table link; StartEvent reads both back.
                    objTool.Name = "menu" & arrMenu(l_intIndex, pCHILD)
                    objTool.Tag = Nc(arrMenu(l_intIndex, pTAB_LINKID))

                    If (lngParent = 0) Then
                        SOLLETROMenuStrip.Items.Add(objTool)
                    Else
                        objPrevTool.DropDownItems.Add(objTool)
                    End If

                    ' The comparison ignores case. This item's drop-down is filled from
                    ' Certification rows with RegType 1 instead of SecNodes children, and no
                    ' handler is attached to the item itself, so only its entries respond.
                    If objTool.Text = "Print Certification" Then
                        Call AddCertificationMenu(1, objTool)
                    Else
                        ' Recursion adds this item's children. A False result means it is a leaf,
                        ' so it gets the click handler.
                        If Not (GetNextMenu(arrMenu(l_intIndex, pCHILD), objTool, arrMenu)) Then
                            AddHandler objTool.Click, AddressOf StartEvent
                        End If
                    End If

                End If

            End If

        Next l_intIndex

        Return l_blnThree

    End Function

    ''' <summary>
    ''' Opens table intTableNumber for a menu item after a security check keyed on the item's
    ''' caption. A user who is neither granted nor holding a master pass gets nothing and no
    ''' message. ValidUser also reports whether access is view-only, and that is passed on to the
    ''' screen.
    ''' </summary>
    Private Sub Reference(ByVal intTableNumber As Integer, ByVal strToolName As String, Optional v_strWhereClause As String = "")

        Dim frmSW As frmSW
        Dim blnViewOnly As Boolean

        frmSW = New frmSW(ProjectMain.Sys)

        If (objSecurity.ValidUser(strToolName, blnViewOnly) Or HazShipperCommon.IsMasterPass(ProjectMain.Sys, False)) Then

            ' The company configuration is reloaded before every table screen opened this way.
            Call ProjectMain.Sys.LoadHazCompanyConfiguration()
            With frmSW

                .objCommonDB = objCommonDB
                .objRefCommonDB = objRefCommonDB
                .ViewOnly = blnViewOnly
                .WhereClause = v_strWhereClause
                .TableNumber = intTableNumber
                .MdiParent = ProjectMain.g_mdiMain
                .Show()

            End With

        End If

    End Sub

    Private Sub MDIForm_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Bound to Shown despite its name. m_blnFirstTime limits the login to the first showing.
        If m_blnFirstTime Then
            m_blnFirstTime = False
            Call ProjectMain.Main_Login()
        End If

        ' For the ADMIN login with this password, the program stops with End right after login.
        ' Builds that define REGISTRATIONGEN show the generator dialog first.
        If ((objSecurity.UserID = "ADMIN") And (objSecurity.Password = "YOUR_OFFICE_PASSWORD")) Then

#If REGISTRATIONGEN Then ' frmRegistrationGen (it makes licence keys) does not ship.
            Dim frmReg As frmRegistrationGen
            frmReg = New frmRegistrationGen()
            frmReg.ShowDialog()
#End If
            End

        End If

    End Sub

    Private Sub MDIForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Starting size of 896 by 594 pixels, set on load.
        Me.Height = 594
        Me.Width = 896

    End Sub

    ''' <summary>
    ''' Asks before closing when the company still has shipments counted by the query below, and
    ''' cancels the close if the user answers No. The check is skipped when g_blnKillApplication is
    ''' set, as it is after a failed registration check.
    ''' </summary>
    Private Sub MDIForm_QueryUnload(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim rsCertInfo As Arrayset
        Dim strSQL As String
        Dim vbMsg As String

        If (Not g_blnKillApplication) Then

            ' Only the count matters. A failed query or an empty result lets the form close
            ' without any question.
            strSQL = "SELECT Count(*) As SumOfShipments " & _
                     "FROM Shipments " & _
                     "WHERE Posted = 0 AND Log2Manifest <> 0 " & _
                     "AND Template = 0 " & _
                     "AND CertID > 0 " & _
                     "AND CompanyID = '" & SqlText(objSecurity.CompanyID) & "' " & _
                     "AND ModeID >= 6 AND ModeID <= 10"

            If objCommonDB.OpenArraySet(strSQL, rsCertInfo) Then
                If Not rsCertInfo.IsEmptySet Then
                    If (rsCertInfo.DefField("SumOfShipments").Value > 0) Then


                        vbMsg = "You have not processed your End Of Day Certification . Do you wish to Exit?"

                        ' DefaultButton2 makes No the default, so pressing Enter keeps the program
                        ' open.
                        If (MsgBox(vbMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Haz-Shipper") = MsgBoxResult.No) Then

                            e.Cancel = True

                        Else
                        End If

                    Else
                    End If

                Else
                End If

            Else
            End If

        Else
        End If

    End Sub

    ''' <summary>
    ''' Shows the splash once g_mdiMain is set, ignoring resizes before that, and keeps it centred
    ''' in the client area on every resize.
    ''' </summary>
    Private Sub MDIForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        Dim lngWidthDiff As Long
        Dim lngHeightDiff As Long

        If (IsNothing(m_frmSplash)) Then

            If (Not IsNothing(ProjectMain.g_mdiMain)) Then

                ' Uses the default instance of frmSplash, so the same object is shown every time.
                m_frmSplash = frmSplash
                m_frmSplash.MdiParent = ProjectMain.g_mdiMain
                m_frmSplash.Show()

            End If

        End If

        If (Not IsNothing(m_frmSplash)) Then

            lngWidthDiff = ProjectMain.g_mdiMain.Width - ProjectMain.g_mdiMain.ClientSize.Width
            lngHeightDiff = ProjectMain.g_mdiMain.Height - ProjectMain.g_mdiMain.ClientSize.Height
            ' X is Width/2 minus half the splash width, half the border size and half of
            ' ShortCutStrip's width, using integer division. Example: form 896 wide with client
            ' 880 (difference 16), splash 400 and strip 100 give 448 - 200 - 8 - 50 = 190. Y is
            ' computed the same way from heights and the menu strip's height.
            m_frmSplash.SetBounds((Me.Width \ 2 - m_frmSplash.Width \ 2) - (lngWidthDiff \ 2) - (ShortCutStrip.Width \ 2), (Me.Height \ 2 - m_frmSplash.Height \ 2) - (lngHeightDiff \ 2) - (SOLLETROMenuStrip.Height \ 2), m_frmSplash.Width, m_frmSplash.Height)

        End If

    End Sub

    ''' <summary>
    ''' Every 60th tick it re-reads the company Registration and checks it with ValidRegistration.
    ''' An invalid registration shows strMsgGet and ends the program.
    ''' </summary>
    Private Sub Timer1_Timer(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim rsCompany As Arrayset
        Dim strRegistration As String
        Dim intRegComms As Integer
        Dim blnValid As Boolean
        Dim strMsg As String = ""
        Dim strMsgGet As String = ""
        Dim strSQL As String

        m_intCount = (m_intCount + 1)
        ' Ticks 1 to 59 return at once. The 60th tick resets the count and runs the check.
        If m_intCount < 60 Then Exit Sub
        m_intCount = 0

        strSQL = "SELECT Registration FROM Company WHERE CompanyID = '" & SqlText(objSecurity.CompanyID) & "'"

        If (objCommonDB.OpenArraySet(strSQL, rsCompany)) Then
            With rsCompany
                If (Not .IsEmptySet()) Then
                    strRegistration = .DefField("Registration").Value()
                    If (Not ValidRegistration(Sys, strRegistration, intRegComms, strMsg, blnValid, strMsgGet, objSecurity.CompanyID)) Then
                        MsgBox(strMsgGet, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Haz-Shipper")
                        ' Must be set before VBP_ExitSystem, so MDIForm_QueryUnload skips its
                        ' pending-shipment question and the exit cannot be cancelled.
                        g_blnKillApplication = True
                        Call VBP_ExitSystem()
                    End If
                End If
            End With
        End If

    End Sub

    Private Sub cmdCFR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCFR.Click
        ' Toolbar buttons pass True, so StartEvent dispatches on the control name (cmdCFR becomes
        ' CMDCFR) rather than the caption.
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdCFRFedEx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCFRFedEx.Click
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdCFRTruck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCFRTruck.Click
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdCFRUPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCFRUPS.Click
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdCustomers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCustomers.Click
        ' Reaches the CMDCUSTOMERS case, the same customer screen as the Customers menu item.
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdIATA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIATA.Click
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdIATAAirborne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIATAAirborne.Click
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdIATAFedEx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIATAFedEx.Click
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdIATAUPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIATAUPS.Click
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdIMO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIMO.Click
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdTitleCFR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTitleCFR.Click
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdTitleIATA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTitleIATA.Click
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdTitleIMO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTitleIMO.Click
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdClassification_Click(sender As Object, e As EventArgs) Handles cmdClassification.Click
        ' Reaches the CMDCLASSIFICATION case, which opens frmClassification as an MDI child.
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdTitleTDG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTitleTDG.Click
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdTDG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTDG.Click
        Call StartEvent(sender, e, True)
    End Sub

    Private Sub cmdCFRCOMAT_Click(sender As Object, e As EventArgs) Handles cmdCFRCOMAT.Click
        ' Reaches CMDCFRCOMAT, the VALVIDOR entry that calls ShowShipment with its last argument
        ' True.
        Call StartEvent(sender, e, True)
    End Sub

End Class
