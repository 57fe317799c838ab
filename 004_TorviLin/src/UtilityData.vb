''' <summary>
''' Lock rows in LockTable are keyed by the trimmed, uppercased table name and lock key.
''' </summary>
Module UtilityData

    'RowUnLock will remove the lock from the locktable
    Function RowUnLock(objSWCommonDB As CommonDBLayer.clsCommonDBLayer, strTableName As String, strLockKey As String) As Boolean

        'turn lockkey and tablename to uppercase
        strTableName = Trim(UCase(strTableName))
        ' Same trim and uppercase as RowLock, so the delete matches the row RowLock inserted
        ' whatever case the caller used.
        strLockKey = Trim(UCase(strLockKey))

        'define local variables
        Dim FALSE_ As Boolean
        Dim strSQL As String

        'set the SQL string
        strSQL = "DELETE FROM LockTable " & _
                 "WHERE TableName = '" & Utility.ApConv(strTableName) & "' " & _
                 "AND LockID = '" & Utility.ApConv(strLockKey) & "'"

        'execute the delete
        RowUnLock = objSWCommonDB.ExecuteSQL(strSQL)

    End Function

    'RowLock will return a true of false True = can process row False = record is locked
    'You must send this function i) the lockkey, ii) table name and iii) current user found in
    'staff table.
    Function RowLock(objSWCommonDB As CommonDBLayer.clsCommonDBLayer, strTableName As String, strLockKey As String, strFirstName As String, 
                     strLastName As String, strStationID As String) As Boolean

        'define variables
        Dim objADORecordSet As Object = Nothing
        Dim strMsg As String
        Dim strSQL As String
        Dim strLockMsg As String
        Dim strOpName As String
        Dim FALSE_ As Boolean

        ' Built before the uppercasing below, so the warning shows the key and table as the caller
        ' passed them.
        strLockMsg = Trim(strLockKey) & " (" & Trim(strTableName) & ")"
        strOpName = Trim(strFirstName) & " " & Trim(strLastName)

        'turn lockkey and tablename to uppercase
        strTableName = Trim(UCase(strTableName))
        strLockKey = Trim(UCase(strLockKey))

        'set the SQL string
        strSQL = "SELECT OpName, StaID FROM LockTable " & _
                 "WHERE tablename = '" & Utility.ApConv(strTableName) & "' and " & _
                 "lockid = '" & Utility.ApConv(strLockKey) & "'"

        'Retrieve the required recordset
        If objSWCommonDB.OpenSQL(strSQL, objADORecordSet, Nothing, False) Then
            ' A Nothing recordset is taken to mean no row holds this lock yet.
            If IsNothing(objADORecordSet) Then
                'this is not locked then we lock it
                strSQL = "INSERT INTO LockTable " & _
                                        "(TABLENAME, LOCKID, STAID, OpName) " & _
                                        "VALUES" &
                                        " ('" & Utility.ApConv(strTableName) & "', '" & Utility.ApConv(strLockKey) & "', '" & Utility.ApConv(strStationID) & "', '" & Utility.ApConv(strOpName) & "')"

                'make an atomic operation
                RowLock = objSWCommonDB.ExecuteSQL(strSQL)
            Else
                'record is locked so let the user know
                strMsg = "Record " & strLockMsg & " locked by " & Utility.CC(objADORecordSet(0, 0)) & " at workstation " & Utility.CC(objADORecordSet(0, 1))
                strMsg = strMsg & vbCr & "Please Try Again Later..."
                MsgBox(strMsg, MsgBoxStyle.Exclamation, "Locking Error")
                ' FALSE_ is never assigned, so this is always False.
                RowLock = FALSE_
            End If
        End If
        ' If OpenSQL fails, no message is shown and the function returns its default value, False.
        Return RowLock
    End Function

End Module
