' Checks a hazardous shipment's header data before it can ship, appending a readable message to
' r_strError for each failed rule and returning False if any rule fails. The constructor gives the
' package and chemical objects the same shipment instance, and the Sys property pushes one system
' context into all three, so Sys must be set before ValidShipment, which reads Sys.objSecurity and
' Sys.objCommonDB. ValidShipment reads Shipment fields, queries the Customers and Departments or
' Company tables, and adds Chemical.ChemicalTag() to most messages. Option Compare Text makes the
' "=" string tests case-insensitive, so "usa" matches "USA".
Option Compare Text
Imports CommonDBLayer
Partial Public Class clsValidShip

  Public Sub New()
    ' The shipment is created first so that the package and chemical can be pointed at this same
    ' instance.
    Shipment = New clsShipment
    Package = New clsPackage : Package.Shipment = Shipment
    Chemical = New clsChemical : Chemical.Shipment = Shipment : Chemical.Package = Package
    ReValidateShipment = False
  End Sub

  Public Property Sys As CommonSystem.clsSystem
    Get
      Return m_objSys
    End Get
    Set(value As CommonSystem.clsSystem)
      m_objSys = value
      Shipment.Sys = value
      Package.Sys = value
      Chemical.Sys = value
    End Set
  End Property

  ''' <summary>
  ''' Most checks keep running after a failure, so several messages can build up, but some cases
  ''' return early. Each message ends in vbCr.
  ''' </summary>
  Function ValidShipment(ByRef r_strError As String) As Boolean
    Dim l_rs As Arrayset = Nothing, l_rsCountOfCustomers As Arrayset = Nothing
    Dim l_blnCACrossBorder As Boolean, l_blnUSACrossBorder As Boolean,
        l_strSQL As String, l_blnIsCACtoCAShip As Boolean

    l_blnIsCACtoCAShip = False : l_blnUSACrossBorder = False : l_blnCACrossBorder = False
    ' The result starts True and is only ever set to False below.
    ValidShipment = True : r_strError = ""

    ' Templates and imports skip the ship-date check, so old template or imported shipments are
    ' not rejected here.
    If (Not IsEditable(Sys, Shipment.ShipDate) And Not Shipment.Template And Not Shipment.Importing) Then
      r_strError = r_strError & "Shipment is more than 2 days old.  Unable to ship" & Chemical.ChemicalTag() & vbCr
      ValidShipment = False
    End If

    If Len(Trim(Shipment.CustomerID)) = 0 And Not Shipment.Template Then
      r_strError = r_strError & "Please Select a Customer" & Chemical.ChemicalTag() & vbCr
      ValidShipment = False
    End If

    ' Only active customers of the current company are counted. If the query fails or returns no
    ' row, no customer error is added.
    If Len(Trim(Shipment.CustomerID)) > 0 And Not Shipment.Template Then
      l_strSQL = "SELECT Count(*) As CountOfCustomers FROM Customers WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND" & _
                 " CustomerID = '" & ApConv(Shipment.CustomerID) & "' AND" &
                 " Inactive = 0"

      If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rsCountOfCustomers) Then
        If Not l_rsCountOfCustomers.IsEmptySet Then
          If l_rsCountOfCustomers.DefField("CountOfCustomers").Value() = 0 Then
            r_strError = r_strError & "Customer does not exist - Please select a valid customer" & Chemical.ChemicalTag() & vbCr
            ValidShipment = False
          End If
        End If
      End If
    End If

    If Shipment.ModeID = 0 Then
      r_strError = r_strError & "Please Select a Transport Mode" & Chemical.ChemicalTag() & vbCr
      ValidShipment = False
    End If

    ' Only RegType 1 shipments reach this block: those marked International or going from Canada
    ' to Canada.
    If (Shipment.RegType = 1 And Shipment.International) Or
       (Shipment.RegType = 1 And Shipment.CompanyCountry = "CANADA" And Shipment.CustomerCountry = "CANADA") Then

      ' Example: company USA and customer CANADA sets only l_blnUSACrossBorder. Company USA,
      ' customer MEXICO and International set leaves all three flags False, which gives the "No
      ' International" exit.
      l_blnUSACrossBorder = (Shipment.CompanyCountry = "USA" And Shipment.CustomerCountry = "CANADA")
      l_blnCACrossBorder = (Shipment.CompanyCountry = "CANADA" And Shipment.CustomerCountry = "USA")
      l_blnIsCACtoCAShip = (Shipment.CompanyCountry = "CANADA" And Shipment.CustomerCountry = "CANADA")

      If l_blnIsCACtoCAShip Then
        ' Exit Function returns False with the messages so far, and skips all mode checks.
        r_strError = r_strError & "Canada to Canada shipments not accepted by 49-CFR" & vbCr : ValidShipment = False
        Exit Function
      ElseIf Not l_blnUSACrossBorder And Not l_blnCACrossBorder Then 'international shipment
        r_strError = r_strError & "No International shipments accepted by 49-CFR" & vbCr : ValidShipment = False
        Exit Function
      End If
    End If 'international shipment

    ' The cross-border flags are set only inside the block above, so this applies only to RegType
    ' 1 US/Canada shipments. Any ModeID other than 5 fails, and the rest of the checks are
    ' skipped.
    If (l_blnUSACrossBorder Or l_blnCACrossBorder) And Not Shipment.ModeID = 5 Then
      r_strError = r_strError & "For US to Canada CFR shipments, Truck/Highway must be used." & vbCr
      ValidShipment = False
    Else
      ' ModeNum 6 or 7 needs EOD book numbers. They come from the user's department row if there
      ' is a department, or else from the company row.
      If (Shipment.ModeNum = 6 Or Shipment.ModeNum = 7) And Not Shipment.Template Then
        '- Input the Transportation Mode correctly
        'check if books/numbers are set on setup
        If Len(Sys.objSecurity.Department) > 0 Then
          l_strSQL = "SELECT EODStart, EODEnd, EODNumber FROM Departments WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND" & _
                     " Department = '" & ApConv(Sys.objSecurity.Department) & "'"
        Else
          l_strSQL = "SELECT EODStart, EODEnd, EODNumber FROM Company WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "'"
        End If

        If Sys.objCommonDB.OpenArraySet(l_strSQL, l_rs) Then
          With l_rs
            If Not .IsEmptySet Then

              If .DefField("EODStart").Value = 0 Or .DefField("EODend").Value = 0 Or .DefField("EODNumber").Value = 0 Then
                ' This assignment replaces, not appends, so any earlier messages are dropped and
                ' only this one is returned.
                r_strError = "Your UPS book numbers are not setup properly!" & Chemical.ChemicalTag() & vbCr
                ValidShipment = False : Exit Function
              End If
            End If
          End With
        End If
      End If 'thrshld mode

      ' On a non-"G" system with the 49-CFR flag, RegType 1 shipments may use only ModeNum 6, 7 or
      ' 8 or ModeID 304. Failing this skips the whole ElseIf chain below.
      If Not Sys.g_strSysType = "G" And Sys.g_bln49CFR And Shipment.RegType = 1 _
         And Not Shipment.ModeNum = 6 And Not Shipment.ModeNum = 7 And Not Shipment.ModeNum = 8 And Not Shipment.ModeID = 304 Then
        r_strError = r_strError & "Only UPS Modes of Transportation Available with your System" & Chemical.ChemicalTag() & vbCr
        ValidShipment = False

      Else 'g sub
        ' The branches form one ElseIf chain, so at most one of these messages is added, and the
        ' order decides which one.
        If Sys.objSecurity.Flags = "UPSINTERFACE" And Len(Trim(Shipment.UserField)) = 0 Then
          r_strError = r_strError & "The Reference ID is required!" & Chemical.ChemicalTag() & vbCr
          ValidShipment = False

        ElseIf Shipment.ModeID = 10 And Len(Trim(Shipment.UserField)) = 0 And Not Shipment.Template _
           And Sys.Value("FEDEXXML") <> "Y" Then
          r_strError = r_strError & GetErrorDesc(Sys, 167, "") & Chemical.ChemicalTag() & vbCr
          ValidShipment = False
        ElseIf Shipment.ModeID = 14 And Not Sys.g_blnCACrossBorder Then
          r_strError = r_strError & GetErrorDesc(Sys, 206, "") & Chemical.ChemicalTag() & vbCr
          ValidShipment = False
          '--------TABLE DRIVEN ERRORS----------
        ElseIf (Shipment.ModeID = 6 Or Shipment.ModeID = 7 Or Shipment.ModeID = 8 Or Shipment.ModeID = 9 Or
               Shipment.ModeID = 16 Or Shipment.ModeID = 17) And
                (Shipment.RegType = 1 And
               ((UCase(Shipment.CompanyCountry) = "USA" And UCase(Shipment.CustomerCountry) = "CANADA") Or
                (UCase(Shipment.CompanyCountry) = "CANADA" And UCase(Shipment.CustomerCountry) = "USA"))) Then
          r_strError = r_strError & GetErrorDesc(Sys, 208, "") & Chemical.ChemicalTag() & vbCr
          ValidShipment = False
        ElseIf Shipment.ModeID = 14 And
               ((UCase(Shipment.CompanyCountry) = "USA" And UCase(Shipment.CustomerCountry) = "USA")) Then
          r_strError = r_strError & GetErrorDesc(Sys, 209, "") & Chemical.ChemicalTag() & vbCr
          ValidShipment = False
        ElseIf (Shipment.ModeNum = 8) And (Not UCase(Shipment.CompanyCountry) = "USA" Or Not UCase(Shipment.CustomerCountry) = "USA") Then
          r_strError = r_strError & GetErrorDesc(Sys, 156, "") & Chemical.ChemicalTag() & vbCr
          ValidShipment = False
        ElseIf Len(Trim(Shipment.CompanyCountry)) = 0 Then
          r_strError = r_strError & GetErrorDesc(Sys, 143, "") & Chemical.ChemicalTag() & vbCr
          ValidShipment = False
        ElseIf Len(Trim(Shipment.CustomerCountry)) = 0 Then
          r_strError = r_strError & GetErrorDesc(Sys, 144, "") & Chemical.ChemicalTag() & vbCr
          ValidShipment = False
        ElseIf Shipment.RegType = 1 And (InStr("USA|CANADA|MEXICO", Shipment.CompanyCountry, vbTextCompare) = 0 Or _
               InStr("USA|CANADA|MEXICO", Shipment.CustomerCountry, vbTextCompare) = 0) Then
          r_strError = r_strError & GetErrorDesc(Sys, 145, "") & Chemical.ChemicalTag() & vbCr
          ValidShipment = False

        ElseIf Not Shipment.ModeNum = 1 And Not Shipment.ModeNum = 2 And Not Shipment.ModeNum = 3 And Not Shipment.ModeNum = 5 _
          And Not Shipment.ModeNum = 7 And Shipment.RegType = 1 _
          And Shipment.CustomerCountry = "USA" And Shipment.CompanyCountry = "USA" And Not Shipment.State = Shipment.CompanyState _
          And Len(Trim(Shipment.State)) > 0 And Len(Trim(Shipment.CompanyState)) > 0 _
          And (InStr("HI|AK|PR", Shipment.State, vbTextCompare) > 0 _
            Or InStr("HI|AK|PR", Shipment.CompanyState, vbTextCompare) > 0) Then

          r_strError = r_strError & "Ground shipments are not allowed using CFR to Hawaii, Alaska, or Puerto Rico!" & Chemical.ChemicalTag() & vbCr
          ValidShipment = False

        End If
      End If 'g sub
    End If 'thrshld mode
  End Function
End Class
