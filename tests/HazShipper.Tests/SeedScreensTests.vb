''' <summary>
''' The seeded reference screens (db/hazshipper/30_screens.sql), each opened as the main menu opens it: 007's frmSW
''' with its TableNumber, the Ref* rows read from the company database and the data from HazShipper or HAZMAT. The
''' startup wizard's pages (53-56) open as the wizard opens them, on the company's own Company row, and save through
''' the screen's handlers (ScreenWizardCode SWReCalc and SWValidInput name their fields).
''' </summary>
Public Class SeedScreensTests

    <Fact>
    Public Sub EverySeededScreenOpensAndListsItsRows()
        Dim Sys As clsSystem = NewSys("1", "SHIPPER")
        Dim vArr As Object = Nothing, strMessages As String = ""
        ' A screen with nothing to list says so in a message box: it is noted and closed.
        Dim objIdle As EventHandler = Sub()
                                          For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                              If f.GetType.Name = "MessageBoxForm" Then strMessages &= f.Text & ";" : f.Close()
                                          Next
                                      End Sub
        ' The shipment lists and templates of the other regulations (35, 36, 77, 79, 120, 121), the NOTOC list (50), the
        ' recent shipments (134) and the certifications (52) start empty in the seed.
        Assert.True(Sys.objCommonDB.OpenSQL("SELECT Tab_LinkID FROM RefParent WHERE Tab_LinkID < 200 AND Tab_LinkID NOT IN (35, 36, 50, 52, 77, 79, 120, 121, 134) ORDER BY Tab_LinkID", vArr, Nothing, False))
        AddHandler Application.Idle, objIdle
        Try
            For i As Integer = 0 To UBound(vArr, 1)
                Dim blnWizard As Boolean = (vArr(i, 0) >= 53 And vArr(i, 0) <= 56)
                Dim frm As New Haz_Shipment.frmSW(Sys) With {.objCommonDB = Sys.objCommonDB, .objRefCommonDB = Sys.objRefCommonDB, .TableNumber = vArr(i, 0),
                                                            .FormOnly = blnWizard, .WhereClause = If(blnWizard, "Company.CompanyID = '1'", Nothing)}
                frm.Show()
                Dim grd = CType(frm.Controls.Find("grdReference", True)(0), ListView)
                Dim ctl = CType(frm.Controls.Find("CtlReference1", True)(0), TorviLin.ctlReference)
                Dim strList As String = frm.TableNumber & " " & frm.Text & ": " & grd.Items.Count
                Assert.False(ctl.UnloadForm, strList)
                Assert.True(grd.Items.Count > 0, strList)
                If blnWizard Then Assert.True(ctl.SaveReference(), strList)
                ' A wizard page starts no new Company row, not even through Ctrl+A.
                If blnWizard Then ctl.HotKeys(Keys.A, New KeyEventArgs(Keys.A Or Keys.Control)) : Assert.Equal("NOACT", ctl.strActivity)
                frm.Close()
            Next
            Assert.Equal("", strMessages)
        Finally
            RemoveHandler Application.Idle, objIdle
        End Try
    End Sub

    ''' <summary>
    ''' Reference > Compatibility for Explosives on the seed's groups D and S, where the table also holds a pair of a
    ''' group no longer listed (B): the D and S pair shows, and Save keeps it.
    ''' </summary>
    <Fact>
    Public Sub TheExplosivesChartShowsAndKeepsItsPairPastAPairOfAGroupNoLongerListed()
        Dim objOld = ProjectMain.Sys
        ProjectMain.Sys = NewSys("1", "ADMIN")
        Dim frm As New frmCompatibleExplosives
        Try
            ProjectMain.Sys.objHazCommonDB.ExecuteSQL("INSERT INTO CompatibleExplosives (Group1, Group2, CompatibleCFR) VALUES ('B', 'D', 'X'), ('D', 'S', 'X')")
            frm.Show()
            Assert.Equal("X", CType(frm.Controls.Find("flxGrid", True)(0), DataGridView).Rows(0).Cells(1).Value)
            frm.cmdSave.PerformClick()
            Assert.Equal("X", ReadValue(ProjectMain.Sys.objHazCommonDB, "SELECT CompatibleCFR FROM CompatibleExplosives WHERE Group1 = 'D' AND Group2 = 'S'"))
        Finally
            frm.Dispose()
            ProjectMain.Sys.objHazCommonDB.ExecuteSQL("DELETE FROM CompatibleExplosives")
            ProjectMain.Sys = objOld
        End Try
    End Sub

End Class
