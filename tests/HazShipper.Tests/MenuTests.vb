''' <summary>
''' The main menu (008 mdiMain.DisplayMainMenu from the seeded SecNodes and Certification rows) as ADMIN sees it under
''' the demo: the jobs of every menu, and a click that reaches its job.
''' </summary>
Public Class MenuTests

    ''' <summary>
    ''' Captions keeps only the ToolStripMenuItem children of one item's drop-down, so separators
    ''' and other item kinds are neither named nor counted by the asserts below.
    ''' </summary>
    Private Shared Function Captions(ByVal objItem As ToolStripMenuItem) As String()
        Return objItem.DropDownItems.OfType(Of ToolStripMenuItem)().Select(Function(o) o.Text).ToArray()
    End Function

    <Fact>
    Public Sub AdminsMenuHoldsTheJobsAndAClickReachesItsJob()
        ' Every assert runs inside Try so that the Finally still closes the MDI children and
        ' disposes the main form when an assert fails.
        Dim frmMain As mdiMain = StartTests.Start("ADMIN")
        Try
            With frmMain.SOLLETROMenuStrip
                ' The top level is read through Cast(Of ToolStripItem), not Captions, so any
                ' non-menu item on the strip would also show up here and break the match.
                Assert.Equal({"&File", "&Shipments", "&Maintenance", "&Reference", "Re&ports", "&Security", "&Help"},
                             .Items.Cast(Of ToolStripItem)().Select(Function(o) o.Text).ToArray())
                ' Backup/Restore shows on an Access database only, Recover Shipments with the RECOVER flag only.
                Assert.Equal({"&Login as a Different User", "&Change Departments", "&Startup Wizard", "&Purge Shipments", "Structure Convert", "E&xit"},
                             Captions(StartTests.MenuItem(.Items, "&File")))
                Assert.Equal({"Enter Shipments (49-CFR)", "View All Shipments (49-CFR)", "Maintain Templates (49-CFR)", "End of Day Update",
                              "&Int Air", "&IMO", "&TDG", "Print Certification"}, Captions(StartTests.MenuItem(.Items, "&Shipments")))
                ' Each regulation has its own sub-menu under Shipments; for "IMO" the path is
                ' "&Shipments" then "&IMO", and it must hold "Enter Shipments (IMO)", "View All
                ' Shipments (IMO)" and "Maintain Templates (IMO)", in that order.
                For Each strReg As String In {"Int Air", "IMO", "TDG"}
                    Assert.Equal({"Enter Shipments (" & strReg & ")", "View All Shipments (" & strReg & ")", "Maintain Templates (" & strReg & ")"},
                                 Captions(StartTests.MenuItem(.Items, "&Shipments", "&" & strReg)))
                Next
                Assert.Equal({"&FedEx", "&UPS"}, Captions(StartTests.MenuItem(.Items, "&Shipments", "Print Certification")))
                ' Maintenance, Reference and Reports are checked by count only, so a renamed item
                ' passes but an added or dropped one fails.
                Assert.Equal(13, Captions(StartTests.MenuItem(.Items, "&Maintenance")).Length)
                Assert.Equal(28, Captions(StartTests.MenuItem(.Items, "&Reference")).Length)
                Assert.Equal(12, Captions(StartTests.MenuItem(.Items, "Re&ports")).Length)
                Assert.Equal({"&Help Topics", "Haz-Shipper on the &Web", "&License Agreement", "&Registration", "Get Regulations"},
                             Captions(StartTests.MenuItem(.Items, "&Help")))

                ' PerformClick runs the item's Click handler directly, without showing the menu.
                StartTests.MenuItem(.Items, "&Reference", "Compatability").PerformClick()
            End With
            ' Assert.Single fails on zero as well as on two forms, so the click must open exactly
            ' one frmCompatability as an MDI child.
            Assert.Single(frmMain.MdiChildren.OfType(Of frmCompatability)())
        Finally
            ' The children are closed before the main form is disposed.
            For Each frmChild As Form In frmMain.MdiChildren
                frmChild.Close()
            Next
            frmMain.Dispose()
        End Try
    End Sub

End Class
