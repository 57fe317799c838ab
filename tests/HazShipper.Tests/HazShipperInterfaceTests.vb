Imports System.IO
Imports System.Reflection
Imports HazShipperInterface

''' <summary>
''' 009's clsHazShipperInterface as a calling program uses it: the seeded SHIPPER of company 1 (its demo licence),
''' on rows made here (customers 'T009...', mode 9051, shipments for customer 'T009C'). Each call connects through
''' the shipped settings in a data folder under a temporary home.
''' </summary>
Public Class HazShipperInterfaceTests
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run before the constructor body, so this holds the HOME in force before
    ''' the constructor redirects it, and Dispose puts it back.
    ''' </summary>
    Private ReadOnly m_strHome As String = Environ("HOME")
    ''' <summary>
    ''' A new GUID in "N" form (32 hex digits, no hyphens) gives each test instance its own data
    ''' folder, so two instances never share one settings file.
    ''' </summary>
    Private ReadOnly m_strData As String = Path.Combine(Path.GetTempPath(), "T009_" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The test's own connection, opened before HOME is changed, seeds rows, clears them and reads
    ''' back what the interface wrote.
    ''' </summary>
    Private ReadOnly objDB As clsCommonDBLayer = OpenDB("HazShipper")
    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so a change a test makes to
    ''' Password, CompanyID or Silent stays within that test.
    ''' </summary>
    Private ReadOnly objHaz As New clsHazShipperInterface With {.UserID = "shipper", .Password = "SHIPPER", .CompanyID = "1", .RegType = Utility.RegTypeType.CFR}

    Public Sub New()
        Dim strDir As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up one folder at a time from the test output folder until one holds
        ' 008_HazShipper/src/HazShipper.INI; TrimEnd drops a trailing separator so that
        ' GetDirectoryName gives the parent and not the same folder.
        Do While Not File.Exists(Path.Combine(strDir, "008_HazShipper", "src", "HazShipper.INI"))
            strDir = Path.GetDirectoryName(strDir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        ' The folder must exist before File.Copy, which does not create directories.
        Directory.CreateDirectory(Path.Combine(m_strData, "HazShipper"))
        File.Copy(Path.Combine(strDir, "008_HazShipper", "src", "HazShipper.INI"), Path.Combine(m_strData, "HazShipper", "HazShipper.INI"))
        ' HOME changes only after the copy, so the interface finds HazShipper/HazShipper.INI under
        ' the new HOME on its first call.
        Environment.SetEnvironmentVariable("HOME", m_strData)
        ' Clearing first removes rows that an aborted earlier run left behind, so the inserts and
        ' counts below start from a known state.
        Cleanup()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Rows are cleared first, then HOME is restored, then the folder and its INI are deleted.
        Cleanup()
        Environment.SetEnvironmentVariable("HOME", m_strHome)
        Directory.Delete(m_strData, True)
    End Sub

    Private Sub Cleanup()
        ' These child tables are found through Shipments, so they must be emptied before the
        ' Shipments rows go; otherwise the subquery matches nothing and their rows stay.
        For Each strTable As String In {"ShipChemical", "ShipPackage", "ShipPackage_audit", "ShipOverPack"}
            objDB.ExecuteSQL("DELETE FROM " & strTable & " WHERE ShipmentID IN (SELECT ShipmentID FROM Shipments WHERE CustomerID = 'T009C')")
        Next
        objDB.ExecuteSQL("DELETE FROM Shipments WHERE CustomerID = 'T009C'")
        objDB.ExecuteSQL("DELETE FROM HazShipper_Import WHERE CustomerID = 'T009C'")
        ' The pattern covers both T009A and T009C.
        objDB.ExecuteSQL("DELETE FROM Customers WHERE CustomerID LIKE 'T009%'")
        objDB.ExecuteSQL("DELETE FROM Modes WHERE ModeID = 9051")
        ' Removes the users that the activation test copied under company T009.
        objDB.ExecuteSQL("DELETE FROM SecUsers WHERE CompanyID = 'T009'")
    End Sub

    ''' <summary>
    ''' Runs one interface call while the message loop is idle: a hidden form of the interface gets the activation
    ''' that a window manager gives a shown window (Xvfb has none), a message box is noted and closed, and each other
    ''' window is handed to v_objAnswer (the user).
    ''' </summary>
    Private Function Answer(ByVal v_objCall As Action, Optional ByVal v_objAnswer As Action(Of Form) = Nothing) As List(Of String)
        Dim lstMessages As New List(Of String)
        Dim lstDone As New List(Of Form)
        ' Runs each time the message loop goes idle while the call has a form open; lstDone makes
        ' each form of the interface, or each form answered by v_objAnswer, get handled once,
        ' however often Idle fires.
        Dim objIdle As EventHandler = Sub()
                                          ' ToArray takes a copy because closing a form changes
                                          ' OpenForms while it is being walked.
                                          For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                              If Not frmOpen.Visible OrElse lstDone.Contains(frmOpen) Then Continue For
                                              If frmOpen.GetType().Namespace = "HazShipperInterface" Then
                                                  lstDone.Add(frmOpen)
                                                  ' OnActivated is protected, so reflection raises
                                                  ' Activated as a window manager would when the form
                                                  ' is shown.
                                                  GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmOpen, {EventArgs.Empty})
                                                  ' Visible is checked again because the activation
                                                  ' handler may already have closed the form.
                                                  If frmOpen.Visible AndAlso v_objAnswer IsNot Nothing Then v_objAnswer(frmOpen)
                                              ElseIf frmOpen.GetType().Name = "MessageBoxForm" Then
                                                  ' The text comes from a private field; if that field
                                                  ' is absent, ?. yields Nothing, yet an entry is
                                                  ' still added, so the caller's Empty or NotEmpty
                                                  ' check still sees the box.
                                                  lstMessages.Add(CStr(frmOpen.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(frmOpen)))
                                                  frmOpen.Close()
                                              ElseIf v_objAnswer IsNot Nothing Then
                                                  lstDone.Add(frmOpen)
                                                  v_objAnswer(frmOpen)
                                              End If
                                          Next
                                      End Sub
        ' Idle only fires if the call runs a message loop, as a modal form does.
        AddHandler Application.Idle, objIdle
        Try
            v_objCall()
        Finally
            ' Removing the handler in Finally stops it firing during later calls, even when the
            ' call throws.
            RemoveHandler Application.Idle, objIdle
        End Try
        ' An empty list means no message box appeared during the call.
        Return lstMessages
    End Function

    <Fact>
    Public Sub UpdateCustomerAddsTheCustomerAndAddEditCustomerUpdatesIt()
        Assert.Empty(Answer(Sub() objHaz.UpdateCustomer("T009A", "Pat", "Lee", "Lee Labs", "2 Lab Road", "", "Columbus", "", "OH", "43004", "USA",
                                                         "Pat Lee", "Buyer", "614-555-0100", "", "", "", "1", False, "800-424-9300")))
        ' Only organization and city are passed; the check below shows this call blanks FirstName
        ' ("Pat") rather than keeping it.
        Assert.Empty(Answer(Sub() objHaz.AddEditCustomer("1", "T009A", "USA", Organization:="O'Brien Labs", City:="Dayton")))
        ' A count of one means the second call changed the row instead of adding another.
        Assert.Equal(1, NC(ReadValue(objDB, "SELECT COUNT(*) FROM Customers WHERE CompanyID = '1' AND CustomerID = 'T009A'")))
        ' OrganizationName, City, FirstName and Inactive joined by single spaces: the empty
        ' FirstName leaves two spaces before 0, and the apostrophe in O'Brien is stored as typed.
        Assert.Equal("O'Brien Labs Dayton  0", CStr(ReadValue(objDB, "SELECT CONCAT(OrganizationName, ' ', City, ' ', FirstName, ' ', Inactive) FROM Customers WHERE CustomerID = 'T009A'")))
    End Sub

    <Fact>
    Public Sub UpdateTrackNumStoresTheNumberAndCancelShipmentCancelsTheShipment()
        ' CustName starts empty, so the check after the failed login can tell whether anything was
        ' written.
        objDB.ExecuteSQL("INSERT INTO Shipments (CompanyID, RegType, CustomerID, CustName, CancelShipment) VALUES ('1', 1, 'T009C', '', 0)")
        ' After Cleanup this is the only T009C shipment, so MAX picks the row just inserted.
        Dim lngShipmentID As Long = NC(ReadValue(objDB, "SELECT MAX(ShipmentID) FROM Shipments WHERE CustomerID = 'T009C'"))

        ' A wrong password gets the login error and writes nothing.
        objHaz.Password = "WRONG"
        ' NotEmpty means at least one message box, the login error, appeared.
        Assert.NotEmpty(Answer(Sub() objHaz.UpdateTrackNum(lngShipmentID, "1Z999AA10123456784")))
        Assert.Equal("", CStr(ReadValue(objDB, "SELECT CustName FROM Shipments WHERE ShipmentID = " & lngShipmentID)))
        objHaz.Password = "SHIPPER"

        Assert.Empty(Answer(Sub() objHaz.UpdateTrackNum(lngShipmentID, "1Z999AA10123456784")))
        ' The tracking number goes into both CustName and UserField, so the concatenation shows it
        ' twice.
        Assert.Equal("1Z999AA10123456784 1Z999AA10123456784", CStr(ReadValue(objDB, "SELECT CONCAT(CustName, ' ', UserField) FROM Shipments WHERE ShipmentID = " & lngShipmentID)))

        ' CancelShipment answers False once the shipment is cancelled, as the code has it.
        Assert.False(objHaz.CancelShipment(lngShipmentID))
        Assert.Equal(1, NC(ReadValue(objDB, "SELECT CancelShipment FROM Shipments WHERE ShipmentID = " & lngShipmentID)))
    End Sub

    <Fact>
    Public Sub SilentShowOnAMachineNotActivatedForTheInterfaceAnswersSoAndClosesItsConnection()
        ' SHIPPER of company 'T009', which has no Company row and so no registration that activates the interface.
        objDB.ExecuteSQL("INSERT INTO SecUsers (UserNbr, CompanyID, Field1, Field4, Field6, GroupNbr) SELECT UserNbr, 'T009', Field1, Field4, Field6, GroupNbr FROM SecUsers WHERE CompanyID = '1'")
        objHaz.CompanyID = "T009" : objHaz.Silent = True
        ' Forcing collection and finalizers lets connections held by dropped objects close before
        ' the first count, so they cannot lower the second one.
        GC.Collect() : GC.WaitForPendingFinalizers()
        ' Counts server sessions on the current database.
        Dim lngConnections As Long = NC(ReadValue(objDB, "SELECT COUNT(*) FROM information_schema.PROCESSLIST WHERE DB = DATABASE()"))
        objHaz.Show()
        Assert.Equal("This machine has not been activated for the Haz-Shipper Interface!", objHaz.InterfaceErrorDescription)
        ' An unchanged count means Show closed the connection it opened before answering.
        Assert.Equal(lngConnections, NC(ReadValue(objDB, "SELECT COUNT(*) FROM information_schema.PROCESSLIST WHERE DB = DATABASE()")))
    End Sub

    <Fact>
    Public Sub ShowOpensTheShipmentMadeFromTheOrderLineAndPrintPapersOpensItsPapers()
        Dim strPaper As String = Nothing
        ' Seeds the customer and mode that the staged line refers to.
        objDB.ExecuteSQL("INSERT INTO Customers (CompanyID, CustomerID, OrganizationName, State, Country, Inactive) VALUES ('1', 'T009C', 'Acme Labs', 'OH', 'USA', 0)")
        objDB.ExecuteSQL("INSERT INTO Modes (RegType, ModeID, ModeNum, ModeDesc) VALUES (1, 9051, 2, 'T009 Air')")
        With objHaz
            ' These x properties describe the order line that Show stages as an import row before
            ' it builds the shipment.
            .xCustomerID = "T009C" : .xModeID = 9051 : .xHazmatID = 1 : .xOuterQty = 1 : .xOuterPackID = 1 : .xWeight = 5 : .xWeightType = "lbs"
            .xShipNonBulk = "Y" : .xInnerQty = 1 : .xQty = 1 : .xInnerPackID = "1" : .xUnitsAbbr = "L" : .xChemicalWeight = 2.5 : .xUserField = "PO 9"
        End With

        ' The shipment screen opens on the shipment imported from the staged line (staged where a comma is the decimal
        ' separator); the user leaves it.
        Dim objCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' Under de-DE, 2.5 is written "2,5"; the ChemicalWeight check below shows the value still
        ' lands as 2.5.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            ' The shipment form is left through its control's ExitShipment, and any other form is
            ' closed.
            Assert.Empty(Answer(Sub() objHaz.Show(), Sub(frm) If TypeOf frm Is frmShipments Then CType(frm.Controls("CtlHaz_Shipment1"), Haz_Shipment.ctlHaz_Shipment).ExitShipment() Else frm.Close()))
        Finally
            ' Restoring in Finally keeps a failing call from leaving de-DE in force for the
            ' asserts below.
            Threading.Thread.CurrentThread.CurrentCulture = objCulture
        End Try
        ' On failure the message carries the interface's error number and description.
        Assert.True(objHaz.ShipmentID > 0, objHaz.InterfaceErrorNumber & " " & objHaz.InterfaceErrorDescription)
        Assert.Equal(2.5, NC(ReadValue(objDB, "SELECT ChemicalWeight FROM HazShipper_Import WHERE ImportNum = " & objHaz.ImportNum)))
        ' The shipment points back at the import row it was made from.
        Assert.Equal(objHaz.ImportNum, NC(ReadValue(objDB, "SELECT ImportNum FROM Shipments WHERE ShipmentID = " & objHaz.ShipmentID)))
        Assert.Equal("T009C PO 9", CStr(ReadValue(objDB, "SELECT CONCAT(CustomerID, ' ', UserField) FROM Shipments WHERE ShipmentID = " & objHaz.ShipmentID)))

        ' The papers dialog opens on the shipment and offers its declaration; the user enters a reference and prints
        ' no paper (the demo's printed papers need the program folder's images\Demo.jpg, which the test host lacks).
        Assert.Empty(Answer(Sub() objHaz.PrintPapers(objHaz.ShipmentID, 0, 0),
                            Sub(frm)
                                If TypeOf frm Is Haz_Shipment.frmPapers Then
                                    ' Find with True searches nested containers; indexing (0)
                                    ' throws when the control is missing, which fails the test.
                                    Dim optPaper As RadioButton = frm.Controls.Find("_optPrint_0", True)(0)
                                    strPaper = optPaper.Text
                                    ' Unchecking the option leaves no paper selected, so Print
                                    ' stores the reference without printing anything.
                                    optPaper.Checked = False
                                    frm.Controls.Find("txtReferenceNum", True)(0).Text = "REF 9"
                                    CType(frm.Controls.Find("cmdPrint", True)(0), Button).PerformClick()
                                    frm.Close()
                                End If
                            End Sub))
        Assert.Equal("Shipper Declaration", strPaper)
        Assert.Equal("REF 9", CStr(ReadValue(objDB, "SELECT ReferenceNum FROM Shipments WHERE ShipmentID = " & objHaz.ShipmentID)))
    End Sub

End Class
