' Gives the rest of the program one object for running SQL through SqlClient, an ODBC data source,
' an OleDb source or a web service, choosing the path from M_intDBType and, for DB_ADO, from
' whether ODBCDSName is blank. The setters of CommonDBWebService, MSAccessDBName and Provider pick
' the type, and OpenConnection lazily builds the connection string and opens one connection that
' later calls reuse while M_blnConnEstablished stays set. ExecuteSQL, OpenSQL and OpenSQLDataSet
' attach any transaction begun by BeginTrans to their commands, so BeginTrans must come first and
' CommitTrans or RollBack must follow. ExecuteSQL and OpenSQL retry once on a new connection
' outside a transaction. Failures are written to SQLErrLog and slow statements to SQLDebugTime,
' then reported by message box, by re-raising, or not at all, according to Silent and
' UseMsgBoxForErrors.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Data.Odbc
Imports CommonDBLayer.CommonDBWeb

Public Class clsCommonDB
    ''' <summary>
    ''' When M_intDBType is DB_ADO, a blank value sends every call to the SqlClient connection and a
    ''' non-blank one to the ODBC connection. It is also the DSN in the ODBC connection string when
    ''' neither OLEDBConnect nor the Access file name is set.
    ''' </summary>
    Public ODBCDSName As String
    Public ODBCUserID As String
    Public ODBCPassword As String

    Public Connect As String
    ''' <summary>
    ''' Holds the provider text. OpenConnection puts it after "Provider=" only for DB_DAO when
    ''' OLEDBConnect is non-blank.
    ''' </summary>
    Private M_intProvider As String

    ''' <summary>
    ''' When non-blank, this is the base of the connection string for every non-web type and takes
    ''' priority over both the Access file and the DSN. It is also sent to the web service on each
    ''' call.
    ''' </summary>
    Public OLEDBConnect As String
    Public OLEDBUserID As String
    Public OLEDBPassword As String

    ''' <summary>
    ''' Late-bound catalog that GetPrimaryFields reads through Tables, Indexes and Columns.
    ''' </summary>
    Private M_adoCat As Object
    'Catalog for retrieving schema

    Public MaxRecords As Long

    ''' <summary>
    ''' These values go into M_intDBType. ExecuteSQL, OpenSQL and OpenSQLDataSet send any type other
    ''' than DB_ADO and DB_WEB down the OleDb path.
    ''' </summary>
    Private Const DB_DAO = 0
    Private Const DB_ADO = 1
    Private Const DB_RDS = 2
    Private Const DB_WEB = 3
    ''' <summary>
    ''' Set to DB_ADO by the constructor, then by whichever of the CommonDBWebService,
    ''' MSAccessDBName and Provider setters ran last. OpenConnection also forces DB_WEB whenever a
    ''' web service name is set.
    ''' </summary>
    Private M_intDBType As Integer
    ''' <summary>
    ''' Together with Silent, decides how failures surface. Silent clears the error and leaves only
    ''' the False return. Otherwise a message box is shown when this is True, and the error is
    ''' raised again when it is False.
    ''' </summary>
    Public UseMsgBoxForErrors As Boolean
    Public Silent As Boolean
    ''' <summary>
    ''' A 1-based row window for OpenSQL, where 0 disables either end. With 100 rows, Min 11 and Max
    ''' 20, table rows 10 to 19 are returned as array rows 0 to 9.
    ''' </summary>
    Public MinRowToRetrieve As Long = 0
    Public MaxRowToRetrieve As Long = 0

    ''' <summary>
    ''' Values that NullCheck puts into the OpenSQL array in place of DBNull, chosen by the column's
    ''' type code. The constructor sets all four to Nothing.
    ''' </summary>
    Public DefNullString As Object
    Public DefNullNumeric As Object
    Public DefNullDate As Object
    Public DefNullBoolean As Object

    ''' <summary>
    ''' When False, OpenSQL closes the connection at the end of each call, and CommitTrans and
    ''' RollBack close it after a transaction. ExecuteSQL and OpenSQLDataSet do not close it
    ''' themselves. BeginTrans forces it to True for the length of a transaction.
    ''' </summary>
    Public ContinuousConnection As Boolean = True

    ''' <summary>
    ''' A non-blank value makes OpenConnection switch to DB_WEB, even if another setter ran later.
    ''' </summary>
    Private m_strCommonDBWebService As String = ""

    ''' <summary>
    ''' Used as the Jet data source when OLEDBConnect is blank, and passed to the web service on
    ''' every call.
    ''' </summary>
    Private M_strMSAccessDBName As String
    Private M_strMSAccessSystemDB As String
    Public MSAccessUserID As String
    Public MSAccessPassword As String
    Public MSDBPassword As String

    ''' <summary>
    ''' Zero turns timing off. Otherwise any statement whose elapsed whole seconds exceed this value
    ''' is written to SQLDebugTime. The time is counted from the start of the call, including any
    ''' retry.
    ''' </summary>
    Public SQLLogTimeOutInSeconds As Integer = 0

    ''' <summary>
    ''' Lets OpenConnection return True at once. CloseConnection clears it, and the DB_WEB path sets
    ''' it without opening anything.
    ''' </summary>
    Private M_blnConnEstablished As Boolean

    ''' <summary>
    ''' Makes CheckConnect run its probe query at most once per instance.
    ''' </summary>
    Private M_blnCheckConnect As Boolean = False
    ''' <summary>
    ''' Set only by CheckConnect, and only after its probe query fills without an exception. While
    ''' set, NullCheck turns non-date values of type codes 1 and 18 into "!".
    ''' </summary>
    Private M_blnConnectFailed As Boolean = False

    ''' <summary>
    ''' One connection field per provider. Only the one matching M_intDBType and ODBCDSName is
    ''' created, used and closed.
    ''' </summary>
    Dim M_odbcConn As OdbcConnection
    Dim M_adoConn As SqlConnection
    Dim M_daoConn As OleDbConnection

    ''' <summary>
    ''' Hold the transaction from BeginTrans. Each command built by the statement methods is given
    ''' the field for its provider, which stays Nothing until BeginTrans first runs.
    ''' </summary>
    Dim M_odbcTrans As OdbcTransaction
    Dim M_adoTrans As SqlClient.SqlTransaction
    Dim M_daoTrans As OleDbTransaction

    ''' <summary>
    ''' Saves ContinuousConnection in BeginTrans, so that CommitTrans and RollBack can restore it.
    ''' </summary>
    Dim m_blnLastContinuousConnection As Boolean
    ''' <summary>
    ''' True between a successful BeginTrans and CommitTrans or RollBack. While set, ExecuteSQL and
    ''' OpenSQL skip their retry and roll back on failure, and RollBack only rolls back when it is
    ''' set.
    ''' </summary>
    Dim M_blnInTrans As Boolean

    ''' <summary>
    ''' Writes one SQLDebugTime row with the current date and time, the elapsed seconds and the
    ''' statement, choosing the connection the same way as the statement methods. The SQL is built
    ''' as text with quotes doubled by ApConv, and no transaction is attached. Every error is
    ''' ignored and cleared, so a missing table or closed connection never reaches the caller.
    ''' </summary>
    Private Sub LogSQLTime(v_strSQL As String, v_intSQLTimeInSeconds As Integer)
        On Error Resume Next
        Dim l_objCommand As Object
        Dim l_strSQL As String
        ' The timestamp is text: the short date format followed by a 24-hour time, so its shape
        ' follows the machine's date settings.
        l_strSQL = "INSERT INTO SQLDebugTime (LogDateTime, SQLTimeInSeconds, SQLStatement) Values ('" & Format(Now, "Short Date") & " " & Format(Now, "HH:mm:ss") & "', " & v_intSQLTimeInSeconds & ", '" & ApConv(v_strSQL) & "')"
        If M_intDBType = DB_ADO Then
            If Len(Trim(ODBCDSName)) = 0 Then
                l_objCommand = M_adoConn.CreateCommand
            Else
                l_objCommand = M_odbcConn.CreateCommand
            End If
        Else
            l_objCommand = M_daoConn.CreateCommand
        End If
        l_objCommand.CommandText = l_strSQL
        l_objCommand.ExecuteNonQuery()
        On Error GoTo 0
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Records a failure in SQLErrLog, first trying to create the table. When the table already
    ''' exists the CREATE fails, the error is ignored, and the INSERT still follows. Callers clear
    ''' Err before calling it, and it clears Err again on the way out.
    ''' </summary>
    Private Sub LogSQLError(v_lngErrNumber As Long, v_strErrDescript As String, v_strSQL As String)
        On Error Resume Next
        Dim l_objCommand As Object
        Dim l_strSQL As String
        l_strSQL = "CREATE TABLE SQLErrLog (ErrNumber Int, ErrDescription VarChar(255), LogDate VarChar(50), SQL1 VarChar(255), SQL2 VarChar(255), SQL3 VarChar(255))"
        If M_intDBType = DB_ADO Then
            If Len(Trim(ODBCDSName)) = 0 Then
                l_objCommand = M_adoConn.CreateCommand
            Else
                l_objCommand = M_odbcConn.CreateCommand
            End If
        Else
            l_objCommand = M_daoConn.CreateCommand
        End If
        l_objCommand.CommandText = l_strSQL
        l_objCommand.ExecuteNonQuery()
        On Error GoTo 0
        Err.Clear()

        On Error Resume Next
        ' The statement is split over three 255-character columns. For a 600-character statement,
        ' SQL1 gets characters 1 to 255, SQL2 gets 256 to 510 and SQL3 gets 511 to 600; anything
        ' past character 765 is not stored. The error number is written as a quoted literal.
        l_strSQL = "INSERT INTO SQLErrLog (ErrNumber, ErrDescription, LogDate, SQL1, SQL2, SQL3) Values ('" & v_lngErrNumber & "', '" & ApConv(Left(v_strErrDescript, 255)) & "', '" & Format(Now, "Short Date") & " " & Format(Now, "HH:mm:ss") & "', '" & ApConv(Mid(v_strSQL, 1, 255)) & "', '" & ApConv(Mid(v_strSQL, 256, 255)) & "', '" & ApConv(Mid(v_strSQL, 511, 255)) & "')"
        If M_intDBType = DB_ADO Then
            If Len(Trim(ODBCDSName)) = 0 Then
                l_objCommand = M_adoConn.CreateCommand
            Else
                l_objCommand = M_odbcConn.CreateCommand
            End If
        Else
            l_objCommand = M_daoConn.CreateCommand
        End If
        l_objCommand.CommandText = l_strSQL
        l_objCommand.ExecuteNonQuery()
        On Error GoTo 0
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a SQL string literal. An empty input
    ''' returns empty.
    ''' </summary>
    Private Function ApConv(strString As String) As String

        Dim intStart As Long

        If strString = "" Then
            ApConv = ""
            Exit Function
        End If

        ' Each search resumes two places past the quote just doubled, skipping the inserted one.
        ' For O'Brien the first quote is at 2, the text becomes O''Brien, and the next search
        ' starts at 4 and finds none.
        intStart = InStr(strString, "'")
        Do While intStart > 0
            strString = Left(strString, intStart) + "'" + Mid(strString, intStart + 1)
            intStart = InStr(intStart + 2, strString, "'", vbTextCompare)
        Loop
        ApConv = strString

    End Function

    ''' <summary>
    ''' Gives the command one positional parameter per value, for the ? markers in order. SqlClient
    ''' takes named markers only, so there each ? becomes @p1, @p2 ... The ODBC data source is MariaDB,
    ''' which quotes names with back-quotes where Access takes brackets ([DeptUPS#]).
    ''' </summary>
    Private Sub AddParams(ByVal r_objCommand As IDbCommand, ByVal v_arrParams() As Object)
        Dim l_objParam As IDbDataParameter
        ' The bracket rewrite runs before any parameter is added, so it sees the SQL as the caller
        ' wrote it. SqlClient and OleDb commands keep their brackets.
        If TypeOf r_objCommand Is OdbcCommand Then r_objCommand.CommandText = QuoteNames(r_objCommand.CommandText)
        ' An empty array has an upper bound of -1, so no parameters are added and the SQL is left
        ' as written, apart from the ODBC rewrite.
        For l_intParam As Integer = 0 To UBound(v_arrParams)
            l_objParam = r_objCommand.CreateParameter
            ' Every provider gets the same @pN names. OleDb and ODBC bind ? markers by position,
            ' so only SqlClient relies on the names.
            l_objParam.ParameterName = "@p" & (l_intParam + 1)
            ' A Nothing value is sent as DBNull.Value, so SQL NULL reaches the database.
            l_objParam.Value = If(v_arrParams(l_intParam), DBNull.Value)
            r_objCommand.Parameters.Add(l_objParam)
            ' Replacing from position 1 with a count of 1 swaps only the first ? still in the
            ' text. For "a = ? AND b = ?", the first pass gives "a = @p1 AND b = ?" and the second
            ' gives "a = @p1 AND b = @p2".
            If TypeOf r_objCommand Is SqlCommand Then r_objCommand.CommandText = Replace(r_objCommand.CommandText, "?", l_objParam.ParameterName, 1, 1)
        Next
    End Sub

    ''' <summary>
    ''' The SQL with each bracketed name outside quoted strings ([UPS#]) in back-quotes (`UPS#`).
    ''' </summary>
    Private Function QuoteNames(ByVal v_strSQL As String) As String
        ' Holds the quote character of the string literal being scanned, or Nothing when outside
        ' one.
        Dim l_chrQuote As Char = Nothing
        Dim l_objSQL As New System.Text.StringBuilder(v_strSQL)
        For l_intPos As Integer = 0 To l_objSQL.Length - 1
            Select Case l_objSQL(l_intPos)
                ' Only the same character that opened a literal closes it, so a double quote
                ' inside a single-quoted string is treated as text. A doubled '' closes and
                ' reopens the literal, leaving the scan inside it.
                Case "'"c, Chr(34)
                    If l_chrQuote = Nothing Then
                        l_chrQuote = l_objSQL(l_intPos)
                    ElseIf l_chrQuote = l_objSQL(l_intPos) Then
                        l_chrQuote = Nothing
                    End If
                Case "["c, "]"c
                    ' Brackets are swapped in place, one character for one, so positions never
                    ' shift. "WHERE [Dept] = '[a]'" becomes "WHERE `Dept` = '[a]'".
                    If l_chrQuote = Nothing Then l_objSQL(l_intPos) = "`"c
            End Select
        Next
        Return l_objSQL.ToString
    End Function

    ''' <summary>
    ''' Opens a ReadCommitted transaction on the current provider's connection. It saves
    ''' ContinuousConnection and forces it True, so OpenSQL cannot close the connection, and the
    ''' transaction with it, between statements.
    ''' </summary>
    Public Sub BeginTrans()
        ' ADO Default.

        m_blnLastContinuousConnection = ContinuousConnection
        ContinuousConnection = True
        ' If the connection cannot be opened, no transaction starts and M_blnInTrans stays False.
        ' ContinuousConnection still remains True until CommitTrans or RollBack restores it.
        If OpenConnection() Then
            If M_intDBType = DB_ADO Then
                If Len(Trim(ODBCDSName)) = 0 Then
                    M_adoTrans = M_adoConn.BeginTransaction(Data.IsolationLevel.ReadCommitted)
                Else
                    M_odbcTrans = M_odbcConn.BeginTransaction(Data.IsolationLevel.ReadCommitted)
                End If
            Else
                M_daoTrans = M_daoConn.BeginTransaction(Data.IsolationLevel.ReadCommitted)
            End If
            M_blnInTrans = True
        End If

    End Sub

    ''' <summary>
    ''' Commits on the current provider, then restores the ContinuousConnection saved by BeginTrans.
    ''' If that restored value is False, it closes the connection.
    ''' </summary>
    Public Sub CommitTrans()

        ' The flag is cleared before committing, so later calls see no transaction whatever the
        ' commit does.
        M_blnInTrans = False
        ' Normally returns True at once, since BeginTrans left the connection established.
        If OpenConnection() Then
            If M_intDBType = DB_ADO Then
                If Len(Trim(ODBCDSName)) = 0 Then
                    M_adoTrans.Commit()
                Else
                    M_odbcTrans.Commit()
                End If
            Else
                M_daoTrans.Commit()
            End If
        End If
        ContinuousConnection = m_blnLastContinuousConnection
        If Not ContinuousConnection Then
            M_blnConnEstablished = False
            CloseConnection()
        End If

    End Sub

    ''' <summary>
    ''' Returns non-null values unchanged, and maps DBNull to one of the four DefNull fields by the
    ''' type code from Type.GetTypeCode. A DBNull with a code not listed is returned as DBNull.
    ''' r_varValue is never written.
    ''' </summary>
    Private Function NullCheck(ByRef r_varValue As Object, v_lngColType As Long) As Object
        NullCheck = r_varValue
        If IsDBNull(r_varValue) Then
            Select Case v_lngColType
                Case 1, 18
                    NullCheck = DefNullString
                Case 5, 7, 9, 11, 13, 14, 15
                    NullCheck = DefNullNumeric
                Case 3
                    NullCheck = DefNullBoolean
                Case 16, 133, 134, 135
                    NullCheck = DefNullDate
            End Select
        Else
            If M_blnConnectFailed Then
                Select Case v_lngColType
                    Case 1, 18
                        If Not IsDate(r_varValue) Then
                            NullCheck = "!"
                        End If
                End Select
            End If
        End If

    End Function

    ''' <summary>
    ''' Ends only the connection for the current type: a SqlConnection is disposed, while ODBC and
    ''' OleDb connections are closed. The field is then set to Nothing, so the next OpenConnection
    ''' builds a new object. All errors are ignored, and clearing M_blnConnEstablished makes the
    ''' next call reopen.
    ''' </summary>
    Public Sub CloseConnection()

        ' Close all connections and objects.
        On Error Resume Next
        If M_intDBType = DB_ADO Then
            If Len(Trim(ODBCDSName)) = 0 Then
                If Not IsNothing(M_adoConn) Then
                    If M_adoConn.State = ConnectionState.Open Then
                        M_adoConn.Dispose()
                    End If
                End If
                M_adoConn = Nothing
            Else
                If Not IsNothing(M_odbcConn) Then
                    If M_odbcConn.State = ConnectionState.Open Then
                        M_odbcConn.Close()
                    End If
                End If
                M_odbcConn = Nothing
            End If
        Else
            If Not IsNothing(M_daoConn) Then
                If M_daoConn.State = ConnectionState.Open Then
                    M_daoConn.Close()
                End If
            End If
            M_daoConn = Nothing
        End If
        On Error GoTo 0
        M_blnConnEstablished = False

    End Sub

    ''' <summary>
    ''' Runs a statement that returns no rows and reports success as True, with parameters filling ?
    ''' markers through AddParams. The loop makes at most two passes. A final failure ends with
    ''' logging, a rollback if a transaction is pending, and the report chosen by Silent and
    ''' UseMsgBoxForErrors.
    ''' </summary>
    Function ExecuteSQL(ByVal v_strSQL As String, ByVal ParamArray v_arrParams() As Object) As Boolean
        Dim l_cmdAdo As SqlCommand = Nothing
        Dim l_cmdDao As OleDbCommand = Nothing
        Dim start_date As Date
        Dim end_date As Date
        Dim sql_time_in_seconds As Integer
        Dim l_intRetry As Integer
        Dim l_lngErr As Long
        Dim l_strErr As String
        Dim l_strSource As String
        Dim l_objService As Service

        Dim l_cmdOdbc As OdbcCommand = Nothing


        ' Taken once, before the loop, so the logged time of a retried statement includes the
        ' failed first pass.
        start_date = Now

        l_intRetry = 0
        Do While True
            If OpenConnection() Then
                If M_intDBType = DB_WEB Then
                    ' The web service takes SQL text only.
                    If UBound(v_arrParams) >= 0 Then Err.Number = 5 : GoTo Retry_SQL
                    l_objService = New Service
                    ' The connection settings go with each call; no local connection or command is
                    ' used on this path.
                    l_objService.ExecuteWebSQL(v_strSQL, M_strMSAccessDBName, M_strMSAccessSystemDB, MSAccessUserID, MSAccessPassword, MSDBPassword, OLEDBConnect, OLEDBUserID, OLEDBPassword)
                Else
                    If M_intDBType = DB_ADO Then
                        If Len(Trim(ODBCDSName)) = 0 Then
                            l_cmdAdo = M_adoConn.CreateCommand
                            l_cmdAdo.CommandText = v_strSQL
                            ' SqlClient and ODBC commands get a 600-second timeout, while the
                            ' OleDb command below keeps the provider default.
                            l_cmdAdo.CommandTimeout = 600
                            l_cmdAdo.Transaction = M_adoTrans
                            AddParams(l_cmdAdo, v_arrParams)
                        Else
                            l_cmdOdbc = M_odbcConn.CreateCommand
                            l_cmdOdbc.CommandText = v_strSQL
                            l_cmdOdbc.CommandTimeout = 600
                            l_cmdOdbc.Transaction = M_odbcTrans
                            AddParams(l_cmdOdbc, v_arrParams)
                        End If
                    Else
                        l_cmdDao = M_daoConn.CreateCommand
                        l_cmdDao.CommandText = v_strSQL
                        l_cmdDao.Transaction = M_daoTrans
                        AddParams(l_cmdDao, v_arrParams)
                    End If
                    ' Only the execution itself runs under Resume Next. Its error is read straight
                    ' afterwards and sends the pass to Retry_SQL.
                    On Error Resume Next
                    If M_intDBType = DB_ADO Then
                        If Len(Trim(ODBCDSName)) = 0 Then
                            l_cmdAdo.ExecuteNonQuery()
                        Else
                            l_cmdOdbc.ExecuteNonQuery()
                        End If
                    Else
                        l_cmdDao.ExecuteNonQuery()
                    End If
                    If Err.Number <> 0 Then GoTo Retry_SQL
                    On Error GoTo 0
                End If
                If SQLLogTimeOutInSeconds > 0 Then
                    end_date = Now
                    sql_time_in_seconds = DateDiff(DateInterval.Second, start_date, end_date)
                    If sql_time_in_seconds > SQLLogTimeOutInSeconds Then
                        LogSQLTime(v_strSQL, sql_time_in_seconds)
                    End If
                End If
                ' On success the connection stays open, even when ContinuousConnection is False.
                ExecuteSQL = True
                Exit Function
            End If

Retry_SQL:
            ' Else an error occured.
            ExecuteSQL = False
            ' Saved on each failed pass. After the loop exits they hold the second failure, or the
            ' first if a transaction blocked the retry.
            l_lngErr = Err.Number
            l_strSource = Err.Source
            l_strErr = Err.Description & vbCr & vbCr & "SQL STATEMENT: " & vbCr & v_strSQL
            ' One retry only. The first failure closes the connection so the next pass reopens it;
            ' the second failure leaves the loop to log and report. A False from OpenConnection
            ' also lands here. A failure inside a transaction is not retried, as the new
            ' connection would run the statement outside it; the transaction is rolled back instead.
            If l_intRetry < 1 And Not M_blnInTrans Then
                CloseConnection()
                M_blnConnEstablished = False
                l_intRetry = l_intRetry + 1
            Else
                Exit Do
            End If
        Loop

        ' RollBack also restores ContinuousConnection and may close the connection, so a failed
        ' statement ends the whole transaction.
        If M_blnInTrans Then RollBack()
        On Error GoTo 0
        Err.Clear()
        ' Err is cleared first so the logging starts clean, and the saved values are what gets
        ' reported.
        LogSQLError(l_lngErr, l_strErr, v_strSQL)

        If Not Silent Then
            If UseMsgBoxForErrors Then
                MsgBox(l_lngErr & vbCr & l_strErr & vbCr & v_strSQL, vbCritical, "Critical Error")
            Else
                ' Raising here ends the call with the saved number, source and description. In the
                ' other two cases the function returns False.
                Err.Raise(l_lngErr, l_strSource, l_strErr)
            End If
        Else
            Err.Clear()
        End If


    End Function

    ''' <summary>
    ''' Returns True when a connection is ready, building and opening one only when
    ''' M_blnConnEstablished is False. Up to ten open attempts are made back to back. After that it
    ''' returns False and reports the last error according to Silent and UseMsgBoxForErrors.
    ''' </summary>
    Private Function OpenConnection() As Boolean
        ' Open a connection if not already.
        ' No connection has been done yet.
        Dim l_strConn As String
        Dim l_intRetry As Integer
        l_strConn = ""
        ' Starts at 1, so the check against 10 allows ten attempts: attempts 1 to 9 fail into a
        ' retry, and the tenth leaves the loop.
        l_intRetry = 1
        Do While True
            If Not M_blnConnEstablished Then
                If Len(Trim(m_strCommonDBWebService)) > 0 And Not (M_intDBType = DB_WEB) Then
                    M_intDBType = DB_WEB
                End If
                If M_intDBType = DB_WEB Then
                    M_blnConnEstablished = True
                    ' Dont need to reopen the connection, as this only exists under the DB_ADO
                Else

                    'Set up connection string.
                    If Len(Trim(OLEDBConnect)) > 0 Then
                        If M_intDBType = DB_DAO Then
                            ' Only DB_DAO gets the Provider prefix; with DB_ADO the OLEDBConnect
                            ' text goes unchanged to SqlConnection or OdbcConnection. With
                            ' Provider X and OLEDBConnect "Data Source=db", the string is
                            ' "Provider=X;Data Source=db".
                            l_strConn = "Provider=" & M_intProvider & ";" & OLEDBConnect
                        Else
                            l_strConn = OLEDBConnect
                        End If
                        ' User and password are appended only when non-blank, each after a
                        ' semicolon.
                        If Len(Trim(OLEDBUserID)) > 0 Then
                            l_strConn = l_strConn & ";User ID=" & OLEDBUserID
                        End If
                        If Len(Trim(OLEDBPassword)) > 0 Then
                            l_strConn = l_strConn & ";Password=" & OLEDBPassword
                        End If
                    Else
                        ' With OLEDBConnect blank, a non-blank Access file name wins over the DSN.
                        If Len(Trim(M_strMSAccessDBName)) > 0 Then
                            l_strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & M_strMSAccessDBName & ";"
                            If Len(Trim(MSDBPassword)) > 0 Then
                                l_strConn = l_strConn & "Jet OLEDB:Database Password=" & MSDBPassword & ";"
                            End If
                            If Len(Trim(M_strMSAccessSystemDB)) > 0 Then
                                ' The system database is the only case that sends MSAccessUserID
                                ' and MSAccessPassword; the constructor defaults the user to
                                ' admin.
                                l_strConn = l_strConn & "Jet OLEDB:System database=" & M_strMSAccessSystemDB & ";User ID=" & MSAccessUserID & ";Password=" & MSAccessPassword & ";"
                            End If
                        Else
                            ' An empty UID would override the user that the DSN names.
                            l_strConn = "DSN=" & ODBCDSName & IIf(Len(Trim(ODBCUserID)) > 0, ";UID=" & ODBCUserID & ";PWD=" & ODBCPassword, "")
                        End If
                    End If


                    On Error Resume Next
                    ' The connection class follows M_intDBType and ODBCDSName, not the branch that
                    ' built the string, so DB_DAO always opens through OleDb.
                    If M_intDBType = DB_ADO Then
                        If Len(Trim(ODBCDSName)) = 0 Then
                            M_adoConn = New SqlConnection(l_strConn)
                            M_adoConn.Open()
                        Else
                            M_odbcConn = New OdbcConnection(l_strConn)
                            M_odbcConn.Open()
                        End If
                    Else
                        M_daoConn = New OleDbConnection(l_strConn)
                        M_daoConn.Open()
                    End If
                    ' A failed open discards the object through CloseConnection and tries again at
                    ' once, with no delay.
                    If Err.Number <> 0 Then

                        ' More than 10 retrys, then error.
                        If l_intRetry < 10 Then
                            On Error GoTo 0
                            Err.Clear()
                            l_intRetry = l_intRetry + 1
                            M_blnConnEstablished = False
                            CloseConnection()
                            Continue Do
                        Else
                            Exit Do
                        End If
                    Else
                        On Error GoTo 0
                        M_blnConnEstablished = True
                    End If
                End If
            End If
            ' Also reached at once when M_blnConnEstablished was already set.
            OpenConnection = True

            ' Normal exit
            Exit Function
        Loop
        OpenConnection = False

        ' Runtime return codes.
        If Not Silent Then
            If UseMsgBoxForErrors Then
                ' Err still holds the tenth open failure, since the exit path did not clear it.
                MsgBox(Err.Number & vbCr & Err.Description & vbCr, vbCritical, "Critical Error")
            Else
                Err.Raise(Err.Number, Err.Source, Err.Description)
            End If
        Else
            Err.Clear()
        End If


    End Function

    ''' <summary>
    ''' Runs a query and returns its rows as a two-dimensional array indexed (column, row), trimmed
    ''' by MinRowToRetrieve, MaxRowToRetrieve and MaxRecords. It also returns a (column, 0 to 2)
    ''' array of name, type code and maximum length. Parameters arrive as an array rather than a
    ''' ParamArray. Like ExecuteSQL, it makes one retry outside a transaction, then logs and reports
    ''' a final failure.
    ''' </summary>
    Function OpenSQL(ByVal v_strSQL As String, ByRef R_arrRows As Object, Optional ByRef R_arrColDefs As Object = Nothing, Optional v_blnFromDBLayer As Boolean = False, Optional ByVal v_arrParams() As Object = Nothing) As Boolean

        Dim l_lngErr As Long
        Dim l_ObjDataSet As DataSet
        Dim l_lngCol As Integer
        Dim l_lngCols As Long
        Dim l_lngRow As Long
        Dim l_lngTypeCode As Long
        Dim l_objColumn As DataColumn
        Dim start_date As Date
        Dim end_date As Date
        Dim sql_time_in_seconds As Integer
        Dim l_strSource As String
        Dim l_strError As String
        Dim l_intRetry As Integer
        Dim l_objService As Service
        Dim m_l_lngReturned As Long
        Dim l_objRow As DataRow
        Dim l_lngArrHighBound As Long
        Dim l_lngArrLowBound As Long
        Dim l_objTable As DataTable

        Dim l_cmdAdo As SqlCommand = Nothing
        Dim l_cmdDao As OleDbCommand = Nothing

        Dim l_cmdOdbc As OdbcCommand = Nothing
        Dim l_daoDA As New OleDbDataAdapter
        Dim l_adoDA As New SqlDataAdapter
        Dim l_OdbcDA As New OdbcDataAdapter

        ' A missing array becomes empty, so the UBound checks and AddParams see -1 and add
        ' nothing.
        If v_arrParams Is Nothing Then v_arrParams = {}
        start_date = Now()
        l_intRetry = 0
        Do While True
            OpenSQL = True
            If OpenConnection() Then
                ' Errors from building and filling are caught through Err and sent to Retry_SQL.
                On Error Resume Next
                Select Case M_intDBType

                    Case DB_ADO
                        ' Default.
                        ' Execute the SQL.
                        If Len(Trim(ODBCDSName)) = 0 Then
                            l_cmdAdo = M_adoConn.CreateCommand
                            l_cmdAdo.CommandText = v_strSQL
                            l_cmdAdo.CommandTimeout = 600
                            l_cmdAdo.Transaction = M_adoTrans
                            AddParams(l_cmdAdo, v_arrParams)
                            l_adoDA = New SqlClient.SqlDataAdapter
                            l_adoDA.SelectCommand = l_cmdAdo
                            l_ObjDataSet = New DataSet
                            ' The rows land in a table named CommonDBData, and only Tables(0) is
                            ' read.
                            l_adoDA.Fill(l_ObjDataSet, "CommonDBData")
                            If Err.Number <> 0 Then GoTo Retry_SQL
                            On Error GoTo 0
                            l_objTable = l_ObjDataSet.Tables(0)
                        Else
                            l_cmdOdbc = M_odbcConn.CreateCommand
                            l_cmdOdbc.CommandText = v_strSQL
                            l_cmdOdbc.CommandTimeout = 600
                            l_cmdOdbc.Transaction = M_odbcTrans
                            AddParams(l_cmdOdbc, v_arrParams)
                            l_OdbcDA = New Odbc.OdbcDataAdapter
                            l_OdbcDA.SelectCommand = l_cmdOdbc
                            l_ObjDataSet = New DataSet
                            l_OdbcDA.Fill(l_ObjDataSet, "CommonDBData")
                            If Err.Number <> 0 Then GoTo Retry_SQL
                            On Error GoTo 0
                            l_objTable = l_ObjDataSet.Tables(0)
                        End If

                    Case DB_WEB

                        ' The web service takes no parameters, so any are treated as a failure
                        ' with error 5.
                        If UBound(v_arrParams) >= 0 Then Err.Number = 5 : GoTo Retry_SQL
                        l_objService = New Service
                        l_ObjDataSet = Nothing

                        ' A False return takes the failure path. Otherwise the first table in the
                        ' set the service handed back is read.
                        If Not l_objService.OpenWebSQLDataSet(v_strSQL, l_ObjDataSet, "COMMONDB", M_strMSAccessDBName, M_strMSAccessSystemDB, MSAccessUserID, MSAccessPassword, MSDBPassword, OLEDBConnect, OLEDBUserID, OLEDBPassword) Then
                            GoTo Retry_SQL
                        End If
                        l_objTable = l_ObjDataSet.Tables(0)

                    Case Else
                        ' Execute the SQL.
                        l_cmdDao = M_daoConn.CreateCommand
                        l_cmdDao.CommandText = v_strSQL
                        l_cmdDao.CommandTimeout = 600
                        l_cmdDao.Transaction = M_daoTrans
                        AddParams(l_cmdDao, v_arrParams)

                        l_daoDA = New OleDbDataAdapter
                        l_daoDA.SelectCommand = l_cmdDao
                        l_ObjDataSet = New DataSet
                        l_daoDA.Fill(l_ObjDataSet, "CommonDBData")
                        If Err.Number <> 0 Then GoTo Retry_SQL
                        On Error GoTo 0
                        l_objTable = l_ObjDataSet.Tables(0)
                End Select

                ' Process and Returned data.
                R_arrRows = Nothing
                ' Both bounds are zero-based indexes into the table, and the lower one starts at
                ' 0.
                l_lngArrHighBound = l_objTable.Rows.Count - 1
                ' MaxRowToRetrieve is a 1-based last row, so a value of 20 caps the index at 19.
                ' It applies only when the table reaches that many rows.
                If MaxRowToRetrieve > 0 And l_lngArrHighBound >= MaxRowToRetrieve Then
                    l_lngArrHighBound = MaxRowToRetrieve - 1
                End If
                ' MinRowToRetrieve is taken as 1-based and turned into a zero-based start index;
                ' the public field keeps the value the caller set.
                If MinRowToRetrieve > 0 Then
                    l_lngArrLowBound = MinRowToRetrieve - 1
                End If
                ' MaxRecords caps the count from the start index. With 500 rows, no window and
                ' MaxRecords 100, the upper index becomes 99.
                If MaxRecords > 0 And (l_lngArrHighBound - l_lngArrLowBound >= MaxRecords) Then
                    l_lngArrHighBound = l_lngArrLowBound + MaxRecords - 1
                End If

                l_lngArrHighBound = Utility.Min(l_lngArrHighBound, 20000)
                l_lngCols = l_objTable.Columns.Count - 1
                ' No columns or an empty window leave R_arrRows as Nothing. Zero rows give an
                ' upper index of -1 and skip this block.
                If l_lngCols >= 0 And l_lngArrHighBound - l_lngArrLowBound >= 0 Then
                    ' The first dimension is the column and the second the row, so callers walk
                    ' rows on the second index.
                    ReDim R_arrRows(l_lngCols, l_lngArrHighBound - l_lngArrLowBound)
                    l_lngRow = -1
                    ' The loop variable indexes the table, while l_lngRow counts from 0 in the
                    ' array. With MinRowToRetrieve 11, table row 10 lands in array row 0.
                    For m_l_lngReturned = l_lngArrLowBound To l_lngArrHighBound
                        l_objRow = l_objTable.Rows.Item(m_l_lngReturned)
                        l_lngRow = l_lngRow + 1
                        For l_lngCol = 0 To l_lngCols
                            l_objColumn = l_objTable.Columns.Item(l_lngCol)
                            l_lngTypeCode = Type.GetTypeCode(l_objColumn.DataType)
                            ' For type codes 7 and 11 a non-null value is stored as a Long through
                            ' CLng. Every other value goes through NullCheck.
                            If l_lngTypeCode = 7 Or l_lngTypeCode = 11 Or l_lngTypeCode = 11 Then
                                If Not IsDBNull(l_objRow.Item(l_lngCol)) Then
                                    R_arrRows(l_lngCol, l_lngRow) = CLng(l_objRow.Item(l_lngCol))
                                Else
                                    R_arrRows(l_lngCol, l_lngRow) = NullCheck(l_objRow.Item(l_lngCol), l_lngTypeCode)
                                End If
                            Else
                                R_arrRows(l_lngCol, l_lngRow) = NullCheck(l_objRow.Item(l_lngCol), l_lngTypeCode)
                            End If
                        Next l_lngCol
                    Next m_l_lngReturned
                End If

                ' The schema is read again through FillSchema only when the caller passes
                ' something in R_arrColDefs. Otherwise, and on the web path, the column list of
                ' the data table already held is used.
                If Not IsNothing(R_arrColDefs) Then
                    Select Case M_intDBType
                        Case DB_ADO
                            If Len(Trim(ODBCDSName)) = 0 Then
                                l_ObjDataSet = New DataSet
                                ' FillSchema asks the adapter's select command again, this time
                                ' for schema only, which brings the column lengths.
                                l_adoDA.FillSchema(l_ObjDataSet, SchemaType.Mapped)
                                If Err.Number <> 0 Then GoTo Retry_SQL
                                On Error GoTo 0
                                l_objTable = l_ObjDataSet.Tables(0)
                            Else
                                l_ObjDataSet = New DataSet
                                l_OdbcDA.FillSchema(l_ObjDataSet, SchemaType.Mapped)
                                If Err.Number <> 0 Then GoTo Retry_SQL
                                On Error GoTo 0
                                l_objTable = l_ObjDataSet.Tables(0)
                            End If
                        Case DB_WEB
                            ' Can't work out the column definitions from rowset.

                        Case Else
                            l_ObjDataSet = New DataSet
                            l_daoDA.FillSchema(l_ObjDataSet, SchemaType.Mapped)
                            If Err.Number <> 0 Then GoTo Retry_SQL
                            On Error GoTo 0
                            l_objTable = l_ObjDataSet.Tables(0)
                    End Select
                End If
                l_lngCols = l_objTable.Columns.Count - 1
                ReDim R_arrColDefs(l_lngCols, 2) ' type stringName stringType long MaxLength long
                For l_lngCol = 0 To l_lngCols
                    l_objColumn = l_objTable.Columns.Item(l_lngCol)

                    R_arrColDefs(l_lngCol, 0) = l_objColumn.ColumnName
                    l_lngTypeCode = Type.GetTypeCode(l_objColumn.DataType)

                    R_arrColDefs(l_lngCol, 1) = l_lngTypeCode
                    ' MaxLength is -1 for columns with no length limit.
                    R_arrColDefs(l_lngCol, 2) = l_objColumn.MaxLength
                Next

                l_ObjDataSet = Nothing

                ' After a completed For loop the variable sits one past the last table index read.
                ' Reading through index 9999 leaves it at 10000, which logs a row in SQLErrLog
                ' with that count as the error number. If no rows were read, it stays 0.
                If m_l_lngReturned >= 10000 Then
                    LogSQLError(m_l_lngReturned, "Maximum # Rows of exceeded.", v_strSQL)
                End If


                ' this is only why the retrys are required.
                If SQLLogTimeOutInSeconds > 0 Then
                    end_date = Now
                    sql_time_in_seconds = DateDiff(DateInterval.Second, start_date, end_date)
                    If sql_time_in_seconds > SQLLogTimeOutInSeconds Then
                        LogSQLTime(v_strSQL, sql_time_in_seconds)
                    End If
                End If
                ' Inside a transaction, BeginTrans has forced this True, so the connection is
                ' kept.
                If Not ContinuousConnection Then
                    M_blnConnEstablished = False
                    CloseConnection()
                End If

                ' Normal exit
                Exit Function
            End If

Retry_SQL:
            ' Runtime return codes.
            R_arrRows = Nothing
            R_arrColDefs = Nothing
            OpenSQL = False
            ' Same single retry as ExecuteSQL, and the same rollback inside a transaction. The
            ' outputs are cleared first, so a failed pass never leaves partial rows behind.
            If l_intRetry < 1 And Not M_blnInTrans Then
                CloseConnection()
                M_blnConnEstablished = False
                l_intRetry = l_intRetry + 1
            Else
                Exit Do
            End If
        Loop

        ' After the loop, Err holds the last failure, or error 5 from the web path.
        l_lngErr = Err.Number
        l_strSource = Err.Source
        l_strError = Err.Description & vbCr & vbCr & "SQL STATEMENT: " & vbCr & v_strSQL

        If M_blnInTrans Then RollBack()
        On Error GoTo 0
        Err.Clear()
        LogSQLError(l_lngErr, l_strError, v_strSQL)

        If Not Silent Then
            If UseMsgBoxForErrors Then
                MsgBox(l_lngErr & vbCr & l_strError & vbCr & v_strSQL, vbCritical, "Critical Error")
            Else
                Err.Raise(l_lngErr, l_strSource, l_strError)
            End If
        Else
            Err.Clear()
        End If
        ' RollBack may already have closed the connection. A second close then finds the field
        ' Nothing and ignores all errors.
        If Not ContinuousConnection Then
            CloseConnection()
            M_blnConnEstablished = False
        End If

    End Function


    ''' <summary>
    ''' Returns the whole DataSet, with the query's table named v_strDataSetName, instead of an
    ''' array. It makes no retry, applies none of the row limits and leaves the connection open. Any
    ''' error jumps to Err_Handler through On Error GoTo.
    ''' </summary>
    Function OpenSQLDataSet(v_strSQL As String, ByRef r_objDataSet As DataSet, v_strDataSetName As String, ByVal ParamArray v_arrParams() As Object) As Boolean

        'Selects a recordset from SQL and the returns the record set object if successful.

        Dim l_cmdAdo As SqlCommand = Nothing
        Dim l_cmdDao As OleDbCommand = Nothing
        Dim start_date As Date
        Dim end_date As Date
        Dim sql_time_in_seconds As Integer
        Dim l_strSource As String
        Dim l_strError As String
        Dim l_objService As Service

        Dim l_cmdOdbc As OdbcCommand = Nothing
        Dim l_OdbcDA As OdbcDataAdapter
        Dim l_daoDA As OleDbDataAdapter
        Dim l_AdoDA As SqlDataAdapter

        start_date = Now()

        ' Cleared first, so a caller never sees a set from an earlier call.
        r_objDataSet = Nothing
        Dim l_lngErr As Long
        OpenSQLDataSet = True
        ' The handler is set before OpenConnection, so an error raised there is logged and
        ' reported here too.
        On Error GoTo Err_Handler
        If OpenConnection() Then

            Select Case M_intDBType

                Case DB_ADO
                    ' Execute the SQL.
                    If Len(Trim(ODBCDSName)) = 0 Then
                        l_cmdAdo = M_adoConn.CreateCommand
                        l_cmdAdo.CommandText = v_strSQL
                        l_cmdAdo.CommandTimeout = 600
                        l_cmdAdo.Transaction = M_adoTrans
                        AddParams(l_cmdAdo, v_arrParams)
                        l_AdoDA = New SqlClient.SqlDataAdapter
                        l_AdoDA.SelectCommand = l_cmdAdo
                        r_objDataSet = New DataSet
                        l_AdoDA.Fill(r_objDataSet, v_strDataSetName)
                    Else
                        l_cmdOdbc = M_odbcConn.CreateCommand
                        l_cmdOdbc.CommandText = v_strSQL
                        l_cmdOdbc.CommandTimeout = 600
                        l_cmdOdbc.Transaction = M_odbcTrans
                        AddParams(l_cmdOdbc, v_arrParams)
                        l_OdbcDA = New OdbcDataAdapter
                        l_OdbcDA.SelectCommand = l_cmdOdbc
                        r_objDataSet = New DataSet
                        l_OdbcDA.Fill(r_objDataSet, v_strDataSetName)
                    End If

                Case DB_WEB

                    ' Raising error 5 jumps to Err_Handler, since the web service takes no
                    ' parameters.
                    If UBound(v_arrParams) >= 0 Then Err.Raise(5)
                    l_objService = New Service

                    If Not l_objService.OpenWebSQLDataSet(v_strSQL, r_objDataSet, v_strDataSetName, M_strMSAccessDBName, M_strMSAccessSystemDB, MSAccessUserID, MSAccessPassword, MSDBPassword, OLEDBConnect, OLEDBUserID, OLEDBPassword) Then
                        GoTo Err_Handler
                    End If

                Case Else
                    ' Execute the SQL.
                    l_cmdDao = M_daoConn.CreateCommand
                    l_cmdDao.CommandText = v_strSQL
                    l_cmdDao.Transaction = M_daoTrans
                    AddParams(l_cmdDao, v_arrParams)

                    ' This OleDb command keeps the provider's default timeout.
                    l_daoDA = New OleDbDataAdapter(l_cmdDao)
                    r_objDataSet = New DataSet
                    l_daoDA.Fill(r_objDataSet, v_strDataSetName)

            End Select

            ' this is only why the retrys are required.
            If SQLLogTimeOutInSeconds > 0 Then
                end_date = Now
                sql_time_in_seconds = DateDiff(DateInterval.Second, start_date, end_date)
                If sql_time_in_seconds > SQLLogTimeOutInSeconds Then
                    LogSQLTime(v_strSQL, sql_time_in_seconds)
                End If
            End If

            Exit Function
        End If

' Also reached by falling through when OpenConnection returns False.
Err_Handler:
        ' Runtime return codes.
        OpenSQLDataSet = False
        l_lngErr = Err.Number
        l_strSource = Err.Source
        l_strError = Err.Description & vbCr & vbCr & "SQL STATEMENT: " & vbCr & v_strSQL

        On Error GoTo 0
        Err.Clear()
        LogSQLError(l_lngErr, l_strError, v_strSQL)

        If Not Silent Then
            If UseMsgBoxForErrors Then
                MsgBox(l_lngErr & vbCr & l_strError & vbCr & v_strSQL, vbCritical, "Critical Error")
            Else
                Err.Raise(l_lngErr, l_strSource, l_strError)
            End If
        Else
            Err.Clear()
        End If

        ' When the error is shown or silenced, the caller gets Nothing and False. A re-raise
        ' leaves before this point.
        r_objDataSet = Nothing

    End Function


    ''' <summary>
    ''' Has no body, so calling it does nothing.
    ''' </summary>
    Sub AppendChunk(v_strTableName As String, v_strColName As String, v_strWhere As String, ByRef v_objBlob As Object)
    End Sub

    ''' <summary>
    ''' Returns the column names of the first primary-key index on the table as a zero-based array,
    ''' or Nothing when there is no such index. All calls on the catalog are late-bound.
    ''' </summary>
    Function GetPrimaryFields(v_strTableName As String) As Object
        Dim l_arrFields As Object = Nothing
        Dim l_idx As Integer
        Dim l_col As Integer
        Dim l_idxCnt As Integer
        Dim l_colCnt As Integer

        With M_adoCat.Tables(v_strTableName)
            l_idx = 0
            l_idxCnt = .Indexes.Count
            ' The upper bound is taken once, from the count, before the loop variable reuses the
            ' same field and starts at 0.
            For l_idxCnt = 0 To l_idxCnt - 1
                If .Indexes(l_idxCnt).PrimaryKey Then
                    l_colCnt = .Indexes(l_idxCnt).Columns.Count
                    ' Sized to the key's column count, so a two-column key gives indexes 0 and 1.
                    ReDim l_arrFields(l_colCnt - 1)
                    For l_col = 0 To l_colCnt - 1
                        l_arrFields(l_col) = .Indexes(l_idxCnt).Columns(l_col).Name
                    Next l_col
                    Exit For
                End If
            Next l_idxCnt
        End With
        Return l_arrFields
    End Function

    ''' <summary>
    ''' Returns a copy of a two-dimensional array with one more index in the first dimension,
    ''' leaving the new slot empty. R_arrArray itself is only read. Given Nothing, it returns a
    ''' single row of V_intDefCols + 1 columns; otherwise V_intDefCols is ignored. An array with
    ''' bounds (1, 3) comes back with bounds (2, 3).
    ''' </summary>
    Private Function AddRow(R_arrArray As Object, V_intDefCols As Long)
        Dim l_arrResult As Object
        Dim l_lngRow As Integer
        Dim l_lngCol As Integer
        Dim l_lngUBRow As Integer
        Dim l_lngUBCol As Integer

        If IsNothing(R_arrArray) Then
            ReDim l_arrResult(0, V_intDefCols)
        Else
            l_lngUBRow = UBound(R_arrArray, 1)
            l_lngUBCol = UBound(R_arrArray, 2)
            ReDim l_arrResult(l_lngUBRow + 1, l_lngUBCol)
            For l_lngRow = 0 To l_lngUBRow
                For l_lngCol = 0 To l_lngUBCol
                    l_arrResult(l_lngRow, l_lngCol) = R_arrArray(l_lngRow, l_lngCol)
                Next l_lngCol
            Next l_lngRow
        End If
        Return l_arrResult
    End Function

    ''' <summary>
    ''' Rolls back the pending transaction. With none, as once a failed statement has rolled it
    ''' back, it only does the ContinuousConnection restore below.
    ''' </summary>
    Sub RollBack()

        ' AndAlso keeps OpenConnection from running when no transaction is pending.
        If M_blnInTrans AndAlso OpenConnection() Then
            M_blnInTrans = False
            If M_intDBType = DB_ADO Then
                If Len(Trim(ODBCDSName)) = 0 Then
                    M_adoTrans.Rollback()
                Else
                    M_odbcTrans.Rollback()
                End If
            Else
                M_daoTrans.Rollback()
            End If
        End If
        ' This restore runs whether or not a rollback happened, so a second call repeats it with
        ' the same saved value.
        ContinuousConnection = m_blnLastContinuousConnection
        If Not ContinuousConnection Then
            M_blnConnEstablished = False
            CloseConnection()
        End If

    End Sub

    Function Version() As Integer
        Version = 12
    End Function

    ''' <summary>
    ''' Setting a web service name also selects DB_WEB. OpenConnection switches back to it on its
    ''' next open, even if Provider or MSAccessDBName is set afterwards.
    ''' </summary>
    WriteOnly Property CommonDBWebService() As String
        Set(v_strValue As String)
            m_strCommonDBWebService = v_strValue
            M_intDBType = DB_WEB
        End Set
    End Property

    ''' <summary>
    ''' Selects DB_DAO, so OleDb opens the connection. The Jet string is built only while
    ''' OLEDBConnect is blank.
    ''' </summary>
    WriteOnly Property MSAccessDBName() As String
        Set(v_strValue As String)
            M_strMSAccessDBName = v_strValue
            M_intDBType = DB_DAO
        End Set
    End Property

    ''' <summary>
    ''' Does not change the type. A non-blank value adds the system database, user and password to
    ''' the Jet string.
    ''' </summary>
    WriteOnly Property MSAccessSystemDB() As String
        Set(v_strValue As String)
            M_strMSAccessSystemDB = v_strValue
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored text, and setting it also selects DB_ADO.
    ''' </summary>
    Property Provider() As String
        Get
            Provider = M_intProvider
        End Get
        Set(p_intProvider As String)
            M_intProvider = p_intProvider
            M_intDBType = DB_ADO
        End Set
    End Property

    Sub RegisterDatabase(DSN As String, Driver As String, Silent As Boolean, Attributes As String)
    End Sub

    ''' <summary>
    ''' The defaults select DB_ADO with a blank DSN, so without further setup calls go through
    ''' SqlClient. MSAccessUserID starts as admin.
    ''' </summary>
    Sub New()
        M_strMSAccessDBName = ""
        M_strMSAccessSystemDB = ""
        MSAccessUserID = "admin"
        MSAccessPassword = ""
        UseMsgBoxForErrors = False
        Silent = False
        M_blnConnEstablished = False
        ODBCDSName = ""
        ODBCUserID = ""
        ODBCPassword = ""
        M_intDBType = DB_ADO
        M_intProvider = ""
        MaxRecords = 0

        ' For NullCheck purposes.
        DefNullString = Nothing
        DefNullNumeric = Nothing
        DefNullDate = Nothing
        DefNullBoolean = Nothing
    End Sub


    ''' <summary>
    ''' Runs a fixed query against RoomsMap once per instance on the connection that is already
    ''' open, without calling OpenConnection. Any exception is swallowed and leaves
    ''' M_blnConnectFailed False.
    ''' </summary>
    Private Sub CheckConnect()

        Dim l_cmdAdo As SqlCommand
        Dim l_objDataSet As DataSet
        Dim l_cmdOdbc As OdbcCommand
        Dim l_ODBCDA As OdbcDataAdapter
        Dim l_daoDA As OleDbDataAdapter
        Dim l_adoDA As SqlClient.SqlDataAdapter
        Dim strSQL As String
        strSQL = "SELECT * FROM RoomsMap"
        Try
            If Not (M_blnCheckConnect) Then
                ' Set before the query, so a failing probe is never tried again.
                M_blnCheckConnect = True
                If M_intDBType = DB_ADO Then
                    If Len(Trim(ODBCDSName)) = 0 Then
                        l_cmdAdo = M_adoConn.CreateCommand
                        l_cmdAdo.CommandText = strSQL
                        l_cmdAdo.CommandTimeout = 600
                        l_cmdAdo.Transaction = M_adoTrans

                        l_adoDA = New SqlClient.SqlDataAdapter
                        l_adoDA.SelectCommand = l_cmdAdo
                        l_objDataSet = New DataSet
                        l_adoDA.Fill(l_objDataSet, "CommonDBData")
                    Else
                        l_cmdOdbc = M_odbcConn.CreateCommand
                        l_cmdOdbc.CommandText = strSQL
                        l_cmdOdbc.CommandTimeout = 600
                        l_cmdOdbc.Transaction = M_odbcTrans
                        l_ODBCDA = New OdbcDataAdapter
                        l_ODBCDA.SelectCommand = l_cmdOdbc
                        l_objDataSet = New DataSet
                        l_ODBCDA.Fill(l_objDataSet, "CommonDBData")

                    End If
                Else
                    ' The OleDb adapter is built straight from the SQL text and the connection,
                    ' and no transaction is attached.
                    l_daoDA = New OleDbDataAdapter(strSQL, M_daoConn)
                    l_objDataSet = New DataSet
                    l_daoDA.Fill(l_objDataSet, "CommonDBData")
                End If
                ' Reached only when the fill returned without an exception.
                M_blnConnectFailed = True
            End If
        Catch
            'If error, dont do anything.
        End Try


    End Sub

End Class
