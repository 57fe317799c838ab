' Shared routines for hazardous shipments: they build SQL for the company database on
' Sys.objCommonDB and the reference database on Sys.objHazCommonDB, check materials and
' compatibility, validate, delete or purge shipments, post end-of-day batches and check the
' registration. SetCommonDBConnection has to run first, because it creates the Sys object, reads
' the INI settings and attaches both connections that every other routine reads through Sys.
' ValidRegistration then resets and sets the feature flags, seat count and department count on Sys
' that later code, such as ProcessEndOfDay, relies on. Errors travel back as text in ByRef
' strings, and GetErrorDesc also leaves the last code and message in Sys.Value.
Imports System.Net
Imports CommonSystem.clsSystem

Public Module HazShipperCommon
    ''' <summary>
    ''' Only the whole-number part is compared with the version number in a registration, so "27.09"
    ''' must meet a registration carrying V27; the digits after the point do not affect any
    ''' registration.
    ''' </summary>
    Public Const pDisplayVersion As String = "27.09"
    ''' <summary>
    ''' Compared with the signed-in password in IsMasterPass: pMASTERPASS counts only when the
    ''' limited flag is passed, while the other five master values always count.
    ''' </summary>
    Public Const pMASTERPASS As String = "<MASTER_PASSWORD>"
    Public Const pMASTERPASSUNLIMITED As String = "<MASTER_PASSWORD_UNLIMITED>"
    Public Const pMASTERPASSNW2 As String = "<MASTER_PASSWORD_1>"
    Public Const pMASTERPASSMRG As String = "<MASTER_PASSWORD_2>"
    Public Const pMASTERPASSNRW As String = "<MASTER_PASSWORD_3>"
    Public Const pMASTERPASSDW As String = "<MASTER_PASSWORD_4>"
    Public Const pREGISTRATIONPASS As String = "<REGISTRATION_PASSWORD>"
    ''' <summary>
    ''' Regulation type codes stored in Shipments.RegType; p49CFR equals the literal RegType = 1
    ''' that ProcessEndOfDay uses for carrier types it does not number.
    ''' </summary>
    Public Const p49CFR As Integer = 1
    Public Const pIATA As Integer = 2
    Public Const pIMO As Integer = 3
    Public Const pTDG As Integer = 4
    ''' <summary>
    ''' Three separate code sets, each numbered from 1, so a value means something only together
    ''' with the field it is stored in.
    ''' </summary>
    Public Const pLITHIUMTYPEMETAL As Integer = 1
    Public Const pLITHIUMTYPEALLOY As Integer = 2
    Public Const pLITHIUMTYPEION As Integer = 3
    Public Const pLITHIUMPRIMARY As Integer = 1
    Public Const pLITHIUMSECONDARY As Integer = 2
    Public Const pLITHIUMSIZESMALL As Integer = 1
    Public Const pLITHIUMSIZEMEDIUM As Integer = 2
    Public Const pLITHIUMSIZEOTHER As Integer = 3
    ''' <summary>
    ''' Returns True only when the material's paperwork row for this shipment is a 49CFR
    ''' limited-quantity entry with none of the listed exclusions present; a failed query or no
    ''' matching row leaves it False.
    ''' </summary>
    Public Function IsMaterialHidden(ByRef Sys As CommonSystem.clsSystem, v_lngShipmentID As Long, v_lngChemicalID As Long) As Boolean
        Dim ars As CommonDBLayer.Arrayset = Nothing
        Dim strSQL As String
        IsMaterialHidden = False
        ' The join pairs the paperwork row with ShipChemical by ChemicalID alone; the WHERE picks
        ' the single shipment and chemical pair asked for.
        strSQL = "SELECT PrintPaperWork.LTDQTY, PrintPaperWork.UNNum, PrintPaperWork.ShowSpecBox, PrintPaperWork.RegType, PrintPaperWork.USEIDLABELLTDQTY, PrintPaperWork.ModeNum, ShipChemical.ShipMarine, ShipChemical.HazardousWaste, ShipChemical.RQ, ShipChemical.Exceptions FROM PrintPaperWork INNER JOIN ShipChemical ON ShipChemical.ChemicalID = PrintPaperwork.ChemicalID WHERE PrintPaperWork.ShipmentID = " & v_lngShipmentID & " AND PrintPaperWork.ChemicalID = " & v_lngChemicalID
        If Sys.objCommonDB.OpenArraySet(strSQL, ars) Then
            If Not ars.IsEmptySet Then
                ' VB And does not short-circuit, so every field is read even after one test has
                ' failed; any single failing test makes the result False, and the limited-quantity
                ' text must be exactly "LTD QTY".
                IsMaterialHidden = ars("LTDQTY").Value(-1) = "LTD QTY" And ars("UNNum").Value(-1) <> "UN3373" And ars("Exceptions").Value(-1) <> "173.309" And ars("ShowSpecBox").Value(-1) = False And ars("RegType").Value(-1) = p49CFR _
                    And ars("UseIDLabelLTDQTY").Value(-1) <> False And ars("ModeNum").Value(-1) <> 2 And ars("ModeNum").Value(-1) <> 3 And ars("ModeNum").Value(-1) <> 7 And NC(ars("ShipMarine").Value(-1)) = 0 And NC(ars("HazardousWaste").Value(-1)) = 0 And Trim(CC(ars("RQ").Value(-1))) = ""
            End If
        End If
    End Function
    ''' <summary>
    ''' Sets Shipment.CertID for 49CFR and IATA shipments only and returns True when it did; other
    ''' regulation types, a failed query or an empty result return False and leave CertID as it was.
    ''' A single matching certification is taken without asking, while several open frmSelectCert
    ''' for the user to choose.
    ''' </summary>
    Public Function SetCertType(Sys As CommonSystem.clsSystem, Shipment As clsShipment) As Boolean
        Dim ars As CommonDBLayer.Arrayset = Nothing
        Dim frmSelectC As frmSelectCert
        Dim strSQL As String
        SetCertType = False
        If Shipment.RegType = p49CFR Or Shipment.RegType = pIATA Then
            ' A row with a nonzero RegAll is offered whatever RegType the shipment has.
            strSQL = "SELECT CertID, CertName FROM Certification WHERE (RegType = " & Shipment.RegType & " OR RegAll <> 0)"
            ' ModeNum 6 is split by ModeID: 14 allows only CertID 4 and every other mode 6
            ' shipment excludes it. ModeNum 7 and ModeIDs 304 and 305 share the air flag test, and
            ' every other mode needs the certification's ModeID to equal the shipment's.
            If Shipment.ModeNum = 6 Then
                If Shipment.ModeID = 14 Then
                    strSQL = strSQL & " AND (CertID = 4)"
                Else
                    strSQL = strSQL & " AND (CertID <> 4) and (UPSGround <> 0 OR UPSAll <> 0)"
                End If
            ElseIf Shipment.ModeNum = 7 Or Shipment.ModeID = 304 Or Shipment.ModeID = 305 Then
                strSQL = strSQL & " AND (UPSAir <> 0 OR UPSAll <> 0)"
            Else
                strSQL = strSQL & " AND ModeID = " & Shipment.ModeID
            End If
            ' CertID 2 is offered only when both the customer country and the company country are
            ' "USA".
            If Shipment.CustomerCountry <> "USA" Or Shipment.CompanyCountry <> "USA" Then
                strSQL = strSQL & " AND CertID <> 2"
            End If
            If Sys.objCommonDB.OpenArraySet(strSQL, ars) Then
                If Not ars.IsEmptySet Then
                    ' A non-empty set with ArrayCount 0 is treated as one row, so that
                    ' certification is set directly without a dialog.
                    If ars.ArrayCount = 0 Then
                        Shipment.CertID = ars("CertID").Value(-1)
                        SetCertType = True
                    Else
                        frmSelectC = New frmSelectCert
                        With frmSelectC
                            .arsCert = ars
                            .ShowDialog()
                            ' CertID is read from the form after ShowDialog returns, however the
                            ' dialog was closed, and the function reports True either way.
                            Shipment.CertID = .CertID
                            SetCertType = True
                        End With
                    End If
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns the allowed net quantity as display text. Only the IATA branch calls
    ''' CheckQuantityIATA before Chemical.Allowed is read; for 49CFR and IMO the value already
    ''' loaded on the chemical is used, and any error text from the IATA call stays in the local
    ''' strError and is dropped.
    ''' </summary>
    Public Function GetMaxNetQty(ByRef Sys As CommonSystem.clsSystem, ByRef ValidShip As clsValidShip) As String
        Dim strError As String
        strError = Nothing
        Select Case ValidShip.Shipment.RegType
            Case p49CFR
            Case pIATA
                HazShipperCommonAll.CheckQuantityIATA(Sys, ValidShip.Shipment, ValidShip.Package, ValidShip.Chemical, ValidShip.Chemical.InnerPackID, strError, 0, True, True)
            Case pIMO
        End Select
        ' 9999 or more reads as no limit. UN3316 always shows kilograms with no space, so 10 gives
        ' "10kg"; otherwise the units follow a space and "KG" in any letter case is lower-cased,
        ' so 5 with "Kg" gives "5 kg" while "L" stays "5 L".
        If ValidShip.Chemical.Allowed < 9999 Then
            If ValidShip.Chemical.UNNum = "UN3316" Then
                GetMaxNetQty = ValidShip.Chemical.Allowed & "kg"
            Else
                GetMaxNetQty = ValidShip.Chemical.Allowed & " " & IIf(UCase(ValidShip.Chemical.ShippingUnits) = "KG", LCase(ValidShip.Chemical.ShippingUnits), ValidShip.Chemical.ShippingUnits)
            End If
        Else
            GetMaxNetQty = "No Limit"
        End If
    End Function
    ''' <summary>
    ''' Totals PackageQty times Qty over every paperwork row in the overpack, one total per unit.
    ''' Rows of 2 x 1.5 L, 1 x 3 L and 4 x 2 kg give "6 L, 8 kg", with the units in whatever order
    ''' the database returns them. A failed query or no rows gives "".
    ''' </summary>
    Public Function GetOverPackQty(ByRef Sys As CommonSystem.clsSystem, v_lngOverPackID As Long) As String
        Dim strTotalQty As String = ""
        Dim ars As CommonDBLayer.Arrayset = Nothing
        Dim strSQL As String = "SELECT Sum(PackageQty * Qty) As TotalQty, Units FROM PrintPaperWork WHERE OverPackID = " & v_lngOverPackID & " GROUP BY Units"
        If Sys.objCommonDB.OpenArraySet(strSQL, ars) Then
            If Not ars.IsEmptySet Then
                ars.MoveFirst()
                Do While Not ars.EOF
                    strTotalQty = strTotalQty & ars("TotalQty").Value(-1) & " " & ars("Units").Value(-1) & ", "
                    ars.MoveNext()
                Loop
                ' Removes the final ", "; it runs only when the set was not empty, so at least one
                ' entry was added.
                strTotalQty = Left(strTotalQty, Len(strTotalQty) - 2)
            End If
        End If
        GetOverPackQty = strTotalQty
    End Function
    ''' <summary>
    ''' Builds an INSERT into v_strTableName whose columns come from r_arsTo's fields and whose
    ''' values come from r_arsFrom or from r_arrDefValues. It marks r_arsTo's fields through their
    ''' Tag, so the target set is changed by the call and a second call with the same r_arsTo reuses
    ''' the matches of the first.
    ''' </summary>
    Public Function GetSameSQL(ByRef Sys As CommonSystem.clsSystem, ByRef r_arsFrom As CommonDBLayer.Arrayset, ByRef r_arsTo As CommonDBLayer.Arrayset, v_strTableName As String, ByRef r_arrDefValues As Object, Optional v_strPrimaryFieldName As String = "") As String
        ' Despite the names, intFromCount holds the number of target fields and intToCount the
        ' number of source fields; intArrayBaseFrom walks the target fields from 1.
        Dim i As Integer, intFrom As Integer, intToCount As Integer = r_arsFrom.Fields.Count, intFromCount As Integer = r_arsTo.Fields.Count, intArrayBaseTo As Integer, intArrayBaseFrom As Integer, strToString As String = "", strFromString As String = ""
        For intArrayBaseFrom = 1 To intFromCount
            ' The field name is upper-cased but v_strPrimaryFieldName is not, so the primary key
            ' is skipped only when the caller passes it in upper case.
            If UCase(r_arsTo.Fields(intArrayBaseFrom).name) <> v_strPrimaryFieldName Then
                intArrayBaseTo = 0
                intFrom = 1
                ' r_arrDefValues is two-dimensional: column 0 holds a field name, matched without
                ' regard to case, and column 1 the SQL text written into VALUES as it stands. A
                ' default wins over any source field and tags the target field DEFAULTED.
                If Not IsNothing(r_arrDefValues) Then
                    intArrayBaseTo = UBound(r_arrDefValues, 1)
                    For intFrom = 0 To intArrayBaseTo
                        If UCase(r_arsTo.Fields(intArrayBaseFrom).name) = UCase(r_arrDefValues(intFrom, 0)) Then
                            strToString = strToString & WF(r_arsTo.Fields(intArrayBaseFrom).name, Sys.DBType, False) & ","
                            strFromString = strFromString & r_arrDefValues(intFrom, 1) & ","
                            r_arsTo.Fields(intArrayBaseFrom).Tag = "DEFAULTED"
                            Exit For
                        End If
                    Next
                End If
                ' After a For that ends without Exit For, intFrom is one past intArrayBaseTo, so
                ' this is true when no default matched; with no defaults the values stay 0 and 1
                ' and it is true as well. Target fields ID, Name, Qty with primary "ID" and a
                ' default for QTY give the columns Name then Qty, with Name's SQLValue from the
                ' source and the default text for Qty.
                If intFrom > intArrayBaseTo Then
                    ' A field tagged OK2USE on an earlier call is copied by name without
                    ' searching, a field tagged DEFAULTED earlier but without a default now is
                    ' left out, and an untagged field is searched for among the source fields and
                    ' left out if none has its name.
                    If r_arsTo.Fields(intArrayBaseFrom).Tag <> "OK2USE" Then
                        If r_arsTo.Fields(intArrayBaseFrom).Tag <> "DEFAULTED" Then
                            For i = 1 To intToCount
                                If UCase(r_arsFrom.Fields(i).name) = UCase(r_arsTo.Fields(intArrayBaseFrom).name) Then
                                    strToString = strToString & WF(r_arsTo.Fields(intArrayBaseFrom).name, Sys.DBType, False) & ","
                                    strFromString = strFromString & r_arsFrom.Fields(i).SQLValue & ","
                                    r_arsTo.Fields(intArrayBaseFrom).Tag = "OK2USE"
                                    Exit For
                                End If
                            Next
                        End If
                    Else
                        strToString = strToString & WF(r_arsTo.Fields(intArrayBaseFrom).name, Sys.DBType, False) & ","
                        strFromString = strFromString & r_arsFrom.Fields(r_arsTo.Fields(intArrayBaseFrom).name).SQLValue & ","
                    End If
                End If
            End If
        Next
        ' At least one column must have been collected, because Left with a length of -1 raises an
        ' error.
        strToString = Left(strToString, Len(strToString) - 1)
        strFromString = Left(strFromString, Len(strFromString) - 1)
        GetSameSQL = "INSERT INTO " & v_strTableName & " (" & strToString & ") VALUES (" & strFromString & ")"
    End Function
    ''' <summary>
    ''' Appends a TransLog row for the current company and user stamped with the current time; the
    ''' log type is cut to ten characters before quoting while the description is kept whole.
    ''' </summary>
    Public Sub LogTransaction(Sys As CommonSystem.clsSystem, v_strLogType As String, v_strLogDesc As String)
        Dim strSQL As String
        strSQL = "INSERT INTO TransLog (CompanyID, LogType, LogDate, UserCode, LogDesc) VALUES ('" & Sys.objSecurity.CompanyID & "', '" & ApConv(Left(v_strLogType, 10)) & "', " & SQLDate(Sys.DBType, Now, Now) & ", '" & Sys.objSecurity.UserID & "', '" & ApConv(v_strLogDesc) & "')"
        Sys.objCommonDB.ExecuteSQL(strSQL)
    End Sub
    ''' <summary>
    ''' Returns the special provision's description framed for appending to other text: two carriage
    ''' returns, a dashed line, the text and another dashed line. An unknown provision or a failed
    ''' query returns "".
    ''' </summary>
    Public Function GetSP(ByRef Sys As CommonSystem.clsSystem, v_strSpecialProvision As String) As String
        Dim ars As CommonDBLayer.Arrayset = Nothing, strSQL As String, rtb As New RichTextBox
        GetSP = ""
        strSQL = "SELECT Description FROM Regulations WHERE RegulationID = '" & ApConv(v_strSpecialProvision) & "'"
        If Sys.objHazCommonDB.OpenArraySet(strSQL, ars) Then
            If Not ars.IsEmptySet Then
                GetSP = vbCr & vbCr
                GetSP = GetSP & "------------------------------------------------" & vbCr
                ' RTF descriptions are loaded into the RichTextBox only to read back its plain
                ' Text, so formatting codes never reach the caller; the box is created on every
                ' call and disposed at the end whichever branch ran.
                If Left(ars("Description").Value(-1), 5) = "{\rtf" Then
                    rtb.Rtf = ars("Description").Value(-1)
                    GetSP = GetSP & rtb.Text & vbCr
                Else
                    GetSP = GetSP & ars("Description").Value(-1) & vbCr
                End If
                GetSP = GetSP & "------------------------------------------------" & vbCr
            End If
        End If
        rtb.Dispose()
    End Function
    ''' <summary>
    ''' Same framing as GetSP for an operator variation from the reference database, with the code
    ''' and its text on one line split by a colon and two spaces; "" when not found.
    ''' </summary>
    Public Function GetOPVar(ByRef Sys As CommonSystem.clsSystem, v_strOperatorVar As String) As String
        Dim ars As CommonDBLayer.Arrayset = Nothing, strSQL As String
        GetOPVar = ""
        strSQL = "SELECT CarrierVar, Variations FROM Operators WHERE CarrierVar = '" & ApConv(v_strOperatorVar) & "'"
        If Sys.objHazCommonDB.OpenArraySet(strSQL, ars) Then
            If Not ars.IsEmptySet Then
                GetOPVar = vbCr & vbCr
                GetOPVar = GetOPVar & "------------------------------------------------" & vbCr
                GetOPVar = GetOPVar & ars("CarrierVar").Value(-1) & ":  " & ars("Variations").Value(-1) & vbCr
                GetOPVar = GetOPVar & "------------------------------------------------" & vbCr
            End If
        End If
    End Function
    ''' <summary>
    ''' True when the signed-in password equals one of the five master values; v_blnLimited also
    ''' accepts pMASTERPASS. ValidRegistration calls it without the flag for the uninstall and
    ''' computer checks and with it for the version check, so pMASTERPASS only lifts the version
    ''' check.
    ''' </summary>
    Public Function IsMasterPass(ByRef Sys As CommonSystem.clsSystem, Optional v_blnLimited As Boolean = False) As Boolean
        IsMasterPass = Sys.objSecurity.Password = pMASTERPASSMRG Or Sys.objSecurity.Password = pMASTERPASSNRW Or Sys.objSecurity.Password = pMASTERPASSDW Or Sys.objSecurity.Password = pMASTERPASSNW2 Or Sys.objSecurity.Password = pMASTERPASSUNLIMITED
        If v_blnLimited Then
            IsMasterPass = IsMasterPass Or Sys.objSecurity.Password = pMASTERPASS
        End If
    End Function
    ''' <summary>
    ''' Turns a label ClassID from the reference database into its class text, or "" when missing;
    ''' OK2ShipChemicalWithOtherChemicals uses it for the SubRiskRadio ids.
    ''' </summary>
    Private Function GetClass(ByRef Sys As CommonSystem.clsSystem, v_lngClassID As Long) As String
        Dim ars As CommonDBLayer.Arrayset = Nothing, strSQL As String
        GetClass = ""
        strSQL = "SELECT Class FROM Labels_Classes WHERE ClassID = " & v_lngClassID
        If Sys.objHazCommonDB.OpenArraySet(strSQL, ars) Then
            If Not ars.IsEmptySet Then
                GetClass = ars("Class").Value(-1)
            End If
        End If
    End Function
    ''' <summary>
    ''' Mails a certification-expiry warning to the company address. Nothing is sent unless the
    ''' Company row has both EMail and MailHost filled, yet the SMTP host itself comes from the
    ''' SMTPServer setting, so MailHost only gates the send. The same address is used as sender and
    ''' recipient, with an optional copy to the EMailCC setting.
    ''' </summary>
    Public Sub SendEMailNotification(ByRef Sys As CommonSystem.clsSystem, v_strType As String, v_lngDays2Expiration As Long)
        Dim msg As Mail.MailMessage, ars As CommonDBLayer.Arrayset = Nothing, strSQL As String, strBody As String
        strSQL = "SELECT EMail, MailHost FROM Company WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "'"
        If Sys.objCommonDB.OpenArraySet(strSQL, ars) Then
            If Not ars.IsEmptySet Then
                If Len(Trim(ars("EMail").Value(-1))) > 0 And Len(Trim(ars("MailHost").Value(-1))) > 0 Then
                    strBody = v_strType & " Certification for " & Trim(Sys.objSecurity.FirstName) & " " & Trim(Sys.objSecurity.LastName) & " expire in " & v_lngDays2Expiration & " days! " & vbCr & "Please schedule a re-certification course as soon as possible!" & vbCr & vbCr & "Larkspur Compliance Group Offers CFR, International Air and in-house Certification courses throughout the country on a regular basis.  Please Call Larkspur Compliance Group at (555) 010-0147 to schedule a Certification course or check out web-site at www.larkspur-compliance.example for a complete schedule."
                    ' Failures from here on, such as a malformed address or an SMTP error, jump to
                    ' CantMessage and show the error text; the company query above runs before
                    ' this handler is armed.
                    On Error GoTo CantMessage
                    msg = New Mail.MailMessage
                    With msg
                        .IsBodyHtml = False
                        .To.Add(New Mail.MailAddress(ars("EMail").Value(-1)))
                        .From = New Mail.MailAddress(ars("EMail").Value(-1), "Haz-Shipper")
                        If Len(Trim(Sys.Value("EMailCC"))) > 0 Then
                            .CC.Add(New Mail.MailAddress(Sys.Value("EMailCC")))
                        End If
                        .Subject = "Haz-Shipper " & v_strType & " Certification for " & Trim(Sys.objSecurity.FirstName) & " " & Trim(Sys.objSecurity.LastName) & " will expire in " & v_lngDays2Expiration & " days!"
                        .Body = strBody
                    End With
                    Dim smtp As New Mail.SmtpClient
                    With smtp
                        .Host = Sys.Value("SMTPServer")
                        ' Credentials are set only when a user name is configured; otherwise the
                        ' client sends without them.
                        If Len(Trim(Sys.Value("SMTPServerUserName"))) > 0 Then
                            .Credentials = New System.Net.NetworkCredential(Sys.Value("SMTPServerUserName").ToString, Sys.Value("SMTPServerPassword").ToString)
                        End If
                        .Send(msg)
                    End With
                    smtp.Dispose()
                    msg.Dispose()
                End If
            End If
        End If
        ' Keeps the normal path from running into the error handler below.
        Exit Sub
