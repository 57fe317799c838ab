' Shared module of UI and database helpers for the shipping screens. It opens frmSW dialogs
' filtered from the current record, runs checklist and daily reports through
' VBP_Library.RunReport, copies regulation records under new sequence IDs, and writes a
' comma-separated interface file of shipments. Callers pass the CommonSystem.clsSystem object,
' whose objCommonDB and objHazCommonDB connections and Value settings drive the queries.
' End-of-day work runs in a set order: ShowUPSDaily prints and then marks certifications printed,
' and EndOfDayProcessing49CFR posts only once no logged shipment lacks a printed certification,
' then may call GenerateInterfaceFile, which feeds GenerateUPSIntFile. The HazMat pickers pass the
' chosen ID back through the global g_lngHazMatID.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic

Imports CommonDBLayer

Public Module ClientServerCode

    ''' <summary>
    ''' ANSI Win32 declarations. String arguments are marshalled as single-byte text because of the
    ''' "A" aliases.
    ''' </summary>
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As IntPtr, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As IntPtr) As IntPtr
    Public Declare Function HtmlHelp Lib "hhctrl.ocx" Alias "HtmlHelpA" (ByVal hwndCaller As IntPtr, ByVal pszFile As String, ByVal uCommand As IntPtr, ByVal dwData As IntPtr) As IntPtr

    Public Const HH_HELP_CONTEXT = 15 'Display mapped numeric value in dwData.
    Public Const HH_DISPLAY_TOPIC = &H0 'Display topic in default viewer.
    ''' <summary>
    ''' Show-window codes of the kind passed as nShowCmd to ShellExecute.
    ''' </summary>
    Public Const SW_MAXIMIZE = 3
    Public Const SW_MINIMIZE = 6
    Public Const SW_SHOWNORMAL = 1
    Public Const SW_HIDE = 0

	'05/19/20 - Client/Server Proofing
	Public Function IsSelectedData(ByRef r_objGrid As DataGridView, Optional ByRef r_objRow As DataGridViewRow = Nothing) As Boolean
        Dim v_blnIsSelected As Boolean = False

        ' A grid with no current row yields False and leaves r_objRow as the caller passed it.
        ' Otherwise the row is handed back through the ByRef argument.
        If Not IsNothing(r_objGrid.CurrentRow) Then
            r_objRow = r_objGrid.CurrentRow
            v_blnIsSelected = True
        End If
        Return v_blnIsSelected

    End Function
	
    Public Sub GenerateUPSIntFile(ByVal Sys As CommonSystem.clsSystem, ByVal v_strFileName As String, Optional ByVal v_strWhere As String = "")
        Dim MyFile As StreamWriter
        Dim SelStr As String
        Dim TmpStr As String
        Dim Fields As String
        Dim i As Integer
        Dim cnt As Integer
        Dim adoInt As Arrayset = Nothing

        ' CreateText creates or overwrites the target before the query runs, so a failed or empty
        ' query still leaves an empty file behind.
        MyFile = File.CreateText(v_strFileName)
        Try

        Fields = ", Shipments.ShipDate, Shipments.UserField"
        ' The extra column text and the caller's filter are handed to UPSWorldShipDGSQL, which
        ' builds the SELECT.
        SelStr = UPSWorldShipDGSQL(Sys, Fields, v_strWhere)

        If Sys.objCommonDB.OpenArraySet(SelStr, adoInt) Then
            With adoInt
                If Not .IsEmptySet() Then

                    'write out the headers
                    TmpStr = ""
                    cnt = .Fields.Count
                    ' Fields are indexed from 1 here. Each name is wrapped in double quotes and
                    ' followed by a comma, e.g. fields A and B give "A","B", once the trailing
                    ' comma is cut off below.
                    For i = 1 To cnt
                        TmpStr = TmpStr & """" & .Fields(i).name & ""","
                    Next
                    TmpStr = Strings.Left(TmpStr, Strings.Len(TmpStr) - 1)
                    MyFile.WriteLine(TmpStr)

                    .MoveFirst()
                    Do While Not .EOF

                        'write out the records
                        TmpStr = ""
                        cnt = .Fields.Count
                        For i = 1 To cnt
                            ' Values get the same quoting as the header. LTrim drops leading
                            ' spaces only.
                            TmpStr = TmpStr & """" & LTrim(.Fields(i).Value) & ""","
                        Next
                        TmpStr = Strings.Left(TmpStr, Strings.Len(TmpStr) - 1)
                        MyFile.WriteLine(TmpStr)

                        .MoveNext()
                    Loop
                End If
            End With
        End If
        Finally
            ' Closing in Finally flushes the writer and releases the file even when the query or a
            ' write throws.
            MyFile.Close()
        End Try
    End Sub

    Public Function GetCgiValue(ByRef Sys As CommonSystem.clsSystem, ByVal cgiName As String) As String
        Return ""
    End Function

    Public Sub GenerateInterfaceFile(ByRef Sys As CommonSystem.clsSystem, ByVal v_dteDate As Date)
        Dim v_strPath As String
        Dim v_strFileName As String
        Dim v_strWhere As String

        If Len(Trim(Sys.Value("UPSIntPath"))) > 0 Then
            v_strPath = Sys.Value("UPSIntPath")
            v_strPath = Strings.Left(Sys.Value("UPSIntPath"), InStrRev(v_strPath, "\") - 1)
            ' Dir returns empty both when the folder is missing and when it holds no files. MkDir
            ' then runs with errors suppressed, so an existing empty folder does no harm.
            If Len(Dir(v_strPath & "\*.*")) = 0 Then
                On Error Resume Next
                MkDir(v_strPath)
                On Error GoTo 0
            End If
            v_strFileName = Sys.Value("UPSIntPath")
            ' Only shipments whose ShipDate equals the given date go into the file.
            ' Utility.SQLDate formats the date for the current database type.
            v_strWhere = "Shipments.ShipDate = " & Utility.SQLDate(Sys.DBType, v_dteDate, Nothing)
            GenerateUPSIntFile(Sys, v_strFileName, v_strWhere)
        Else
            MsgBox("The UPS Interface is turned on but the UPSINTPATH in the HazShipper.ini is not filled!", MsgBoxStyle.Critical, "Haz-Shipper / UPS Interface")
        End If
    End Sub

    ''' <summary>
    ''' Copies the regulation record now shown in r_objSW, and all of its detail rows, under new IDs
    ''' and a UN number the user types. ReplicateADRRegs and ReplicateCFRRegs repeat the same steps
    ''' for their own tables.
    ''' </summary>
    Public Sub ReplicateIMORegs(ByVal Sys As CommonSystem.clsSystem, ByRef r_objSW As TorviLin.clsSW)
        Dim SelStr As String
        Dim v_strUNID As String
        Dim adoRegs As Arrayset = Nothing
        Dim adoDetail As Arrayset = Nothing

        ' Input is upper-cased and cut to 6 characters. Cancelling the box returns an empty
        ' string, so nothing is copied.
        v_strUNID = Strings.Left(UCase(InputBox("Enter the UN Number?", "Replicate IMO Regulations")), 6)
        If Len(Trim(v_strUNID)) > 0 Then
            SelStr = "SELECT * FROM IMORegs WHERE IMORegsID = " & r_objSW.DefField("IMORegsID").Value
            If Sys.objHazCommonDB.OpenArraySet(SelStr, adoRegs) Then
                If Not adoRegs.IsEmptySet() Then
                    ' The loaded row is reused as the new record: its key is replaced with the
                    ' next sequence value before AddToDB inserts it. The source row is left
                    ' unchanged.
                    adoRegs("IMORegsID").Value = Utility.NewSeqID(Sys.objHazCommonDB, "IMORegs", "IMORegsID", "SeqNumbers", "IMORegsID", True)
                    adoRegs("UNID").Value = v_strUNID
                    adoRegs.AddToDB("")

                    ' The detail query still uses the source ID from r_objSW, because adoRegs now
                    ' holds the new ID.
                    SelStr = "SELECT * FROM IMORegsDetail WHERE IMORegsID = " & r_objSW.DefField("IMORegsID").Value
                    If Sys.objHazCommonDB.OpenArraySet(SelStr, adoDetail) Then
                        With adoDetail
                            If Not .IsEmptySet() Then
                                Do While Not .EOF
                                    ' Each detail row is re-pointed at the new parent and given
                                    ' its own fresh detail ID before it is inserted.
                                    .DefField("IMORegsID").Value = adoRegs("IMORegsID").Value
                                    .DefField("IMORegsDetailID").Value = Utility.NewSeqID(Sys.objHazCommonDB, "IMORegsDetail", "IMORegsDetailID", "SeqNumbers", "IMORegsDetailID", True)
                                    .AddToDB("")
                                    .MoveNext()
                                Loop
                            End If
                        End With
                    End If
                End If
            End If
        End If
    End Sub

    Public Sub ReplicateADRRegs(ByVal Sys As CommonSystem.clsSystem, ByRef r_objSW As TorviLin.clsSW)
        Dim SelStr As String
        Dim v_strUNID As String
        Dim adoRegs As Arrayset = Nothing
        Dim adoDetail As Arrayset = Nothing

        v_strUNID = Strings.Left(UCase(InputBox("Enter the UN Number?", "Replicate ADR Regulations")), 6)
        If Len(Trim(v_strUNID)) > 0 Then
            SelStr = "SELECT * FROM ADRRegs WHERE ADRRegsID = " & r_objSW.DefField("ADRRegsID").Value
            If Sys.objHazCommonDB.OpenArraySet(SelStr, adoRegs) Then
                If Not adoRegs.IsEmptySet() Then
                    ' The new key comes from the SeqNumbers counter, in the same way as in
                    ' ReplicateIMORegs.
                    adoRegs("ADRRegsID").Value = Utility.NewSeqID(Sys.objHazCommonDB, "ADRRegs", "ADRRegsID", "SeqNumbers", "ADRRegsID", True)
                    adoRegs("UNID").Value = v_strUNID
                    adoRegs.AddToDB("")

                    SelStr = "SELECT * FROM ADRRegsDetail WHERE ADRRegsID = " & r_objSW.DefField("ADRRegsID").Value
                    If Sys.objHazCommonDB.OpenArraySet(SelStr, adoDetail) Then
                        With adoDetail
                            If Not .IsEmptySet() Then
                                Do While Not .EOF
                                    .DefField("ADRRegsID").Value = adoRegs("ADRRegsID").Value
                                    .DefField("ADRRegsDetailID").Value = Utility.NewSeqID(Sys.objHazCommonDB, "ADRRegsDetail", "ADRRegsDetailID", "SeqNumbers", "ADRRegsDetailID", True)
                                    .AddToDB("")
                                    .MoveNext()
                                Loop
                            End If
                        End With
                    End If
                End If
            End If
        End If
    End Sub

    Public Sub ReplicateCFRRegs(ByVal Sys As CommonSystem.clsSystem, ByRef r_objSW As TorviLin.clsSW)
        Dim SelStr As String
        Dim v_strUNID As String
        Dim adoRegs As Arrayset = Nothing
        Dim adoDetail As Arrayset = Nothing

        v_strUNID = Strings.Left(UCase(InputBox("Enter the UN Number?", "Replicate CFR Regulations")), 6)
        If Len(Trim(v_strUNID)) > 0 Then
            SelStr = "SELECT * FROM CFRRegs WHERE CFRRegsID = " & r_objSW.DefField("CFRRegsID").Value
            If Sys.objHazCommonDB.OpenArraySet(SelStr, adoRegs) Then
                If Not adoRegs.IsEmptySet() Then
                    ' Same copy pattern for the CFR tables: new parent key first, then the user's
                    ' UN number, then the insert.
                    adoRegs("CFRRegsID").Value = Utility.NewSeqID(Sys.objHazCommonDB, "CFRRegs", "CFRRegsID", "SeqNumbers", "CFRRegsID", True)
                    adoRegs("UNID").Value = v_strUNID
                    adoRegs.AddToDB("")

                    SelStr = "SELECT * FROM CFRRegsDetail WHERE CFRRegsID = " & r_objSW.DefField("CFRRegsID").Value
                    If Sys.objHazCommonDB.OpenArraySet(SelStr, adoDetail) Then
                        With adoDetail
                            If Not .IsEmptySet() Then
                                Do While Not .EOF
                                    .DefField("CFRRegsID").Value = adoRegs("CFRRegsID").Value
                                    .DefField("CFRRegsDetailID").Value = Utility.NewSeqID(Sys.objHazCommonDB, "CFRRegsDetail", "CFRRegsDetailID", "SeqNumbers", "CFRRegsDetailID", True)
                                    .AddToDB("")
                                    .MoveNext()
                                Loop
                            End If
                        End With
                    End If
                End If
            End If
        End If
    End Sub

    Public Sub ShowERGCode(ByVal Sys As CommonSystem.clsSystem, ByVal v_lngERGCode As Long)
        Dim v_intPage As Integer
        Dim objKey As Microsoft.Win32.RegistryKey
        Dim v_strReader As String
        Dim objStart As ProcessStartInfo

        Try
            ' Looks up the reader's executable path in the App Paths registry entry for
            ' AcroRd32.exe. A missing key leaves objKey as Nothing, so the next line throws and
            ' lands in the Catch.
            objKey = My.Computer.Registry.LocalMachine.OpenSubKey("Software").OpenSubKey("Microsoft").OpenSubKey("Windows").OpenSubKey("CurrentVersion").OpenSubKey("App Paths").OpenSubKey("AcroRd32.exe")
            v_strReader = objKey.GetValue("")
            objStart = New ProcessStartInfo
            objStart.FileName = v_strReader
            ' Maps the code to a PDF page two pages per code, starting at page 160 for code 111.
            ' For example, 111 gives 160 and 115 gives 168.
            v_intPage = CInt(160 + (v_lngERGCode - 111) * 2)
            With objStart
                ' The /A switch passes open parameters, here page=N, so the guide PDF in the
                ' application folder opens at that page.
                .Arguments = "/A ""page=" & v_intPage & """ """ & AppPath() & "\ERG2020.pdf"""
            End With
            Process.Start(objStart)
        Catch ex As Exception
            MsgBox("Adobe Reader is NOT installed.  Install Adobe Reader and try again.")
        End Try
    End Sub

    Public Sub CancelShipment(ByVal Sys As CommonSystem.clsSystem, ByRef r_arrFields As Object, ByRef r_blnRefresh As Boolean)
        Dim SelStr As String
        Dim v_strXMLOutput As String = ""

        Dim v_adoShipments As Arrayset = Nothing
        SelStr = "SELECT CancelShipment, ModeID, CertID FROM Shipments WHERE ShipmentID = " & r_arrFields("ShipmentID").Value
        If Sys.objCommonDB.OpenArraySet(SelStr, v_adoShipments) Then
            'now make sure to void the FedEx Shipment
            If Not v_adoShipments.IsEmptySet Then
                ' The void is tried only when the FEDEXXML setting is Y and the stored shipment is
                ' not already cancelled. Un-cancelling therefore never calls it.
                If Sys.Value("FEDEXXML") = "Y" And v_adoShipments("CancelShipment").Value = 0 Then
                    If v_adoShipments("ModeID").Value = 10 Or v_adoShipments("ModeID").Value = 12 Then
                        ' DeleteDangerousGoodsRequest always returns False, so cancelling a
                        ' shipment of mode 10 or 12 under these settings shows its message and
                        ' stops before the update.
                        If Not DeleteDangerousGoodsRequest(Sys, r_arrFields("ShipmentID").Value, v_strXMLOutput) Then
                            MsgBox(Replace(v_strXMLOutput, "<br>", vbCrLf), MsgBoxStyle.OkOnly, "FedEx Error")
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If

        ' Toggles the flag from the caller's field value: a field reading True writes 0, which
        ' un-cancels, and anything else writes 1. The database value read above is used only to
        ' decide on the void.
        SelStr = "UPDATE Shipments SET CancelShipment = " & IIf(r_arrFields("CancelShipment").Value, 0, 1) & " " & _
                 "WHERE ShipmentID = " & r_arrFields("ShipmentID").Value
        Sys.objCommonDB.ExecuteSQL(SelStr)
        ' Tells the caller to reload so the grid shows the new flag.
        r_blnRefresh = True
    End Sub
	
    Public Sub ShowForbiddenMaterials(ByRef Sys As CommonSystem.clsSystem, ByRef r_objSW As TorviLin.clsSW)
        Dim frmChild As New frmSW(Sys)
        Dim objNewDefaults As New TorviLin.DefFields

        ' The new-record defaults match the WHERE filter below, so rows added in the dialog carry
        ' the current RegType and ModeID and stay visible in it.
        objNewDefaults.Add("REGTYPE", r_objSW.DefField("RegType").Value, "")
        objNewDefaults.Add("MODEID", r_objSW.DefField("ModeID").Value, "")
        With frmChild
            .WhereClause = "HazmatMode.RegType = " & r_objSW.DefField("RegType").Value & " AND HazmatMode.ModeID = " & r_objSW.DefField("ModeID").Value
            .objNewDefaults = objNewDefaults
            .TableNumber = 46
            .ShowDialog()
        End With
    End Sub

    Public Sub ShowHelpFile(ByVal v_lngHelpContextID As Long)
        Dim ReturnCode As Long

        ' HH_HELP_CONTEXT makes HtmlHelp open the topic mapped to the numeric context ID in
        ' hazhelp.chm. The return value is not checked.
        ReturnCode = HtmlHelp(CInt(0), AppPath() & "\hazhelp.chm", HH_HELP_CONTEXT, v_lngHelpContextID)
    End Sub

    Public Sub DisplayMSDS(ByVal v_strFileName As String)

        ' A blank name is rejected before Dir runs. Dir returns empty for a path that does not
        ' exist.
        If Len(Trim(v_strFileName)) > 0 And Len(Dir(v_strFileName)) > 0 Then
            ' The handler is armed only around the start of the viewer. The file existence check
            ' above runs without it.
            On Error GoTo Err_Handler
            ' "open" uses the file type's associated program, maximized.
            Process.Start(New ProcessStartInfo(v_strFileName) With {.Verb = "open", .UseShellExecute = True, .WindowStyle = ProcessWindowStyle.Maximized})
        Else
            MsgBox("MSDS Does not Exist!", MsgBoxStyle.Exclamation, "Haz-Shipper")
        End If

        ' Leaves before the label so a successful open does not fall through into the error
        ' message.
        Exit Sub
		
        'error handler
