Imports System.IO

''' <summary>
''' clsSystem's INI settings, as 007 SetCommonDBConnection loads them at the start.
''' </summary>
Public Class CommonSystemTests

    <Fact>
    Public Sub IniSettingsLoadSkipNotesAndSaveBack()
        ' A unique temporary name lets parallel runs avoid sharing the file, and the Finally
        ' deletes it.
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "CommonSystemTests_" & Guid.NewGuid().ToString("N") & ".INI")
        ' The file holds a note line starting with an apostrophe, a blank line, a line with no
        ' equals sign, a value with spaces and an inner equals sign, and a lowercase key.
        File.WriteAllLines(strFile, {"' a note=ignored", "", "no equals sign", "MDBPath= a=b ", "nocreateobject=Y"})
        Try
            Dim Sys As New clsSystem
            Sys.INIFile = strFile
            Sys.LoadConfiguration()
            ' The key splits at the first equals sign, the value is trimmed, and lookups ignore
            ' case.
            Assert.Equal("a=b", Sys("MDBPATH"))
            Assert.Equal("Y", Sys("NoCreateObject"))
            ' Note lines are not loaded, and an absent key reads as "".
            Assert.Equal("", Sys("' a note"))
            Assert.Equal("", Sys("Missing"))

            Sys("ReportPath") = "Reports\"
            Sys("MDBPath") = "other"
            ' Saving writes the changed key, the new key and the untouched key, as the reload from
            ' a fresh clsSystem shows.
            Sys.SaveConfiguration()
            Dim Sys2 As New clsSystem
            Sys2.INIFile = strFile
            Sys2.LoadConfiguration()
            Assert.Equal("other", Sys2("MDBPath"))
            Assert.Equal("Reports\", Sys2("REPORTPATH"))
            Assert.Equal("Y", Sys2("NOCREATEOBJECT"))
        Finally
            File.Delete(strFile)
        End Try
    End Sub

    <Fact>
    Public Sub ShippedIniNamesTheDataSourcesAndSkipsDao()
        Dim strDir As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up the parent folders from the test binaries until it finds the one holding the
        ' shipped INI.
        Do While Not File.Exists(Path.Combine(strDir, "008_HazShipper", "src", "HazShipper.INI"))
            strDir = Path.GetDirectoryName(strDir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Dim Sys As New clsSystem
        Sys.INIFile = Path.Combine(strDir, "008_HazShipper", "src", "HazShipper.INI")
        Sys.LoadConfiguration()
        Assert.Equal("Y", Sys("NOCREATEOBJECT"))
        Assert.Equal("HazShipper", Sys("ODBCDSName"))
        Assert.Equal("HAZMAT", Sys("HazODBCDSName"))
    End Sub

End Class