CantMessage:
        MsgBox("Unable to Send Notification of Expiration E-Mail to your Administrator!" & vbCr & vbCr & Err.Description, MsgBoxStyle.Critical, "Haz-Shipper")
    End Sub
    ''' <summary>
    ''' Returns False with r_strError set as soon as one class of ChemicalToCheck may not travel
    ''' with one class of another chemical in the same package or on any shipment with the same load
    ''' number. Returns True when there is nothing to compare with, and False without a message when
    ''' the query fails. Text that CheckChemicalClasses puts in r_strError is kept.
    ''' </summary>
    Public Function OK2ShipChemicalWithOtherChemicals(Sys As CommonSystem.clsSystem, ByRef r_strError As String, ByRef Shipment As clsShipment, ByRef ChemicalToCheck As clsChemical, v_lngPackageIDToCheckWith As Long, Optional v_blnAllChemicals As Boolean = False) As Boolean
        Dim ars As CommonDBLayer.Arrayset = Nothing, i As Integer, j As Integer, OldClasses As Collection, NewClasses As Collection, OldSubsidiary As String, NewSubsidiary As String, strSQL As String
        OK2ShipChemicalWithOtherChemicals = True
        OldClasses = New Collection
        ' The list holds the main class, each non-blank subsidiary and each subsidiary risk id
        ' above zero turned into class text, so a class 3 material with subsidiary 8 is compared
        ' as both 3 and 8.
        OldClasses.Add(ChemicalToCheck.ClassDOT)
        If Len(Trim(ChemicalToCheck.Subsidiary1)) > 0 Then
            OldClasses.Add(ChemicalToCheck.Subsidiary1)
        End If
        If Len(Trim(ChemicalToCheck.Subsidiary2)) > 0 Then
            OldClasses.Add(ChemicalToCheck.Subsidiary2)
        End If
        If ChemicalToCheck.SubRiskRadio1 > 0 Then
            OldClasses.Add(GetClass(Sys, ChemicalToCheck.SubRiskRadio1))
        End If
        If ChemicalToCheck.SubRiskRadio2 > 0 Then
            OldClasses.Add(GetClass(Sys, ChemicalToCheck.SubRiskRadio2))
        End If
        ' This guard tests LoadNum untrimmed, but the load clause below needs it non-blank after
        ' trimming, so a load number of spaces runs the package query alone.
        If v_lngPackageIDToCheckWith > 0 Or Len(Shipment.LoadNum) > 0 Then
            ' The package filter is wrapped in parentheses so the load clause is ORed with the
            ' whole of it. The ChemicalID exclusion sits inside, so the chemical itself comes back
            ' through the OR when it is on the load; that row has the same UN number and is
            ' skipped by the check below.
            strSQL = "SELECT ShipChemical.ChemicalID, ShipChemical.Class, ShipChemical.PkGroup, ShipChemical.RegUnits, ShipChemical.HazardZone, ShipChemical.Subsidiary1, ShipChemical.Subsidiary2, ShipChemical.SubRiskRadio1, ShipChemical.SubRiskRadio2, ShipChemical.UNNum, ShipChemical.Material FROM ((ShipChemical INNER JOIN ShipPackage ON ShipPackage.PackageID = ShipChemical.PackageID) INNER JOIN Shipments ON Shipments.ShipmentID = ShipPackage.ShipmentID) WHERE (ShipChemical.PackageID = " & v_lngPackageIDToCheckWith
            If Not v_blnAllChemicals Then
                strSQL = strSQL & " AND ShipChemical.ChemicalID <> " & ChemicalToCheck.ChemicalID
            End If
            strSQL = strSQL & ")"
            If Len(Trim((Shipment.LoadNum))) > 0 Then
                strSQL = strSQL & " OR Shipments.LoadNum = '" & ApConv(Shipment.LoadNum) & "'"
            End If
            If Sys.objCommonDB.OpenArraySet(strSQL, ars) Then
                With ars
                    .MoveFirst()
                    Do While Not .EOF
                        NewClasses = New Collection
                        NewClasses.Add(ars("Class").Value(-1))
                        If Len(Trim(ars("Subsidiary1").Value(-1))) > 0 Then
                            NewClasses.Add(ars("Subsidiary1").Value(-1))
                        End If
                        If Len(Trim(ars("Subsidiary2").Value(-1))) > 0 Then
                            NewClasses.Add(ars("Subsidiary2").Value(-1))
                        End If
                        If ars("SubRiskRadio1").Value(-1) > 0 Then
                            NewClasses.Add(GetClass(Sys, ars("SubRiskRadio1").Value(-1)))
                        End If
                        If ars("SubRiskRadio2").Value(-1) > 0 Then
                            NewClasses.Add(GetClass(Sys, ars("SubRiskRadio2").Value(-1)))
                        End If
                        ' Every pair is tried: a chemical with classes 3 and 8 against a row with
                        ' 5.1 gives the pairs 3 with 5.1 and 8 with 5.1, and the first failing
                        ' pair ends the function.
                        For i = 1 To OldClasses.Count()
                            OldSubsidiary = OldClasses(i)
                            For j = 1 To NewClasses.Count()
                                NewSubsidiary = NewClasses(j)
                                ' Materials with the same UN number are never checked against each
                                ' other.
                                If ChemicalToCheck.UNNum <> ars("UNNum").Value(-1) Then
                                    If Not HazShipperCommonAll.CheckChemicalClasses(Sys, Shipment.RegType, Shipment.ModeNum, CStr(ChemicalToCheck.Material), ChemicalToCheck.UNNum, CStr(OldClasses(i)), ChemicalToCheck.HazardZone, ChemicalToCheck.PKGroup, ChemicalToCheck.RegUnits, CLng(ChemicalToCheck.ChemicalID), CStr(ars("Material").Value(-1)), CStr(ars("UNNum").Value(-1)), CStr(NewClasses(j)), CStr(ars("HazardZone").Value(-1)), CStr(ars("PKGroup").Value(-1)), CStr(ars("RegUnits").Value(-1)), CLng(ars("ChemicalID").Value(-1)), r_strError, Len(Shipment.LoadNum) > 0) Then
                                        ' A message already left by CheckChemicalClasses is kept;
                                        ' otherwise one is built, and since text is passed,
                                        ' GetErrorDesc returns that text while recording code 9 in
                                        ' Sys.Value, and the chemical's tag and a carriage return
                                        ' follow it.
                                        If Len(Trim(r_strError)) = 0 Then
                                            r_strError = GetErrorDesc(Sys, 9, "Shipment Compatability Error. Class " & OldSubsidiary & IIf(Len(Trim(ChemicalToCheck.HazardZone)) > 0, " (" & ChemicalToCheck.HazardZone & ")", "") & " and " & Trim(NewSubsidiary) & IIf(Len(Trim(ars("HazardZone").Value(-1))) > 0, " (" & ars("HazardZone").Value(-1) & ")", "") & " can not be shipped together!") & ChemicalToCheck.ChemicalTag & vbCr
                                        End If
                                        OK2ShipChemicalWithOtherChemicals = False
                                        Exit Function
                                    ElseIf Shipment.ModeID = 12 Then
                                        If Not HazShipperCommonAll.CheckChemicalClasses(Sys, p49CFR, 8, ChemicalToCheck.Material, ChemicalToCheck.UNNum, CStr(OldClasses(i)), ChemicalToCheck.HazardZone, ChemicalToCheck.PKGroup, ChemicalToCheck.RegUnits, CLng(ChemicalToCheck.ChemicalID), CStr(ars("Material").Value(-1)), CStr(ars("UNNum").Value(-1)), CStr(NewClasses(j)), CStr(ars("HazardZone").Value(-1)), CStr(ars("PKGroup").Value(-1)), CStr(ars("RegUnits").Value(-1)), CLng(ars("ChemicalID").Value(-1)), r_strError, Len(Shipment.LoadNum) > 0) Then
                                            If Len(Trim(r_strError)) = 0 Then
                                                r_strError = GetErrorDesc(Sys, 9, "FedEx requires Ground Checking for Air Shipments.  Shipment Compatability Error. Class " & OldSubsidiary & " and " & Trim(NewSubsidiary) & " can not be shipped together!") & ChemicalToCheck.ChemicalTag & vbCr
                                            End If
                                            OK2ShipChemicalWithOtherChemicals = False
                                            Exit Function
                                        End If
                                    End If
                                End If
                            Next
                        Next
                        .MoveNext()
                    Loop
                End With
            Else
                OK2ShipChemicalWithOtherChemicals = False
            End If
        End If
    End Function
    ''' <summary>
    ''' Counts computers using a network licence through the Plackard table, one row per computer
    ''' per day. Rows whose date field is not today's are deleted first, so a seat is held only for
    ''' the day it was taken. A computer already holding a row today passes at once; a new one is
    ''' added unless the company already has more rows than the seats plus a tenth.
    ''' </summary>
    Private Function CheckNetworkRegistration(Sys As CommonSystem.clsSystem, l_strComputerName As String, v_intSeats As Integer) As Boolean
        Dim ars As CommonDBLayer.Arrayset = Nothing, intExtraSeats As Integer, strSQL As String
        CheckNetworkRegistration = True
        strSQL = "DELETE FROM Plackard WHERE Field2 <> '" & xx_crypt(Format(Now, "yyyyMMdd")) & "' AND CompanyID = '" & Sys.objSecurity.CompanyID & "'"
        Sys.objCommonDB.ExecuteSQL(strSQL)
        ' A failed query is not taken as refusal; the count check below still runs.
        strSQL = "SELECT Count(*) As CountOfMe FROM Plackard WHERE Field1 = '" & xx_crypt(l_strComputerName) & "' AND CompanyID = '" & Sys.objSecurity.CompanyID & "'"
        If Sys.objCommonDB.OpenArraySet(strSQL, ars) Then
            If ars("CountOfMe").Value(-1) > 0 Then
                Exit Function
            End If
        End If
        ' Integer division: 9 seats give no extra seat, 10 give one, and 25 give 2 for an
        ' allowance of 27, with refusal starting once more than 27 rows exist.
        intExtraSeats = v_intSeats \ 10
        strSQL = "SELECT Count(*) As CountOfUsers FROM Plackard WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "'"
        If Sys.objCommonDB.OpenArraySet(strSQL, ars) Then
            If ars("CountOfUsers").Value(-1) > v_intSeats + intExtraSeats Then
                CheckNetworkRegistration = False
            Else
                ' The computer name and date are stored through xx_crypt, and the lookups above
                ' pass their values through the same call, so both sides compare in one form.
                strSQL = "INSERT INTO Plackard (Field1, Field2, CompanyID) VALUES ('" & xx_crypt(l_strComputerName) & "', '" & xx_crypt(Format(Now, "yyyyMMdd")) & "', '" & Sys.objSecurity.CompanyID & "')"
                Sys.objCommonDB.ExecuteSQL(strSQL)
            End If
        End If
    End Function
    ''' <summary>
    ''' Deletes children before the parent in one transaction: overpacks, special provisions,
    ''' chemicals, packages, then the shipment row. The result is always True, since ExecuteSQL
    ''' outcomes are not checked here.
    ''' </summary>
    Public Function DeleteShipment(Sys As CommonSystem.clsSystem, v_lngShipmentID As Long) As Boolean
        Dim strSQL As String
        DeleteShipment = True
        Sys.objCommonDB.BeginTrans()
        strSQL = SQLParams("DELETE FROM ShipOverPack WHERE ShipmentID = ?", v_lngShipmentID)
        Sys.objCommonDB.ExecuteSQL(strSQL)
        strSQL = "DELETE FROM SpecialProvisions WHERE ShipmentID = " & v_lngShipmentID
        Sys.objCommonDB.ExecuteSQL(strSQL)
        strSQL = "DELETE FROM ShipChemical WHERE ShipmentID = " & v_lngShipmentID
        Sys.objCommonDB.ExecuteSQL(strSQL)
        strSQL = "DELETE FROM ShipPackage WHERE ShipmentID = " & v_lngShipmentID
        Sys.objCommonDB.ExecuteSQL(strSQL)
        strSQL = "DELETE FROM Shipments WHERE ShipmentID = " & v_lngShipmentID
        Sys.objCommonDB.ExecuteSQL(strSQL)
        Sys.objCommonDB.CommitTrans()
    End Function
    ''' <summary>
    ''' An explicit message wins over the table; otherwise the text for the code is looked up,
    ''' falling back to "Invalid Shipment!" when the code is unknown or the query fails. Either way
    ''' the code and the final text are left in Sys.Value as HazErrorNumber and HazErrorDescription
    ''' for later readers.
    ''' </summary>
    Public Function GetErrorDesc(Sys As CommonSystem.clsSystem, v_intErrorCode As Integer, Optional v_strError As String = "") As String
        Dim ars As CommonDBLayer.Arrayset = Nothing, strSQL As String
        GetErrorDesc = "Invalid Shipment!"
        If Len(v_strError) > 0 Then
            GetErrorDesc = v_strError
        Else
            strSQL = "SELECT ErrorDescription FROM HazShipper_Import_Errors_Table WHERE ErrorCode = " & v_intErrorCode
            If Sys.objCommonDB.OpenArraySet(strSQL, ars) Then
                If Not ars.IsEmptySet Then
                    GetErrorDesc = ars("ErrorDescription").Value(-1)
                End If
            End If
        End If
        Sys.Value("HazErrorNumber") = v_intErrorCode
        Sys.Value("HazErrorDescription") = GetErrorDesc
    End Function
    ''' <summary>
    ''' Reads the number after the first character of a provision id, stopping at the end or a comma
    ''' within three digits: "A1" gives 1, "A12,B3" gives 12 and "A123" gives 123. Mid past the end
    ''' returns "", which is how the end is found. An id with four or more digits and no comma at
    ''' position 5 matches no branch and returns 0, as does a non-numeric part through Val.
    ''' </summary>
    Public Function GetNumProv(v_strRegulationID As String) As Integer
        If Mid(v_strRegulationID, 3, 1) = "" Then
            GetNumProv = Val(Mid(v_strRegulationID, 2, 1))
        ElseIf Mid(v_strRegulationID, 3, 1) = "," Then
            GetNumProv = Val(Mid(v_strRegulationID, 2, 1))
        ElseIf Mid(v_strRegulationID, 4, 1) = "" Then
            GetNumProv = Val(Mid(v_strRegulationID, 2, 2))
        ElseIf Mid(v_strRegulationID, 4, 1) = "," Then
            GetNumProv = Val(Mid(v_strRegulationID, 2, 2))
        ElseIf Mid(v_strRegulationID, 5, 1) = "" Then
            GetNumProv = Val(Mid(v_strRegulationID, 2, 3))
        ElseIf Mid(v_strRegulationID, 5, 1) = "," Then
            GetNumProv = Val(Mid(v_strRegulationID, 2, 3))
        End If
    End Function
    ''' <summary>
    ''' Deletes the current company's non-template shipments shipped on or before a cut-off, with
    ''' their child rows. r_lblMsg can be any object with a Text property, and DoEvents after each
    ''' update lets the label repaint during a long run.
    ''' </summary>
    Public Sub PurgeShipmentsByDate(Sys As CommonSystem.clsSystem, v_dteDate As Date, Optional ByRef r_lblMsg As Object = Nothing)
        Dim ars As CommonDBLayer.Arrayset = Nothing, strSQL As String
        If Not IsNothing(r_lblMsg) Then
            r_lblMsg.Text = "Retrieving Data..."
            System.Windows.Forms.Application.DoEvents()
        End If
        ' With Min giving the earlier date, the cut-off is never later than two years before now,
        ' so asking for last month still purges only shipments at least two years old.
        v_dteDate = Min(DateAdd("yyyy", -2, Now), v_dteDate)
        ' Access deletes shipment by shipment, each in its own transaction, so stopping part way
        ' leaves every finished shipment fully removed; other databases delete the shipments in
        ' one statement and then sweep child rows left without a parent.
        If Sys.DBType = DBTypeType.MSAccess Then
            strSQL = "SELECT ShipmentID FROM Shipments WHERE Shipments.CompanyID = '" & Sys.objSecurity.CompanyID & "' AND Shipments.ShipDate <= " & SQLDate(Sys.DBType, v_dteDate, Nothing) & " AND Shipments.Template = 0"
            ' The SQL text itself is logged as the description before it runs.
            LogTransaction(Sys, "PURGE", strSQL)
            If Sys.objCommonDB.OpenArraySet(strSQL, ars) Then
                With ars
                    .MoveFirst()
                    Do While Not .EOF
                        If Not IsNothing(r_lblMsg) Then
                            r_lblMsg.Text = "Purging " & .AbsolutePosition & " of " & .ArrayCount
                            System.Windows.Forms.Application.DoEvents()
                        End If
                        Sys.objCommonDB.BeginTrans()
                        strSQL = "DELETE FROM ShipOverPack WHERE ShipmentID = " & ars("ShipmentID").Value(-1)
                        Sys.objCommonDB.ExecuteSQL(strSQL)
                        strSQL = "DELETE FROM SpecialProvisions WHERE ShipmentID = " & ars("ShipmentID").Value(-1)
                        Sys.objCommonDB.ExecuteSQL(strSQL)
                        strSQL = "DELETE FROM ShipChemical WHERE ShipmentID = " & ars("ShipmentID").Value(-1)
                        Sys.objCommonDB.ExecuteSQL(strSQL)
                        strSQL = "DELETE FROM ShipPackage WHERE ShipmentID = " & ars("ShipmentID").Value(-1)
                        Sys.objCommonDB.ExecuteSQL(strSQL)
                        strSQL = "DELETE FROM Shipments WHERE ShipmentID = " & ars("ShipmentID").Value(-1)
                        Sys.objCommonDB.ExecuteSQL(strSQL)
                        Sys.objCommonDB.CommitTrans()
                        .MoveNext()
                    Loop
                End With
            End If
        Else
            ' The orphan sweeps below are not limited to the current company: they remove any
            ' child row whose shipment is gone. They run after the shipment delete in the same
            ' transaction, so children of the shipments just deleted are caught.
            Sys.objCommonDB.BeginTrans()
            strSQL = "DELETE FROM Shipments WHERE Shipments.CompanyID = '" & Sys.objSecurity.CompanyID & "' AND Shipments.ShipDate <= " & SQLDate(Sys.DBType, v_dteDate, Nothing) & " AND Shipments.Template = 0"
            LogTransaction(Sys, "PURGE", strSQL)
            Sys.objCommonDB.ExecuteSQL(strSQL)
            strSQL = "DELETE FROM ShipOverPack WHERE Not Exists (SELECT * FROM Shipments WITH (NOLOCK) WHERE Shipments.ShipmentID = ShipOverPack.ShipmentID)"
            Sys.objCommonDB.ExecuteSQL(strSQL)
            strSQL = "DELETE FROM SpecialProvisions WHERE Not Exists (SELECT * FROM Shipments WITH (NOLOCK) WHERE Shipments.ShipmentID = SpecialProvisions.ShipmentID)"
            Sys.objCommonDB.ExecuteSQL(strSQL)
            strSQL = "DELETE FROM ShipChemical WHERE Not Exists (SELECT * FROM Shipments WITH (NOLOCK) WHERE Shipments.ShipmentID = ShipChemical.ShipmentID)"
            Sys.objCommonDB.ExecuteSQL(strSQL)
            strSQL = "DELETE FROM ShipPackage WHERE Not Exists (SELECT * FROM Shipments WITH (NOLOCK) WHERE Shipments.ShipmentID = ShipPackage.ShipmentID)"
            Sys.objCommonDB.ExecuteSQL(strSQL)
            Sys.objCommonDB.CommitTrans()
        End If
        If Not IsNothing(r_lblMsg) Then
            r_lblMsg.Text = "Purge Complete..."
            System.Windows.Forms.Application.DoEvents()
        End If
    End Sub
    ''' <summary>
    ''' Takes the connection directly rather than Sys, so it works with any connection object; ""
    ''' when the type is unknown.
    ''' </summary>
    Public Function GetRegTitle(ByVal objCommonDB As CommonDBLayer.clsCommonDBLayer, v_intRegType As Integer) As String
        Dim ars As CommonDBLayer.Arrayset = Nothing, strSQL As String
        GetRegTitle = ""
        strSQL = "SELECT RegDescript FROM RegulationType WHERE RegType = " & v_intRegType
        If objCommonDB.OpenArraySet(strSQL, ars) Then
            If Not ars.IsEmptySet Then
                GetRegTitle = ars("RegDescript").Value(-1)
            End If
        End If
    End Function
    ''' <summary>
    ''' Fills display strings for carrier package limits. Later rules overwrite earlier ones in this
    ''' order: base values, limits above 998 replaced, "None" where there are no exceptions, package
    ''' and inner limits, and the "Forbidden" rules last so they win over all.
    ''' </summary>
    Public Sub GetShipReminderVars(ByRef UPSAirGlass As String, ByRef UPSAirMetal As String, ByRef AirTotalPackage As String, ByRef UPSNonBulkGlass As String, ByRef UPSNonBulkMetal As String, UPSNonBulkPackage As String, ByRef UPSExcGlass As String, ByRef UPSExcMetal As String, ByRef UPSExcPackage As String, ByRef UPSPackageMax As String, ByRef ValidShip As clsValidShip)
        UPSPackageMax = "Can't Exceed " & ValidShip.Chemical.UPSOuterPackLimit & " " & ValidShip.Chemical.UPSShipUnit
        UPSAirGlass = ValidShip.Chemical.UPS1 & " " & ValidShip.Chemical.RegUnits
        UPSAirMetal = ValidShip.Chemical.UPS2 & " " & ValidShip.Chemical.RegUnits
        AirTotalPackage = ValidShip.Chemical.UPSAirTotal & " " & ValidShip.Chemical.RegUnits
        UPSExcGlass = ValidShip.Chemical.TruckMax & " " & ValidShip.Chemical.RegUnits
        UPSExcMetal = ValidShip.Chemical.TruckMax & " " & ValidShip.Chemical.RegUnits
        UPSExcPackage = "66 LBS"
        UPSNonBulkGlass = ValidShip.Chemical.UPSTruckTotal & " " & ValidShip.Chemical.RegUnits
        UPSNonBulkMetal = ValidShip.Chemical.UPSTruckTotal & " " & ValidShip.Chemical.RegUnits
        UPSNonBulkPackage = ValidShip.Chemical.UPSOuterPackLimit & " " & ValidShip.Chemical.UPSShipUnit
        ' A limit above 998 is treated as none: excepted glass and metal fall back to "66 LBS" and
        ' the air and non-bulk figures fall back to the outer pack limit, so an air glass limit of
        ' 1000 shows the outer limit and its unit instead of 1000.
        If ValidShip.Chemical.TruckMax > 998 Then UPSExcGlass = "66 LBS"
        If ValidShip.Chemical.TruckMax > 998 Then UPSExcMetal = "66 LBS"
        If ValidShip.Chemical.UPSTruckTotal > 998 Then UPSExcPackage = "66 LBS"
        If ValidShip.Chemical.UPS1 > 998 Then UPSAirGlass = ValidShip.Chemical.UPSOuterPackLimit & " " & ValidShip.Chemical.UPSShipUnit
        If ValidShip.Chemical.UPS2 > 998 Then UPSAirMetal = ValidShip.Chemical.UPSOuterPackLimit & " " & ValidShip.Chemical.UPSShipUnit
        If ValidShip.Chemical.UPSAirTotal > 998 Then AirTotalPackage = ValidShip.Chemical.UPSOuterPackLimit & " " & ValidShip.Chemical.UPSShipUnit
        If ValidShip.Chemical.UPSTruckTotal > 998 Then UPSNonBulkGlass = ValidShip.Chemical.UPSOuterPackLimit & " " & ValidShip.Chemical.UPSShipUnit
        If ValidShip.Chemical.UPSTruckTotal > 998 Then UPSNonBulkMetal = ValidShip.Chemical.UPSOuterPackLimit & " " & ValidShip.Chemical.UPSShipUnit
        If ValidShip.Chemical.UPSTruckTotal > 998 Then UPSNonBulkPackage = ValidShip.Chemical.UPSOuterPackLimit & " " & ValidShip.Chemical.UPSShipUnit
        If UCase(ValidShip.Chemical.Exceptions) = "NONE" Then UPSExcGlass = "None"
        If UCase(ValidShip.Chemical.Exceptions) = "NONE" Then UPSExcMetal = "None"
        If UCase(ValidShip.Chemical.Exceptions) = "NONE" Then UPSExcPackage = "None"
        ' The inner limit between 1 and 400 is applied after the package limit, so with both set
        ' the inner value in RegUnits replaces the "KG" figure for non-bulk glass and metal.
        If ValidShip.Chemical.UPSPackLimit > 0 Then UPSNonBulkGlass = ValidShip.Chemical.UPSPackLimit & " KG"
        If ValidShip.Chemical.UPSPackLimit > 0 Then UPSNonBulkMetal = ValidShip.Chemical.UPSPackLimit & " KG"
        If ValidShip.Chemical.UPSInner < 401 And ValidShip.Chemical.UPSInner > 0 Then UPSNonBulkGlass = ValidShip.Chemical.UPSInner & " " & ValidShip.Chemical.RegUnits
        If ValidShip.Chemical.UPSInner < 401 And ValidShip.Chemical.UPSInner > 0 Then UPSNonBulkMetal = ValidShip.Chemical.UPSInner & " " & ValidShip.Chemical.RegUnits
        ' Air values become "Forbidden" for a zero air total, a none or no-air flag, or a
        ' Forbidden class; the truck rule below also forbids the package maximum but ignores the
        ' no-air flag.
        If ValidShip.Chemical.UPSAirTotal = 0 Or ValidShip.Chemical.UPSNone = True Or ValidShip.Chemical.UPSNoAir = True Or ValidShip.Chemical.ClassDOT = "Forbidden" Then
            UPSAirGlass = "Forbidden"
            UPSAirMetal = "Forbidden"
            AirTotalPackage = "Forbidden"
        End If
        If ValidShip.Chemical.UPSTruckTotal = 0 Or ValidShip.Chemical.UPSNone = True Or ValidShip.Chemical.ClassDOT = "Forbidden" Then
            UPSExcGlass = "Forbidden"
            UPSExcMetal = "Forbidden"
            UPSExcPackage = "Forbidden"
            UPSNonBulkGlass = "Forbidden"
            UPSNonBulkMetal = "Forbidden"
            UPSNonBulkPackage = "Forbidden"
            UPSPackageMax = "Forbidden"
        End If
    End Sub
    ''' <summary>
    ''' Posts the current company's unposted shipments and advances the end-of-day counter, held on
    ''' the user's department row or on the company row. v_strWhere is appended as raw SQL after AND
    ''' to narrow the shipments.
    ''' </summary>
    Public Sub ProcessEndOfDay(Sys As CommonSystem.clsSystem, Optional v_intCarrierType As Integer = 0, Optional v_strWhere As String = "")
        Dim arsEOD As CommonDBLayer.Arrayset = Nothing, strSQL As String, blnDepartment As Boolean = False
        ' When the company's UseOP950 column is set and departments are licensed, counters and
        ' postings are company-wide even for users with a department.
        strSQL = "SELECT USEOP950 FROM Company WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "'"
        If Sys.objCommonDB.OpenArraySet(strSQL, arsEOD) Then
            If Not arsEOD.IsEmptySet Then
                blnDepartment = arsEOD("UseOP950").Value(-1) <> 0 And Sys.g_intDepartments > 0
            End If
        End If
        ' Len here is untrimmed while the shipment filters trim, so a department of spaces reads
        ' the Departments row but posts without a department filter.
        If Len(Sys.objSecurity.Department) > 0 And Not blnDepartment Then
            strSQL = "SELECT FedExEODNumber, EODNumber, EODStart, EODEnd, EODStart2, EODEnd2 FROM Departments WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "' AND Department = '" & Sys.objSecurity.Department & "'"
        Else
            strSQL = "SELECT FedExEODNumber, EODNumber, EODStart, EODEnd, EODStart2, EODEnd2 FROM Company WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "'"
        End If
        If Sys.objCommonDB.OpenArraySet(strSQL, arsEOD) Then
            If Not arsEOD.IsEmptySet Then
                ' Carrier type 3 stamps shipments with the stored carrier counter plus one and
                ' then saves that incremented value, so the stamped number and the stored counter
                ' end up equal.
                If v_intCarrierType = 3 Then
                    strSQL = "UPDATE Shipments SET Shipments.Posted = 1, Shipments.EODNumber = '" & arsEOD("FedExEODNumber").Value(-1) + 1 & "' " & _
                        "WHERE Shipments.Posted = 0" & SQLParams(" AND Shipments.CompanyID = ?", Sys.objSecurity.CompanyID)
                    If Len(Trim(Sys.objSecurity.Department)) > 0 And Not blnDepartment Then
                        strSQL = strSQL & " AND Department = '" & Sys.objSecurity.Department & "'"
                    End If
                    If Len(v_strWhere) > 0 Then
                        strSQL = strSQL & " AND " & v_strWhere
                    End If
                    Sys.objCommonDB.ExecuteSQL(strSQL)
                    If Len(Sys.objSecurity.Department) > 0 And Not blnDepartment Then
                        strSQL = "UPDATE Departments SET FedExEODNumber = " & arsEOD("FedExEODNumber").Value(-1) + 1 & " WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "' AND Department = '" & Sys.objSecurity.Department & "'"
                    Else
                        strSQL = "UPDATE Company SET FedExEODNumber = " & arsEOD("FedExEODNumber").Value(-1) + 1 & " WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                    End If
                    Sys.objCommonDB.ExecuteSQL(strSQL)
                ElseIf v_intCarrierType = 0 Or v_intCarrierType = 2 Or v_intCarrierType = 1 Then
                    ' Types 0 to 2 stamp the number, a dash and its remainder by 7: number 15
                    ' gives "15-1" and 199 gives "199-3".
                    strSQL = "UPDATE Shipments SET Shipments.Posted = 1, Shipments.EODNumber = '" & arsEOD("EODNumber").Value(-1) & "-" & arsEOD("EODNumber").Value(-1) Mod 7 & "' " & _
                        "WHERE Shipments.Posted = 0" & SQLParams(" AND Shipments.CompanyID = ?", Sys.objSecurity.CompanyID)
                    If Len(Trim(Sys.objSecurity.Department)) > 0 And Not blnDepartment Then
                        strSQL = strSQL & SQLParams(" AND Department = ?", Sys.objSecurity.Department)
                    End If
                    If Len(v_strWhere) > 0 Then
                        strSQL = strSQL & " AND " & v_strWhere
                    End If
                    Sys.objCommonDB.ExecuteSQL(strSQL)
                    ' The counter is advanced only in the row in memory; the UPDATE statements
                    ' below write it back.
                    arsEOD("EODNumber").Value(-1) = arsEOD("EODNumber").Value(-1) + 1
                    ' When a second range is set and the first spans fewer than 90 numbers, the
                    ' first range's end rises by 50 (start 100, end 150 becomes end 200); the
                    ' second range is cleared either way, so this happens once.
                    If arsEOD("EODStart2").Value(-1) > 0 And arsEOD("EODEnd2").Value(-1) > 0 Then
                        If arsEOD("EODend").Value(-1) - arsEOD("EODStart").Value(-1) < 90 Then
                            ' add 50 to the end time
                            arsEOD("EODend").Value(-1) = arsEOD("EODend").Value(-1) + 50
                        End If
                        If Len(Sys.objSecurity.Department) > 0 And Not blnDepartment Then
                            strSQL = "UPDATE Departments SET EODEnd = " & arsEOD("EODend").Value(-1) & ", EODStart2 = 0, EODEnd2 = 0 WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "' AND Department = '" & Sys.objSecurity.Department & "'"
                        Else
                            strSQL = "UPDATE Company SET EODEnd = " & arsEOD("EODend").Value(-1) & ", EODStart2 = 0, EODEnd2 = 0 WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                        End If
                        Sys.objCommonDB.ExecuteSQL(strSQL)
                    End If
                    ' Wrap-around: with the range 100 to 199, posting 199 moves the counter to
                    ' 200, which is past the end and resets to 100.
                    If arsEOD("EODNumber").Value(-1) > arsEOD("EODend").Value(-1) Then arsEOD("EODNumber").Value(-1) = arsEOD("EODStart").Value(-1)
                    If Len(Sys.objSecurity.Department) > 0 And Not blnDepartment Then
                        strSQL = "UPDATE Departments SET EODNumber = " & arsEOD("EODNumber").Value(-1) & " WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "' AND Department = '" & Sys.objSecurity.Department & "'"
                    Else
                        strSQL = "UPDATE Company SET EODNumber = " & arsEOD("EODNumber").Value(-1) & " WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                    End If
                    Sys.objCommonDB.ExecuteSQL(strSQL)
                Else
                    ' Any other carrier type posts every unposted 49CFR shipment without a company
                    ' or department filter and stamps no number.
                    strSQL = "UPDATE Shipments SET Shipments.Posted = 1 WHERE RegType = 1 AND Shipments.Posted = 0"
                    If Len(v_strWhere) > 0 Then
                        strSQL = strSQL & " AND " & v_strWhere
                    End If
                    Sys.objCommonDB.ExecuteSQL(strSQL)
                End If
            End If
        End If
    End Sub
    Public Function AppPath() As String
        ' Application.StartupPath has no trailing backslash, so callers add "\" before file names.
        AppPath = System.Windows.Forms.Application.StartupPath
    End Function

    ''' <summary>
    ''' Replaces Sys with a new system object built from the INI file in the data folder and sets up
    ''' two connections: the company database in objCommonDB, which objRefCommonDB is made to point
    ''' to as well, and the reference data in Sys.objHazCommonDB. Both are stored on Sys at the end,
    ''' where the other routines read them.
    ''' </summary>
    Public Sub SetCommonDBConnection(ByRef Sys As CommonSystem.clsSystem, ByRef objCommonDB As CommonDBLayer.clsCommonDBLayer, ByRef objRefCommonDB As CommonDBLayer.clsCommonDBLayer, Optional v_blnSetODBCConnection As Boolean = True)
        ' objODBCEngine has no As clause and is therefore Object as well; dteNullDate is never
        ' assigned, so the null date default is Date's default value.
        Dim strODBCConnect As String, strOLEDBConnect As String, objODBCEngine, objOLEDBEngine As Object, dteNullDate As Date, strHazDBPath As String

        ' The data folder is HazShipper at the root of the current drive: a CurDir of D:\Apps
        ' gives D:\HazShipper. Where paths have no drive, it is HazShipper in the home folder.
        strHazDBPath = IIf(IO.Path.VolumeSeparatorChar = ":", Left(CurDir(), 1) & ":", Environ("HOME")) & "\HazShipper"
        ' Only the INI file is tested. When it is missing, it and those of the three database
        ' files that ship are copied from the application folder over any files of the same names
        ' already there. MkDir errors are ignored so an existing folder does not stop the copy.
        If Len(Dir(strHazDBPath & "\HazShipper.INI", vbNormal)) = 0 Then
            Try
                MkDir(strHazDBPath)
            Catch
            End Try
            FileCopy(AppPath() & "\HazShipper.INI", strHazDBPath & "\HazShipper.INI")
            For Each strMDB As String In New String() {"\HazShipper.mdb", "\HazDConv.mdb", "\HazData.mdb"}
                If Len(Dir(AppPath() & strMDB)) > 0 Then FileCopy(AppPath() & strMDB, strHazDBPath & strMDB)
            Next
        End If
        ' Whatever Sys the caller passed is dropped; every setting read below comes from this new
        ' object's configuration.
        Sys = New CommonSystem.clsSystem
        Sys.INIFile = strHazDBPath & "\HazShipper.INI"
        Sys.LoadConfiguration()
        Sys.SWServerPath = strHazDBPath & "\"
        Sys.Value("ServerPathReports") = AppPath() & "\"
        Sys.RemoteAddr = "127.0.0.1"
        ' Reports default to a Reports folder under the application; a configured path gets a
        ' trailing backslash, so "C:\R" becomes "C:\R\".
        If Len(Sys.Value("ReportPath")) = 0 Then
            Sys.Value("ReportPath") = AppPath() & "\Reports\"
        Else
            If Right(Sys.Value("ReportPath"), 1) <> "\" Then
                Sys.Value("ReportPath") = Sys.Value("ReportPath") & IIf(Right(Sys.Value("ReportPath"), 1) <> "\", "\", "")
            End If
        End If
        objCommonDB = New CommonDBLayer.clsCommonDBLayer
        objCommonDB.ConnectionType = CommonDBLayer.clsCommonDBLayer.ConnectionTypeType.OLEDB
        ' The database is chosen in this order: an SQL Server name, then an ODBC data source name,
        ' then an Access file.
        If Len(Trim(Sys.Value("SQLServerName"))) > 0 Then
            Sys.DBType = CommonSystem.clsSystem.DBTypeType.SQLServer
            objCommonDB.Provider = "SQLOLEDB"
            ' A configured user id selects SQL Server sign-in with the id and password on the
            ' connection object; without one the connection uses Windows sign-in.
            If Len(Trim(Sys.Value("SQLServerUserID"))) > 0 Then
                objCommonDB.OLEDBUserID = Sys.Value("SQLServerUserID")
                objCommonDB.OLEDBPassword = Sys.Value("SQLServerPassword")
                ' Connect Timeout is in seconds, so opening the connection may wait up to ten
                ' minutes.
                strOLEDBConnect = "DATABASE=" & Sys.Value("SQLServerDB") & ";SERVER=" & Sys.Value("SQLServerName") & ";TRUSTED_CONNECTION=No;Connect Timeout=600;"
                ' The same server settings as carriage-return-separated attributes for the data
                ' source registration below.
                strODBCConnect = "Database=" & Sys.Value("SQLSERVERDB") & vbCr & "Description=Haz-Shipper Data" & vbCr & "OemToAnsi=No" & vbCr & "Server=" & Sys.Value("SQLServerName") & vbCr & "Trusted_Connection=No" & vbCr & "AnsiNPW=Yes"
            Else
                strOLEDBConnect = "DATABASE=" & Sys.Value("SQLServerDB") & ";SERVER=" & Sys.Value("SQLServerName") & ";TRUSTED_CONNECTION=Yes;Connect Timeout=600;"
                strODBCConnect = "Database=" & Sys.Value("SQLSERVERDB") & vbCr & "Description=Haz-Shipper Data" & vbCr & "OemToAnsi=No" & vbCr & "Server=" & Sys.Value("SQLServerName") & vbCr & "Trusted_Connection=Yes" & vbCr & "AnsiNPW=Yes"
            End If
            objCommonDB.OLEDBConnect = strOLEDBConnect
            ' Registers the HazShipper and HAZMAT data source names through DAO by late binding
            ' unless NOCREATEOBJECT is "Y"; any failure, such as DAO not being installed, is
            ' swallowed and setup continues.
            If Sys.Value("NOCREATEOBJECT") <> "Y" Then
                Try
                    objODBCEngine = CreateObject("DAO.DBEngine.36")
                    objODBCEngine.RegisterDatabase("HazShipper", "SQL Server", True, strODBCConnect)
                    objODBCEngine.RegisterDatabase("HAZMAT", "SQL Server", True, strODBCConnect)
                    objODBCEngine = Nothing
                Catch
                End Try
            End If
        ElseIf Len(Trim(Sys.Value("ODBCDSName"))) > 0 Then
            ' The settings name an ODBC data source (MariaDB through unixODBC).
            Sys.DBType = CommonSystem.clsSystem.DBTypeType.DBMySQL
            objCommonDB.ODBCDSName = Sys.Value("ODBCDSName")
        Else
            ' Access paths default to HazShipper.mdb in the data folder and HazShipper.mdw beside
            ' the program.
            Sys.DBType = CommonSystem.clsSystem.DBTypeType.MSAccess
            If Len(Trim(Sys.Value("MDBPath"))) = 0 Then
                Sys.Value("MDBPath") = strHazDBPath & "\HazShipper.mdb"
            End If
            If Len(Trim(Sys.Value("MDWPath"))) = 0 Then
                Sys.Value("MDWPath") = AppPath() & "\HazShipper.mdw"
            End If
            objCommonDB.MSAccessDBName = Sys.Value("MDBPath")
            ' The workgroup user and password are applied only when the workgroup file exists.
            If Len(Dir(Sys.Value("MDWPath"), vbNormal)) > 0 Then
                objCommonDB.MSAccessSystemDB = Sys.Value("MDWPath")
                objCommonDB.MSAccessUserID = "hazmat"
                objCommonDB.MSAccessPassword = "<MDW_PASSWORD>"
            End If
            ' v_blnSetODBCConnection matters only for Access; the SQL Server branch registers its
            ' data sources regardless.
            If v_blnSetODBCConnection And Sys.Value("NOCREATEOBJECT") <> "Y" Then
                strODBCConnect = "DBQ=" & Sys.Value("MDBPath") & vbCr & "Description=Haz-Shipper Data"
                Try
                    objOLEDBEngine = CreateObject("DAO.DBEngine.36")
                    objOLEDBEngine.RegisterDatabase("HazShipper", "Microsoft Access Driver (*.mdb)", True, strODBCConnect)
                    objOLEDBEngine.RegisterDatabase("HAZMAT", "Microsoft Access Driver (*.mdb)", True, strODBCConnect)
                    objOLEDBEngine = Nothing
                Catch
                End Try
            End If
        End If
        ' The same null defaults are set on the reference connection below unless Haz64Bit is "Y".
        With objCommonDB
            .DefNullBoolean = False
            .DefNullNumeric = 0
            .DefNullString = ""
            .DefNullDate = dteNullDate
        End With
        ' Both parameters now refer to one connection object, not two connections.
        objRefCommonDB = objCommonDB
        ' With Haz64Bit "Y" the reference data comes from a database named HazData on the
        ' configured SQL Server with the SQL credentials; otherwise it uses the HazODBCDSName data
        ' source or the HazData Access file, which defaults to the data folder.
        If Sys.Value("Haz64Bit") <> "Y" Then
            Sys.objHazCommonDB = New CommonDBLayer.clsCommonDBLayer
            With Sys.objHazCommonDB
                .ConnectionType = CommonDBLayer.clsCommonDBLayer.ConnectionTypeType.OLEDB
                .DefNullBoolean = False
                .DefNullNumeric = 0
                .DefNullString = ""
                .DefNullDate = dteNullDate
                If Len(Trim(Sys.Value("HazODBCDSName"))) > 0 Then
                    .ODBCDSName = Sys.Value("HazODBCDSName")
                Else
                    If Len(Trim(Sys.Value("HazDataPath"))) = 0 Then
                        Sys.Value("HazDataPath") = strHazDBPath & "\HazData.mdb"
                    End If
                    .MSAccessDBName = Sys.Value("HazDataPath")
                    .MSDBPassword = "<HAZDATA_DB_PASSWORD>"
                End If
            End With
        Else
            Sys.objHazCommonDB = New CommonDBLayer.clsCommonDBLayer
            With Sys.objHazCommonDB
                .ConnectionType = CommonDBLayer.clsCommonDBLayer.ConnectionTypeType.OLEDB
                .OLEDBUserID = Sys.Value("SQLServerUserID")
                .OLEDBPassword = Sys.Value("SQLServerPassword")
                strOLEDBConnect = "DATABASE=HazData;SERVER=" & Sys.Value("SQLServerName") & ";TRUSTED_CONNECTION=No;Connect Timeout=600;"
                .OLEDBConnect = strOLEDBConnect
            End With

        End If
        Sys.objCommonDB = objCommonDB
        Sys.objRefCommonDB = objRefCommonDB
    End Sub
    ''' <summary>
    ''' Upper-cases the text and keeps only digits, letters A to Z, "&amp;", "_" and ":", so
    ''' "my-pc.01" becomes "MYPC01"; ValidRegistration uses it so machine and server names compare
    ''' in one form.
    ''' </summary>
    Public Function StripOutExtraChars(v_strString As String) As String
        Dim i As Integer, intLength As Integer, strTemp As String
        StripOutExtraChars = ""
        v_strString = UCase(v_strString)
        intLength = Len(v_strString)
        For i = 1 To intLength
            strTemp = Mid(v_strString, i, 1)
            If InStr("0123456789ABCDEFGHIJLKMNOPQRSTUVWXYZ&_:", strTemp) > 0 Then
                StripOutExtraChars = StripOutExtraChars & strTemp
            End If
        Next
    End Function
    ''' <summary>
    ''' Only builds the query text for the company's rows of this table, highest reference number
    ''' first; v_strWhere is added raw after AND.
    ''' </summary>
    Public Function UPSWorldShipDGSQL(ByRef Sys As CommonSystem.clsSystem, Optional v_strAdditionalFields As String = "", Optional v_strWhere As String = "") As String
        Dim strSQL As String = "", strAdditonalWhere As String = ""
        If Len(v_strWhere) > 0 Then
            strAdditonalWhere = " AND " & v_strWhere
        End If
        strSQL = "SELECT * FROM UPSWorldShipDG WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "'" & strAdditonalWhere & " ORDER BY IDGReferenceNumber DESC"
        UPSWorldShipDGSQL = strSQL
    End Function

    ''' <summary>
    ''' Loads a shipment into a new clsValidShip, handed back through ValidShip, applies any
    ''' overrides passed, validates the shipment and then each chemical of each package, saving as
    ''' it goes. Zero or empty optional arguments mean no override. Returns False when
    ''' shipment-level validation fails, when the shipment has no packages, or when a query fails.
    ''' </summary>
    Public Function ValidShipment(Sys As CommonSystem.clsSystem, v_lngShipmentID As Long, ByRef r_strErrors As String, Optional ByRef ValidShip As clsValidShip = Nothing, Optional v_blnIgnoreTemplate As Boolean = False, Optional v_intModeID As Integer = 0, Optional v_strUPSNum As String = "", Optional v_strHandling As String = "", Optional v_strWayBill As String = "", Optional v_strAirportArr As String = "", Optional v_dblQty As Double = 0, Optional v_strUnitsAbbr As String = "", Optional v_blnImporting As Boolean = False, Optional v_strExplosiveID As String = "", Optional v_intOldRegType As Integer = 0) As Boolean
        Dim ars As CommonDBLayer.Arrayset = Nothing, arsPackage As CommonDBLayer.Arrayset = Nothing, strSQL As String, blnShipmentValidated As Boolean = False
        ValidShip = New clsValidShip
        ValidShip.Sys = Sys
        ValidShip.Shipment.ShipmentID = v_lngShipmentID
        ValidShip.Shipment.LoadShipment()
        ValidShip.Shipment.OldRegType = v_intOldRegType
        ' The template flag on the loaded shipment is cleared unless v_blnIgnoreTemplate is set,
        ' and the saves below write that change back.
        If Not v_blnIgnoreTemplate Then ValidShip.Shipment.Template = False
        If v_intModeID > 0 Then ValidShip.Shipment.ModeID = v_intModeID
        If Len(v_strUPSNum) > 0 Then ValidShip.Shipment.UPSNum = v_strUPSNum
        If Len(v_strHandling) > 0 Then ValidShip.Shipment.Handling = v_strHandling
        If Len(v_strWayBill) > 0 Then ValidShip.Shipment.WayBill = v_strWayBill
        If Len(v_strAirportArr) > 0 Then ValidShip.Shipment.AirportArr = v_strAirportArr
        ValidShip.Shipment.Importing = v_blnImporting
        ' Only a shipment that passes its own checks goes on to the per-chemical checks.
        If ValidShip.ValidShipment(r_strErrors) Then
            strSQL = "SELECT PackageID FROM ShipPackage WHERE ShipmentID = " & v_lngShipmentID
            If Sys.objCommonDB.OpenArraySet(strSQL, ars) Then
                With ars
                    .MoveFirst()
                    Do While Not .EOF
                        ValidShip.Package.PackageID = ars("PackageID").Value(-1)
                        ValidShip.Package.LoadPackage()
                        strSQL = "SELECT ChemicalID FROM ShipChemical WHERE PackageID = " & ars("PackageID").Value(-1)
                        If Sys.objCommonDB.OpenArraySet(strSQL, arsPackage) Then
                            ' For 49CFR shipments, mode 2 switches the chemical object to non-bulk
                            ' and mode 3 to bulk with excepted quantities off; this is set before
                            ' the package's chemicals are loaded into the same object.
                            If ValidShip.Shipment.RegType = p49CFR Then
                                If ValidShip.Shipment.ModeNum = 2 And ValidShip.Chemical.ShipNonBulk = False Then
                                    ValidShip.Chemical.ShipNonBulk = True
                                    ValidShip.Chemical.ShipBulk = False
                                ElseIf ValidShip.Shipment.ModeNum = 3 And ValidShip.Chemical.ShipBulk = False Then
                                    ValidShip.Chemical.ShipBulk = True
                                    ValidShip.Chemical.ShipNonBulk = False
                                    ValidShip.Chemical.ShipExc = False
                                End If
                            End If
                            With arsPackage
                                ' Set True at the start of each package and cleared by any failing
                                ' chemical in it; the value left after the last package becomes
                                ' the shipment's ValidShip flag and the return value.
                                blnShipmentValidated = True
                                .MoveFirst()
                                Do While Not .EOF
                                    ValidShip.Chemical.ShipmentID = ValidShip.Shipment.ShipmentID
                                    ValidShip.Chemical.PackageID = ValidShip.Package.PackageID
                                    ValidShip.Chemical.ChemicalID = arsPackage("ChemicalID").Value(-1)
                                    ValidShip.Chemical.LoadChemical()
                                    ' Quantity, units and explosive id overrides apply to every
                                    ' chemical in the shipment, not to one chosen chemical.
                                    If Len(v_strExplosiveID) > 0 Then
                                        ValidShip.Chemical.ExplosiveID = v_strExplosiveID
                                    End If
                                    If v_dblQty > 0 Then
                                        ValidShip.Chemical.Qty = v_dblQty
                                    End If
                                    If Len(Trim(v_strUnitsAbbr)) > 0 Then
                                        ValidShip.Chemical.UnitsAbbr = v_strUnitsAbbr
                                    End If
                                    ' A failing chemical does not stop the loop: the shipment and
                                    ' chemical are still saved and the remaining chemicals still
                                    ' checked.
                                    If Not ValidShip.ShipmentValidate(r_strErrors) Then
                                        blnShipmentValidated = False
                                    End If
                                    ValidShip.Shipment.SaveShipment()
                                    ValidShip.Chemical.SaveChemical()
                                    .MoveNext()
                                Loop
                            End With
                            ValidShip.Package.SavePackage()
                        Else
                            ' When a package's chemical list cannot be read the function rolls
                            ' back and leaves with False before the final flag is saved.
                            Sys.objCommonDB.RollBack()
                            Exit Function
                        End If
                        .MoveNext()
                    Loop
                End With
                ValidShip.Shipment.ValidShip = blnShipmentValidated
                ValidShip.Shipment.SaveShipment()
                ValidShipment = blnShipmentValidated
            End If
        End If
    End Function
    ''' <summary>
    ''' Checks the stored registration for this company and sets the feature flags, counts and
    ''' version on Sys. Returns True only when the registration parses, fits this computer or
    ''' company, passes the seat and version checks and has not expired; failures put a message in
    ''' r_strErrors, except the uninstalled prompt paths, which return with it empty.
    ''' r_blnWriteRegistration is set True only when a new demo registration is placed in
    ''' r_strRegistration.
    ''' </summary>
    Public Function ValidRegistration(Sys As CommonSystem.clsSystem, ByRef r_strRegistration As String, ByRef r_intNumDaysLeft As Integer, ByRef r_strRegComputerName As String, ByRef r_blnWriteRegistration As Boolean, ByRef r_strErrors As String, v_strCompanyID As String) As Boolean
        Dim ars As CommonDBLayer.Arrayset = Nothing, blnAuthorizedEnduser As Boolean, dteExpires As Date, intRC As Integer, intStart As Integer, intEnd As Integer, strAuthorizedEnduser As String = "", strNetworkCompanyID As String = "", strComputerName As String, strCompanyID As String, strRegistration As String, strSQL As String, strText As String, intVersion As Integer
        ValidRegistration = False
        r_strErrors = ""
        blnAuthorizedEnduser = False
        strSQL = "SELECT Flags, Registration, Uninstalled, Zip FROM Company WHERE CompanyID = '" & ApConv(v_strCompanyID) & "'"
        If Sys.objCommonDB.OpenArraySet(strSQL, ars) Then
            If Not ars.IsEmptySet Then
                ' The uninstalled check is skipped only when the user is ADMIN and also signed in
                ' with a master password; anyone else must type a key equal to DynamicPassword to
                ' clear the Uninstalled flag, and an empty or wrong key ends the function.
                If Sys.objSecurity.UserID <> "ADMIN" Or Not IsMasterPass(Sys) Then
                    If ars("Uninstalled").Value(-1) <> 0 Then
                        r_strErrors = "This program has been uninstalled!" & vbCr & vbCr & "Please call Larkspur Compliance Group at (555) 010-0147 to re-activate!"

                        strText = InputBox(r_strErrors, "Key Required")
                        If Len(Trim(strText)) > 0 Then
                            If strText = DynamicPassword() Then
                                strSQL = "UPDATE Company SET Uninstalled = 0 WHERE CompanyID = '" & Sys.objSecurity.CompanyID & "'"
                                Sys.objCommonDB.ExecuteSQL(strSQL)
                            Else
                                MsgBox("Invalid Key!", MsgBoxStyle.Exclamation, "HazShipper Error")
                                r_strErrors = ""
                                Exit Function
                            End If
                        Else
                            r_strErrors = ""
                            Exit Function
                        End If
                    End If
                End If
                ' The flags listed here are cleared before decoding so they reflect only this
                ' registration.
                Sys.g_blnIATA = False
                Sys.g_bln49CFR = False
                Sys.g_blnIMO = False
                Sys.g_blnTDG = False
                Sys.g_blnQueryBuilder = False
                Sys.g_blnDemo = False
                Sys.g_blnUPSOnly = False
                Sys.g_blnAirborne = False
                Sys.g_blnFedEx = False
                Sys.g_blnCommon = False
                Sys.objSecurity.Flags = ""
                Sys.g_blnInterface = False
                Sys.g_blnSilentInterface = False
                Sys.g_blnDemoActivation = False
                Sys.g_blnCACrossBorder = False
                Sys.g_blnCA2CA = False
                Sys.g_blnLithiumBatteries = False
                Sys.g_blnLithiumBatteriesOnly = False
                Sys.g_blnSignature = False
                Sys.g_intDepartments = 0
                strRegistration = xx_uncrypt2(r_strRegistration)
                strComputerName = Trim(StripOutExtraChars(UCase(System.Environment.MachineName)))
                ' A stored value that decodes to "DEMO" defers to the Registration column of the
                ' Company row, which is then parsed as the registration text.
                If strRegistration = "DEMO" Then
                    strRegistration = ars("Registration").Value(-1)
                End If
                strText = ""
                ' With no registration at all, a fresh 30-day demo is granted at Gold level with
                ' all four regulation sets and an encoded demo registration is returned for the
                ' caller to write; this path skips the computer, company, seat and version checks
                ' and goes straight to the expiry test.
                If Len(Trim(strRegistration)) = 0 And Len(Trim(r_strRegistration)) = 0 Then
                    ' Extend Demo by 30 days
                    r_strRegComputerName = "DEMO"
                    dteExpires = DateAdd("d", 30, Now)
                    r_blnWriteRegistration = True
                    strAuthorizedEnduser = Format(dteExpires, "yyyy-MM-dd")
                    Sys.g_strSysType = "G"
                    Sys.g_bln49CFR = True
                    Sys.g_blnIATA = True
                    Sys.g_blnIMO = True
                    Sys.g_blnTDG = True
                    Sys.g_blnDemo = True
                    Sys.g_blnQueryBuilder = True
                    Sys.g_blnInterface = True
                    Sys.g_blnSilentInterface = True
                    Sys.g_blnLithiumBatteries = True
                    r_strRegistration = xx_crypt2("DEMO&" & Format(dteExpires, "yyyyMMdd") & "&GCIOQMF", 0)
                    strText = strText & "DEMO"
                Else
                    ' The decoded text is read as a name, "&", eight date digits, "&", a code
                    ' string, and optionally "&" and flags; the digits yyyyMMdd are rearranged to
                    ' yyyy-MM-dd for IsDate below. A missing first "&", or one at position 1,
                    ' leaves the date empty, which fails that test.
                    intRC = InStr(strRegistration, "&")
                    If intRC > 1 Then
                        r_strRegComputerName = UCase(Mid(strRegistration, 1, intRC - 1))
                        strAuthorizedEnduser = Mid(strRegistration, intRC + 1, 8)
                        If Len(strAuthorizedEnduser) = 8 Then
                            strAuthorizedEnduser = Mid(strAuthorizedEnduser, 1, 4) & "-" & Mid(strAuthorizedEnduser, 5, 2) & "-" & Mid(strAuthorizedEnduser, 7)
                        End If
                        intRC = InStr(intRC + 1, strRegistration, "&")
                        If intRC > 1 Then

                            strCompanyID = Mid(strRegistration, intRC + 1)
                            intRC = InStr(strCompanyID, "&")
                            If intRC > 0 Then
                                Sys.objSecurity.Flags = Mid(strCompanyID, intRC + 1)
                                strCompanyID = Mid(strCompanyID, 1, intRC - 1)
                                ' Inside the flags "ZZ" starts the zip code and the one character
                                ' before it is dropped, so flags "ABCXZZ12345" give flags "ABC"
                                ' and zip "12345"; "ZZ" at position 1 or 2 leaves the flags empty.
                                intRC = InStr(Sys.objSecurity.Flags, "ZZ")
                                If intRC > 0 Then
                                    Sys.objSecurity.ZipCode = Mid(Sys.objSecurity.Flags, intRC + 2)
                                    If intRC - 2 > 0 Then
                                        Sys.objSecurity.Flags = Mid(Sys.objSecurity.Flags, 1, intRC - 2)
                                    Else
                                        Sys.objSecurity.Flags = ""
                                    End If
                                End If
                            End If
                            ' Each letter is looked for anywhere in the code string, so one letter
                            ' can turn on more than one setting: "S" picks Silver when there is no
                            ' "G" and also sets g_blnSignature, and "B" picks Bronze when there is
                            ' no "G" or "S" and also switches on one of the XML values. "J" and
                            ' "K" choose g_strRegs, with "K" winning and "U" as the default.
                            If InStr(strCompanyID, "G") > 0 Then
                                Sys.g_strSysType = "G"
                                strText = strText & "Gold of ("
                            ElseIf InStr(strCompanyID, "S") > 0 Then
                                Sys.g_strSysType = "S"
                                strText = strText & "Silver of ("
                            ElseIf InStr(strCompanyID, "B") > 0 Then
                                Sys.g_strSysType = "B"
                                strText = strText & "Bronze of ("
                            End If
                            If InStr(strCompanyID, "J") > 0 Then
                                Sys.g_strRegs = "U"
                            End If
                            If InStr(strCompanyID, "K") > 0 Then
                                Sys.g_strRegs = "F"
                            End If
                            If Len(Trim(Sys.g_strRegs)) = 0 Then
                                Sys.g_strRegs = "U"
                            End If
                            If InStr(strCompanyID, "I") > 0 Then
                                Sys.g_blnIATA = True
                                strText = strText & "Int Air, "
                            End If
                            If InStr(strCompanyID, "C") > 0 Then
                                Sys.g_bln49CFR = True
                                strText = strText & "49-CFR, "
                            End If
                            If InStr(strCompanyID, "O") > 0 Then
                                Sys.g_blnIMO = True
                                strText = strText & "IMO, "
                            End If
                            If InStr(strCompanyID, "Y") > 0 Then
                                Sys.g_blnTDG = True
                                strText = strText & "TDG, "
                            End If
                            ' The trailing ", " after the last regulation name is replaced with a
                            ' closing parenthesis, giving for example "Gold of (Int Air, 49-CFR)".
                            strText = Left(strText, Len(strText) - 2) & ")"
                            If InStr(strCompanyID, "Q") > 0 Then
                                Sys.g_blnQueryBuilder = True
                            End If
                            If InStr(strCompanyID, "U") > 0 Then
                                Sys.g_blnUPSOnly = True
                            End If
                            If InStr(strCompanyID, "W") > 0 Then
                                Sys.Value("UPSXML") = "Y"
                            End If
                            If InStr(strCompanyID, "X") > 0 Then
                                Sys.g_blnFedEx = True
                            End If
                            If InStr(strCompanyID, "B") > 0 Then
                                Sys.Value("FedExXML") = "Y"
                            End If
                            If InStr(strCompanyID, "A") > 0 Then
                                Sys.g_blnAirborne = True
                            End If
                            If InStr(strCompanyID, "T") > 0 Then
                                Sys.g_blnCommon = True
                            End If
                            If InStr(strCompanyID, "M") > 0 Then
                                Sys.g_blnMSDS = True
                            End If
                            If InStr(strCompanyID, "F") > 0 Then
                                Sys.g_blnInterface = True
                            End If
                            If InStr(strCompanyID, "H") > 0 Then
                                Sys.g_blnSilentInterface = True
                            End If
                            If InStr(strCompanyID, "L") > 0 Then
                                Sys.g_blnLithiumBatteries = True
                            End If
                            If InStr(strCompanyID, "P") > 0 Then
                                Sys.g_blnLithiumBatteriesOnly = True
                            End If
                            If InStr(strCompanyID, "S") > 0 Then
                                Sys.g_blnSignature = True
                            End If
                            If InStr(strCompanyID, "D") > 0 Then
                                If NC(Mid(strCompanyID, InStr(strCompanyID, "D") + 1)) = 0 Then
                                    Sys.g_blnDemoActivation = True
                                End If
                            End If
                            If InStr(strCompanyID, "R") > 0 Then
                                Sys.g_blnCACrossBorder = True
                                strText = strText & "UPS Crossborder, "
                            End If
                            If InStr(strCompanyID, "E") > 0 Then
                                Sys.g_blnCA2CA = True
                                strText = strText & "UPS Canadian Internal, "
                            End If
                            ' A non-empty Flags value found within the fixed list also sets the
                            ' same only-mode flag as the "U" letter.
                            If Not Sys.g_blnUPSOnly And Len(Trim(Sys.objSecurity.Flags)) > 0 And InStr("TALVEDEX|LORNEREN|TALVEDEXAIR", Sys.objSecurity.Flags) > 0 Then
                                Sys.g_blnUPSOnly = True
                            End If
                            ' The seat count is the digits after "N" up to the next "D" or "V" or
                            ' the end, so codes ending "N25D3V27" give 25 seats, 3 departments and
                            ' version 27. "XNET" in the registered name marks a network licence:
                            ' the part after it is the licensed company id and the part before it
                            ' stays as the name.
                            If InStr(strCompanyID, "N") > 0 Then
                                intStart = InStr(strCompanyID, "N") + 1
                                intEnd = Len(strCompanyID)
                                If InStr(intStart, strCompanyID, "D") > 0 Then
                                    intEnd = InStr(intStart, strCompanyID, "D") - 1
                                ElseIf InStr(intStart, strCompanyID, "V") > 0 Then
                                    intEnd = InStr(intStart, strCompanyID, "V") - 1
                                End If
                                Sys.g_intSeats = NC(Mid(strCompanyID, intStart, intEnd - intStart + 1))
                                If InStr(r_strRegComputerName, "XNET") > 0 Then
                                    blnAuthorizedEnduser = True
                                    strNetworkCompanyID = Mid(r_strRegComputerName, InStr(r_strRegComputerName, "XNET") + 4)
                                    r_strRegComputerName = Mid(r_strRegComputerName, 1, InStr(r_strRegComputerName, "XNET") - 1)
                                End If
                            End If
                            If InStr(strCompanyID, "D") > 0 Then
                                intStart = InStr(strCompanyID, "D") + 1
                                intEnd = Len(strCompanyID)
                                If InStr(strCompanyID, "V") > 0 Then
                                    intEnd = InStr(strCompanyID, "V") - 1
                                End If
                                Sys.g_intDepartments = NC(Mid(strCompanyID, intStart, intEnd - intStart + 1))
                            End If
                            If InStr(strCompanyID, "V") > 0 Then
                                intVersion = NC(Mid(strCompanyID, InStr(strCompanyID, "V") + 1))
                            End If
                        End If
                    End If
                    ' Codes with no tier letter fall back to Bronze.
                    If Len(Sys.g_strSysType) = 0 Then
                        Sys.g_strSysType = "B"
                    End If
                    ' An unreadable or missing date ends here as an invalid registration.
                    If Not IsDate(strAuthorizedEnduser) Then
                        r_strErrors = "Invalid Registration #!"
                        r_blnWriteRegistration = False
                        Exit Function
                    End If
                    ' Unless a master password is in use, the registered name must equal the
                    ' stripped SQL Server name when one is configured, or the stripped computer
                    ' name otherwise; "DEMO" and any name starting with "NETWORK" are accepted on
                    ' any machine.
                    If Not IsMasterPass(Sys) Then
                        If Len(Trim(Sys.Value("SQLServerName"))) > 0 Then
                            If Not (Trim(StripOutExtraChars(UCase(Sys.Value("SQLServerName")))) = r_strRegComputerName Or r_strRegComputerName = "DEMO" Or Left(r_strRegComputerName, 7) = "NETWORK") Then
                                r_strErrors = "Invalid Registration # For This SQL Server!"
                                r_blnWriteRegistration = False
                                Exit Function
                            End If
                        Else
                            If Not (strComputerName = r_strRegComputerName Or r_strRegComputerName = "DEMO" Or Left(r_strRegComputerName, 7) = "NETWORK") Then
                                r_strErrors = "Invalid Registration # For This Computer!"
                                r_blnWriteRegistration = False
                                Exit Function
                            End If
                        End If
                    End If
                    ' A "NETWORK" name must carry the company id after its seven letters; it is
                    ' compared with v_strCompanyID as given against the upper-cased name, so only
                    ' an upper-case company id can match. An "XNET" licence must name exactly this
                    ' company.
                    If Left(r_strRegComputerName, 7) = "NETWORK" Then
                        blnAuthorizedEnduser = True
                        If Len(r_strRegComputerName) > 7 Then
                            If UCase(Mid(r_strRegComputerName, 8)) <> v_strCompanyID Then
                                r_strErrors = "Invalid Registration # For This Company!"
                                r_blnWriteRegistration = False
                                Exit Function
                            End If
                        Else
                            r_strErrors = "Invalid Registration # For This Company!"
                            r_blnWriteRegistration = False
                            Exit Function
                        End If
                    ElseIf blnAuthorizedEnduser Then
                        If strNetworkCompanyID <> v_strCompanyID Then
                            r_strErrors = "Invalid Registration # For This Company!"
                            r_blnWriteRegistration = False
                            Exit Function
                        End If
                    End If
                    If r_strRegComputerName = "DEMO" Then
                        Sys.g_blnDemo = True
                    End If
                    ' Network licences of either form then take a seat for this computer for the
                    ' day through CheckNetworkRegistration.
                    If blnAuthorizedEnduser Then
                        If Not CheckNetworkRegistration(Sys, strComputerName, Sys.g_intSeats) Then
                            r_strErrors = "You have exceeded the Number of users for this system!" & vbCr & vbCr & "To purchase more licenses please call the Larkspur Compliance Group (LCG) at (555) 010-0147!"
                            r_blnWriteRegistration = False
                            Exit Function
                        End If
                    End If
                    ' The version from the codes must equal the whole part of pDisplayVersion, 27
                    ' here; demos and any master password, the limited one included, skip this.
                    If Fix(Val(pDisplayVersion)) <> intVersion And r_strRegComputerName <> "DEMO" And Not IsMasterPass(Sys, True) Then
                        r_strErrors = "This registration number is not valid for this version of Haz-Shipper!" & vbCr & vbCr & "If a License was purchased or upgraded, press OK to continue. Otherwise please call Larkspur Compliance Group (LCG) at (555) 010-0147!"
                        r_blnWriteRegistration = False
                        Exit Function
                    End If
                    ' Flags and zip decoded from the registration are written back to the Company
                    ' row when they differ from it; a blank zip leaves the stored one alone.
                    If Sys.objSecurity.Flags <> ars("Flags").Value(-1) Or ars("Zip").Value(-1) <> Sys.objSecurity.ZipCode Then
                        strSQL = "UPDATE Company SET Flags = '" & Sys.objSecurity.Flags & "' "
                        If Len(Trim(Sys.objSecurity.ZipCode)) > 0 Then
                            strSQL = strSQL & ", Zip = '" & Sys.objSecurity.ZipCode & "' "
                        End If
                        strSQL = strSQL & "WHERE CompanyID = '" & ApConv(v_strCompanyID) & "'"
                        Sys.objCommonDB.ExecuteSQL(strSQL)
                    End If
                End If
                ' Days left counts calendar days from now to the expiry date; a negative count
                ' fails with an expiry message, while zero still passes on the last day.
                dteExpires = CDate(strAuthorizedEnduser)
                r_intNumDaysLeft = DateDiff("d", Now, dteExpires)
                If r_intNumDaysLeft < 0 Then
                    r_strErrors = "Haz-Shipper has Expired!"
                Else
                    ValidRegistration = True
                End If
                Sys.RegString = strText
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns the chemical id as text, except for the one flags value tested below, which gets an
    ''' invoice-based number: the user field, a dash, the count of other shipments with that user
    ''' field plus one in two digits, then this shipment's chemical count plus one. Two other
    ''' shipments with user field A100 and three chemicals give "A100-034".
    ''' </summary>
    Public Function GetIDGReferenceNumber(Sys As CommonSystem.clsSystem, v_lngShipmentID As Long, v_strUserField As String, v_lngChemicalID As Long) As String
        Dim ars As CommonDBLayer.Arrayset = Nothing, arsChemical As CommonDBLayer.Arrayset = Nothing, intChemicalID As Integer, strSQL As String
        ' Str puts a leading space before positive numbers, which Trim removes.
        GetIDGReferenceNumber = Trim(Str(v_lngChemicalID))
        If Sys.objSecurity.Flags = "RALTATIA" Then
            ' The "-01" suffix stays when the count query fails or returns nothing.
            GetIDGReferenceNumber = v_strUserField & "-01"
            strSQL = "SELECT Count(*) AS CountOfInvoice FROM Shipments WHERE ShipmentID <> " & v_lngShipmentID & " AND UserField = '" & ApConv(v_strUserField) & "'"
            If Sys.objCommonDB.OpenArraySet(strSQL, ars) Then
                With ars
                    If Not .IsEmptySet Then
                        GetIDGReferenceNumber = v_strUserField & "-" & PadLeft(Trim(Str(ars("CountOfInvoice").Value(-1) + 1)), 2, "0")
                    End If
                End With
            End If
            ' 1 is used when the chemical count cannot be read.
            intChemicalID = 1
            strSQL = "SELECT Count(*) AS CountOfChemical FROM ShipChemical WHERE ShipmentID = " & v_lngShipmentID
            If Sys.objCommonDB.OpenArraySet(strSQL, arsChemical) Then
                With arsChemical
                    If Not .IsEmptySet Then
                        intChemicalID = arsChemical("CountOfChemical").Value(-1) + 1
                    End If
                End With
            End If
            GetIDGReferenceNumber = GetIDGReferenceNumber & Trim(Str(intChemicalID))
        End If
    End Function
    ''' <summary>
    ''' Saves the shipment as a named template through CopyShipment, refusing a name already used by
    ''' a template of the same regulation type for this company. Returns True after copying, False
    ''' with a message for a duplicate, and False silently when the count query fails.
    ''' </summary>
    Public Function SaveTemplate(Sys As CommonSystem.clsSystem, v_intRegType As Integer, v_strTemplateName As String, v_lngShipmentID As Long, v_strTemplateNotes As String, Optional v_strCustomerID As String = "") As Boolean
        Dim ars As CommonDBLayer.Arrayset = Nothing, strSQL As String
        SaveTemplate = False
        strSQL = "SELECT Count(*) AS CountOfTemplates FROM Shipments WHERE Template <> 0 AND RegType = " & v_intRegType & " AND TemplateName = '" & ApConv(v_strTemplateName) & "' AND CompanyID = '" & Sys.objSecurity.CompanyID & "'"
        If Sys.objCommonDB.OpenArraySet(strSQL, ars) Then
            If ars("CountOfTemplates").Value(-1) = 0 Then
                CopyShipment(Sys, v_lngShipmentID, v_strTemplateName, v_strTemplateNotes, 0, v_strCustomerID, False, "", 0, 0, 0, 0, "", "")
                SaveTemplate = True
            Else
                MyMsgBox("Template Already Exists!")
            End If
        End If
    End Function
    ' Error codes of HazShipper_Import_Errors_Table that the material rules report.
    Public Const GE_KITS_LTD_QTY_BC As Integer = 301
    ''' <summary>
    ''' Codes run from 301 upward with no gaps; a new rule takes the next free number, and
    ''' GetErrorDesc finds its text only if the errors table has a row with that code.
    ''' </summary>
    Public Const GE_KITS_EXC_QTY_BC As Integer = 302
    Public Const GE_OVER_5_2L_MAXQTY As Integer = 303
    Public Const GE_OVER_5_2S_MAXQTY As Integer = 304
    Public Const GE_OVER_FI_DEF_L_MAXQTY As Integer = 305
    Public Const GE_OVER_FI_BC_L_MAXQTY As Integer = 306
    Public Const GE_OVER_FI_DEF_S_MAXQTY As Integer = 307
    Public Const GE_OVER_FI_BC_S_MAXQTY As Integer = 308
    Public Const GE_OVER_5_2L_ONBOARD_MAXQTY As Integer = 309
    Public Const GE_OVER_5_2S_ONBOARD_MAXQTY As Integer = 310
    Public Const GE_OVER_5_2_ONBOARD_MAXQTY As Integer = 311
    Public Const GE_OVER_5_2L_MAXQTY_ADR As Integer = 312
    Public Const GE_OVER_5_2L_MAXQTY_IMDG As Integer = 313
    Public Const GE_OVER_FI_L_ADR_MAXQTY As Integer = 314
    Public Const GE_NO_TECH_NAME As Integer = 315
    Public Const GE_NO_RQ_CHEM_GND_FOR_AIR As Integer = 316
    Public Const GE_NO_ORGANIC As Integer = 317
    Public Const GE_NO_PKG_INSTR As Integer = 318
    Public Const GE_OVER_POWDER_LOAD As Integer = 319
    Public Const GE_OVER_DETONATORS As Integer = 320
    Public Const GE_NO_LITHIUM_COUNT As Integer = 321
    Public Const GE_NO_LITHIUM_CONTENT As Integer = 322
    Public Const GE_LITHIUM_DAMAGED_AIR As Integer = 323
End Module