Err_Handler: 
        MsgBox("Error: " & Err.Number & " " & Err.Description)
    End Sub

    'called before you include a HazMat record so you can select from the table
    Public Sub GetMSDSHazmatID(ByVal Sys As CommonSystem.clsSystem, ByVal v_lngTableNumber As Long, ByRef r_arrFields As Object)
        Dim frmChild As New frmSW(Sys)

        ' Cleared first so a closed dialog with no pick leaves the field alone. The check below
        ' relies on the dialog setting this global during ShowDialog.
        g_lngHazMatID = 0
        With frmChild
            ' Table 58 filters to RegType 1, and any other table number to RegType 2.
            .WhereClause = "HazMat.RegType = " & IIf(v_lngTableNumber = 58, 1, 2)
            ' Opens the picker in search mode. This is the only difference from GetHazMatID apart
            ' from the table number it tests.
            .Default2Search = True
            .TableNumber = 23
            .ShowDialog()
        End With
        If g_lngHazMatID > 0 Then
            r_arrFields("HazMatID") = g_lngHazMatID
            ' Marking the field Changed makes the caller treat the new HazMatID as an edit.
            r_arrFields("HazMatID").Changed = True
        End If
    End Sub

    Public Sub ShowHazMat(ByVal Sys As CommonSystem.clsSystem, ByRef r_arrFields As Object)
        Dim frmChild As New frmSW(Sys)

        With frmChild
            .FormOnly = True
            ' FormOnly opens the single record matching the current field's HazMatID.
            .WhereClause = "HazMat.HazMatID = " & r_arrFields("HazMatID")
            .TableNumber = 15
            .ShowDialog()
        End With
    End Sub

    Public Sub ShowNOTOC(ByVal Sys As CommonSystem.clsSystem, ByRef r_arrFields As Object)
        Dim v_strCriteria As String

        ' Lists unposted, unheld, non-template, uncancelled, logged shipments of RegType 2 for the
        ' current company. Single quotes in the company ID are doubled so the value stays inside
        ' its SQL literal.
        v_strCriteria = "PrintPaperWork.CancelShipment = 0 AND PrintPaperWork.HoldShipment = 0 AND PrintPaperWork.RegType = 2 AND PrintPaperWork.Template = 0 AND PrintPaperWork.CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "' AND PrintPaperWork.Posted = 0 AND PrintPaperWork.Log2Manifest <> 0"

        VBP_Library.RunReport(Sys, "Captain", "NOTOC Report", "NOTOC Report", "", v_strCriteria, "", "N", "N", "", "", False, True, "", 0, 0, 0, 0, "", 1)

        If MsgBox("Continue with End of Day Processing?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Haz-Shipper") = MsgBoxResult.Yes Then
            ' EndOfDayProcessingIATA asks its own confirmation, so the user answers two prompts
            ' before anything is posted.
            Call EndOfDayProcessingIATA(Sys)
        End If

    End Sub

    Public Sub PrintCheckList(ByVal Sys As CommonSystem.clsSystem)
        ' The three checklist procedures run the same report and differ only in the string
        ' argument before the last one.
        VBP_Library.RunReport(Sys, "Checklists", "Check List", "Check List", "", "", "", "N", "N", "", "", False, True, "", 0, 0, 0, 0, "NON-RADIOACTIVE", 1) 'S98930
    End Sub

    Public Sub PrintCheckListRadioActive(ByVal Sys As CommonSystem.clsSystem)
        VBP_Library.RunReport(Sys, "Checklists", "Check List", "Check List", "", "", "", "N", "N", "", "", False, True, "", 0, 0, 0, 0, "RADIOACTIVE", 1) 'S98930
    End Sub

    Public Sub PrintCheckListCFR(ByVal Sys As CommonSystem.clsSystem)
        'S98930
        VBP_Library.RunReport(Sys, "Checklists", "Check List", "Check List", "", "", "", "N", "N", "", "", False, True, "", 0, 0, 0, 0, "NON-RADIOACTIVE CFR", 1) 'S98930
    End Sub

    Public Sub RegulationsLoadAfterInit(ByRef Sys As CommonSystem.clsSystem, ByVal objSecurity As CommonSystem.clsSecurity, ByRef r_arrFields As Object)
        ' A non-blank global is copied into the search box and flagged Changed so the form applies
        ' it.
        If Len(Trim(g_strSpecialProvisions)) > 0 Then
            r_arrFields("TXTSEARCH").Value = g_strSpecialProvisions
            r_arrFields("TXTSEARCH").Changed = True
        End If

        'S84877
        r_arrFields("SHIPPOP").Visible = objSecurity.UserID = "ADMIN" And IsMasterPass(Sys, False)
        r_arrFields("SHIPPOP").Changed = True
    End Sub

    'called before you include a HazMat record so you can select from the table
    Public Sub GetHazMatID(ByVal Sys As CommonSystem.clsSystem, ByVal v_lngTableNumber As Long, ByRef r_arrFields As Object)
        Dim frmChild As New frmSW(Sys)

        g_lngHazMatID = 0
        With frmChild
            ' Table 26 filters to RegType 1, and any other table number to RegType 2.
            .WhereClause = "HazMat.RegType = " & IIf(v_lngTableNumber = 26, 1, 2)
            .TableNumber = 23
            .ShowDialog()
        End With
        If g_lngHazMatID > 0 Then
            r_arrFields("HazMatID") = g_lngHazMatID
            r_arrFields("HazMatID").Changed = True
        End If
    End Sub

    Public Sub MyMsgBox(ByVal v_strError As String)
        MsgBox(v_strError, MsgBoxStyle.Exclamation, "Haz-Shipper")
    End Sub

    Public Sub ShowExplosive(ByVal Sys As CommonSystem.clsSystem, ByRef r_arrFields As Object)
        Dim frmChild As frmSW
        Dim Cnt As Integer
        Dim SelStr As String
        Dim arrMethods() As String
        Dim strMethods As String
        Dim adoPack As Arrayset = Nothing
        Dim adoExplo As Arrayset = Nothing

        ' Two lookups on two connections: the UN number comes from the shipping database and the
        ' pack methods from the hazmat database. A failed or empty first lookup ends the procedure
        ' silently.
        SelStr = "SELECT UNNum FROM ShipChemical WHERE ChemicalID = " & r_arrFields("ChemicalID").Value
        If Not Sys.objCommonDB.OpenArraySet(SelStr, adoExplo) Then
            Exit Sub
        End If
        If adoExplo.IsEmptySet Then
            Exit Sub
        End If

        SelStr = "SELECT PackMethod FROM Explosive WHERE Explosive.UNNum = '" & Replace(adoExplo("UNNum").Value & "", "'", "''") & "'"
        If Sys.objHazCommonDB.OpenArraySet(SelStr, adoPack) Then
            If Not adoPack.IsEmptySet() Then
                strMethods = adoPack("PackMethod").Value
                If Len(Trim(strMethods)) > 0 Then
                    ' PackMethod holds space-separated codes that become a quoted IN list, e.g. "A
                    ' B" becomes 'A','B'. A doubled space yields an empty '' entry.
                    arrMethods = strMethods.Split(CChar(" "))
                    strMethods = ""
                    For Cnt = 0 To UBound(arrMethods)
                        ' The comma goes before every item except the first, so the list has no
                        ' trailing comma.
                        If Cnt > 0 Then
                            strMethods = strMethods & ","
                        End If
                        strMethods = strMethods & "'" & Replace(arrMethods(Cnt), "'", "''") & "'"
                    Next Cnt

                    frmChild = New frmSW(Sys)
                    With frmChild
                        .WhereClause = "PackMethod IN (" & strMethods & ")"
                        .FormOnly = False
                        ' The pack method rows are shown read-only in the grid view.
                        .ViewOnly = True
                        .TableNumber = 27
                        .ShowDialog()
                    End With
                End If
            Else
                ' Shown only when no Explosive row exists. A row with a blank PackMethod ends
                ' quietly instead.
                MsgBox("An Explosive ID does not exist!", MsgBoxStyle.Exclamation, "Haz-Shipper")
            End If
        End If
    End Sub

    Public Sub ShowOperVars(ByVal Sys As CommonSystem.clsSystem, ByRef r_arrFields As Object)
        Dim frmChild As New frmSW(Sys)

        With frmChild
            ' On SQL Server only, rows are kept whose code appears anywhere within the record's
            ' OperatorVar text, as a substring match. Other database types show the table
            ' unfiltered.
            If Sys.DBType = CommonSystem.clsSystem.DBTypeType.ttSQLServer Then
                .WhereClause = "CHARINDEX(Operators.CarrierVar, '" & Replace(r_arrFields("OperatorVar") & "", "'", "''") & "') > 0"
            End If
            ' Editing is allowed only for the ADMIN user when IsMasterPass succeeds, and the rule
            ' is the same in ShowStateVars.
            .ViewOnly = Not (Sys.objSecurity.UserID = "ADMIN" And IsMasterPass(Sys, False))
            .TableNumber = 38
            .ShowDialog()
        End With
    End Sub

    Public Sub ShowStateVars(ByVal Sys As CommonSystem.clsSystem, ByRef r_arrFields As Object)
        Dim frmChild As New frmSW(Sys)

        With frmChild
            If Sys.DBType = CommonSystem.clsSystem.DBTypeType.ttSQLServer Then
                ' Same substring filter as in ShowOperVars, applied to the record's StateVar text.
                .WhereClause = "CHARINDEX(StateVars.StateVar, '" & Replace(r_arrFields("StateVar") & "", "'", "''") & "') > 0"
            End If
            .ViewOnly = Not (Sys.objSecurity.UserID = "ADMIN" And IsMasterPass(Sys, False))
            .TableNumber = 39
            .ShowDialog()
        End With
    End Sub

    '5/5/10 - s77965 - Add call to UPS daily function that includes silent option
    Public Sub ShowUPSDaily(ByVal Sys As CommonSystem.clsSystem, ByRef r_objCert As clsCert, Optional ByVal v_strPrinterName As String = "", Optional ByVal v_blnSilent As Boolean = False)
        Dim v_blnRET As Boolean = False
        Dim v_strWhere As String
        Dim v_intUPSType As Integer

        v_strWhere = "PrintPaperWork.Posted = 0 AND PrintPaperWork.Template = 0 AND PrintPaperWork.CancelShipment = 0 AND PrintPaperWork.Log2Manifest <> 0 AND PrintPaperWork.NoShippingPapers = 0"
        ' WhereSQL2 narrows the report to the certificate type, written against PrintPaperWork,
        ' while WhereSQL below is used for the Shipments table.
        v_strWhere = v_strWhere & " AND " & r_objCert.WhereSQL2
        ' In silent mode the report goes to v_strPrinterName without a selection prompt. The
        ' True/False result decides whether anything further happens.
        v_blnRET = VBP_Library.RunReport(Sys, r_objCert.ReportName, r_objCert.Title & "Daily Report Selection", r_objCert.Title & "Daily Report Selection", "", v_strWhere, "", "N", "N", "", "", v_blnSilent, Not v_blnSilent, v_strPrinterName, 0, 0, 0, 0, "", 1)

        'S32304, S55290 - update after reports run
        v_strWhere = "UPDATE Shipments SET CertPrinted = 1 WHERE Log2Manifest <> 0"
        ' Marks the logged shipments of this certificate type as printed. EndOfDayProcessing49CFR
        ' needs this, because it refuses to post while any such shipment has CertPrinted = 0.
        v_strWhere = v_strWhere & " AND " & r_objCert.WhereSQL

        ' The update runs only when the report call returned True.
        If v_blnRET Then Sys.objCommonDB.ExecuteSQL(v_strWhere)

        If v_blnRET Then
            Dim v_intRES As MsgBoxResult = MsgBoxResult.Yes
            If Not v_blnSilent Then
                ' Silent runs skip the prompt and go straight on, because v_intRES starts as Yes.
                v_intRES = MsgBox("Continue with End of Day Processing?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Haz-Shipper")
            End If
            If v_intRES = MsgBoxResult.Yes Then EndOfDayProcessing49CFR(Sys, (v_intUPSType = 3), r_objCert, v_blnSilent)
        End If
    End Sub

    ''' <summary>
    ''' r_objCert is late-bound, so Title, WhereSQL and UPSType are resolved at run time under
    ''' Option Strict Off.
    ''' </summary>
    Public Sub EndOfDayProcessing49CFR(ByRef Sys As CommonSystem.clsSystem, ByVal v_blnFedEx As Boolean, ByRef r_objCert As Object, Optional ByVal v_blnSilent As Boolean = False)
        Dim SelStr As String
        Dim MyRes As MsgBoxResult = MsgBoxResult.Yes
        Dim adoShips As Arrayset = Nothing

        If Not v_blnSilent Then
            MyRes = MsgBox("This Will Update and Clear " & r_objCert.Title & " Daily Files. Do you wish to continue?", MsgBoxStyle.YesNo, "Haz-Shipper")
        End If

        If MyRes = MsgBoxResult.Yes Then
            ' Counts logged, non-template shipments of this certificate type that still lack a
            ' printed certification. Posting goes ahead only when the count is zero.
            SelStr = "SELECT Count(*) As SumOfShipments FROM Shipments WHERE CertPrinted = 0 AND Log2Manifest <> 0 AND Template = 0"
            SelStr = SelStr & " AND " & r_objCert.WhereSQL
            If Sys.objCommonDB.OpenArraySet(SelStr, adoShips) Then
                If adoShips("SumOfShipments").Value = 0 Then
                    Call ProcessEndOfDay(Sys, r_objCert.UPSType, r_objCert.WhereSQL)

                    If Sys.objSecurity.Flags = "UPSINTERFACE" Then
                        ' When the security flag is UPSINTERFACE, the interface file is written
                        ' for the current date after posting.
                        GenerateInterfaceFile(Sys, Now)
                    End If

                    If Not v_blnSilent Then
                        MsgBox("End of Day Process Complete", MsgBoxStyle.Exclamation, "Haz-Shipper")
                    End If
                Else
                    ' This warning appears even in silent mode.
                    MsgBox("You have not printed your Shipper's Certification.", MsgBoxStyle.Exclamation, "Haz-Shipper")
                End If
            End If
        End If

    End Sub

    '****************************************************************************
    Public Sub EndOfDayProcessingIATA(ByVal Sys As CommonSystem.clsSystem)
        Dim SelStr As String
        Dim adoShips As Arrayset = Nothing

        If MsgBox("This Will Update and Clear Daily Files. Do you wish to continue?", MsgBoxStyle.YesNo, "Haz-Shipper") = MsgBoxResult.Yes Then
            ' This has no date filter. Every non-held, non-template, uncancelled, logged shipment
            ' with RegType 2 for the current company is posted and marked printed.
            SelStr = "UPDATE Shipments SET Shipments.Posted = 1, CertPrinted = 1 " & _
               "WHERE RegType = 2 AND Shipments.HoldShipment = 0 AND Shipments.CancelShipment = 0 AND Shipments.Template = 0 AND Shipments.Log2Manifest <> 0 AND Shipments.CompanyID = ?"

            ' The company ID is passed separately and bound to the ? placeholder instead of being
            ' joined into the SQL text.
            Sys.objCommonDB.ExecuteSQL(SelStr, Sys.objSecurity.CompanyID)

        End If
    End Sub

    ''' <summary>
    ''' Voids a shipment's dangerous goods request with FedEx (FEDEXXML). No FedEx interface is part of
    ''' this program, so the void is refused and r_strXMLOutput says why.
    ''' </summary>
    Public Function DeleteDangerousGoodsRequest(ByVal Sys As CommonSystem.clsSystem, ByVal v_lngShipmentID As Long, ByRef r_strXMLOutput As String) As Boolean
        ' The message names the shipment ID. CancelShipment shows it after turning any <br> into
        ' line breaks.
        r_strXMLOutput = "No FedEx interface is set up: shipment " & v_lngShipmentID & " was not voided with FedEx."
        Return False
    End Function

End Module
