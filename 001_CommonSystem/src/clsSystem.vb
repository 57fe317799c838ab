' Holds the application's shared runtime state: session and licence flags, database handles, and a
' keyed store of configuration settings read through the default Value property. LoadConfiguration
' must run first, because it creates the store from the INI file. The property, hotel and company
' loaders then add database columns and switch values into the same store, and SaveConfiguration
' writes the whole store back as Name=Value lines. The hotel and company loaders overwrite an
' existing key, so a later loader wins for the same name. LoadPropertyConfiguration adds without
' that fallback and fails on a name already present.
Imports CommonDBLayer
Imports System.IO

Public Class clsSystem
	Public WebParent As Object
	Public WebParentContext As System.Web.HttpContext
	Public WindowsApplication As Boolean = False
	Public INIFile As String
	Public SWServerName As String
	Public SWServerPath As String
	Public objCommonDB As clsCommonDBLayer
	Public objSWCommonDB As clsCommonDBLayer
	Public objRefCommonDB As clsCommonDBLayer
	Public objConfigCommonDB As clsCommonDBLayer

	''' <summary>
	''' Aliases map onto the four base values, so SQLServer, MSSQL and ttSQLServer all compare equal
	''' to DBSqlServer (2).
	''' </summary>
	Public Enum DBTypeType
		DBAccess = 0
		DBOracle = 1
		DBSqlServer = 2
		DBMySQL = 3
		MSAccess = DBAccess
		JetDB = DBAccess
		MSDBType = DBAccess
		SQLServer = DBSqlServer
		MSSQL = DBSqlServer
		ttSQLServer = DBSqlServer
	End Enum

	Private m_intDBType As DBTypeType
	Public Property DBType() As DBTypeType
		Get
			DBType = m_intDBType
		End Get
		Set(ByVal Value As DBTypeType)
			m_intDBType = Value
			DBWildChar = "%"
		End Set
	End Property

	Public Sub New()
		' -1 matches no named member, but assigning through the property still runs the setter, so
		' DBWildChar starts as "%".
		DBType = CType(-1, DBTypeType)
	End Sub

	Public DBWildChar As String
	''' <summary>
	''' Store of clsSystemItem objects keyed by item name. VB Collection keys match
	''' case-insensitively, so Value("DataPathSQL") finds an entry stored as "DATAPATHSQL".
	''' </summary>
	Private m_colDPS As Collection
	Public IsIE As Boolean
	Public m_arrCGIValues
	Public m_blnBoxDiv As Integer
	Public m_strErrors As String
	Public WebForm As String
	Public AppPath As String
	Public RemoteAddr As String
	Public objSecurity As clsSecurity
	Public CreditCardInterface As Boolean
	Public GeneralInterface As Boolean

	Public NetworkSeats As Integer
	Public IsWindowsForm As Boolean = False

	Public PropertyMDB As String = ""
	Public PropertyMDBPassword As String = ""

	Public InterfaceMaid As Boolean = False
	Public InterfacePOS As Boolean = False
	Public InterfaceV1POS As Boolean = False
	Public WebCheckIn As Boolean = False

	Public CurrentTab As Integer
	Public CurrentUDFTab As Integer
	Public g_blnQueryBuilder As Boolean
	Public TabVisible As New Collection
	Public Title As String
	Public ViewOnly As Boolean
	Public ViewOnlyRecord As Boolean
	Public FormOnly As Boolean
	Public GridOnly As Boolean
	Public Flags As String
	Public BannerHTML As String
	Public BannerHeight As Long
	Public PopupMessage As String
	Public SysRowID As String
	Public AdditionalParams As String = ""

	Public PropertyID As Long 'Holds the PROP RowID of the currently selected property. NOTE: This NOT HotelID, but RowID of Property.
	Public HotelID As Long
	Public PropertyRowID As Long

	Public Language As String

	Public ReadOnly Property SWLanguage() As String
		Get
			' Returns "" for English in any letter case or for a blank language, otherwise
			' Language unchanged: "French" gives "French", "english" gives "".
			SWLanguage = ""
			If UCase(Language) <> "ENGLISH" And Len(Trim(Language)) > 0 Then SWLanguage = Language
		End Get
	End Property

	Public Enum MenuType
		Dashboard = 1
		AdvancedMenu = 2
		ShortMenu = 3
		ReaderBoard = 4
	End Enum

	Public DefaultMenu As MenuType
	Public SystemDate As Date = Now '* this is screen date, where user has worked, and can change it
	Public OverallSystemDate As Date 'this is date that is used for everything else
	Public NumberOfOcc As Integer = 4
	Public IsSuiteRooms As Boolean = False
	Public IsYieldManagement As Boolean = False

	''' <summary>
	''' Replaces the whole store, dropping any settings loaded earlier, and resets Language to
	''' English. If the INI file does not exist, the store is left empty.
	''' </summary>
	Public Sub LoadConfiguration()
		Dim oSystemItem As New clsSystemItem
		Dim nHandle As Integer
		Dim nChar As Integer
		Dim Line As String
		Language = "English"

		m_colDPS = New Collection

		If Len(Trim(Dir(INIFile, FileAttribute.Normal))) > 0 Then
			nHandle = FreeFile()
			Dim fs As StreamReader
			fs = File.OpenText(INIFile)
			Try
			Line = fs.ReadLine()
			Do Until IsNothing(Line)
				' Lines starting with an apostrophe are comments. Blank lines and lines without
				' "=" are skipped.
				If Left(Line, 1) <> "'" And Len(Trim(Line)) > 0 Then
					nChar = InStr(Line, "=")
					If nChar > 0 Then
						oSystemItem = New clsSystemItem
						' Splits at the first "=", so the value may itself contain "=". The value
						' is trimmed, and the name is upper-cased but not trimmed:
						' "DataPathSQL=srv01" gives name DATAPATHSQL and value srv01. A name
						' repeated in the file makes Add throw, and the exception leaves the
						' method once the Finally has closed the reader.
						oSystemItem.Value = Trim(Mid(Line, nChar + 1))
						oSystemItem.Name = UCase(Left(Line, nChar - 1))
						m_colDPS.Add(oSystemItem, oSystemItem.Name)
					End If
				End If
				Line = fs.ReadLine()
			Loop
			Finally
			fs.Close()
			End Try
		End If
	End Sub

	''' <summary>
	''' Needs PropertyRowID &gt; 0 and a store created by LoadConfiguration. Finds the property row
	''' through GetPropertyArraySet, copies every column of that row into the store, and returns
	''' True only when the row was found.
	''' </summary>
	Public Function LoadPropertyConfiguration(Optional ByVal v_blnReload As Boolean = False) As Boolean
		Dim oSystemItem As New clsSystemItem
		Dim arsProperty As Arrayset = Nothing
		Dim lIndex As Integer
		Dim nRecordNo As Integer

		LoadPropertyConfiguration = False

		If PropertyRowID > 0 Then
			nRecordNo = GetPropertyArraySet(Me, arsProperty, PropertyRowID, WindowsApplication, v_blnReload, PropertyMDB, PropertyMDBPassword)
			If nRecordNo >= 0 Then
				LoadPropertyConfiguration = True
				With arsProperty
					For lIndex = 1 To .Fields.Count
						oSystemItem = New clsSystemItem
						' Fields are numbered from 1, while nRecordNo is the zero-based row index
						' returned by GetPropertyArraySet.
						oSystemItem.Value = arsProperty.Fields(lIndex).Value(nRecordNo)
						oSystemItem.Name = arsProperty.Fields(lIndex).Name
						' No duplicate handling here, so a column name already in the store makes
						' Add throw.
						m_colDPS.Add(oSystemItem, oSystemItem.Name)
					Next
				End With
			End If
		End If
	End Function

	''' <summary>
	''' Copies the Hotels row for HotelID into the store, then the SwitchData SWID/SWVAL pairs for
	''' the same hotel. Returns True when the hotel row exists, but switches are loaded even when it
	''' does not.
	''' </summary>
	Public Function LoadHotelConfiguration() As Boolean
		Dim oSystemItem As New clsSystemItem
		Dim arsHotel As Arrayset = Nothing
		Dim arsSwitches As Arrayset = Nothing
		Dim lIndex As Integer
		Dim strSQL As String
		LoadHotelConfiguration = False
		If HotelID > 0 Then
			strSQL = "SELECT * FROM Hotels WHERE HotelID = " & HotelID
			If objCommonDB.OpenArraySet(strSQL, arsHotel) Then
				If Not arsHotel.IsEmptySet Then
					LoadHotelConfiguration = True
					With arsHotel
						For lIndex = 1 To .Fields.Count
							' The pipe delimiters give whole-name matching, so only columns named
							' exactly PropertyID or HotelID (any case) are skipped, while a column
							' such as HotelIDX is kept.
							If (InStr("|PROPERTYID|HOTELID|", "|" & UCase(arsHotel.Fields(lIndex).Name) & "|") = 0) Then
								oSystemItem = New clsSystemItem
								oSystemItem.Value = arsHotel.Fields(lIndex).Value
								oSystemItem.Name = arsHotel.Fields(lIndex).Name
								' Add throws on an existing key, and the Catch turns that into an
								' overwrite, so database values replace INI values of the same
								' name.
								Try
									m_colDPS.Add(oSystemItem, oSystemItem.Name)
								Catch
									m_colDPS(oSystemItem.Name).Value = oSystemItem.Value
								End Try
							End If
						Next
					End With
				End If
			End If
			' Loaded after the hotel columns, so a switch with the same name as a column wins.
			strSQL = "SELECT SWID, SWVAL FROM SwitchData WHERE HotelID = " & HotelID
			If objCommonDB.OpenArraySet(strSQL, arsSwitches) Then
				If Not arsSwitches.IsEmptySet Then
					arsSwitches.MoveFirst()
					While Not arsSwitches.EOF
						oSystemItem = New clsSystemItem
						oSystemItem.Value = CType(arsSwitches.DefField("SWVAL").Value, String)
						oSystemItem.Name = CType(arsSwitches.DefField("SWID").Value, String)
						Try
							m_colDPS.Add(oSystemItem, oSystemItem.Name)
						Catch
							m_colDPS(oSystemItem.Name).Value = oSystemItem.Value
						End Try
						arsSwitches.MoveNext()
					End While
				End If
			End If
		End If
	End Function
	''' <summary>
	''' Looks up the Company row by the security object's CompanyID text and copies every column
	''' except CompanyID, overwriting existing keys. Returns True when the row exists. Needs
	''' objSecurity to be set and a non-blank CompanyID.
	''' </summary>
	Public Function LoadHazCompanyConfiguration() As Boolean
		Dim oSystemItem As New clsSystemItem()
		Dim arsHazCompany As Arrayset = Nothing
		Dim lIndex As Integer
		Dim strSQL As String
		LoadHazCompanyConfiguration = False
		If Len(Trim(objSecurity.CompanyID)) > 0 Then
			strSQL = "SELECT * FROM Company WHERE CompanyID = '" & ApConv(objSecurity.CompanyID) & "'"
			If objCommonDB.OpenArraySet(strSQL, arsHazCompany) Then
				If Not arsHazCompany.IsEmptySet Then
					LoadHazCompanyConfiguration = True
					With arsHazCompany
						For lIndex = 1 To .Fields.Count
							If (UCase(arsHazCompany.Fields(lIndex).Name) <> "COMPANYID") Then
								oSystemItem = New clsSystemItem
								oSystemItem.Value = arsHazCompany.Fields(lIndex).Value
								oSystemItem.Name = arsHazCompany.Fields(lIndex).Name
								Try
									m_colDPS.Add(oSystemItem, oSystemItem.Name)
								Catch
									m_colDPS(oSystemItem.Name).Value = oSystemItem.Value
								End Try
							End If

						Next
					End With
				End If
			End If
		End If
	End Function

	Public CountContactRecords As Long

	''' <summary>
	''' Same pattern as LoadHotelConfiguration, but keyed on the numeric CompanyID field and the
	''' CFG_Companies table. No column is skipped, so CompanyID itself is stored too. Requires
	''' CompanyID &gt; 0.
	''' </summary>
	Public Function LoadCompanyConfiguration() As Boolean
		Dim oSystemItem As New clsSystemItem
		Dim arsCompany As Arrayset = Nothing
		Dim arsSwitches As Arrayset = Nothing
		Dim lIndex As Integer
		Dim strSQL As String
		LoadCompanyConfiguration = False
		If CompanyID > 0 Then
			strSQL = "SELECT * FROM CFG_Companies WHERE CompanyID = " & CompanyID
			If objCommonDB.OpenArraySet(strSQL, arsCompany) Then
				If Not arsCompany.IsEmptySet Then
					LoadCompanyConfiguration = True
					With arsCompany
						For lIndex = 1 To .Fields.Count
							oSystemItem = New clsSystemItem
							oSystemItem.Value = arsCompany.Fields(lIndex).Value
							oSystemItem.Name = arsCompany.Fields(lIndex).Name
							Try
								m_colDPS.Add(oSystemItem, oSystemItem.Name)
							Catch
								m_colDPS(oSystemItem.Name).Value = oSystemItem.Value
							End Try
						Next
					End With
				End If
			End If
			strSQL = "SELECT SWID, SWVAL FROM SwitchData WHERE CompanyID = " & CompanyID
			If objCommonDB.OpenArraySet(strSQL, arsSwitches) Then
				If Not arsSwitches.IsEmptySet Then
					arsSwitches.MoveFirst()
					While Not arsSwitches.EOF
						oSystemItem = New clsSystemItem
						oSystemItem.Value = CType(arsSwitches.DefField("SWVAL").Value, String)
						oSystemItem.Name = CType(arsSwitches.DefField("SWID").Value, String)
						Try
							m_colDPS.Add(oSystemItem, oSystemItem.Name)
						Catch
							m_colDPS(oSystemItem.Name).Value = oSystemItem.Value
						End Try
						arsSwitches.MoveNext()
					End While
				End If
			End If
		End If
	End Function

	''' <summary>
	''' Overwrites INIFile with one Name=Value line per stored item in insertion order. Values
	''' merged from the database are written too, and comment lines from the original file are not
	''' kept.
	''' </summary>
	Public Sub SaveConfiguration()
		Dim strRecord As String, lIndex As Integer
		Dim strItem As String
		Dim ts As StreamWriter

		ts = File.CreateText(INIFile)

		lIndex = m_colDPS.Count
		' The upper bound is read once at loop start, before lIndex is reused as the counter.
		For lIndex = 1 To lIndex
			strItem = m_colDPS(lIndex).Name & "=" & m_colDPS(lIndex).Value
			strRecord = strItem
			ts.WriteLine(strRecord)
		Next
		ts.Close()
	End Sub

	''' <summary>
	''' Default property, so Sys("Key") reads and writes the store. A missing key reads as "" rather
	''' than throwing, and setting a missing key adds it.
	''' </summary>
	Public Default Property Value(ByVal v_strKey As String) As Object
		Get
			If m_colDPS.Contains(v_strKey) Then
				Value = m_colDPS(v_strKey).Value
			Else
				Value = ""
			End If
		End Get
		Set(Value As Object)
			Dim oSystemItem As clsSystemItem

			If m_colDPS.Contains(v_strKey) Then
				m_colDPS(v_strKey).Value = Value
			Else
				oSystemItem = New clsSystemItem
				oSystemItem.Value = Value
				oSystemItem.Name = v_strKey
				m_colDPS.Add(oSystemItem, oSystemItem.Name)
			End If
		End Set
	End Property
	Public IsDevMode As Boolean
	Public IsSupperUser As Boolean
	Public EXE_Name As String 'Name of the main EXE passed from DATA.INI
	Public EXE_Version As String
	Public EXE_Released As Date
	Public EXE_Description As String


	Public LIC_TypeCode As String
	Public LIC_TypeName As String
	Public LIC_IsNetwork As Boolean
	Public LIC_UsersCountMax As Long
	Public LIC_IsDemo As Boolean
	Public LIC_DemoExpires As Date
	Public LIC_OptionsPack As Boolean
	Public LIC_GenericLookup As Boolean
	Public LIC_QueryBuilder As Boolean
	Public LIC_SpellCheck As Boolean
	Public LIC_MSWord_Support As Boolean
	Public LIC_ExportReports As Boolean
	Public LIC_ZipCodeLookup As Boolean
	Public LIC_Reports As Boolean
	Public LIC_Serial As String
	Public LIC_RegKey As String
	Public LIC_RegName As String
	Public LIC_RegCompany As String
	Public LIC_RegAddress1 As String
	Public LIC_RegAddress2 As String
	Public LIC_RegAddress3 As String
	Public LIC_RegAddress4 As String

	Public DB_Pass_Default As String
	Public DB_Pass_MainData As String
	Public Demo As Boolean
	Public MaxRecords As Integer
	Public SWPage As Integer
	Public Dir_EXE As String
	Public FileDir_INI As String

	Public IsMSM As Boolean = False

	Public objHazCommonDB As clsCommonDBLayer
	Public g_bln49CFR As Boolean
	Public g_blnIATA As Boolean
	Public g_blnIMO As Boolean
	Public g_blnTDG As Boolean
	Public g_blnUPSIntegration As Boolean
	Public g_blnInterface As Boolean
	Public g_blnSilentInterface As Boolean
	Public g_blnInternet As Boolean
	Public RegString As String
	Public g_blnDemoActivation As Boolean

	Public g_intSeats As Integer
	Public g_intDepartments As Integer
	Public g_blnMSDS As Boolean
	Public g_strSysType As String
	Public g_blnDemo As Boolean

	'UPGRADE_NOTE: UPSOnly was upgraded to m_blnUPSOnly. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
	Private m_blnUPSOnly As Boolean
	'UPGRADE_NOTE: FedEx was upgraded to m_blnFedEx. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
	Private m_blnFedEx As Boolean
	'UPGRADE_NOTE: Airborne was upgraded to m_blnAirborne. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
	Private m_blnAirborne As Boolean
	'UPGRADE_NOTE: Common was upgraded to m_blnCommon. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
	Private m_blnCommon As Boolean

	Public g_blnCACrossBorder As Boolean
	Public g_blnCA2CA As Boolean
	Public g_blnLithiumBatteries As Boolean
	Public g_blnLithiumBatteriesOnly As Boolean
	Public g_blnNonHazONLY As Boolean = False
	Public g_blnSignature As Boolean = False
	Public g_strRegs As String

	''' <summary>
	''' After this the store is Nothing, so Value and the loaders fail until LoadConfiguration
	''' creates it again.
	''' </summary>
	Public Sub ClearSys()
		m_colDPS = Nothing
	End Sub

	''' <summary>
	''' Each of the four carrier flags reads True either when it was set or when none of the four is
	''' set. With nothing set, all four read True. Setting only FedEx leaves g_blnFedEx True and the
	''' other three False.
	''' </summary>
	Public Property g_blnUPSOnly() As Boolean
		Get
			'UPGRADE_WARNING: Couldn't resolve default property of object g_blnUPSOnly. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			g_blnUPSOnly = Not (m_blnUPSOnly Or m_blnFedEx Or m_blnAirborne Or m_blnCommon) Or m_blnUPSOnly
		End Get
		Set(ByVal Value As Boolean)
			'UPGRADE_WARNING: Couldn't resolve default property of object g_blnUPSOnly. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			m_blnUPSOnly = Value
		End Set
	End Property

	''' <summary>
	''' Same rule as g_blnUPSOnly: True when this flag is set or when none of the four carrier flags
	''' is set.
	''' </summary>
	Public Property g_blnFedEx() As Boolean
		Get
			'UPGRADE_WARNING: Couldn't resolve default property of object g_blnFedEx. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			g_blnFedEx = Not (m_blnUPSOnly Or m_blnFedEx Or m_blnAirborne Or m_blnCommon) Or m_blnFedEx
		End Get
		Set(ByVal Value As Boolean)
			'UPGRADE_WARNING: Couldn't resolve default property of object g_blnFedEx. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			m_blnFedEx = Value
		End Set
	End Property

	Public Property g_blnAirborne() As Boolean
		Get
			'UPGRADE_WARNING: Couldn't resolve default property of object g_blnAirborne. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			g_blnAirborne = Not (m_blnUPSOnly Or m_blnFedEx Or m_blnAirborne Or m_blnCommon) Or m_blnAirborne
		End Get
		Set(ByVal Value As Boolean)
			'UPGRADE_WARNING: Couldn't resolve default property of object g_blnAirborne. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			m_blnAirborne = Value
		End Set
	End Property

	Public Property g_blnCommon() As Boolean
		Get
			'UPGRADE_WARNING: Couldn't resolve default property of object g_blnCommon. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			g_blnCommon = Not (m_blnUPSOnly Or m_blnFedEx Or m_blnAirborne Or m_blnCommon) Or m_blnCommon
		End Get
		Set(ByVal Value As Boolean)
			'UPGRADE_WARNING: Couldn't resolve default property of object g_blnCommon. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			m_blnCommon = Value
		End Set
	End Property

	Public CompanyID As Long
End Class

''' <summary>
''' One configuration entry. Value is a String, so numbers, dates and database values assigned to it
''' are stored as text.
''' </summary>
Public Class clsSystemItem
	Public Value As String
	Public Name As String
End Class
