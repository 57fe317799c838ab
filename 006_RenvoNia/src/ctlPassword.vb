''' <summary>
''' A login user control: the host assigns objCommonDB and the admin or connection properties, then
''' OK either builds a new connection or reuses the existing one, validates the entries, runs
''' InitPass, and calls LogUserIn. InitPass loads the company's Flags into a fresh objSecurity and
''' seeds an encrypted administrator row when the company has none. The host learns the outcome only
''' through the CommandExit event plus LoginSucceeded, which is True after a successful login and
''' False after Cancel. The ShowDSN and ShowCompanyID setters hide fields and shift controls upward,
''' so the layout depends on how they are set.
''' </summary>
Public Class ctlPassword
    Private Const pACCESS = 0
    Private Const pORACLE = 1
    Private Const pSQLSERVER = 2

    ''' <summary>
    ''' Stored on objCommonDB.ConnectionType when OK builds a new connection; the constructor
    ''' defaults it to DBNetwork.
    ''' </summary>
    Public Enum ConnectionTypeType
        DBNetwork = 0
        DBInternet = 1
    End Enum

    Public Event CommandExit()

    ''' <summary>
    ''' DSNTRUE is -1 because a VB True converts to -1, so the Boolean kept in bolDSN round-trips
    ''' through this enum.
    ''' </summary>
    Public Enum DSNBoolean
        DSNTRUE = -1
        DSNFALSE = 0

    End Enum

    Public Event SetDefaultUser(ByVal v_lngUserNbr As Long, ByVal v_strUserID As String)

    ''' <summary>
    ''' Set True only after LogUserIn succeeds and False on Cancel; read it when CommandExit fires
    ''' to tell the two apart.
    ''' </summary>
    Public LoginSucceeded As Boolean
    Public objCommonDB As CommonDBLayer.clsCommonDBLayer
    Public objRefCommonDB As CommonDBLayer.clsCommonDBLayer
    Public objSecurity As CommonSystem.clsSecurity
    Public ConnectionType As RenvoNia.ctlPassword.ConnectionTypeType
    Public ServerName As String
    Public AddUserIfDoesNotExist As Boolean
    Public DBType As Integer

    Private strUserId As String
    Private strPassword As String
    Private strDSN As String
    Private bolDSN As Boolean
    Private m_blnShowCompanyID As Boolean

    Private AdminDSN As String
    Private AdminPassword As String
    Private AdminUserId As String
    Private AdminAccess As String
    Private Const BOLDSNTRUE = True

    Private strMSAccessName As String
    ''' <summary>
    ''' Starts as "ADMIN"; the DefaultAdminID setter uppercases any replacement, so the encrypted
    ''' lookup in InitPass always compares an uppercase ID.
    ''' </summary>
    Private strDefaultAdminID As String = "ADMIN"
    Private m_strDefaultAdminPassword As String


    ''' <summary>
    ''' Must run after objSecurity is created, because it writes objSecurity.Flags; cmdOK_Click
    ''' creates a fresh clsSecurity just before calling it.
    ''' </summary>
    Public Function InitPass() As Boolean
        Dim rsname As Object = Nothing
        Dim success As Boolean
        Dim nextseqnumber As Integer
        Dim arrAdmin As CommonDBLayer.Arrayset = Nothing
        Dim strSQL As String
        success = False
        ' Doubling single quotes keeps a company ID such as O'NEIL inside the string literal; the
        ' ID is uppercased to match stored values.
        strSQL = "SELECT CompanyID, Flags FROM Company WHERE CompanyID = '" & Replace(UCase(txtCompanyID.Text), "'", "''") & "'"
        If objCommonDB.OpenArraySet(strSQL, arrAdmin) Then
            If arrAdmin.IsEmptySet = False Then
                ' Flags are left unchanged when no Company row matches or the query fails.
                objSecurity.Flags = UCase(arrAdmin.DefField("Flags").Value)
            End If
        End If
        ' The admin ID is passed through xx_crypt before comparing, since SecUsers columns hold
        ' values produced by xx_crypt; the count is scoped to the entered company.
        strSQL = "SELECT Count(*) FROM SecUsers WHERE field4 = '" & xx_crypt(DefaultAdminID) & "' AND CompanyID = '" & Replace(UCase(txtCompanyID.Text), "'", "''") & "'"
        If objCommonDB.OpenSQL(strSQL, rsname, Nothing, False) Then
            If Not IsNothing(rsname) Then
                ' rsname(0, 0) holds the single Count(*) value; only a zero count seeds the
                ' administrator.
                If rsname(0, 0) = 0 Then
                    ' The new user number comes from NewSeqID against the SeqNumbers table and is
                    ' then written, through xx_crypt, into field1 of the inserted row.
                    nextseqnumber = NewSeqID(objCommonDB, "SecUsers", "UserNbr", "SeqNumbers", "UserNbr", True)
                    strSQL = "INSERT INTO SecUsers (field1, field2, field3, field4, field5, field7, field8, CompanyID) VALUES (" _
                        & "'" & xx_crypt(CStr(nextseqnumber)) & "'" _
                        & ", '" & xx_crypt("Administrator") & "'" _
                        & ", '" & xx_crypt("Administrator") & "'" _
                        & ", '" & xx_crypt(DefaultAdminID) & "'" _
                        & ", '" & xx_crypt("Y") & "'" _
                        & ", '" & xx_crypt("Y") & "'" _
                        & ", '" & xx_crypt("Y") & "'" _
                        & ", '" & Replace(UCase(txtCompanyID.Text), "'", "''") & "')"

                    objCommonDB.ExecuteSQL(strSQL)

                    ' After seeding, the user name is locked to the admin ID so the next login
                    ' attempt targets the new administrator row.
                    txtUserName.Text = DefaultAdminID
                    txtUserName.Enabled = False
                    MsgBox("Verify Administrator Password!", vbExclamation, "Admin Password")
                End If
            End If
        End If
        Return success
    End Function



    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        LoginSucceeded = False
        RaiseEvent CommandExit()
    End Sub

    ''' <summary>
    ''' objCommonDB must already be assigned, because its four connection properties are read before
    ''' anything else.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim LoginFailure As Boolean
        Dim PasswordFailure As Boolean
        Dim strMsg As String = ""
        ' These trimmed copies drive the empty-name check, while LogUserIn later receives the
        ' uppercased but untrimmed text box values.
        ODBCUserID = Trim(UCase(txtUserName.Text))
        ODBCPassword = Trim(txtPassword.Text)
        ODBCDSN = Trim(UCase(txtDSN.Text))
        ' A new connection is built only when all four connection settings are empty; any existing
        ' setting means the host's connection is reused as is.
        If Len(objCommonDB.MSAccessDBName) = 0 And Len(objCommonDB.ODBCDSName) = 0 _
         And Len(objCommonDB.OLEDBConnect) = 0 And Len(objCommonDB.Connect) = 0 Then

            objCommonDB = New CommonDBLayer.clsCommonDBLayer
            With objCommonDB
                .ConnectionType = ConnectionType
                .ServerName = ServerName
                strMSAccessName = ""
                ' Dir returns "" when no file exists at the path, so an entry such as SALES is
                ' treated as an ODBC DSN with the admin credentials, while an existing file path
                ' is opened as an Access database.
                If ODBCDSN = "" OrElse Dir(ODBCDSN) = "" Then
                    If ODBCDSN = "" Then
                        MsgBox("You must enter a Database name!")
                        Exit Sub
                    End If

                    .ODBCDSName = ODBCDSN
                    .ODBCUserID = AdminODBCUserID
                    .ODBCPassword = AdminODBCPassword
                Else
                    .MSAccessDBName = ODBCDSN
                    strMSAccessName = ODBCDSN
                End If
            End With

        End If
        ' Checked only when the company field is shown; when it is hidden, the ShowCompanyID
        ' setter has already filled it.
        If (ShowCompanyID) And (Len(Trim(txtCompanyID.Text)) = 0) Then
            MsgBox("You must enter a Company ID!")
            If txtCompanyID.Visible And txtCompanyID.Enabled Then txtCompanyID.Focus()
            Exit Sub
        End If
        objSecurity = New CommonSystem.clsSecurity

        Me.InitPass()
        ' An empty user ID skips InitPass's follow-up login entirely and refocuses the user name
        ' box.
        If Len(ODBCUserID) > 0 Then

            If LogUserIn(objCommonDB, objSecurity, UCase(txtUserName.Text), txtPassword.Text, UCase(txtCompanyID.Text), strMsg, LoginFailure, PasswordFailure) Then
                'Login succeeded
                LoginSucceeded = True
                RaiseEvent CommandExit()
            Else
                'Login failed
                MsgBox(strMsg, vbExclamation, "Login Error")
                ' Both flags can be set; the password box is focused last, so it keeps the focus
                ' in that case.
                If LoginFailure Then
                    txtUserName.Focus()
                    Me.txtUserName.SelectAll()
                End If
                If PasswordFailure Then
                    txtPassword.Focus()
                    Me.txtPassword.SelectAll()
                End If
            End If
        Else
            MsgBox("Please enter a User ID!", vbExclamation, "Login Error")
            txtUserName.Focus()
        End If
    End Sub

    Private Sub txtDSN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSN.GotFocus
        txtDSN.SelectAll()
    End Sub

    Private Sub txtPassword_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.GotFocus
        txtPassword.SelectAll()
    End Sub

    Private Sub txtUserName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.GotFocus
        txtUserName.SelectAll()
    End Sub

    Public Property ShowDSN() As DSNBoolean
        Get
            Return bolDSN
            'Get the value
        End Get
        Set(ByVal Value As DSNBoolean)
            bolDSN = Value

            ' Hiding the DSN row moves OK and Cancel up by 26; combined with a hidden company row
            ' (24), they end up 50 higher than designed.
            If ShowDSN = DSNBoolean.DSNFALSE Then
                txtDSN.Visible = False
                lblLabels_2.Visible = False
                cmdOK.Top = cmdOK.Top - 26
                cmdCancel.Top = cmdCancel.Top - 26
            End If
        End Set
    End Property
    Public Property ShowCompanyID() As Boolean
        Get
            Return (m_blnShowCompanyID)
        End Get
        Set(ByVal Value As Boolean)
            Dim rsCompany As CommonDBLayer.Arrayset = Nothing
            Dim strSQL As String

            m_blnShowCompanyID = Value

            ' Without a database the flag is only stored, so assign objCommonDB before setting
            ' this to False, or the company ID is not filled and the layout is not adjusted.
            If IsNothing(objCommonDB) Then Exit Property

            If Not ShowCompanyID Then
                strSQL = "SELECT CompanyID FROM Company"
                ' When the company row is hidden, the first CompanyID returned is used; if the
                ' table is empty, a default company with ID '1' is inserted and selected.
                If objCommonDB.OpenArraySet(strSQL, rsCompany) Then
                    If rsCompany.IsEmptySet = False Then
                        txtCompanyID.Text = rsCompany.DefField("CompanyID").Value
                    Else 'load up a record
                        strSQL = "INSERT INTO Company (CompanyID, Name, Address, City, State, Country) VALUES ('1', 'Your Company Name', 'Your Company Address', 'Mechanicsburg', 'PA', 'USA')"
                        objCommonDB.ExecuteSQL(strSQL)
                        txtCompanyID.Text = "1"
                    End If
                End If

                txtCompanyID.Visible = False
                lblLabels_3.Visible = False
                ' Everything below the company row moves up 24 to close the gap left by the hidden
                ' field and label.
                cmdOK.Top = cmdOK.Top - 24
                cmdCancel.Top = cmdCancel.Top - 24
                txtDSN.Top = txtDSN.Top - 24
                lblLabels_2.Top = lblLabels_2.Top - 24

            End If
        End Set
    End Property

    Public Property AdminODBCUserID() As Object
        Get
            Return AdminUserId
            'Get the value
        End Get
        Set(ByVal Value As Object)
            AdminUserId = Value
        End Set
    End Property

    Public Property AdminODBCPassword() As Object
        Get
            Return AdminPassword
            'Get the value
        End Get
        Set(ByVal Value As Object)
            AdminPassword = Value
            'Set the value
        End Set
    End Property

    Public Property AdminODBCDSNName() As Object
        Get
            Return AdminDSN
            'Get the value
        End Get
        Set(ByVal Value As Object)
            AdminDSN = Value
            ' Besides storing the admin DSN, this pre-fills the DSN box in uppercase, which OK
            ' later reads back as ODBCDSN.
            txtDSN.Text = UCase(Value)
            'Set the value
        End Set
    End Property

    Public Property ODBCPassword() As Object
        Get
            Return strPassword
            'Get the value
        End Get
        Set(ByVal Value As Object)
            strPassword = Value

            'Set the value
        End Set
    End Property

    Public Property ODBCUserID() As Object
        Get
            Return strUserId

            'Get the value
        End Get
        Set(ByVal Value As Object)
            strUserId = Value

            'Set the value
        End Set
    End Property

    Public Property MSAccessName() As String
        Get
            Return (strMSAccessName)
        End Get

        Set(ByVal Value As String)
            strMSAccessName = Value
        End Set
    End Property

    Public Property AdminMSAccessName() As Object
        Get

            Return AdminAccess

            'Get the value
        End Get
        Set(ByVal Value As Object)
            AdminAccess = Value

            'Set the value
        End Set
    End Property

    Public Property ODBCDSN() As Object
        Get
            Return strDSN
        End Get
        Set(ByVal Value As Object)
            strDSN = Value
        End Set
    End Property

    Public Property DefaultAdminID() As String
        Get
            Return (strDefaultAdminID)
        End Get
        Set(ByVal Value As String)
            strDefaultAdminID = UCase(Value)
        End Set
    End Property

    Public Property DefaultAdminPassword() As String
        Get
            Return (m_strDefaultAdminPassword)
        End Get
        Set(ByVal Value As String)
            ' Stored uppercased like DefaultAdminID; nothing in this class reads it.
            m_strDefaultAdminPassword = UCase(Value)
        End Set
    End Property

    Public Property CompanyID() As String
        Get

            ' Backed directly by the text box, so the value always reflects the current entry in
            ' uppercase.
            Return UCase(txtCompanyID.Text)

            'Get the value
        End Get
        Set(ByVal Value As String)
            txtCompanyID.Text = UCase(Value)
            'Set the value
        End Set
    End Property

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ConnectionType = ConnectionTypeType.DBNetwork
        ServerName = ""
        AddUserIfDoesNotExist = False
        ' DBType defaults to the Access constant; the other constants are not referenced elsewhere
        ' in this class.
        DBType = pACCESS

    End Sub

    Private Sub ctlPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' ParentForm must exist at load time; Enter and Escape on the hosting form then trigger OK
        ' and Cancel.
        Me.ParentForm.AcceptButton = cmdOK
        Me.ParentForm.CancelButton = cmdCancel

    End Sub

End Class
