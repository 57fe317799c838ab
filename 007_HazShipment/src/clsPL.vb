' Writes a text report, by default an htm file, into a Temp folder under the server path or to a
' path the caller gives. OpenFile must run first, since it creates the writer that PrintLine and
' CloseFile use. When no path is given, GenerateFileName first deletes older files with the same
' prefix and then builds a unique name from the company, an optional extra name, a timestamp and
' the remote address.
Option Explicit On

Public Class clsPL
    ''' <summary>
    ''' When the name is generated, this holds only the file name and not the Temp folder. When the
    ''' caller passes a name, it holds that name as given.
    ''' </summary>
    Public FileName As String
    Public EXT As String = "htm"
    Private m_objFile As System.IO.StreamWriter
    Public Sub OpenFile(ByRef Sys As CommonSystem.clsSystem, ByVal v_strFileType As String, Optional ByVal v_strfilename As String = "", Optional ByVal v_strAdditionalName As String = "")
        ' A blank or whitespace-only name counts as absent. CreateText replaces any existing file
        ' at the path.
        If Len(Trim(v_strfilename)) = 0 Then
            FileName = GenerateFileName(Sys, v_strFileType, EXT, v_strAdditionalName)
            m_objFile = System.IO.File.CreateText(Sys.SWServerPath & "Temp\" & FileName)
        Else
            FileName = v_strfilename
            m_objFile = System.IO.File.CreateText(FileName)
        End If
    End Sub
    Public Sub PrintLine(ByVal v_strLine2Print As String)
        m_objFile.WriteLine(v_strLine2Print)
    End Sub
    Public Sub CloseFile()
        m_objFile.Close()
    End Sub
    Private Function GenerateFileName(ByRef Sys As CommonSystem.clsSystem, ByVal v_strBeg As String, Optional ByVal v_strExt As String = "htm", Optional ByVal v_strAdditionalName As String = "") As String
        Dim v_strName As String, v_strMin As String
        Dim v_dblPos As Integer = Len(v_strBeg & Replace(Sys.objSecurity.CompanyID, "'", "") & IIf(Len(Trim(v_strAdditionalName)) > 0, "_" & v_strAdditionalName, "") & "_")
        Dim v_strAddr As String
        Dim v_datHoy As Date
        Dim v_intMaxMin As Integer
        Dim v_strTemp As String, v_strFilename As String

        ' Sets how many minutes old files are kept. For example, "XM" keeps them for 5760 minutes,
        ' which is four days.
        Select Case v_strBeg
            Case "QB"
                v_intMaxMin = 60
            Case "XM"
                v_intMaxMin = 5760
            Case Else
                v_intMaxMin = 10
        End Select
        ' Dots become dashes and colons are dropped, so the remote address can sit inside a file
        ' name.
        v_strAddr = Replace(Sys.RemoteAddr, ".", "-")
        v_strAddr = Replace(v_strAddr, ":", "")
        v_datHoy = Now
        ' The folder is created only when Dir finds nothing in it, and any error from MkDir is
        ' ignored.
        If CInt(Len(Dir(Sys.SWServerPath & "Temp\"))) = 0 Then
            On Error Resume Next
            MkDir(Sys.SWServerPath & "Temp\")
            On Error GoTo 0
        End If
        v_strFilename = v_strBeg & "*." & v_strExt
        v_strFilename = Dir(Sys.SWServerPath & "Temp\" & v_strFilename)
        Do While Len(v_strFilename) > 0
            ' In a name shaped like prefix_stamp_addr_0.htm, the third underscore from the end
            ' comes just before the stamp. Its first 14 digits are read as yyyyMMddHHmmss. With
            ' fewer underscores, reading starts at character 3.
            v_dblPos = InStrRev(v_strFilename, "_")
            If v_dblPos > 0 Then
                v_dblPos = InStrRev(v_strFilename, "_", v_dblPos - 1)
                If v_dblPos > 0 Then
                    v_dblPos = InStrRev(v_strFilename, "_", v_dblPos - 1)
                    If v_dblPos > 0 Then
                        v_dblPos += 1
                    Else
                        v_dblPos = 3
                    End If
                Else
                    v_dblPos = 3
                End If
            Else
                v_dblPos = 3
            End If
            v_strMin = Mid$(v_strFilename, v_dblPos, 4) & "-" &
                        Mid$(v_strFilename, v_dblPos + 4, 2) & "-" &
                        Mid$(v_strFilename, v_dblPos + 6, 2) & " " &
                        Mid$(v_strFilename, v_dblPos + 8, 2) & ":" &
                        Mid$(v_strFilename, v_dblPos + 10, 2) & ":" &
                        Mid$(v_strFilename, v_dblPos + 12, 2)
            If IsDate(v_strMin) Then
                ' Files whose stamp is older than now minus the retention minutes are deleted, and
                ' errors are ignored.
                If CDate(v_strMin) < DateAdd("n", -v_intMaxMin, v_datHoy) Then
                    On Error Resume Next
                    Kill(Sys.SWServerPath & "Temp\" & v_strFilename)
                    On Error GoTo 0
                End If
            End If
            v_strFilename = Dir()
        Loop

        ' The stamp has seven fractional-second digits, and the name ends in a counter "_0" before
        ' the extension.
        v_strName = v_strBeg & Sys.objSecurity.CompanyID & IIf(Len(Trim(v_strAdditionalName)) > 0, "_" & v_strAdditionalName, "") & "_" & Format(v_datHoy, "yyyyMMddHHmmssfffffff") & "_" & v_strAddr & "_0." & v_strExt
        v_strTemp = 0
        Do While Len(Dir(Sys.SWServerPath & "Temp\" & v_strName)) > 0
            v_strTemp += 1
            ' On a clash, the character just before the first dot is replaced by the counter, so
            ' "_0.htm" becomes "_1.htm".
            v_strName = Mid(v_strName, 1, InStr(v_strName, ".") - 2) & v_strTemp & "." & v_strExt
        Loop
        Return v_strName
    End Function

End Class
