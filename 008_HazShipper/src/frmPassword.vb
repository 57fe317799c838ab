' Wraps a password control in a login form. Load gives the control the caller's database and
' security objects and checks the Company table to decide whether a company ID field appears. On
' exit, a successful login installs the control's objects in ProjectMain.Sys and then loads
' company configuration.
Option Explicit On 
Public Class frmPassword
    ''' <summary>
    ''' Read by the caller after the form closes.
    ''' </summary>
    Public LoginSucceeded As Boolean
    ''' <summary>
    ''' These must be set before the form loads, since Load queries through objCommonDB.
    ''' </summary>
    Public objCommonDB As CommonDBLayer.clsCommonDBLayer
    Public objRefCommonDB As CommonDBLayer.clsCommonDBLayer
    Public objSecurity As CommonSystem.clsSecurity

    Private Sub ctlPassword1_CommandExit() Handles ctlPassword1.CommandExit
        LoginSucceeded = ctlPassword1.LoginSucceeded
        If LoginSucceeded Then
            objCommonDB = ctlPassword1.objCommonDB
            objSecurity = ctlPassword1.objSecurity
            ProjectMain.Sys.objSecurity = ctlPassword1.objSecurity
            ' The security object is pointed at the signed-in database before
            ' LoadHazCompanyConfiguration runs.
            objSecurity.objCommonDB = ctlPassword1.objCommonDB
            ProjectMain.Sys.objSecurity.objCommonDB = ctlPassword1.objCommonDB
            ProjectMain.Sys.LoadHazCompanyConfiguration()
        End If
        Me.Close()
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Sets the value of the product version
        lblVersion.Text = Trim$("27.09")

        lblDateTime.Text = Format(Now, "General Date")

        With ctlPassword1
            .objCommonDB = objCommonDB
            .objRefCommonDB = objRefCommonDB
            .objSecurity = objSecurity
            .AddUserIfDoesNotExist = False
            .DBType = ProjectMain.Sys.DBType
            .DefaultAdminID = "ADMIN"
            .DefaultAdminPassword = "DEFAULT_ADMIN_PASSWORD"
            Dim Signal As Boolean = False
            Dim sSQL As String = "SELECT CompanyID FROM Company"
            Dim objArrayset As CommonDBLayer.Arrayset = Nothing
            ' If the query fails, Signal stays false and CompanyID is left unset. When the count
            ' is zero, the control takes the stored company ID, and a blank ID is replaced by
            ' 'DEFAULT' in both the table and the control.
            If objCommonDB.OpenArraySet(sSQL, objArrayset) Then
                If objArrayset.ArrayCount > 0 Then
                    Signal = True
                ElseIf objArrayset.ArrayCount = 0 Then
                    .CompanyID = objArrayset.DefField("CompanyID").Value(-1)
                    If Len(Trim$(objArrayset.DefField("CompanyID").Value(-1))) = 0 Then
                        sSQL = "UPDATE Company SET CompanyID = 'DEFAULT'"
                        objCommonDB.ExecuteSQL(sSQL)
                        .CompanyID = "DEFAULT"
                    End If
                End If
            End If

            .ShowCompanyID = Signal
            ' With the company field hidden, the frame, form and control each shrink by 24, and
            ' the date label moves up by 24 to close the gap.
            If Not Signal Then
                fraPassword.Height = fraPassword.Height - 24
                Me.Height = Me.Height - 24
                .Height = .Height - 24
                lblDateTime.Top = lblDateTime.Top - 24
            End If
        End With
    End Sub

    ''' <summary>
    ''' Keeps the shown time current on each tick.
    ''' </summary>
    Private Sub Timer1_Timer(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lblDateTime.Text = Format(Now, "General Date")
    End Sub

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

End Class
