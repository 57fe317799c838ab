''' <summary>
''' Wraps Windows API calls and shared helpers for the rest of the program: the logged-on user name,
''' special and Windows folder paths, report printing through a report form, zip code lookup and
''' building INSERT statements from row arrays. Each API wrapper hands the call a space-filled
''' buffer and then cuts the result at the first null character, either inline or through
''' StringFromBuffer. ZipFind queries the Zip table and, when several rows match, opens a search
''' dialog and reads the chosen ZipNum back from the shared g_lngZipNum. BuildSQLString and FindCol
''' work on the same column-definition array, whose first column holds field names.
''' </summary>
Public Module VBP_Library

    '*** Declares used in getting special folder location.
    '*** Constants used in API calls
    Private Const SPI_GETWORKAREA = 48
    Public Const CSIDL_PERSONAL = &H5  '  My Documents
    Public Const CSIDL_DESKTOPDIRECTORY = &H10
    ''' <summary>
    ''' Sets the size of the buffer that SpecFolder fills with SHGetPathFromIDList.
    ''' </summary>
    Public Const MAX_PATH = 260
    ''' <summary>
    ''' SpecFolder compares the result of SHGetSpecialFolderLocation against this value to decide
    ''' whether a folder ID list was returned.
    ''' </summary>
    Public Const NOERROR = 0

    Private Structure RECT
        Dim Left As Long
        Dim Top As Long
        Dim Right As Long
        Dim Bottom As Long
    End Structure

    Private Declare Function GetWindowsDirectory Lib "KERNEL32" Alias "GetWindowsDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Long) As Long

    Declare Function SHGetSpecialFolderLocation Lib "shell32" (ByVal hwnd As Long, ByVal nFolder As Long, ByRef ppidl As Long) As Long
    Declare Function SHGetPathFromIDList Lib "shell32" Alias "SHGetPathFromIDListA" (ByVal Pidl As Long, ByVal pszPath As String) As Long
    Declare Sub CoTaskMemFree Lib "ole32" (ByVal pvoid As Long)
    '*** End of Declares used in getting special folder location.


    'used for getting UserName of logon User
    Public Declare Function GetUserName Lib "advapi32.dll" Alias "GetUserNameA" (ByVal lpBuffer As String, ByRef nSize As Long) As Long

    '========================================================================================
    ' Routine: UserName
    ' Returns: String.  The user's login name.
    '========================================================================================
    Function UserName() As String

        Dim sBuffer As String
        ' The buffer is 250 spaces and its size is passed to GetUserName, so the API writes the
        ' name into the start of that space.
        Dim lpBuffer As String = Space(250)
        Dim ReturnName As String = ""

        sBuffer = GetUserName(lpBuffer, 250)
        ' The result of GetUserName is not checked; success is judged only by whether the buffer
        ' holds anything but spaces after trimming.
        If Len(Trim(lpBuffer)) > 0 Then
            lpBuffer = Trim(lpBuffer)
            ' After trimming, the last character left is the terminating null written after the
            ' name, so one character is dropped: "jsmith" plus null plus spaces gives "jsmith".
            ReturnName = Left(lpBuffer, Len(lpBuffer) - 1)
        Else
            ReturnName = ""
        End If

        Return(ReturnName)

    End Function


    '============================================================================================================
    'Name: SpecFolder(long)
    'Abstract: Gets the path to either the My Documents or Desktop folders.
    'Returns: string with path

    Function SpecFolder(ByVal lngFolder As Long) As String
        Dim lngReturn As Long
        Dim typPath As Long
        Dim lngPathOK As Long
        Dim strFullPath As String
        Dim strSpecPath As String

        strSpecPath = ""
        ' SHGetPathFromIDList writes into this space-filled string, and the path is later cut at
        ' the first vbNullChar.
        strFullPath = Space(MAX_PATH)

        ' On success typPath receives the folder's ID list, which is passed straight to
        ' SHGetPathFromIDList below.
        lngPathOK = SHGetSpecialFolderLocation(0, lngFolder, typPath)
        If lngPathOK = NOERROR Then
            ' Get the path from the ID list
            lngReturn = SHGetPathFromIDList(typPath, strFullPath)

            ' Did we successfully get a path?
            If lngReturn Then
                ' Yes
                strSpecPath = Left$(strFullPath, InStr(1, strFullPath, vbNullChar) - 1)
            End If
        End If
        ' The ID list is freed whether or not a path was read, so it is released on every path
        ' through the function.
        CoTaskMemFree(typPath)

        ' Returns an empty string when either API call fails.
        Return(strSpecPath)

    End Function


    '============================================================================================================
    Public Function RunReport(ByVal Sys As CommonSystem.clsSystem,
                              ByVal v_strReportName As String,
                              Optional ByVal v_strReportTitle As String = "",
                              Optional ByVal v_strReportDescription As String = "",
                              Optional ByVal v_strReportLayout As String = "",
                              Optional ByVal v_strReportFilter As String = "",
                              Optional ByVal v_strReportSort As String = "",
                              Optional ByVal v_strShowGroupingTree As String = "N",
                              Optional ByVal V_strIncludeSubReport As String = "N",
                              Optional ByVal V_strParameter0Name As String = "",
                              Optional ByVal v_strParameter0Value As String = "",
                              Optional ByVal v_blnSilent As Boolean = False,
                              Optional ByVal v_blnAskForCopies As Boolean = False,
                              Optional ByVal v_strPrinterName As String = "",
                              Optional ByVal v_lngShipmentID As Long = 0,
                              Optional ByVal v_lngPackageID As Long = 0,
                              Optional ByVal v_lngChemicalID As Long = 0,
                              Optional ByVal v_lngOverPackID As Long = 0,
                              Optional ByVal v_strCheckListType As String = "",
                              Optional ByVal v_lngCopies As Long = 1) As Boolean


        Dim FORM As New CyraFen.frmReports

        ' Starts as True but is always overwritten by ReportPrinted below, so the result reflects
        ' only whether the form reports that it printed.
        RunReport = True

        FORM.Sys = Sys
        FORM.M_strReportName = v_strReportName
        FORM.M_strReportTitle = v_strReportTitle
        FORM.M_strReportDescription = v_strReportDescription
        FORM.M_strReportLayout = v_strReportLayout
        FORM.M_strReportFilter = v_strReportFilter
        FORM.M_strReportSort = v_strReportSort
        ' Only an exact uppercase "Y" turns these options on; "y", "N" or an empty string all give
        ' False.
        FORM.M_blnShowGroupingTree = (v_strShowGroupingTree = "Y")
        FORM.M_blnIncludeSubReport = (V_strIncludeSubReport = "Y")
        FORM.M_strParameter0Name = V_strParameter0Name
        FORM.M_strParameter0Value = v_strParameter0Value
        FORM.Silent = v_blnSilent
        FORM.PrinterName = v_strPrinterName
        FORM.AskForCopies = v_blnAskForCopies
        FORM.Copies = v_lngCopies
        FORM.ShipmentID = v_lngShipmentID
        FORM.PackageID = v_lngPackageID
        FORM.ChemicalID = v_lngChemicalID
        FORM.OverPackID = v_lngOverPackID
        FORM.CheckListType = v_strCheckListType

        ' Interactive runs leave loading and printing to the dialog; silent runs load the report
        ' and print it directly without showing the form.
        If Not v_blnSilent Then
            FORM.ShowDialog()
        Else
            FORM.LoadReport()
            FORM.PrintReport()
        End If

        RunReport = FORM.ReportPrinted

        ' The form is closed only after ReportPrinted has been read, so the result is taken while
        ' the form still holds it.
        FORM.Close()

    End Function


    '============================================================================================================
    Function ZipFind(ByRef Sys As CommonSystem.clsSystem,
                           ByRef r_objCommonDB As CommonDBLayer.clsCommonDBLayer,
                           ByRef R_strZipX As String,
                           ByRef R_strCityX As String,
                           ByRef R_strStateX As String,
                           ByRef R_strCountryX As String) As Boolean

        '+++ VB_Declares
        Dim Rst As CommonDBLayer.Arrayset = Nothing
        Dim SearchScreen As frmSW
        Dim ZipString As String
        Dim SafeZip As String
        Dim ReturnCode As Boolean = False
        '--- End of VB_Declares

        R_strZipX = UCase(Trim(R_strZipX))

        ' A ten-character ZIP+4 such as "12345-6789" is cut to "12345" so the LIKE match below
        ' runs on the five-digit code.
        If Len(R_strZipX) = 10 Then R_strZipX = Left(R_strZipX, 5)
        ' Apostrophes are doubled so the entered value cannot end the quoted literal in the SQL
        ' text.
        SafeZip = Replace(R_strZipX, "'", "''")
        ZipString = "Select * from Zip WHERE ZipCode LIKE '" & _
                    SafeZip & "%' ORDER BY City, ZipCode"
        r_objCommonDB.OpenArraySet(ZipString, Rst)

        ' With no match, a message is shown, the ByRef fields are left as they were apart from the
        ' trimmed, uppercased zip, and False is returned.
        If Rst.IsEmptySet = True Then
            MsgBox("The Zip Code '" & R_strZipX & "' was not found in the lookup table")
        Else
            ' An ArrayCount of 0 is treated as exactly one matching row, whose values are copied
            ' straight into the caller's fields.
            If Rst.ArrayCount = 0 Then
                R_strZipX = CStr(Rst.DefField("ZipCode").Value(-1))
                R_strCityX = CStr(Rst.DefField("City").Value(-1))
                R_strStateX = CStr(Rst.DefField("State").Value(-1))
                R_strCountryX = CStr(Rst.DefField("Country").Value(-1))
                ReturnCode = True
            Else

                ' Reset before the dialog opens so that a ZipNum left over from an earlier lookup
                ' is not taken as this selection.
                g_lngZipNum = 0

                '.. found more than one
                SearchScreen = New frmSW(Sys)
                With SearchScreen
                    ' The search screen is limited by the same LIKE filter as the first query, so
                    ' it lists only the rows that matched.
                    .WhereClause = "ZipCode LIKE '" & SafeZip & "%'"
                    .TableNumber = 87
                    .ShowDialog()
                End With

                ' The code relies on the dialog placing the chosen row's ZipNum in g_lngZipNum. If
                ' that value stays 0, the dialog was closed without a choice, and False is
                ' returned.
                If g_lngZipNum > 0 Then
                    ' Re-queries by ZipNum to load the chosen row's values into the caller's
                    ' fields.
                    ZipString = "SELECT ZipCode, City, State, Country FROM Zip WHERE ZipNum = " & CStr(g_lngZipNum)
                    If r_objCommonDB.OpenArraySet(ZipString, Rst) = True Then
                        If Not Rst.IsEmptySet Then
                            R_strZipX = CStr(Rst.DefField("ZipCode").Value(-1))
                            R_strCityX = CStr(Rst.DefField("City").Value(-1))
                            R_strStateX = CStr(Rst.DefField("State").Value(-1))
                            R_strCountryX = CStr(Rst.DefField("Country").Value(-1))
                            ReturnCode = True
                        End If
                    End If
                End If

                ' The dialog is disposed on every multi-match path, whether or not a row was
                ' chosen.
                SearchScreen.Dispose()
                SearchScreen = Nothing

            End If
        End If

        Return(ReturnCode)

    End Function

    '************************************************************************
    '*** Get a string from a buffer
    '************************************************************************
    Function StringFromBuffer(ByVal buffer As String) As String

        Dim l_intLoc As Long

        ' For example, "abc" followed by a null and padding returns "abc"; a buffer with no null
        ' comes back unchanged, spaces included.
        l_intLoc = InStr(buffer, vbNullChar)
        If l_intLoc > 0 Then
            Return(Left(buffer, l_intLoc - 1))
        Else
            Return(buffer)
        End If

    End Function

    '*******************************************************************************
    '**** Get the windows directory.
    '*******************************************************************************
    Private Function GetWindowsDir() As String
        Dim strSysDir As String
        Dim strBuffer As String
        Dim lngGLTRetVal As Long

        strSysDir = ""
        strBuffer = Space(255)

        ' A return of 0 means the call failed, and the function then returns an empty string.
        lngGLTRetVal = GetWindowsDirectory(strBuffer, 255)

        If lngGLTRetVal <> 0 Then
            'Get the path of the windows directory from the buffer
            strSysDir = StringFromBuffer(strBuffer)
        End If

        Return(strSysDir)

    End Function

    '+++ Cuts down on code as well as the errors we introduce when hand-building SQL statements.
    Private Function BuildSQLString(ByRef r_arrData As Object, ByRef r_arrColDefs As Object,
                           ByVal v_intRow As Integer, ByVal v_strTableName As String,
                           Optional ByVal v_strReplaceFieldName As String = "",
                           Optional v_varValue As Object = 0) As String

        '+++ VB_Declares
        Dim l_strSQL As String = ""
        Dim l_intCol As Integer
        Dim l_intNumColDefs As Integer
        Dim l_strValues As String, l_strFields As String
        '--- End of VB_Declares

        If Not IsNothing(r_arrData) Then

            l_strValues = ""
            l_strFields = ""
            ' UBound without a rank gives the upper bound of the first dimension, so this is the
            ' index of the last column definition; each row of r_arrColDefs describes one column.
            l_intNumColDefs = UBound(r_arrColDefs)
            For l_intCol = 0 To l_intNumColDefs
                ' Null columns are left out of both the field list and the value list, so the
                ' database applies its own default for them.
                If Not IsDBNull(r_arrData(v_intRow, l_intCol)) Then
                    l_strFields = l_strFields & r_arrColDefs(l_intCol, 0) & ", "
                    ' The override value is used in place of the row's value only for the column
                    ' whose name matches, ignoring case.
                    If UCase(v_strReplaceFieldName) = UCase(r_arrColDefs(l_intCol, 0)) Then    '(Note: this only lets you replace 1 field.)
                        ' Values are written by type: dates go through AccessDate, strings are
                        ' quoted with apostrophes doubled, and anything else is appended as its
                        ' plain text form.
                        Select Case VarType(v_varValue)
                            Case vbDate
                                l_strValues = l_strValues & AccessDate(CDate(v_varValue), v_varValue) & ", "
                            Case vbString
                                l_strValues = l_strValues & "'" & Replace(CStr(v_varValue), "'", "''") & "', "
                            Case Else
                                l_strValues = l_strValues & v_varValue & ", "
                        End Select
                    Else
                        Select Case VarType(r_arrData(v_intRow, l_intCol))
                            Case vbDate
                                l_strValues = l_strValues & AccessDate(CDate(r_arrData(v_intRow, l_intCol)), r_arrData(v_intRow, l_intCol)) & ", "
                            Case vbString
                                l_strValues = l_strValues & "'" & Replace(CStr(r_arrData(v_intRow, l_intCol)), "'", "''") & "', "
                            Case Else
                                l_strValues = l_strValues & r_arrData(v_intRow, l_intCol) & ", "
                        End Select
                    End If
                End If
            Next l_intCol
            ' Removes the trailing ", " left by the loop. For example, Name "O'Neil" and Qty 3 in
            ' table T give INSERT INTO T (Name, Qty) VALUES ('O''Neil', 3).
            l_strFields = Left(l_strFields, Len(l_strFields) - 2)
            l_strValues = Left(l_strValues, Len(l_strValues) - 2)
            l_strSQL = "INSERT INTO " & v_strTableName & " (" & l_strFields & ") VALUES (" & l_strValues & ")"

        End If

        ' When r_arrData is Nothing, this is an empty string.
        Return (l_strSQL)

    End Function

    '+++ Only use with related group of functions: buildarray(), buildsqlstring() and others...
    Private Function FindCol(ByVal r_arrColDefs As Object, ByVal v_strColName As String) As Integer
        '+++ Return the linear position of the column in the array of
        '++++ required columns.

        '+++ VB_Declares
        Dim intCol As Integer
        Dim intNumCols As Integer, intStoreCol As Integer
        '--- End of VB_Declares

        '+++ Initialize variables and pointers
        v_strColName = UCase(v_strColName)
        ' Stays -1 when no column matches, so callers must check for it before using the result as
        ' an index.
        intStoreCol = -1

        intNumCols = UBound(r_arrColDefs)

        For intCol = 0 To intNumCols
            ' The comparison ignores case, and the first matching column wins if a name appears
            ' more than once.
            If UCase(r_arrColDefs(intCol, 0)) = v_strColName Then
                intStoreCol = intCol
                Exit For
            End If

        Next

        Return intStoreCol

    End Function


End Module
