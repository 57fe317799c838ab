Imports System.IO

''' <summary>
''' The main menu (008 mdiMain.DisplayMainMenu from the seeded SecNodes and Certification rows) as ADMIN sees it under
''' the demo: the jobs of every menu, and a click that reaches its job.
''' </summary>
Public Class MenuTests

    ''' <summary>
    ''' As Sub Main and Main_Login do (see StartTests): connects through the shipped settings, logs ADMIN in, checks
    ''' the licence (the seeded blank registration runs the demo) and builds the main window's menu.
    ''' </summary>
    Private Shared Function StartAsAdmin() As mdiMain
        Dim strHome As String = Environ("HOME")
        Dim strDir As String = AppDomain.CurrentDomain.BaseDirectory
        Dim strData As String = Path.Combine(Path.GetTempPath(), "MenuTests_" & Guid.NewGuid().ToString("N"))
        Dim objSecurity As New clsSecurity, strMsg As String = "", blnLoginFailure As Boolean, blnPasswordFailure As Boolean
        Dim intDays As Integer, strRegName As String = "", blnWrite As Boolean

        Do While Not File.Exists(Path.Combine(strDir, "008_HazShipper", "src", "HazShipper.INI"))
            strDir = Path.GetDirectoryName(strDir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Directory.CreateDirectory(Path.Combine(strData, "HazShipper"))
        File.Copy(Path.Combine(strDir, "008_HazShipper", "src", "HazShipper.INI"), Path.Combine(strData, "HazShipper", "HazShipper.INI"))
        Environment.SetEnvironmentVariable("HOME", strData)
        Try
            Haz_Shipment.HazShipperCommon.SetCommonDBConnection(ProjectMain.Sys, ProjectMain.objCommonDB, ProjectMain.objRefCommonDB, True)
        Finally
            Environment.SetEnvironmentVariable("HOME", strHome)
            Directory.Delete(strData, True)
        End Try

        Assert.True(LogUserIn(ProjectMain.objCommonDB, objSecurity, "ADMIN", "ADMIN", "1", strMsg, blnLoginFailure, blnPasswordFailure), strMsg)
        ProjectMain.objSecurity = objSecurity
        ProjectMain.Sys.objSecurity = objSecurity
        objSecurity.objCommonDB = ProjectMain.objCommonDB
        ProjectMain.Sys.LoadHazCompanyConfiguration()
        Assert.True(Haz_Shipment.HazShipperCommon.ValidRegistration(ProjectMain.Sys, "", intDays, strRegName, blnWrite, strMsg, "1"), strMsg)

        ProjectMain.g_mdiMain = Nothing
        ProjectMain.g_mdiMain = New mdiMain
        ProjectMain.g_mdiMain.DisplayMainMenu()
        Return ProjectMain.g_mdiMain
    End Function

    Private Shared Function MenuItem(ByVal objItems As ToolStripItemCollection, ByVal ParamArray arrPath() As String) As ToolStripMenuItem
        Dim objItem As ToolStripMenuItem = objItems.OfType(Of ToolStripMenuItem)().FirstOrDefault(Function(o) o.Text = arrPath(0))
        If objItem Is Nothing OrElse arrPath.Length = 1 Then Return objItem
        Return MenuItem(objItem.DropDownItems, arrPath.Skip(1).ToArray())
    End Function

    Private Shared Function Captions(ByVal objItem As ToolStripMenuItem) As String()
        Return objItem.DropDownItems.OfType(Of ToolStripMenuItem)().Select(Function(o) o.Text).ToArray()
    End Function

    <Fact>
    Public Sub AdminsMenuHoldsTheJobsAndAClickReachesItsJob()
        Dim frmMain As mdiMain = StartAsAdmin()
        Try
            With frmMain.SOLLETROMenuStrip
                Assert.Equal({"&File", "&Shipments", "&Maintenance", "&Reference", "Re&ports", "&Security", "&Help"},
                             .Items.Cast(Of ToolStripItem)().Select(Function(o) o.Text).ToArray())
                ' Backup/Restore shows on an Access database only, Recover Shipments with the RECOVER flag only.
                Assert.Equal({"&Login as a Different User", "&Change Departments", "&Startup Wizard", "&Purge Shipments", "Structure Convert", "E&xit"},
                             Captions(MenuItem(.Items, "&File")))
                Assert.Equal({"Enter Shipments (49-CFR)", "View All Shipments (49-CFR)", "Maintain Templates (49-CFR)", "End of Day Update",
                              "&Int Air", "&IMO", "&TDG", "Print Certification"}, Captions(MenuItem(.Items, "&Shipments")))
                For Each strReg As String In {"Int Air", "IMO", "TDG"}
                    Assert.Equal({"Enter Shipments (" & strReg & ")", "View All Shipments (" & strReg & ")", "Maintain Templates (" & strReg & ")"},
                                 Captions(MenuItem(.Items, "&Shipments", "&" & strReg)))
                Next
                Assert.Equal({"&FedEx", "&UPS"}, Captions(MenuItem(.Items, "&Shipments", "Print Certification")))
                Assert.Equal(13, Captions(MenuItem(.Items, "&Maintenance")).Length)
                Assert.Equal(28, Captions(MenuItem(.Items, "&Reference")).Length)
                Assert.Equal(12, Captions(MenuItem(.Items, "Re&ports")).Length)
                Assert.Equal({"&Help Topics", "Haz-Shipper on the &Web", "&License Agreement", "&Registration", "Get Regulations"},
                             Captions(MenuItem(.Items, "&Help")))

                MenuItem(.Items, "&Reference", "Compatability").PerformClick()
            End With
            Assert.Single(frmMain.MdiChildren.OfType(Of frmCompatability)())
        Finally
            For Each frmChild As Form In frmMain.MdiChildren
                frmChild.Close()
            Next
            frmMain.Dispose()
        End Try
    End Sub

End Class
