Imports System.Reflection

''' <summary>
''' The seeded reference screens (db/hazshipper/30_screens.sql) as the main menu opens them (007's frmSW with its
''' TableNumber): a new customer is found again by its key after the save, and the jobs that the screens' RefParent
''' and RefGrids rows turn on: Replace on Customers, Import on Customers, the tree of the Department lookup on Report
''' Defaults (whose pick starts the edit), add-on-the-fly of a department typed there, and the details of a CFR
''' packaging instruction as a child grid (added, opened, deleted); and a pair set on the compatibility chart.
''' </summary>
Public Class ReferenceScreenTests

    Private Shared Function OpenScreen(ByVal Sys As clsSystem, ByVal v_lngTable As Long, ByRef r_ctl As TorviLin.ctlReference) As Haz_Shipment.frmSW
        Dim frm As New Haz_Shipment.frmSW(Sys) With {.objCommonDB = Sys.objCommonDB, .objRefCommonDB = Sys.objRefCommonDB, .TableNumber = v_lngTable}
        frm.Show()
        r_ctl = CType(frm.Controls.Find("CtlReference1", True)(0), TorviLin.ctlReference)
        Assert.False(r_ctl.UnloadForm)
        Return frm
    End Function

    ' The control of the screen's field named v_strCName (RefColumn.CName).
    Private Shared Function Field(ByVal ref As TorviLin.ctlReference, ByVal v_strCName As String) As Object
        Dim arr = GetType(TorviLin.ctlReference).GetField("arrFieldProp", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ref)
        For i As Integer = 0 To UBound(arr, 1)
            If arr(i, 0) = v_strCName Then Return arr(i, 44)
        Next
        Return Nothing
    End Function

    Private Shared Sub SelectRow(ByVal ref As TorviLin.ctlReference, ByVal v_strText As String)
        Dim grd = CType(ref.Controls.Find("grdReference", True)(0), ListView)
        grd.SelectedItems.Clear()
        grd.Items.Cast(Of ListViewItem).First(Function(i) Trim(i.Text) = v_strText).Selected = True
    End Sub

    Private Shared m_dlgAnswer As DialogResult

    ' Answers Replicate's "Enter the UN Number?" with v_strUNID and OK.
    Private Shared Function AnswerUNNumber(ByVal v_strUNID As String) As Timer
        Return Answer(GetType(Form), Sub(f)
                                         f.Controls.OfType(Of TextBox)().First().Text = v_strUNID
                                         f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                     End Sub)
    End Function

    ' Hands each dialog of the type v_dlgType once to v_dlgAction and answers a message box with m_dlgAnswer (Yes
    ' until the test closes its screen).
    Private Shared Function Answer(ByVal v_dlgType As Type, ByVal v_dlgAction As Action(Of Form)) As Timer
        Dim tmr As New Timer With {.Interval = 100}
        m_dlgAnswer = DialogResult.Yes
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If f.GetType.Name = "MessageBoxForm" Then
                                         f.DialogResult = m_dlgAnswer
                                     ElseIf f.GetType Is v_dlgType AndAlso f.Tag Is Nothing Then
                                         f.Tag = 1
                                         f.BeginInvoke(v_dlgAction, f)
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Return tmr
    End Function

    <Fact>
    Public Sub NewAndReplicatedCustomersAreSavedAndFoundAgain()
        Dim Sys = NewSys("1", "SHIPPER"), ref As TorviLin.ctlReference = Nothing
        Dim frm = OpenScreen(Sys, 5, ref)
        Try
            ref.HotKeys(Keys.A, New KeyEventArgs(Keys.A Or Keys.Control))
            Assert.Equal("ADD", ref.strActivity)
            Field(ref, "CUSTOMERID").Text = "T17A"
            Field(ref, "FIRSTNAME").Text = "Tess"
            Assert.True(ref.SaveReference())
            Assert.Equal("Tess", ReadValue(Sys.objCommonDB, "SELECT FirstName FROM Customers WHERE CustomerID = 'T17A'"))
            ' The saved row is found again by its key and is the list's selected row.
            Assert.Equal("T17A", CType(ref.Controls.Find("grdReference", True)(0), ListView).SelectedItems(0).Tag)

            ' Replicate keeps the fields but the key, which the new row gets.
            ref.HotKeys(Keys.R, New KeyEventArgs(Keys.R Or Keys.Control))
            Assert.Equal("", Field(ref, "CUSTOMERID").Text)
            Assert.Equal("Tess", Field(ref, "FIRSTNAME").Text)
            Field(ref, "CUSTOMERID").Text = "T17B"
            Assert.True(ref.SaveReference())
            Assert.Equal("Tess", ReadValue(Sys.objCommonDB, "SELECT FirstName FROM Customers WHERE CustomerID = 'T17B'"))
        Finally
            frm.Close()
            Sys.objCommonDB.ExecuteSQL("DELETE FROM Customers WHERE CustomerID IN ('T17A', 'T17B')")
        End Try
    End Sub

    <Fact>
    Public Sub ReplaceOnCustomersRenamesTheCustomerWhereverItIsUsed()
        Dim Sys = NewSys("1", "SHIPPER"), ref As TorviLin.ctlReference = Nothing
        Dim strOld As String = ReadValue(Sys.objCommonDB, "SELECT CustomerID FROM Company WHERE CompanyID = '1'")
        Sys.objCommonDB.ExecuteSQL("INSERT INTO Customers (CustomerID, FirstName, CompanyID, Inactive) VALUES ('T17C', 'Carl', '1', 0)")
        Sys.objCommonDB.ExecuteSQL("UPDATE Company SET CustomerID = 'T17C' WHERE CompanyID = '1'")
        Dim frm = OpenScreen(Sys, 5, ref)
        Dim tmr = Answer(GetType(TorviLin.frmReplaceMerge), Sub(f)
                                                                CType(f.Controls.Find("txtNewValue", True)(0), CyleNix.ctlTextBox).Text = "T17D"
                                                                CType(f.Controls.Find("cmdDoIt", True)(0), Button).PerformClick()
                                                            End Sub)
        Try
            Dim mnu = CType(CType(ref.Controls.Find("SWToolBar", True)(0), ToolStrip).Items("cmdFieldReplace"), ToolStripDropDownItem)
            Assert.True(mnu.Available)
            SelectRow(ref, "T17C")
            mnu.DropDownItems("cmdReplace").PerformClick()
            Assert.Equal("Carl", ReadValue(Sys.objCommonDB, "SELECT FirstName FROM Customers WHERE CustomerID = 'T17D'"))
            Assert.Equal("T17D", ReadValue(Sys.objCommonDB, "SELECT CustomerID FROM Company WHERE CompanyID = '1'"))
        Finally
            m_dlgAnswer = DialogResult.No
            frm.Close()
            tmr.Stop()
            Sys.objCommonDB.ExecuteSQL("DELETE FROM Customers WHERE CustomerID IN ('T17C', 'T17D')")
            Sys.objCommonDB.ExecuteSQL("UPDATE Company SET CustomerID = ? WHERE CompanyID = '1'", strOld)
        End Try
    End Sub

    <Fact>
    Public Sub ImportOnCustomersAddsTheFilesRowsForTheCompany()
        Dim Sys = NewSys("1", "SHIPPER"), ref As TorviLin.ctlReference = Nothing
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "TRef17-customers.csv")
        ' The file names no CompanyID: the record handed to the handler carries the table's fields all the same.
        IO.File.WriteAllText(strFile, "CUSTOMERID,FIRSTNAME" & vbLf & "T17E,Erin" & vbLf & "T17F,Fred" & vbLf)
        Dim frm = OpenScreen(Sys, 5, ref)
        Try
            Assert.True(CType(ref.Controls.Find("SWToolBar", True)(0), ToolStrip).Items("cmdImport").Available)
            ' As ctlReference.ImportData hands the screen to the import form.
            Dim frmImport As New TorviLin.frmImportData With {.RefParent = ref, .objSWCommonDB = Sys.objCommonDB, .objRefCommonDB = Sys.objRefCommonDB,
                                                              .TableNumber = 5, .TableName = "Customers"}
            Assert.Equal(2L, frmImport.ImportFile(strFile))
            ' The screen's handler (SWJustBeforeImportOfEachRecord) gives each row the user's company.
            Assert.Equal("Erin|1", ReadValue(Sys.objCommonDB, "SELECT CONCAT(FirstName, '|', CompanyID) FROM Customers WHERE CustomerID = 'T17E'"))
            Assert.Equal("Fred|1", ReadValue(Sys.objCommonDB, "SELECT CONCAT(FirstName, '|', CompanyID) FROM Customers WHERE CustomerID = 'T17F'"))
        Finally
            frm.Close()
            IO.File.Delete(strFile)
            Sys.objCommonDB.ExecuteSQL("DELETE FROM Customers WHERE CustomerID IN ('T17E', 'T17F')")
        End Try
    End Sub

    <Fact>
    Public Sub NewTechnicalNameTakesTheNextKeyAndIsListed()
        Dim Sys = NewSys("1", "SHIPPER"), ref As TorviLin.ctlReference = Nothing
        Dim frm = OpenScreen(Sys, 10, ref)
        Try
            ref.HotKeys(Keys.A, New KeyEventArgs(Keys.A Or Keys.Control))
            Field(ref, "TECHNICALNAME").Text = "T25 Methanol"
            Assert.True(ref.SaveReference())
            ' The key (TechNamesID) comes from SeqNumbers, so the list finds the row again by it.
            Dim intID As Integer = ReadValue(Sys.objCommonDB, "SELECT TechNamesID FROM TechnicalNames WHERE TechnicalName = 'T25 Methanol'")
            Assert.True(intID > 0)
            Assert.Contains(CType(ref.Controls.Find("grdReference", True)(0), ListView).Items.Cast(Of ListViewItem), Function(i) Trim(i.Text) = CStr(intID))
        Finally
            frm.Close()
            Sys.objCommonDB.ExecuteSQL("DELETE FROM TechnicalNames WHERE TechnicalName = 'T25 Methanol'")
        End Try
    End Sub

    <Fact>
    Public Sub DepartmentPickedFromTheTreeStartsTheEditAndIsSaved()
        Dim Sys = NewSys("1", "SHIPPER"), ref As TorviLin.ctlReference = Nothing
        Dim frm = OpenScreen(Sys, 72, ref)
        Dim tmr = Answer(GetType(IxvaRio.frmTree), Sub(f)
                                                       CType(f, IxvaRio.frmTree).Value = "SHIPPING"
                                                       CType(f, IxvaRio.frmTree).ItemSelected = True
                                                       f.Close()
                                                   End Sub)
        Try
            Dim lkp = CType(Field(ref, "DEPARTMENT"), IxvaRio.ctlLookup)
            Dim cmdTree = CType(lkp.Controls.Find("cmdTree", True)(0), Button)
            Assert.True(cmdTree.Visible)
            Assert.Equal("NOACT", ref.strActivity)
            cmdTree.PerformClick()
            Assert.Equal("EDIT", ref.strActivity)
            Assert.True(ref.SaveReference())
            Assert.Equal("SHIPPING", ReadValue(Sys.objCommonDB, "SELECT Department FROM Reports WHERE ReportName = 'Shipping Papers'"))
        Finally
            m_dlgAnswer = DialogResult.No
            frm.Close()
            tmr.Stop()
            Sys.objCommonDB.ExecuteSQL("UPDATE Reports SET Department = 'SHIPPING', TopMargin = 0, LeftMargin = 0, RightMargin = 0, BottomMargin = 0 WHERE ReportName = 'Shipping Papers'")
        End Try
    End Sub

    <Fact>
    Public Sub DepartmentTypedOnReportDefaultsIsAddedOnTheFlyAndSaved()
        Dim Sys = NewSys("1", "SHIPPER"), ref As TorviLin.ctlReference = Nothing
        ' As the demo's login leaves them (ProjectMain.CheckForDepartments): no active department yet.
        Sys.objCommonDB.ExecuteSQL("UPDATE Departments SET Inactive = 1 WHERE CompanyID = '1'")
        Dim frm = OpenScreen(Sys, 72, ref)
        ' The "Add to Table" question is answered Yes; the Departments screen opens on a new row holding the typed value.
        Dim tmr = Answer(GetType(TorviLin.frmRefModal), Sub(f)
                                                            Dim child = CType(f.Controls.Find("ctlReference1", True)(0), TorviLin.ctlReference)
                                                            Assert.Equal("T17DEPT", Field(child, "DEPARTMENT").Text)
                                                            child.SaveReference()
                                                            f.Close()
                                                        End Sub)
        Try
            Dim cbo = CType(CType(Field(ref, "DEPARTMENT"), IxvaRio.ctlLookup).Controls.Find("cboField", True)(0), CyleNix.ctlComboBox)
            ' Departments allow add-on-the-fly (RefParent.AddOnFly), so the list takes a typed value.
            Assert.Equal(ComboBoxStyle.DropDown, cbo.DropDownStyle)
            ' As the user enters the field, clears it and types a department that is not on the list.
            GetType(ComboBox).GetMethod("OnGotFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cbo, {EventArgs.Empty})
            cbo.SelectedIndex = -1
            cbo.Text = "T17DEPT"
            GetType(ComboBox).GetMethod("OnTextUpdate", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cbo, {EventArgs.Empty})
            Assert.Equal("EDIT", ref.strActivity)
            Assert.True(ref.SaveReference())
            Assert.Equal("T17DEPT", ReadValue(Sys.objCommonDB, "SELECT Department FROM Departments WHERE Department = 'T17DEPT'"))
            Assert.Equal("T17DEPT", ReadValue(Sys.objCommonDB, "SELECT Department FROM Reports WHERE ReportName = 'Shipping Papers'"))
        Finally
            m_dlgAnswer = DialogResult.No
            frm.Close()
            tmr.Stop()
            Sys.objCommonDB.ExecuteSQL("DELETE FROM Departments WHERE Department = 'T17DEPT'")
            Sys.objCommonDB.ExecuteSQL("UPDATE Departments SET Inactive = 0 WHERE CompanyID = '1'")
            Sys.objCommonDB.ExecuteSQL("UPDATE Reports SET Department = 'SHIPPING', TopMargin = 0, LeftMargin = 0, RightMargin = 0, BottomMargin = 0 WHERE ReportName = 'Shipping Papers'")
        End Try
    End Sub

    <Fact>
    Public Sub CFRInstructionDetailsShowOnTheirTabAndAreAddedThere()
        Dim Sys = NewSys("1", "SHIPPER"), ref As TorviLin.ctlReference = Nothing
        Dim frm = OpenScreen(Sys, 114, ref)
        Dim tmr = Answer(GetType(TorviLin.frmRefModal), Sub(f)
                                                            Dim child = CType(f.Controls.Find("ctlReference1", True)(0), TorviLin.ctlReference)
                                                            Field(child, "PACKTYPE").Text = "T17" : Field(child, "TYPEOFPACKING").Text = "C"
                                                            child.SaveReference()
                                                            f.Close()
                                                        End Sub)
        Try
            SelectRow(ref, "1")
            Dim tabs = CType(ref.Controls.Find("tabReference", True)(0), TabControl)
            tabs.SelectedIndex = 1
            GetType(TorviLin.ctlReference).GetMethod("tabReference_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ref, {tabs, EventArgs.Empty})
            Dim grd = tabs.TabPages(1).Controls.OfType(Of DataGridView)().First()
            Assert.Equal(1, grd.Rows.Count)
            Assert.Equal("ALL", grd.Rows(0).Cells(5).Value)
            ' The tab's Add opens the detail screen on a new row linked to this instruction.
            Dim btn = Function(t As String) tabs.TabPages(1).Controls.OfType(Of Button)().First(Function(b) b.Text = t)
            ' Add, Open and Delete stand side by side below the grid (RefGrids.ResizeField), none under another.
            Assert.False(btn("Add").Bounds.IntersectsWith(btn("Open").Bounds) OrElse btn("Open").Bounds.IntersectsWith(btn("Delete").Bounds))
            btn("Add").PerformClick()
            Assert.Equal(1, CInt(ReadValue(Sys.objHazCommonDB, "SELECT CFRRegsID FROM CFRRegsDetail WHERE PackType = 'T17'")))
            Assert.Equal(2, grd.Rows.Count)
            ' The tab's Delete removes the selected detail row (the question answered Yes).
            grd.ClearSelection()
            grd.Rows(1).Selected = True
            btn("Delete").PerformClick()
            Assert.Null(ReadValue(Sys.objHazCommonDB, "SELECT CFRRegsID FROM CFRRegsDetail WHERE PackType = 'T17'"))
            Assert.Equal(1, grd.Rows.Count)
        Finally
            m_dlgAnswer = DialogResult.No
            frm.Close()
            tmr.Stop()
            Sys.objHazCommonDB.ExecuteSQL("DELETE FROM CFRRegsDetail WHERE PackType = 'T17'")
        End Try
    End Sub

    <Fact>
    Public Sub CFRInstructionReplicatedToAUNNumberTakesNewIDs()
        Dim Sys = NewSys("1", "SHIPPER"), ref As TorviLin.ctlReference = Nothing
        Dim lngMaxDetail As Long = ReadValue(Sys.objHazCommonDB, "SELECT MAX(CFRRegsDetailID) FROM CFRRegsDetail")
        Dim frm = OpenScreen(Sys, 114, ref)
        Dim tmr = AnswerUNNumber("UN9925")
        Try
            ' The screen's own Add takes a key first; the copy takes the next one from the same counter.
            ref.HotKeys(Keys.A, New KeyEventArgs(Keys.A Or Keys.Control))
            Dim lngAdded As Long = Field(ref, "CFRREGSID").Value
            Field(ref, "UNID").Text = "UN9924" : Field(ref, "PACKID").Text = "173.150"
            Assert.True(ref.SaveReference())
            SelectRow(ref, "1")
            CType(Field(ref, "CMDREPLICATE"), Button).PerformClick()
            ' The copy, under the UN number as CheckQuantityCFR looks it up, and its details are numbered past every row
            ' HAZMAT holds.
            Dim lngID As Long = ReadValue(Sys.objHazCommonDB, "SELECT CFRRegsID FROM CFRRegs WHERE UNID = 'UN9925' AND PackID = '173.150'")
            Assert.Equal(lngAdded + 1, lngID)
            Assert.Equal(CInt(ReadValue(Sys.objHazCommonDB, "SELECT COUNT(*) FROM CFRRegsDetail WHERE CFRRegsID = 1")),
                         CInt(ReadValue(Sys.objHazCommonDB, "SELECT COUNT(*) FROM CFRRegsDetail WHERE CFRRegsID = " & lngID & " AND CFRRegsDetailID > " & lngMaxDetail)))
        Finally
            m_dlgAnswer = DialogResult.No
            frm.Close()
            tmr.Stop()
            Sys.objHazCommonDB.ExecuteSQL("DELETE FROM CFRRegsDetail WHERE CFRRegsDetailID > " & lngMaxDetail)
            Sys.objHazCommonDB.ExecuteSQL("DELETE FROM CFRRegs WHERE UNID IN ('UN9924', 'UN9925')")
        End Try
    End Sub

    <Fact>
    Public Sub ADRInstructionReplicatedToAUNNumberTakesANewID()
        Dim Sys = NewSys("1", "SHIPPER"), ref As TorviLin.ctlReference = Nothing
        Dim lngMax As Long = ReadValue(Sys.objHazCommonDB, "SELECT MAX(ADRRegsID) FROM ADRRegs")
        Dim frm = OpenScreen(Sys, 132, ref)
        Dim tmr = AnswerUNNumber("NA9926")
        Try
            ' The ADR screen's button copies the selected instruction under a key past every row HAZMAT holds.
            SelectRow(ref, "1")
            CType(Field(ref, "CMDREPLICATE"), Button).PerformClick()
            Assert.True(ReadValue(Sys.objHazCommonDB, "SELECT ADRRegsID FROM ADRRegs WHERE UNID = 'NA9926'") > lngMax)
        Finally
            m_dlgAnswer = DialogResult.No
            frm.Close()
            tmr.Stop()
            Sys.objHazCommonDB.ExecuteSQL("DELETE FROM ADRRegs WHERE UNID = 'NA9926'")
        End Try
    End Sub

    <Fact>
    Public Sub FastIATAShowOpensTheRegulationsOnItsInstruction()
        Dim Sys = NewSys("1", "SHIPPER"), strShown As String = Nothing
        ' As frmPIFast's Show: View Regulations opens on the instruction asked for, not on the first row.
        SecurityAdminTests.WhileAnswering(Sub()
                                              Dim frm = Application.OpenForms.OfType(Of Haz_Shipment.frmSW)().FirstOrDefault()
                                              If frm Is Nothing OrElse strShown IsNot Nothing Then Exit Sub
                                              strShown = Field(CType(frm.Controls.Find("CtlReference1", True)(0), TorviLin.ctlReference), "REGULATIONID").Text
                                              frm.Close()
                                          End Sub, Sub() Haz_Shipment.HazShipment.ShowIATARegs(Sys, "353"))
        Assert.Equal("353", strShown)
    End Sub

    <Fact>
    Public Sub CompatibilityOfTheFirstClassIsSavedAndKeptByASaveWithoutChange()
        Dim objOld = ProjectMain.Sys
        ProjectMain.Sys = NewSys("1", "ADMIN")
        Try
            ' The chart's row and column 0 are the first class, 1.1 (the seed's classes are 1.1, 1.4, 3 and 8).
            Dim frm As New frmCompatability
            frm.Show()
            CType(frm.Controls.Find("flxGrid", True)(0), DataGridView).Rows(0).Cells(1).Value = "X"
            frm.cmdSave.PerformClick()
            Assert.Equal("X", ReadValue(ProjectMain.Sys.objHazCommonDB, "SELECT Ground FROM Compatible WHERE Class1 = '1.1' AND Class2 = '1.4'"))
            frm = New frmCompatability
            frm.Show()
            frm.cmdSave.PerformClick()
            Assert.Equal("X", ReadValue(ProjectMain.Sys.objHazCommonDB, "SELECT Ground FROM Compatible WHERE Class1 = '1.1' AND Class2 = '1.4'"))
        Finally
            ProjectMain.Sys.objHazCommonDB.ExecuteSQL("DELETE FROM Compatible")
            ProjectMain.Sys = objOld
        End Try
    End Sub

End Class
