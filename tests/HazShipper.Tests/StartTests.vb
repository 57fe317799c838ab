Imports System.IO

''' <summary>
''' The program's start (008 ProjectMain, mdiMain) on the seeded database: the settings, both connections, the
''' seeded user's login and licence, the main menu from SecNodes, and a job of that menu.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' As Sub Main and Main_Login do: connects through the shipped settings (in a data folder under a temporary
    ''' home), logs the seeded SHIPPER (or the user named, whose password is the same) in, checks the licence and
    ''' builds the main window's menu.
    ''' </summary>
    Friend Shared Function Start(Optional ByVal v_strUser As String = "SHIPPER") As mdiMain
        Dim strHome As String = Environ("HOME")
        Dim strDir As String = AppDomain.CurrentDomain.BaseDirectory
        Dim strData As String = Path.Combine(Path.GetTempPath(), "StartTests_" & Guid.NewGuid().ToString("N"))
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

        Assert.True(LogUserIn(ProjectMain.objCommonDB, objSecurity, LCase(v_strUser), v_strUser, "1", strMsg, blnLoginFailure, blnPasswordFailure), strMsg)
        ProjectMain.objSecurity = objSecurity
        ProjectMain.Sys.objSecurity = objSecurity
        objSecurity.objCommonDB = ProjectMain.objCommonDB
        ProjectMain.Sys.LoadHazCompanyConfiguration()
        ' The seeded company has no registration: the code's own 30-day demo, with every regulation.
        Assert.True(Haz_Shipment.HazShipperCommon.ValidRegistration(ProjectMain.Sys, "", intDays, strRegName, blnWrite, strMsg, "1"), strMsg)

        ProjectMain.g_mdiMain = Nothing
        ProjectMain.g_mdiMain = New mdiMain
        ProjectMain.g_mdiMain.DisplayMainMenu()
        Return ProjectMain.g_mdiMain
    End Function

    Friend Shared Function MenuItem(ByVal objItems As ToolStripItemCollection, ByVal ParamArray arrPath() As String) As ToolStripMenuItem
        Dim objItem As ToolStripMenuItem = objItems.OfType(Of ToolStripMenuItem)().FirstOrDefault(Function(o) o.Text = arrPath(0))
        If objItem Is Nothing OrElse arrPath.Length = 1 Then Return objItem
        Return MenuItem(objItem.DropDownItems, arrPath.Skip(1).ToArray())
    End Function

    <Fact>
    Public Sub StartConnectsThroughTheSettingsLogsInAndBuildsTheMenuFromSecNodes()
        Dim frmMain As mdiMain = Start()
        Dim ars As Arrayset = Nothing
        Try
            With ProjectMain.Sys
                Assert.Equal("HazShipper", .Value("ODBCDSName"))
                Assert.Equal(clsSystem.DBTypeType.DBMySQL, .DBType)
                Assert.True(.objCommonDB.OpenArraySet("SELECT Name FROM Company WHERE CompanyID = '1'", ars))
                Assert.Equal("Your Company Name", ars("Name").Value)
                Assert.True(.objHazCommonDB.OpenArraySet("SELECT UNNum FROM Hazmat WHERE HazmatID = 1 AND RegType = 1", ars))
                Assert.Equal("UN1090", ars("UNNum").Value)
                Assert.True(.g_blnDemo And .g_bln49CFR And .g_blnIATA)
            End With
            Assert.Equal(2L, ProjectMain.objSecurity.UserNbr)

            ' SHIPPER's group reaches every seeded node; the Security menu is for ADMIN and TECHUSER only.
            Assert.Equal({"&File", "&Shipments", "&Maintenance", "&Reference", "Re&ports", "&Help"},
                         frmMain.SOLLETROMenuStrip.Items.Cast(Of ToolStripItem)().Select(Function(o) o.Text).ToArray())
            Assert.Equal({"Enter Shipments (49-CFR)", "View All Shipments (49-CFR)", "Maintain Templates (49-CFR)", "End of Day Update"},
                         MenuItem(frmMain.SOLLETROMenuStrip.Items, "&Shipments").DropDownItems.Cast(Of ToolStripItem)().Select(Function(o) o.Text).ToArray())
        Finally
            frmMain.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub EndOfDayUpdateMenuItemPostsTheIataShipmentsNotHeld()
        Dim frmMain As mdiMain = Start()
        Dim strAsked As String = Nothing
        Dim objIdle As EventHandler = Sub()
                                          ' Answers the confirmation with Yes.
                                          For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                              Dim cmdYes = frmOpen.Controls.OfType(Of Button)().FirstOrDefault(Function(o) o.Text.Replace("&", "") = "Yes")
                                              If cmdYes IsNot Nothing AndAlso frmOpen.Visible Then
                                                  strAsked = frmOpen.Text
                                                  cmdYes.PerformClick()
                                              End If
                                          Next
                                      End Sub
        Dim ars As Arrayset = Nothing
        With ProjectMain.objCommonDB
            .ExecuteSQL("DELETE FROM Shipments WHERE UserField = 'T008'")
            .ExecuteSQL("INSERT INTO Shipments (CompanyID, UserField, RegType, HoldShipment, CancelShipment, Template, Log2Manifest, Posted, CertPrinted, CustName) VALUES " &
                        "('1', 'T008', 2, 0, 0, 0, 1, 0, 0, 'IATA'), ('1', 'T008', 2, 1, 0, 0, 1, 0, 0, 'IATA held'), ('1', 'T008', 1, 0, 0, 0, 1, 0, 0, '49-CFR'), " &
                        "('T008', 'T008', 2, 0, 0, 0, 1, 0, 0, 'IATA T008')")
        End With
        AddHandler Application.Idle, objIdle
        Try
            MenuItem(frmMain.SOLLETROMenuStrip.Items, "&Shipments", "End of Day Update").PerformClick()
            Assert.Equal("Haz-Shipper", strAsked)
            Assert.True(ProjectMain.objCommonDB.OpenArraySet("SELECT CustName, Posted, CertPrinted FROM Shipments WHERE UserField = 'T008' ORDER BY CustName", ars))
            Assert.Equal({"49-CFR 0 0", "IATA 1 1", "IATA held 0 0", "IATA T008 0 0"},
                         Enumerable.Range(0, 4).Select(Function(i) ars("CustName").Value(i) & " " & ars("Posted").Value(i) & " " & ars("CertPrinted").Value(i)).ToArray())
        Finally
            RemoveHandler Application.Idle, objIdle
            ProjectMain.objCommonDB.ExecuteSQL("DELETE FROM Shipments WHERE UserField = 'T008'")
            frmMain.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the startup wizard from ADMIN's File menu as the program does (ShowDialog) and runs each of v_arrSteps on it
    ''' on an idle while it still shows, one after the other; message boxes take v_arrAnswers in turn. Returns the steps run.
    ''' </summary>
    Private Shared Function RunWizard(ByVal v_arrAnswers As Queue(Of DialogResult), ByVal ParamArray v_arrSteps() As Action(Of VelsaRia.frmStartupWizard)) As Integer
        Dim frmMain As mdiMain = Start("ADMIN")
        Dim intStep As Integer, blnBusy As Boolean
        Dim objIdle As EventHandler = Sub()
                                          For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                              If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None Then f.DialogResult = v_arrAnswers.Dequeue()
                                              If TypeOf f Is VelsaRia.frmStartupWizard AndAlso f.Visible AndAlso Not blnBusy AndAlso intStep < v_arrSteps.Length Then
                                                  blnBusy = True
                                                  intStep += 1
                                                  f.BeginInvoke(Sub()
                                                                    v_arrSteps(intStep - 1)(f)
                                                                    blnBusy = False
                                                                End Sub)
                                              End If
                                          Next
                                      End Sub
        AddHandler Application.Idle, objIdle
        Try
            MenuItem(frmMain.SOLLETROMenuStrip.Items, "&File", "&Startup Wizard").PerformClick()
        Finally
            RemoveHandler Application.Idle, objIdle
            frmMain.Dispose()
        End Try
        Return intStep
    End Function

    ' As a mouse click does: the button takes the focus (the field it leaves is checked) and is clicked.
    Private Shared Sub Press(ByVal cmd As Button)
        cmd.Select()
        cmd.PerformClick()
    End Sub

    <Fact>
    Public Sub StartupWizardStaysOnTheCompanyPageWhileItsNameIsRefusedAndGoesOnOnceSaved()
        Dim strTitles As String = ""
        Try
            ' Next, Name emptied and Next ("Required Field: Name", OK), then a name and Next.
            RunWizard(New Queue(Of DialogResult)({DialogResult.OK}),
                      Sub(w)
                          Press(w.cmdNext)
                          TorviLinTests.Field(w.ctlReference1, 0).Text = ""
                          Press(w.cmdNext)
                          strTitles = w.lblTitle.Text
                          TorviLinTests.Field(w.ctlReference1, 0).Text = "Wizard Test Co"
                          Press(w.cmdNext)
                          strTitles &= "; " & w.lblTitle.Text
                          w.Close()
                      End Sub)
            Assert.Equal("Enter Company Location; Setup Default Company Information", strTitles)
            Assert.Equal("Wizard Test Co", ReadValue(ProjectMain.objCommonDB, "SELECT Name FROM Company WHERE CompanyID = '1'"))
        Finally
            ProjectMain.objCommonDB.ExecuteSQL("UPDATE Company SET Name = 'Your Company Name', Country = 'USA' WHERE CompanyID = '1'")
        End Try
    End Sub

    <Fact>
    Public Sub StartupWizardsExitAnsweredNoLeavesItOpen()
        ' Exit answered No, then (while it still shows) Exit answered Yes.
        Assert.Equal(2, RunWizard(New Queue(Of DialogResult)({DialogResult.No, DialogResult.Yes}),
                                  Sub(w) w.cmdExit.PerformClick(), Sub(w) w.cmdExit.PerformClick()))
    End Sub

End Class
