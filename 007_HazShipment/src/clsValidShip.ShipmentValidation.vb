' Validates a hazardous-materials shipment before it ships, and builds the shipment, package and
' chemical objects that share one system context. ValidShipment runs its checks in a fixed order
' on Shipment fields, querying the Customers, Departments or Company tables where needed. Each
' failure adds a message to the ByRef error string and clears the result. Some failures return at
' once, while others let later checks add more messages. The constructor links Package and
' Chemical to one Shipment, and the Sys setter pushes the system object into all three, so Sys
' must be set before ValidShipment reads Sys.objSecurity.
Imports CommonSystem
Imports CommonDBLayer

Partial Public Class clsValidShip
    ''' <summary>
    ''' Returns True only when no check fails. r_strError is cleared, then collects messages ended
    ''' by Chr(13). Because several branches exit early, it can hold only some of the messages.
    ''' </summary>
    Function ValidShipment(ByRef r_strError As String) As Boolean
        Dim strSQL As String
        Dim rsEffDate As Arrayset = Nothing
        Dim rsCustomerID As Arrayset = Nothing
        ' These route flags are set only inside the RegType 1 block. Elsewhere they stay False, so
        ' the truck-mode check below falls through to its Else branch.
        Dim blnUSAtoCanada As Boolean
        Dim blnCanadaToUSA As Boolean
        Dim blnCanadaToCanada As Boolean


        blnUSAtoCanada = False
        blnCanadaToUSA = False
        blnCanadaToCanada = False

        ValidShipment = True
        r_strError = ""
        'Check to see if the shipment is older than 2 days, and don't allow the shipment to go through
        If Not IsEditable(Sys, Shipment.ShipDate) And Not Shipment.Template And Not Shipment.Importing Then
            ' Templates and imported shipments skip the age check; IsEditable decides whether the
            ' ship date is still allowed.
            r_strError = r_strError & "Shipment is more than 2 days old.  Unable to ship" & Chemical.ChemicalTag & Chr(13)
            ValidShipment = False
        End If
        ' Templates may be saved without a customer, so both customer checks require Template =
        ' False.
        If Trim(Shipment.CustomerID).Length = 0 And Shipment.Template = False Then
            r_strError = r_strError & "Please Select a Customer" & Chemical.ChemicalTag & Chr(13)
            ValidShipment = False
        ElseIf Trim(Shipment.CustomerID).Length > 0 And Shipment.Template = False Then
            ' Counts only active customers of the signed-in company. Both IDs pass through ApConv
            ' before they are joined into the SQL text.
            strSQL = ("SELECT Count(*) As CountOfCustomers FROM Customers WHERE CompanyID = '" + ApConv(Sys.objSecurity.CompanyID) + "' AND CustomerID = '" + ApConv(Shipment.CustomerID) + "' AND Inactive = 0")
            ' If the query fails or returns no rows, this check adds no message and the result is
            ' unchanged.
            If Sys.objCommonDB.OpenArraySet(strSQL, rsCustomerID) Then
                If Not rsCustomerID.IsEmptySet Then
                    If rsCustomerID.DefField("CountOfCustomers").Value(-1) = 0 Then
                        r_strError = r_strError & "Customer does not exist - Please select a valid customer" & Chemical.ChemicalTag & Chr(13)
                        ValidShipment = False
                    End If
                End If
            End If
        End If
        If Shipment.ModeID = 0 Then
            r_strError = r_strError & "Please Select a Transport Mode" & Chemical.ChemicalTag & Chr(13)
            ValidShipment = False
        End If
        ' Runs for RegType 1 shipments flagged International, and also for CANADA-to-CANADA ones
        ' even when not flagged. For example, USA to MEXICO sets neither US/Canada flag and exits
        ' with the international message, while CANADA to CANADA exits with its own message.
        If (Shipment.RegType = 1 And Shipment.International = True) Or (Shipment.RegType = 1 And Shipment.CompanyCountry = "CANADA" And Shipment.CustomerCountry = "CANADA") Then
            If Shipment.CompanyCountry = "USA" And Shipment.CustomerCountry = "CANADA" Then
                blnUSAtoCanada = True
            ElseIf Shipment.CompanyCountry = "CANADA" And Shipment.CustomerCountry = "USA" Then
                blnCanadaToUSA = True
            ElseIf Shipment.CompanyCountry = "CANADA" And Shipment.CustomerCountry = "CANADA" Then
                blnCanadaToCanada = True
            End If
            If blnCanadaToCanada = True Then
                r_strError = r_strError & "Canada to Canada shipments not accepted by 49-CFR" & Chr(13)
                ValidShipment = False
                Exit Function
            End If

            If (Not blnUSAtoCanada And Not blnCanadaToUSA) Then
                'please note had to change the logic from Or to and due to terminology that was used
                r_strError = r_strError & "No International shipments accepted by 49-CFR" & Chr(13)
                ValidShipment = False
                Exit Function
            End If

        End If
        '****US to Canada CFR shipments must use Truck/Highway
        If (blnUSAtoCanada Or blnCanadaToUSA) And Not Shipment.ModeID = 5 Then
            r_strError = r_strError & "For US to Canada CFR shipments, Truck/Highway must be used." & Chr(13)
            ValidShipment = False
        Else
            '******UPS requires a EOD start time to ship!!!!!
            If (Shipment.ModeNum = 6 Or Shipment.ModeNum = 7) And (Not Shipment.Template) Then
                If Len(Sys.objSecurity.Department) > 0 Then
                    strSQL = "SELECT EODStart, EODEnd, EODNumber FROM Departments WHERE " & "CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND " & "Department = '" & ApConv(Sys.objSecurity.Department) & "'"
                Else
                    strSQL = "SELECT EODStart, EODEnd, EODNumber FROM Company WHERE " & "CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "'"
                End If
                If Sys.objCommonDB.OpenArraySet(strSQL, rsEffDate) Then
                    With rsEffDate
                        If Not .IsEmptySet Then
                            ' A zero in any of the three fields fails. An empty result set passes.
                            If .DefField("EODStart").Value(-1) = 0 Or .DefField("EODend").Value(-1) = 0 Or .DefField("EODNumber").Value(-1) = 0 Then
                                ' Assigns rather than appends, so this message replaces any
                                ' messages collected before it.
                                r_strError = "Your UPS book numbers are not setup properly!" & Chemical.ChemicalTag & Chr(13)
                                ValidShipment = False
                                Exit Function
                            End If
                        End If
                    End With
                End If
            End If
            ' For systems whose type is not "G" with 49CFR on, RegType 1 shipments may use only
            ' ModeNum 6, 7 or 8, or ModeID 304.
            If Not Sys.g_strSysType = "G" And Sys.g_bln49CFR = True And Shipment.RegType = 1 And (Not Shipment.ModeNum = 6) _
            And (Not Shipment.ModeNum = 7) And Not Shipment.ModeNum = 8 And Not Shipment.ModeID = 304 Then
                r_strError = r_strError & "Only UPS Modes of Transportation Available with your System" & Chemical.ChemicalTag & Chr(13)
                ValidShipment = False
                Exit Function
            End If
            ' Flags must equal "UPSINTERFACE" exactly for the Reference ID (UserField) to be
            ' required.
            If Sys.objSecurity.Flags = "UPSINTERFACE" And Len(Trim(Shipment.UserField)) = 0 Then
                r_strError = r_strError & "The Reference ID is required!" & Chemical.ChemicalTag & Chr(13)
                ValidShipment = False
                Exit Function
            End If
            ' In this ElseIf chain only the first matching condition adds a message, and its text
            ' comes from GetErrorDesc by number. For example, ModeID 14 from USA to USA without
            ' CACrossBorder reports 206, not 209.
            If (Shipment.ModeID = 10 And Len(Trim(Shipment.UserField)) = 0 And (Not Shipment.Template)) And Sys.Value("FEDEXXML") <> "Y" Then
                r_strError = r_strError & GetErrorDesc(Sys, 167, "") & Chemical.ChemicalTag & Chr(13)
                ValidShipment = False
            ElseIf Shipment.ModeID = 14 And Not Sys.g_blnCACrossBorder Then
                r_strError = r_strError & GetErrorDesc(Sys, 206, "") & Chemical.ChemicalTag & Chr(13)
                ValidShipment = False
            ElseIf (Shipment.ModeID = 6 Or Shipment.ModeID = 7 _
               Or Shipment.ModeID = 8 Or Shipment.ModeID = 9 Or Shipment.ModeID = 16 Or Shipment.ModeID = 17) And _
                 ((Shipment.RegType = 1 And ((UCase(Shipment.CompanyCountry) = "USA" And UCase(Shipment.CustomerCountry) = "CANADA") Or (UCase(Shipment.CompanyCountry) = "CANADA" And UCase(Shipment.CustomerCountry) = "USA")))) Then
                r_strError = r_strError & GetErrorDesc(Sys, 208, "") & Chemical.ChemicalTag & Chr(13)
                ValidShipment = False
            ElseIf (Shipment.ModeID = 14) And ((UCase(Shipment.CompanyCountry) = "USA") And (UCase(Shipment.CustomerCountry) = "USA")) Then
                r_strError = r_strError & GetErrorDesc(Sys, 209, "") & Chemical.ChemicalTag & Chr(13)
                ValidShipment = False
            ElseIf (Shipment.ModeNum = 8 And (UCase(Shipment.CompanyCountry) <> "USA" Or UCase(Shipment.CustomerCountry) <> "USA")) Then
                r_strError = r_strError & GetErrorDesc(Sys, 156, "") & Chemical.ChemicalTag & Chr(13)
                ValidShipment = False
            ElseIf Len(Trim(Shipment.CompanyCountry)) = 0 Then
                r_strError = r_strError & GetErrorDesc(Sys, 143, "") & Chemical.ChemicalTag & Chr(13)
                ValidShipment = False
            ElseIf Len(Trim(Shipment.CustomerCountry)) = 0 Then
                r_strError = r_strError & GetErrorDesc(Sys, 144, "") & Chemical.ChemicalTag & Chr(13)
                ValidShipment = False
            ElseIf Shipment.RegType = 1 And (InStr("USA|CANADA|MEXICO", Shipment.CompanyCountry) = 0 _
               Or InStr("USA|CANADA|MEXICO", Shipment.CustomerCountry) = 0) Then
                r_strError = r_strError & GetErrorDesc(Sys, 145, "") & Chemical.ChemicalTag & Chr(13)
                ValidShipment = False
            ElseIf Not Shipment.ModeNum = 1 AndAlso Not Shipment.ModeNum = 2 AndAlso Not Shipment.ModeNum = 3 AndAlso Not Shipment.ModeNum = 5 AndAlso Not Shipment.ModeNum = 7 _
                    AndAlso Shipment.RegType = 1 AndAlso Shipment.CustomerCountry = "USA" AndAlso Shipment.CompanyCountry = "USA" AndAlso Not Shipment.State = Shipment.CompanyState AndAlso Len(Trim(Shipment.State)) > 0 AndAlso Len(Trim(Shipment.CompanyState)) > 0 _
                    AndAlso (InStr("HI|AK|PR", Shipment.State) > 0 OrElse InStr("HI|AK|PR", Shipment.CompanyState) > 0) Then
                r_strError = r_strError & "Ground shipments are not allowed using CFR to Hawaii, Alaska, or Puerto Rico!" & Chemical.ChemicalTag & Chr(13)
                ValidShipment = False
                Exit Function
            Else

            End If
        End If
    End Function

    ''' <summary>
    ''' Package and Chemical hold the same Shipment instance, and Chemical also holds the Package,
    ''' so changes to it are seen by all three. ReValidateShipment starts False.
    ''' </summary>
    Sub New()
        Shipment = New clsShipment
        Package = New clsPackage
        Package.Shipment = Shipment
        Chemical = New clsChemical
        Chemical.Shipment = Shipment
        Chemical.Package = Package
        ReValidateShipment = False
    End Sub
    ''' <summary>
    ''' The setter copies the system object into Shipment, Package and Chemical, and the getter
    ''' returns only the stored field.
    ''' </summary>
    Public Property Sys() As clsSystem
        Set(value As clsSystem)
            m_objSys = value
            Shipment.Sys = value
            Package.Sys = value
            Chemical.Sys = value
        End Set
        Get
            Sys = m_objSys
        End Get
    End Property
End Class
