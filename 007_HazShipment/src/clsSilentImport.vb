' Runs one shipment import with no user interface. The caller sets the public login, department
' and ImportNum fields, calls ImportShipment, then reads ShipmentID or the Interface error fields.
' ImportShipment builds a clsSystem with its database connections and logs the user in. It then
' loads company configuration and checks the company registration and two activation flags. Only
' then does it pass ImportNum to SilentShipmentImport.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class clsSilentImport


    Private Sys As CommonSystem.clsSystem
    Public UserID As String
    Public Password As String
    Public CompanyID As String
    Public Department As String
    Public RegType As RegTypeType
    Public ImportNum As Long
    Public ShipmentID As Long

    ''' <summary>
    ''' These three fields report failures to the caller; the number and line are filled only when
    ''' the import itself returns 0.
    ''' </summary>
    Public InterfaceErrorNumber As Long
    Public InterfaceLineNumber As Long
    Public InterfaceErrorDescription As String

    Public Enum RegTypeType
        CFR = 1
        IATA = 2
        IMO = 3
    End Enum

    Public Function ImportShipment() As Boolean

        Dim strErrMesg As String
        Dim rsTemp As CommonDBLayer.Arrayset
        Dim lngReturn As Integer
        Dim strShortMesg As String
        Dim blnLine1 As Boolean
        Dim strRegistration As String
        Dim strSQL As String


        strErrMesg = ""
        rsTemp = Nothing
        strShortMesg = ""
        ImportShipment = True

        Err.Clear()


        ' Reset on every call so a reused instance never reports an earlier call's error; -1
        ' remains when a login or activation check fails.
        InterfaceErrorNumber = -1
        InterfaceLineNumber = 0
        InterfaceErrorDescription = ""

        'Set the common system object
        Sys = New CommonSystem.clsSystem
        HazShipperCommon.SetCommonDBConnection(Sys, Sys.objCommonDB, Sys.objRefCommonDB, True)

        'Create the security object and log in
        Sys.objSecurity = New CommonSystem.clsSecurity
        Sys.objSecurity.objCommonDB = Sys.objCommonDB
        'Login to the system
        If Not LogUserIn(Sys.objCommonDB, Sys.objSecurity, UserID, Password, CompanyID, strErrMesg, False, False) Then
            InterfaceErrorDescription = strErrMesg
            ImportShipment = False
            Exit Function
        End If

        Sys.objSecurity.Department = Department

        ' Load global settings
        Sys.LoadHazCompanyConfiguration()

        ' Doubling single quotes keeps a quote inside the company ID from ending the SQL string
        ' literal.
        strSQL = "SELECT Registration FROM Company WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
        If Sys.objCommonDB.OpenArraySet(strSQL, rsTemp) Then
            With rsTemp
                ' If the query fails or finds no company row, the registration check is skipped
                ' and the import goes on.
                If Not .IsEmptySet Then

                    strRegistration = .DefField("Registration").Value
                    If Not HazShipperCommon.ValidRegistration(Sys, strRegistration, lngReturn, strShortMesg, blnLine1, strErrMesg, Sys.objSecurity.CompanyID) Then
                        InterfaceErrorDescription = strErrMesg
                        ImportShipment = False
                        Sys.objCommonDB.CloseConnection()
                        Exit Function
                    End If

                End If
            End With
        End If

        ' The general interface flag is tested first, so its message is reported when both flags
        ' are off.
        If Not Sys.g_blnInterface Then
            InterfaceErrorDescription = "This machine has not been activated for the Haz-Shipper Interface!"
            ImportShipment = False
            Sys.objCommonDB.CloseConnection()
            Exit Function
        End If


        If Not Sys.g_blnSilentInterface Then
            InterfaceErrorDescription = "This machine has not been activated for the Haz-Shipper Silent Interface!"
            ImportShipment = False
            Sys.objCommonDB.CloseConnection()
            Exit Function
        End If

        ' A ShipmentID of 0 means failure; the details are read back from the HazError values
        ' stored on Sys.
        ShipmentID = HazShipperCommonAll.SilentShipmentImport(Sys, ImportNum, strErrMesg, True, "")
        If ShipmentID = 0 Then
            ImportShipment = False
            InterfaceErrorNumber = CLng(Utility.NC(Sys.Value("HazErrorNumber")))
            InterfaceLineNumber = CLng(Utility.NC(Sys.Value("HazErrorLineNumber")))
            InterfaceErrorDescription = Sys.Value("HazErrorDescription")
        End If

        ' Errors during cleanup are ignored so closing connections cannot raise after the result
        ' is set.
        On Error Resume Next

        Sys.objCommonDB.CloseConnection()
        Sys.objRefCommonDB.CloseConnection()
        Sys.objSecurity = Nothing
        Sys.objCommonDB = Nothing
        Sys.objRefCommonDB = Nothing
        Sys = Nothing

        On Error GoTo 0

    End Function

End Class
