' Writes text lines to a file, and calls must come in order. OpenFile creates or overwrites the
' file and keeps its writer, PrintLine writes one line per call, and CloseFile flushes and closes
' the writer.
Imports System.IO
Imports System.Text

Public Class clsPL


    Public FileName As String

    Private m_objFile As StreamWriter

    Public Sub OpenFile(ByVal v_strfilename As String)
        Dim i As Integer
        Dim objEncoding_Renamed As Encoding
        objEncoding_Renamed = Encoding.UTF8
        i = 0
        FileName = v_strfilename
        m_objFile = File.CreateText(FileName)
    End Sub
    Public Sub PrintLine(ByVal v_strLine2Print As String)
        m_objFile.WriteLine(v_strLine2Print)
    End Sub
    Public Sub CloseFile()
        m_objFile.Flush()
        m_objFile.Close()
    End Sub
End Class
