''' <summary>
''' Wraps a clsCommonDB instance: each connection setting is kept in a local field and copied on to
''' that instance only while ConnectionType equals DBNetwork. Setting ConnectionType to DBNetwork
''' creates a fresh clsCommonDB, so it must be set before the other settings. Values set earlier
''' stay only in the local fields and never reach the new instance. Query, execute and transaction
''' calls then go to that instance, with OpenSQL reshaping the row array and OpenArraySet loading
''' results into an Arrayset. CloseConnection drops the instance, so ConnectionType must be set
''' again before further use.
''' </summary>
Public Class clsCommonDBLayer

	Dim strODBCDSName As String
	Dim strODBCUserID As String
	Dim strODBCPassword As String

	Dim pstrConnect As String

	Dim pstrProvider As String
	Dim pstrOLEDBConnect As String
	Dim pstrOLEDBUserID As String
	Dim pstrOLEDBPassword As String
	''' <summary>
	''' Public, so assigning this field directly bypasses the MaxRecords property and is not
	''' forwarded to clsCommonDB.
	''' </summary>
	Public plngMaxRecords As Long
	Public ServerName As String

	Const DB_DAO As Integer = 0
	Const DB_ADO As Integer = 1
	Const DB_RDS As Integer = 2
	Const DB_RDO As Integer = 3
	Dim pintDBType As Integer
	Dim strMSAccessDBName As String
	Dim strMSAccessSystemDB As String
	Dim strMSAccessUserID As String
	Dim strMSAccessPassword As String
	Dim strMSDBPassword As String

	Public UseMsgBoxForErrors As Boolean

	Dim m_blnSilent As Boolean

	Dim m_lngMinRowToRetrieve As Long
	Dim m_lngMaxRowToRetrieve As Long

	'Direct Data Connection
	Dim objCommonDB As clsCommonDB 'Local instance of CommonDB.DLL

	'Two tier Connection

	Dim strServerName As String

	''' <summary>
	''' DBNetwork is 0 and DBInternet is 1; OLEDB, MSAccess, MSDBType and DAODatabaseConnection all
	''' equal DBNetwork, so choosing any of them creates the clsCommonDB instance and turns
	''' forwarding on.
	''' </summary>
	Public Enum ConnectionTypeType
		DBNetwork
		DBInternet
		OLEDB = DBNetwork
		MSAccess = DBNetwork
		MSDBType = DBNetwork
		DAODatabaseConnection = DBNetwork
	End Enum

	''' <summary>
	''' Under the default DBInternet, objCommonDB is never created, so settings are only stored
	''' locally. Calls that use objCommonDB without a check, such as OpenSQL and ExecuteSQL, need
	''' ConnectionType set to DBNetwork first.
	''' </summary>
	Dim pintConnectionType As ConnectionTypeType = ConnectionTypeType.DBInternet

	Dim m_varDefNullString As Object
	Dim m_varDefNullNumeric As Object
	Dim m_varDefNullDate As Object
	Dim m_varDefNullBoolean As Object

	''' <summary>
	''' Starts True, but reaches clsCommonDB only when the ContinuousConnection property is set.
	''' </summary>
	Dim m_blnContinuousConnection As Boolean = True
	Dim m_intSQLLogTimeOutInSeconds As Integer

	Dim m_strCommonDBWebService As String

	Public Property CommonDBWebService() As String
		Get
			Return m_strCommonDBWebService
		End Get
		Set(ByVal value As String)
			m_strCommonDBWebService = value
			If ConnectionType = ConnectionTypeType.DBNetwork Then
				objCommonDB.CommonDBWebService = m_strCommonDBWebService
			End If
		End Set
	End Property

	Public Property ContinuousConnection() As Boolean
		Get
			Return m_blnContinuousConnection
		End Get
		Set(ByVal value As Boolean)
			m_blnContinuousConnection = value

			If ConnectionType = ConnectionTypeType.DBNetwork Then
				objCommonDB.ContinuousConnection = m_blnContinuousConnection
			End If
		End Set
	End Property

	Public Sub CloseConnection()
		objCommonDB.CloseConnection()
		' Once the instance is released, any later call using objCommonDB needs ConnectionType set
		' to DBNetwork again, and every setting reapplied.
		objCommonDB = Nothing
	End Sub

	''' <summary>
	''' Passes straight through with no ConnectionType check, so objCommonDB must already exist.
	''' </summary>
	Friend Function GetPrimaryFields(ByVal v_strTableName As String)
		Return objCommonDB.GetPrimaryFields(v_strTableName)
	End Function

	' The Access file the layer opens (empty for the other databases).
	Public ReadOnly Property DatabaseName() As String
		Get
			Return strMSAccessDBName
		End Get
	End Property

	Public Property MSAccessDBName() As String
		Get
			Return strMSAccessDBName
		End Get
		Set(ByVal value As String)
			strMSAccessDBName = value
			' Choosing an Access file also switches the stored database kind from the ADO value
			' set in New to DAO.
			pintDBType = DB_DAO
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.MSAccessDBName = strMSAccessDBName
			End If

		End Set
	End Property

	Public Property MSAccessSystemDB() As String
		Get
			Return strMSAccessSystemDB
		End Get
		Set(ByVal value As String)
			strMSAccessSystemDB = value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.MSAccessSystemDB = strMSAccessSystemDB
			End If
		End Set
	End Property

	Public Property ConnectionType() As ConnectionTypeType
		Get
			Return pintConnectionType
		End Get
		Set(ByVal value As ConnectionTypeType)
			pintConnectionType = value

			' Only DBNetwork creates an instance; setting it again replaces the existing one and
			' drops whatever settings had been forwarded to it.
			Select Case pintConnectionType
				Case ConnectionTypeType.DBNetwork
					objCommonDB = New clsCommonDB
			End Select
		End Set
	End Property

	Public Sub BeginTrans()
		' Outside DBNetwork the transaction calls return without doing anything.
		If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
			objCommonDB.BeginTrans()
		End If
	End Sub

	Public Sub CommitTrans()
		If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
			objCommonDB.CommitTrans()
		End If
	End Sub

	Public Sub RollBack()
		If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
			objCommonDB.RollBack()
		End If
	End Sub

	Public Function OpenSQL(ByVal strSQL As String, _
	  ByRef arrRows As Object, _
	  Optional ByRef arrColDefs As Object = Nothing, _
	  Optional ByVal v_blnFromDBLayer As Boolean = False, _
	  Optional ByVal v_arrParams() As Object = Nothing) As Boolean
		Dim blnReturnValue As Boolean
		Dim arrTemp As Object
		Dim lngICnt As Long
		Dim lngJCnt As Long
		Dim lngHCnt As Long
		Dim lngWCnt As Long

		' The worker fills arrRows and arrColDefs by reference; v_blnFromDBLayer is passed on and
		' also decides the reshaping below.
		blnReturnValue = objCommonDB.OpenSQL(strSQL, arrRows, arrColDefs, v_blnFromDBLayer, v_arrParams)

		' The worker's grid is indexed (column, row), as the bounds read below show, and callers
		' other than the layer itself get it transposed to (row, column). For example, 3 columns
		' by 2 rows arrives with bounds (2, 1) and leaves with bounds (1, 2); cell (2, 1) moves to
		' (1, 2).
		If Not IsNothing(arrRows) And Not v_blnFromDBLayer Then

			' arrTemp keeps the worker's array, because ReDim without Preserve replaces arrRows
			' with an empty one.
			arrTemp = arrRows
			lngHCnt = UBound(arrRows, 2)
			lngWCnt = UBound(arrRows, 1)

			ReDim arrRows(lngHCnt, lngWCnt)

			For lngICnt = 0 To lngHCnt
				For lngJCnt = 0 To lngWCnt
					arrRows(lngICnt, lngJCnt) = arrTemp(lngJCnt, lngICnt)
				Next lngJCnt
			Next lngICnt
		End If


		Return blnReturnValue

	End Function

	Public Sub AppendChunk(ByVal v_strTableName As String, _
	 ByVal v_strColName As String, _
	 ByVal v_strWhere As String, _
	 ByRef v_objBlob As Object)

		' Like GetPrimaryFields, this goes to objCommonDB with no ConnectionType check; v_objBlob
		' is passed on by reference.
		objCommonDB.AppendChunk(v_strTableName, 
		 v_strColName, 
		 v_strWhere, 
		 v_objBlob)
	End Sub

	Public Function OpenArraySet(ByVal v_strSQL As String, _
	  ByRef r_arsArraySet As Arrayset, _
	  ByVal ParamArray v_arrParams() As Object) As Boolean

		Dim arrRows As Object = Nothing
		Dim arrColDefs As Object = Nothing
		Dim blnAns As Boolean = False

		' Errors while closing or replacing the old set are ignored, so a stale Arrayset cannot
		' stop the query; On Error GoTo 0 restores normal error handling afterwards.
		On Error Resume Next
		If Not IsNothing(r_arsArraySet) Then
			r_arsArraySet.CloseArraySet()
		End If
		r_arsArraySet = Nothing
		' The caller gets a new, empty Arrayset back even when the query then fails.
		r_arsArraySet = New CommonDBLayer.Arrayset
		On Error GoTo 0

		' True makes OpenSQL skip the transpose, so SetFields receives the (column, row) layout as
		' the worker returned it.
		If OpenSQL(v_strSQL, arrRows, arrColDefs, True, v_arrParams) = True Then
			blnAns = True
			With r_arsArraySet
				.DefNullBoolean = DefNullBoolean
				.DefNullDate = DefNullDate
				.DefNullNumeric = DefNullNumeric
				.DefNullString = DefNullString
				.SetFields(arrColDefs, arrRows)
				.SQL = v_strSQL
				.CommonDBParent = Me
			End With
		End If

		Return blnAns

	End Function

	Public Function OpenDataSet(ByVal v_strSQL As String, _
	  ByRef r_objDataSet As System.Data.DataSet, _
	  ByVal v_strDataSetName As String, _
	  ByVal ParamArray v_arrParams() As Object) As Boolean

		Dim blnAns As Boolean = False

		' The caller's old DataSet is dropped before the query, so it is not passed to the worker
		' to be filled.
		r_objDataSet = Nothing
		If objCommonDB.OpenSQLDataSet(v_strSQL, r_objDataSet, v_strDataSetName, v_arrParams) = True Then
			blnAns = True
		End If

		Return blnAns
	End Function

	Public Function ExecuteSQL(ByVal strSQL As String, ByVal ParamArray v_arrParams() As Object) As Boolean
		'Assume valid call until proven otherwise
		Dim blnReturnValue As Boolean = True

		' The True default is always overwritten by the worker's result; the ParamArray is passed
		' on as a single array.
		blnReturnValue = objCommonDB.ExecuteSQL(strSQL, v_arrParams)

		Return blnReturnValue
	End Function


	Public Property ODBCDSName() As String
		Get
			Return strODBCDSName
		End Get
		Set(ByVal value As String)
			strODBCDSName = value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.ODBCDSName = strODBCDSName
			End If
		End Set
	End Property

	Public Property ODBCUserID() As String
		Get
			Return strODBCUserID
		End Get
		Set(ByVal value As String)
			strODBCUserID = value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.ODBCUserID = strODBCUserID
			End If
		End Set
	End Property

	Public Property MSAccessUserID() As String
		Get
			Return strMSAccessUserID
		End Get
		Set(ByVal value As String)
			strMSAccessUserID = value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.MSAccessUserID = strMSAccessUserID
			End If
		End Set
	End Property

	Public Property MSAccessPassword() As String
		Get
			Return strMSAccessPassword
		End Get
		Set(ByVal value As String)
			strMSAccessPassword = value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.MSAccessPassword = strMSAccessPassword
			End If
		End Set
	End Property

	Public Property MSDBPassword() As String
		Get
			Return strMSDBPassword
		End Get
		Set(ByVal value As String)
			strMSDBPassword = value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.MSDBPassword = strMSDBPassword
			End If
		End Set
	End Property

	Public Property ODBCPassword() As String
		Get
			Return strODBCPassword
		End Get
		Set(ByVal value As String)
			strODBCPassword = value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.ODBCPassword = strODBCPassword
			End If
		End Set
	End Property

	Public Property Provider() As String
		Get
			Provider = pstrProvider
		End Get
		Set(ByVal Value As String)
			pstrProvider = Value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.Provider = pstrProvider
			End If
		End Set
	End Property

	Public Property OLEDBConnect() As String
		Get
			OLEDBConnect = pstrOLEDBConnect
		End Get
		Set(ByVal Value As String)
			pstrOLEDBConnect = Value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.OLEDBConnect = pstrOLEDBConnect
			End If
		End Set
	End Property

	Public Property Connect() As String
		Get
			Connect = pstrConnect
		End Get
		Set(ByVal Value As String)
			pstrConnect = Value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.Connect = pstrConnect
			End If
		End Set
	End Property

	Public Property OLEDBUserID() As String
		Get
			OLEDBUserID = pstrOLEDBUserID
		End Get
		Set(ByVal Value As String)
			pstrOLEDBUserID = Value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.OLEDBUserID = pstrOLEDBUserID
			End If
		End Set
	End Property

	Public Property OLEDBPassword() As String
		Get
			OLEDBPassword = pstrOLEDBPassword
		End Get
		Set(ByVal Value As String)
			pstrOLEDBPassword = Value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.OLEDBPassword = pstrOLEDBPassword
			End If
		End Set
	End Property

	Public Property SQLLogTimeOutInSeconds() As Long
		Get
			SQLLogTimeOutInSeconds = m_intSQLLogTimeOutInSeconds
		End Get
		Set(ByVal Value As Long)
			m_intSQLLogTimeOutInSeconds = Value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.SQLLogTimeOutInSeconds = m_intSQLLogTimeOutInSeconds
			End If

		End Set
	End Property

	Public Property MaxRecords() As Long

		Get
			MaxRecords = plngMaxRecords
		End Get
		Set(ByVal Value As Long)
			plngMaxRecords = Value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.MaxRecords = plngMaxRecords
			End If
		End Set
	End Property

	''' <summary>
	''' OpenArraySet copies these defaults into each new Arrayset as it opens it, so changing them
	''' later does not reassign them on sets already open.
	''' </summary>
	Public Property DefNullString() As Object

		Get
			DefNullString = m_varDefNullString
		End Get
		Set(ByVal Value As Object)
			m_varDefNullString = Value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.DefNullString = Value
			End If

		End Set
	End Property

	Public Property DefNullNumeric() As Object

		Get
			DefNullNumeric = m_varDefNullNumeric
		End Get
		Set(ByVal Value As Object)
			m_varDefNullNumeric = Value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.DefNullNumeric = Value
			End If

		End Set
	End Property

	Public Property DefNullDate() As Object

		Get
			DefNullDate = m_varDefNullDate
		End Get
		Set(ByVal Value As Object)
			m_varDefNullDate = Value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.DefNullDate = Value
			End If

		End Set
	End Property

	Public Property DefNullBoolean() As Object

		Get
			DefNullBoolean = m_varDefNullBoolean
		End Get
		Set(ByVal Value As Object)
			m_varDefNullBoolean = Value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.DefNullBoolean = Value
			End If

		End Set
	End Property

	Public Property Silent() As Boolean
		Get
			Silent = m_blnSilent
		End Get
		Set(ByVal Value As Boolean)
			m_blnSilent = Value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.Silent = m_blnSilent
			End If
		End Set
	End Property

	Public Property MinRowToRetrieve() As Long

		Get
			MinRowToRetrieve = m_lngMinRowToRetrieve
		End Get
		Set(ByVal Value As Long)
			m_lngMinRowToRetrieve = Value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.MinRowToRetrieve = m_lngMinRowToRetrieve
			End If

		End Set
	End Property

	Public Property MaxRowToRetrieve() As Long

		Get
			MaxRowToRetrieve = m_lngMaxRowToRetrieve
		End Get
		Set(ByVal Value As Long)
			m_lngMaxRowToRetrieve = Value
			If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then
				objCommonDB.MaxRowToRetrieve = m_lngMaxRowToRetrieve
			End If

		End Set
	End Property

	''' <summary>
	''' Resets the stored settings and selects the ADO database kind; no clsCommonDB exists yet, so
	''' nothing is forwarded here.
	''' </summary>
	Public Sub New()

		strMSAccessDBName = ""
		strMSAccessSystemDB = ""
		UseMsgBoxForErrors = False
		m_blnSilent = False
		strODBCDSName = ""
		strODBCUserID = ""
		strODBCPassword = ""
		pintDBType = DB_ADO
		pstrProvider = ""
		pstrOLEDBConnect = ""
		pstrOLEDBPassword = ""
		pstrOLEDBUserID = ""
		m_varDefNullString = Nothing
		m_varDefNullNumeric = Nothing
		m_varDefNullDate = Nothing

		plngMaxRecords = 0

	End Sub


	Public Sub RegisterDatabase(ByVal DSN As String, _
	 ByVal Driver As String, _
	 ByVal Silent As Boolean, _
	 ByVal Attributes As String)
		' Under any other connection type the registration is skipped without an error.
		If ConnectionType = clsCommonDBLayer.ConnectionTypeType.DBNetwork Then objCommonDB.RegisterDatabase(DSN, Driver, Silent, Attributes)
	End Sub

End Class
