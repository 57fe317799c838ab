Imports ZenveTecControl.VALROTIA_Common
Imports CommonDBLayer
Imports ValvoTo

Partial Public Class clsReference

    Public TableNumber As Int64         'Table_Linkid
    Public Default2New As Boolean = False 'Pass defaults into New Record
    Public objParent As ctlReference    'This is the parent form, used for wrapper calls
    Public Default2Replicate As Boolean = False
    Public HelpFile As String           'set to open up a help file
    Public objNewDefaults As New DefFields  'Defaults to pass into the New record
    Public SilentCount As Boolean       'Do not call complexcount unless visible
    Public SilentSort As Boolean        'Do not call screensort unless visible
    Public SysRowID 'Identifier from parent call.  This is always just an ID Number..
    Public ViewOnly As Boolean          'for View Only Reference
    Public FormOnly As Boolean          'for Form Only Reference
    Public intDBType As Integer         'For non-SQLSERVER calls
    Public InitDir As String            'Initial Directory for CDLG Box
    Public WhereClause As String        'Used to preload a complex where clause
    Public WildChar As String           'May be passed from the caller.
    Public HideAdd As Boolean           'Force these to not appear
    Public HideReplicate As Boolean     'early detection of hide on
    Public HideDelete As Boolean        ' for the buttons
    Public HidePrint As Boolean         'for no paint calls like form pops.
    Public MaxRows As Int64 = 200       'Maximum number of rows to display in a grid
    Public UseQueryBuilder As Boolean   'Used for the complexcount call - query builder returns actual sql
    Public UseLetters As Boolean        'Use letter row headers in search screens
    Public objSWCommonDB As CommonDBLayer.clsCommonDBLayer   'the variable for the screenwizard commondb object
    Public objQBCommonDB As CommonDBLayer.clsCommonDBLayer   'the variable for the query builder commondb object
    Public objRefCommonDB As CommonDBLayer.clsCommonDBLayer  'The commondb variable that the reference will use
    Public UseSWFields As Boolean            'Use ScreenWizard raise field event
    Public MyIcon As System.Drawing.Icon    'Parent Passes Icon
    Public MailUserName As String           'Parent's MAPI user name
    Public MailPassword As String           'Parent's MAPI password
    Public MailLogonUI As Boolean           'Use MAPI UI Logon
    Public MailToCol_ID As Int64            'The MailTo field for groupware - this is set by ctlSearch
    Public Flags As String                  'Parent's Flags
    Public CustomTabs As String     'Parent passes list of Tab Image info
    'Callers Field Defaults
    Public NewTop As Int64
    Public NewLeft As Int64
    Public NewWidth As Int64
    Public NewHeight As Int64
    Public FirstName As String
    Public LastName As String
    Public StationID As String
    Public strActivity As String
    Private m_strFlags As String    'Reference Flags
    Private strSysRowID As String   'The value passed in identifying records.
    Private strSysRowIDType As String 'The type of value field - say a part ID
    Private strTableName As String  'This is the parent table, also used for PK names
    Private bolViewOnly As Boolean  'Reference set as View Only
    Private bolGridOnly As Boolean  'Reference Set GridOnly
    Private bolFormOnly As Boolean  'from RefParent, records are always formonly.
    Private strDefWhereClause As String 'Defined where clause, stored in system tables.
    Private bolBusLock As Boolean   'set this if Bus Locking
    Private strColumns As String    'Master Column list.
    Public strFrom As String
    Private strJoin As String       'from'join' point filled in when columns are mapped.
    Private strScatterTables As String  'tables in scatter calls that are not on one of the grids
    Private strScatterCols As String    'columns in scatter calls that are not on the grids.
    Private strScatterJoin As String    'join string in scatter call
    Private arrSort 'Sort info
    Public arrSearch 'Array of Visible Fields

    ''' <summary>
    ''' Returns True only when the DB-specific lookup, the RefParent read, setup of controls and
    ''' grid, and the record scatter all succeed.
    ''' </summary>
    Public Function InitReference() As Boolean
        Dim bolSuccess As Boolean
        Dim rsData As CommonDBLayer.Arrayset
        Dim colParams As New Collection
        Dim objSWInit As clsSWInit
        Dim strDummy As String = ""

        rsData = Nothing
        objSWInit = New clsSWInit
        objSWInit.HideAdd = HideAdd
        objSWInit.HideDelete = HideDelete
        objSWInit.HidePrint = HidePrint
        objSWInit.HideReplicate = HideReplicate
        objSWInit.UseLetters = UseLetters
        objSWInit.WhereClause = WhereClause
        ' Caller settings are copied into objSWInit so the parent wrapper sees them and can change
        ' them. Whatever it leaves in objSWInit is copied back over the caller's values below.
        If Not IsNothing(objParent) Then objParent.WrapLoad(TableNumber, objNewDefaults, strDummy, objSWInit, colParams)
        HideAdd = objSWInit.HideAdd
        HideDelete = objSWInit.HideDelete
        HidePrint = objSWInit.HidePrint
        HideReplicate = objSWInit.HideReplicate
        UseLetters = objSWInit.UseLetters
        ViewOnly = objSWInit.ViewOnly
        WhereClause = objSWInit.WhereClause
        strActivity = "LOAD"

        ' If the reference connection has no Access file, ODBC DSN, OLEDB string or connect
        ' string, the ScreenWizard connection is used instead. This must happen before the first
        ' query below.
        If Len(objRefCommonDB.MSAccessDBName) = 0 And Len(objRefCommonDB.ODBCDSName) = 0 And Len(objRefCommonDB.OLEDBConnect) = 0 And Len(objRefCommonDB.Connect) = 0 Then objRefCommonDB = objSWCommonDB

        ' A failed or empty RefProperties read leaves this True. Only the table-specific steps can
        ' fail the load.
        bolSuccess = True
        m_strFlags = Flags
        Dim strSQL As String = "SELECT Flags FROM RefProperties"
        If objRefCommonDB.OpenArraySet(strSQL, rsData) Then
            If Not rsData.IsEmptySet() Then
                ' Flags passed by the caller win. The global RefProperties flags are used only
                ' when the caller's Flags are blank or only spaces.
                If Len(Trim(m_strFlags)) = 0 Then
                    m_strFlags = UCase(Utility.CC(rsData.DefField("Flags").Value))
                End If
            End If
        End If

        ' This fills strSysRowID and strSysRowIDType. If it fails, RefParent is not read and no
        ' controls are built.
        If Not CommonRef.GetDBSpecific(objRefCommonDB, intDBType, CInt(TableNumber), strSysRowID, strSysRowIDType) Then
            bolSuccess = False
        Else
            strSQL = "SELECT * FROM RefParent WHERE Tab_Linkid = " & CStr(TableNumber)
            If Not objRefCommonDB.OpenArraySet(strSQL, rsData) OrElse rsData.IsEmptySet() Then
                bolSuccess = False
            Else
                strTableName = UCase(rsData.DefField("TableName").Value)
                ' The table's ViewOnly setting replaces both the caller's value and the wrapper's
                ' value. FormOnly is different: it is combined with the caller's value, so either
                ' one can turn it on.
                ViewOnly = (Utility.CC(rsData.DefField("ViewOnly").Value) = "Y")
                bolGridOnly = (Utility.CC(rsData.DefField("gridonly").Value) = "Y")
                bolFormOnly = (Utility.CC(rsData.DefField("FormOnly").Value) = "Y") Or FormOnly
                strDefWhereClause = Utility.CC(rsData.DefField("DefWhereClause").Value)
                bolBusLock = (Utility.CC(rsData.DefField("BUSLOCK").Value) = "Y")
                ' Table settings can only turn a hide or letters option on. They never clear one
                ' that the caller or wrapper already set.
                If Utility.CC(rsData.DefField("HideAdd").Value) = "Y" Then HideAdd = True
                If Utility.CC(rsData.DefField("HideDelete").Value) = "Y" Then HideDelete = True
                If Utility.CC(rsData.DefField("HidePrint").Value) = "Y" Then HidePrint = True
                If Utility.CC(rsData.DefField("HideReplicate").Value) = "Y" Then HideReplicate = True
                If Utility.CC(rsData.DefField("ShowLetters").Value) = "Y" Then UseLetters = True

                ' Controls, then grid, then record load, in that order. Each step runs only if the
                ' one before it succeeded, and the first failure ends the chain with False.
                If Not SetupControls() Then
                    bolSuccess = False
                ElseIf Not SetupGrid() Then
                    bolSuccess = False
                ElseIf Not Scatter(SysRowID, True) Then
                    bolSuccess = False
                Else
                    ' Runs only after all three setup steps have succeeded.
                    ValidCol("", 14, False, 0, Nothing, False)
                End If
            End If
        End If

        Return bolSuccess
    End Function
End Class
