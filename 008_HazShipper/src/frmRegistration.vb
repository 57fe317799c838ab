''' <summary>
''' Shown by ShowRegistration after each login (demo, 30 days or less left, or an invalid registration) and from
''' the Registration menu. It shows the days left and takes a new registration number, which only counts when
''' ValidRegistration accepts it; it is then stored in Company. Closed without a valid registration, the program ends.
''' </summary>
Public Class frmRegistration
    Inherits System.Windows.Forms.Form

    Public Registration As String
    Public NumDaysLeft As Integer
    Public Enabled_AddSiteLic As Boolean
    Public Changed As Boolean
    Public Valid As Boolean
    Private Refused As Boolean

    Public WithEvents lblDaysLeft As New Label With {.Location = New Point(12, 12), .Size = New Size(360, 36)}
    Public WithEvents lblSiteReg As New Label With {.Location = New Point(12, 50), .Size = New Size(360, 18), .Text = "Site License Registration", .Visible = False}
    Public WithEvents lblRegistration As New Label With {.Location = New Point(12, 72), .AutoSize = True, .Text = "Registration #:"}
    Public WithEvents txtRegistration As New TextBox With {.Location = New Point(12, 92), .Size = New Size(360, 20)}
    Public WithEvents cmdRegister As New Button With {.Location = New Point(184, 124), .Size = New Size(90, 25), .Text = "&Register"}
    Public WithEvents cmdClose As New Button With {.Location = New Point(282, 124), .Size = New Size(90, 25), .Text = "&Close"}

    Public Sub New()
        MyBase.New()
        Me.Text = "Haz-Shipper Registration"
        Me.ClientSize = New Size(384, 160)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Controls.AddRange(New Control() {lblDaysLeft, lblSiteReg, lblRegistration, txtRegistration, cmdRegister, cmdClose})
        Me.AcceptButton = cmdRegister
    End Sub

    ''' <summary>
    ''' Checks the registration stored for the company, as the login did; this also sets the licence flags again.
    ''' </summary>
    Private Function StoredRegistrationValid(ByRef r_strErrors As String) As Boolean
        Dim ars As Arrayset = Nothing
        Dim strStored As String = "", intDays As Integer, strName As String = "", blnWrite As Boolean

        If ProjectMain.Sys.objCommonDB.OpenArraySet("SELECT Registration FROM Company WHERE CompanyID = ?", ars, ProjectMain.objSecurity.CompanyID) Then
            If Not ars.IsEmptySet Then strStored = CC(ars.DefField("Registration").Value(-1))
        End If
        Return Len(Trim(strStored)) > 0 AndAlso ValidRegistration(ProjectMain.Sys, strStored, intDays, strName, blnWrite, r_strErrors, ProjectMain.objSecurity.CompanyID)
    End Function

    Private Sub frmRegistration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim strErrors As String = ""

        If Registration = "DEMO" Then
            lblDaysLeft.Text = "Haz-Shipper DEMO: " & NumDaysLeft & " day(s) left." & vbCrLf & "Enter your registration # to register Haz-Shipper."
        ElseIf StoredRegistrationValid(strErrors) Then
            lblDaysLeft.Text = "Your registration expires in " & NumDaysLeft & " day(s)."
            txtRegistration.Text = Registration
        Else
            lblDaysLeft.Text = IIf(Len(strErrors) > 0, strErrors, "Invalid Registration #!") & vbCrLf & "Enter a valid registration # to continue."
            txtRegistration.Text = Registration
        End If
    End Sub

    Private Sub cmdRegister_Click(sender As Object, e As EventArgs) Handles cmdRegister.Click
        Dim strRegistration As String = Trim(txtRegistration.Text)
        Dim intDays As Integer, strName As String = "", blnWrite As Boolean, strErrors As String = ""

        If Len(strRegistration) = 0 OrElse Not ValidRegistration(ProjectMain.Sys, strRegistration, intDays, strName, blnWrite, strErrors, ProjectMain.objSecurity.CompanyID) Then
            MsgBox(IIf(Len(strErrors) > 0, strErrors, "Invalid Registration #!"), MsgBoxStyle.Exclamation, "Haz-Shipper")
            Refused = True
            Exit Sub
        End If
        ProjectMain.Sys.objCommonDB.ExecuteSQL("UPDATE Company SET Registration = ? WHERE CompanyID = ?", strRegistration, ProjectMain.objSecurity.CompanyID)
        Changed = True
        NumDaysLeft = intDays
        MsgBox("Haz-Shipper is registered: " & intDays & " day(s) left.", MsgBoxStyle.Information, "Haz-Shipper")
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Without a new registration, where the login found the stored one invalid or a number was refused, the stored
    ''' one is checked again, which also undoes the flags of the refused number; the program ends when it does not pass.
    ''' </summary>
    Private Sub frmRegistration_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Not Changed AndAlso (Refused OrElse Not Valid) AndAlso Not StoredRegistrationValid("") Then
            g_blnKillApplication = True
            VBP_ExitSystem()
        End If
    End Sub

End Class
