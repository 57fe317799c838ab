Imports CommonDBLayer

''' <summary>
''' A daily certification (Certification row): the report it prints and the shipments it covers.
''' Set Sys and CertID, then call Init.
''' </summary>
Public Class clsCert

    Public Sys As CommonSystem.clsSystem
    Public CertID As Integer
    Public RegType As Integer
    Public RegAll As Boolean
    Public ModeID As Long
    Public Title As String = ""
    Public ReportName As String = ""
    Public UPSGroundOnly As Boolean
    Public UPSAirOnly As Boolean
    ''' <summary>Shipments of this certification: a condition on Shipments columns.</summary>
    Public WhereSQL As String = ""
    ''' <summary>The same condition on the PrintPaperWork view.</summary>
    Public WhereSQL2 As String = ""

    ''' <summary>3 for a FedEx certification (ModeID 10), 1 UPS ground only, 2 UPS air only, else 0.</summary>
    Public ReadOnly Property UPSType() As Integer
        Get
            Return IIf(ModeID = 10, 3, IIf(UPSGroundOnly, 1, IIf(UPSAirOnly, 2, 0)))
        End Get
    End Property

    Public Sub Init()
        Dim rs As Arrayset = Nothing
        Dim strWhere As String

        If Sys.objCommonDB.OpenArraySet("SELECT * FROM Certification WHERE CertID = ?", rs, CertID) AndAlso Not rs.IsEmptySet Then
            RegType = NC(rs.DefField("RegType").Value(-1))
            RegAll = NC(rs.DefField("RegAll").Value(-1)) <> 0
            ModeID = NC(rs.DefField("ModeID").Value(-1))
            Title = CC(rs.DefField("CertName").Value(-1))
            ReportName = CC(rs.DefField("ReportName").Value(-1))
        End If

        strWhere = SQLParams("CertID = ? AND CompanyID = ?", CertID, Sys.objSecurity.CompanyID)
        If Len(Sys.objSecurity.Department) > 0 Then strWhere = strWhere & SQLParams(" AND Department = ?", Sys.objSecurity.Department)
        If UPSGroundOnly Or UPSAirOnly Then strWhere = strWhere & SQLParams(" AND ModeID IN (SELECT ModeID FROM Modes WHERE ModeNum = ?)", IIf(UPSGroundOnly, 6, 7))
        WhereSQL = strWhere
        WhereSQL2 = "PrintPaperWork.ShipmentID IN (SELECT ShipmentID FROM Shipments WHERE " & strWhere & ")"
    End Sub

End Class
