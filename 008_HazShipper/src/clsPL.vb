' Writes text lines to a file through one shared StreamWriter, so OpenFile must run before
' PrintLine and CloseFile. When no file name is given, OpenFile asks GenerateFileName for a new
' name in the server Temp folder. GenerateFileName first deletes older files there with the same
' prefix and extension, then builds a timestamped name. Option Compare Text makes the prefix
' checks case-insensitive, so "qb" matches "QB".
Option Compare Text

Public Class clsPL
    Public FileName As String
    Public EXT As String = "htm"
    ''' <summary>
    ''' Set by OpenFile and used by PrintLine and CloseFile.
    ''' </summary>
    Private m_objFile As System.IO.StreamWriter

    Sub OpenFile(ByRef Sys As CommonSystem.clsSystem, ByVal v_strFileType As String, Optional ByVal v_strfilename As String = "", Optional ByVal v_strAdditionalName As String = "")
        If Len(Trim(v_strfilename)) = 0 Then
            FileName = GenerateFileName(Sys, v_strFileType, EXT, v_strAdditionalName)
            ' FileName keeps only the bare generated name, while the file itself is created under
            ' Temp.
            m_objFile = System.IO.File.CreateText(Sys.SWServerPath & "Temp\" & FileName)
        Else
            FileName = v_strfilename
            m_objFile = System.IO.File.CreateText(FileName)
        End If
    End Sub

    Sub PrintLine(ByVal v_strLine2Print As String)
        m_objFile.WriteLine(v_strLine2Print)
    End Sub
    Sub CloseFile()
        m_objFile.Close()
    End Sub
    Private Function GenerateFileName(ByRef Sys As CommonSystem.clsSystem, ByVal v_strBeg As String, Optional ByVal v_strExt As String = "htm", Optional ByVal v_strAdditionalName As String = "") As String
        Dim l_dtDate As Date, l_strDate As String
        Dim l_intKounter As Integer
        Dim l_strFileName As String
        Dim l_intStart As Integer
        Dim l_intDirChkMinutes As Integer

        l_intStart = Len(v_strBeg & Replace(Sys.objSecurity.CompanyID, "'", "") & IIf(Len(Trim(v_strAdditionalName)) > 0, "_" & v_strAdditionalName, "") & "_")

        ' Sets how old a file with this prefix must be before it is deleted: 60 minutes for QB,
        ' 5760 minutes (four days) for XM, and 10 minutes otherwise.
        If v_strBeg = "QB" Then
            l_intDirChkMinutes = 60
        ElseIf v_strBeg = "XM" Then
            l_intDirChkMinutes = 24 * 60 * 4
        Else
            l_intDirChkMinutes = 10
        End If

        Dim l_strDir As String, l_strDirDate As String
        Dim l_strWS As String
        l_strWS = Replace(Sys.RemoteAddr, ".", "-")
        l_strWS = Replace(l_strWS, ":", "")
        l_dtDate = Now
        l_strDir = v_strBeg & "*" & "." & v_strExt

        l_strDir = Dir(Sys.SWServerPath & "Temp\" & l_strDir)

        Do While Len(l_strDir) > 0
            ' Finds the third underscore from the end, where the timestamp begins. If a name has
            ' fewer underscores, the timestamp is assumed to start at character 3.
            l_intStart = InStrRev(l_strDir, "_")
            If l_intStart > 0 Then
                l_intStart = InStrRev(l_strDir, "_", l_intStart - 1)
                If l_intStart > 0 Then
                    l_intStart = InStrRev(l_strDir, "_", l_intStart - 1)
                    If l_intStart > 0 Then
                        l_intStart = l_intStart + 1
                    Else
                        l_intStart = 3
                    End If
                Else
                    l_intStart = 3
                End If
            Else
                l_intStart = 3
            End If
            ' Rebuilds "yyyy-MM-dd HH:mm:ss" from the first 14 timestamp digits.
            l_strDirDate = Mid(l_strDir, l_intStart, 4) & "-" & Mid(l_strDir, l_intStart + 4, 2) & "-" & Mid(l_strDir, l_intStart + 6, 2) & " " & Mid(l_strDir, l_intStart + 8, 2) & ":" & Mid(l_strDir, l_intStart + 10, 2) & ":" & Mid(l_strDir, l_intStart + 12, 2)
            If IsDate(l_strDirDate) Then
                If CDate(l_strDirDate) < DateAdd("n", (-1) * l_intDirChkMinutes, l_dtDate) Then
                    ' Any error from Kill, such as a file still in use, is ignored so the cleanup
                    ' continues.
                    On Error Resume Next
                    Kill(Sys.SWServerPath & "Temp\" & l_strDir)
                    On Error GoTo 0
                End If
            End If
            l_strDir = Dir()
        Loop
        'given filename proposal, check if exists
        'if exists generate additional file name
        '           and check again repeat until proposal file is not found
        l_strFileName = v_strBeg & Sys.objSecurity.CompanyID & IIf(Len(Trim(v_strAdditionalName)) > 0, "_" & v_strAdditionalName, "") & "_" & Format(l_dtDate, "yyyyMMddHHmmssfffffff") & "_" & l_strWS & "_0" & "." & v_strExt
        l_intKounter = 0
        Do While Len(Dir(Sys.SWServerPath & "Temp\" & l_strFileName)) > 0
            l_intKounter = l_intKounter + 1
            ' Replaces the character before the first dot with the counter, so "_0.htm" becomes
            ' "_1.htm".
            l_strFileName = Mid(l_strFileName, 1, InStr(l_strFileName, ".") - 2) & CStr(l_intKounter) & "." & v_strExt
        Loop
        GenerateFileName = l_strFileName
    End Function

End Class
