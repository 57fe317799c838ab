' Runs a fixed seven-screen first-time setup wizard. A position counter indexes parallel title and
' text arrays, and Back and Next step it by one. SetPosition then updates the labels, the buttons
' and which editor is visible. Screens 1 to 4 host an embedded reference control that ResetScreen
' rebuilds for a per-screen table number, filtered to the current company, and Back and Next save
' that control first and stay put if the save fails. The employees screen opens a separate
' user-maintenance dialog instead, and the reference control's events are forwarded to
' ScreenWizardCode together with the shared Sys object.
Option Compare Text
Option Strict Off
Option Explicit On

Imports HazShipper
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

Namespace Global.VelsaRia
Public Class frmStartupWizard
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Titles and body texts indexed by the screen constants below; Form_Load sizes them to hold
    ''' indices 0 to 6.
    ''' </summary>
    Private m_arrTitle() As String
    Private m_arrText() As String
    ''' <summary>
    ''' Current screen index, from 0 (welcome) to pMAXSCREENS; only Back and Next change it, one
    ''' step at a time.
    ''' </summary>
    Private m_intPos As Integer

    ''' <summary>
    ''' Screen indices serve both as array positions and as Select Case labels in SetPosition; they
    ''' must stay consecutive from 0 because navigation adds or subtracts one.
    ''' </summary>
    Private Const pWELCOME As Integer = 0
    Private Const pCOMPANY As Integer = 1
    Private Const pCOMPANYDEFAULT As Integer = 2
    Private Const pUPS As Integer = 3
    Private Const pFEDEX As Integer = 4
    Private Const pEMPLOYEES As Integer = 5
    Private Const pENDING As Integer = 6
    ''' <summary>
    ''' Last reachable screen; it equals pENDING, so arriving at the ending screen disables Next and
    ''' turns Exit into Finish.
    ''' </summary>
    Private Const pMAXSCREENS As Integer = 6

    ''' <summary>
    ''' Win32 API that blocks or unblocks drawing of the window whose handle is passed.
    ''' </summary>
    Private Declare Function LockWindowUpdate Lib "USER32" (ByVal hwndLock As IntPtr) As Boolean

    ''' <summary>
    ''' Switches the form between busy and ready: wait cursor and disabled navigation when False,
    ''' default cursor and enabled controls when True. DoEvents lets the new cursor and enabled
    ''' state show before the caller goes on.
    ''' </summary>
    Private Sub SetScreen(ByVal v_blnEnable As Boolean)

        If v_blnEnable Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Else
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        End If

        cmdNext.Enabled = v_blnEnable
        cmdBack.Enabled = v_blnEnable
        cmdExit.Enabled = v_blnEnable

        Me.Enabled = v_blnEnable
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens the user-maintenance screen wizard modally for the logged-in company. New records get
    ''' COMPANYID defaulted to that company, and the where clause limits the list to its users.
    ''' </summary>
    Private Sub cmdEmployees_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdEmployees.Click
        Dim objFrmSW As New frmSW(Sys)
        Dim objNewDefaults As TorviLin.DefFields

        objNewDefaults = New TorviLin.DefFields

        With objFrmSW
            objNewDefaults.Add("COMPANYID", Sys.objSecurity.CompanyID, "")
            .objNewDefaults = objNewDefaults
            ' Single quotes in the company ID are doubled so the value stays one SQL literal, e.g.
            ' A'B becomes 'A''B'.
            .WhereClause = "SecUsers.CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
            ' The SELVAVIK flag switches the user screen to table 63 instead of 4.
            If (InStr(objSecurity.Flags, "SELVAVIK", CompareMethod.Text) > 0) Then
                .TableNumber = 63
            Else
                .TableNumber = 4
            End If
            .Text = "Users"
            .ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here
            ' once the dialog returns.
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Forwards the reference control's Load event, passing the table number, defaults and title
    ''' together with the where clause taken from the init object.
    ''' </summary>
    Private Sub ctlReference1_Load(ByRef v_lngTableNumber As Long, ByRef r_objNewDefaults As TorviLin.DefFields, ByRef r_Title As String, ByRef r_objSWInit As TorviLin.clsSWInit, ByRef r_colCustomMergeFields As Collection) Handles ctlReference1.Load
        ScreenWizardCode.SWLoad(Sys, v_lngTableNumber, r_objNewDefaults, r_objSWInit.WhereClause, r_Title)
    End Sub

    Private Sub Form_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load


        ' An upper bound of 6 gives seven slots, one for each screen constant 0 through 6.
        ReDim m_arrTitle(6)
        ReDim m_arrText(6)

        m_arrTitle(pWELCOME) = "Welcome to the VelsaRia Startup Wizard!"
        m_arrText(pWELCOME) = "As a First Time user, you can use this Wizard to setup VelsaRia. " & vbNewLine & _
                              "You will be provided with the options to perform one or more of the following:" & vbNewLine & _
                              vbNewLine & _
                              "    a.  Enter your Company name and Address." & vbNewLine & _
                              "    b.  Enter all default information for your company." & vbNewLine & _
                              "    c.  Setup UPS shipping information (if shipping by UPS)." & vbNewLine & _
                              "    d.  Setup FedEx shipping information (if shipping by FedEx)." & vbNewLine & _
                              "    e.  Add all Employees." & vbNewLine & _
                              vbNewLine & _
                              "You can perform one or more of these steps, as needed.  You can Exit from this Wizard at any time." & vbNewLine
        m_arrTitle(pCOMPANY) = "Enter Company Location"
        m_arrText(pCOMPANY) = "Enter your company location information.  This information will appear on the paperwork, 3D Box, or any Certification."
        m_arrTitle(pCOMPANYDEFAULT) = "Setup Default Company Information"
        m_arrText(pCOMPANYDEFAULT) = "Setup all VelsaRia company default information."
        m_arrTitle(pUPS) = "UPS Shipping Information"
        m_arrText(pUPS) = "Setup UPS Shipping Information.  If you do not know your assigned UPS book numbers, please call VelsaRia at (555) 555-0100 to obtain them. " & vbNewLine & _
                          vbNewLine & _
                          vbNewLine & _
                          vbNewLine & _
                          vbNewLine & _
                          vbNewLine & _
                          vbNewLine & _
                          vbNewLine & _
                          vbNewLine & _
                          vbNewLine & _
                          vbNewLine & _
                          vbNewLine & _
                          vbNewLine & _
                          vbNewLine & _
                          vbNewLine & _
                          "If you ship UPS then fill out the above boxes then press ""Next >""." & vbNewLine & _
                          "If you do not ship UPS then press ""Next >""."

        m_arrTitle(pFEDEX) = "FedEx Shipping Information"
        m_arrText(pFEDEX) = vbNewLine & _
                            "Setup FedEx Shipping Information." & vbNewLine & _
                            vbNewLine & _
                            vbNewLine & _
                            vbNewLine & _
                            vbNewLine & _
                            vbNewLine & _
                            vbNewLine & _
                            vbNewLine & _
                            vbNewLine & _
                            vbNewLine & _
                            vbNewLine & _
                            vbNewLine & _
                            vbNewLine & _
                            vbNewLine & _
                            vbNewLine & _
                            "If you ship FedEx then fill out the above boxes then press ""Next >""." & vbNewLine & _
                            "If you do not ship FedEx then press ""Next >""."
        m_arrTitle(pEMPLOYEES) = "Create Employees"
        m_arrText(pEMPLOYEES) = "VelsaRia provides an integrated security module that allows you to define user access to the various system features as Administrators, Users, and Templates only. Security is specified at the group level, for each available menu and feature.  If you need help adding employees then click on the help icon (top right of your screen)."
        m_arrTitle(pENDING) = "Startup Wizard Complete"
        m_arrText(pENDING) = "This concludes the Startup Wizard." & vbNewLine & _
                             vbNewLine & _
                             "We hope that you enjoy using VelsaRia." & vbNewLine & _
                             vbNewLine & _
                             "We are available to support you in any way we can.  Please refer to the ""Contact Information"" and ""Technical Support"" chapters in the On-line Help or Printed Documentation for additional details on our support policies and on how to contact us."

        ' Starts on the welcome screen by setting the labels directly rather than through
        ' SetPosition. Back is disabled because there is no earlier screen.
        m_intPos = 0
        lblTitle.Text = m_arrTitle(m_intPos)
        lblText.Text = m_arrText(m_intPos)
        cmdBack.Enabled = False

    End Sub

    ''' <summary>
    ''' Rebuilds the embedded reference control for the given table number. It reinitialises the
    ''' control, hands over the DB type and database objects, and limits it to the current company's
    ''' row in form-only wizard mode. Properties are assigned before InitReference, and the
    ''' calculated size is read only after it.
    ''' </summary>
    Private Sub ResetScreen(ByVal v_lngTableNumber As Integer)

        ' Suspends the main window's layout while the reference control is rebuilt. It must
        ' always be paired with the resume below.
        g_mdiMain.SuspendLayout()

        With ctlReference1
            .InitControls()
            .intDBType = Sys.DBType
            .objCommonDB = objCommonDB
            .objRefCommonDB = objRefCommonDB
            .FormOnly = True
            .WhereClause = "Company.CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
            .UseSWFields = True
            .UseAsWizard = True
            .UseQueryBuilder = Sys.g_blnQueryBuilder
            .TableNumber = v_lngTableNumber
            .InitReference()
            .Width = .CalcWidth
            .Height = .CalcHeight
            .ResizeControl(0, 0)
            ' The container grows to the control's right and bottom edges plus 4, e.g. a control
            ' 300 wide at Left 0 gives a picRef 304 wide.
            picRef.Width = ctlReference1.Width + ctlReference1.Left + 4
            picRef.Height = ctlReference1.Height + ctlReference1.Top + 4
        End With

        ' Resumes the layout so the window is laid out again.
        g_mdiMain.ResumeLayout()
        ' Lets the rebuilt control paint before the caller continues.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shows screen v_intPos. Back is enabled above 0 and Next below pMAXSCREENS, and Exit reads
    ''' Finish only on the last screen. E.g. position 6 gives Back on, Next off and the caption
    ''' Finish, while position 0 gives Back off.
    ''' </summary>
    Private Sub SetPosition(ByVal v_intPos As Integer)

        cmdBack.Enabled = (v_intPos > pWELCOME)
        cmdNext.Enabled = (v_intPos < pMAXSCREENS)
        cmdExit.Text = IIf(v_intPos = pMAXSCREENS, "&Finish", "&Exit")

        Application.DoEvents()

        lblTitle.Text = m_arrTitle(v_intPos)
        lblText.Text = m_arrText(v_intPos)

        ' Both optional areas are hidden first so each screen shows only what its case turns back
        ' on; the welcome and ending screens show neither.
        picRef.Visible = False
        cmdEmployees.Visible = False

        ' Screens 1 to 4 each load a different table number into the reference control; screen 5
        ' shows only the Employees button.
        Select Case v_intPos
            Case pWELCOME
            Case pCOMPANY
                picRef.Visible = True
                ResetScreen(53)
            Case pCOMPANYDEFAULT
                picRef.Visible = True
                ResetScreen(54)
            Case pUPS
                picRef.Visible = True
                ResetScreen(55)
            Case pFEDEX
                picRef.Visible = True
                ResetScreen(56)
            Case pEMPLOYEES
                cmdEmployees.Visible = True
        End Select

        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Forwards new-record setup; the replicate flag is not passed on.
    ''' </summary>
    Private Sub ctlReference1_BeforeNew(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByVal v_blnReplicate As Boolean) Handles ctlReference1.BeforeNew
        ScreenWizardCode.SWBeforeNew(Sys, lngTableNumber, r_objSW)
    End Sub

    Private Sub ctlReference1_ButtonClick(ByVal lngTableNumber As Long, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW) Handles ctlReference1.ButtonClick
        ScreenWizardCode.SWButtonClick(Sys, lngTableNumber, strColumnName, r_objSW, "", Nothing, Nothing, False)
    End Sub

    Private Sub ctlReference1_JustAfterSave(ByVal lngTableNumber As Long, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String) Handles ctlReference1.JustAfterSave
        ScreenWizardCode.SWJustAfterSave(Sys, lngTableNumber, r_objSW, strActivity)
    End Sub

    ''' <summary>
    ''' Forwards the pre-delete event with the ByRef bolOK2Delete flag; the parent table number is
    ''' not forwarded.
    ''' </summary>
    Private Sub ctlReference1_JustBeforeDelete(ByVal lngTableNumber As Long, ByVal strFieldKey As Object, ByVal strKey As String, ByRef bolOK2Delete As Boolean, ByVal v_lngParentTableNumber As Long) Handles ctlReference1.JustBeforeDelete
        ScreenWizardCode.SWJustBeforeDelete(Sys, lngTableNumber, strFieldKey, strKey, bolOK2Delete)
    End Sub

    ''' <summary>
    ''' Forwards recalculation; strActivity is not passed on.
    ''' </summary>
    Private Sub ctlReference1_ReCalc(ByVal lngTableNumber As Long, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW, ByVal strActivity As String) Handles ctlReference1.ReCalc
        ScreenWizardCode.SWReCalc(Sys, lngTableNumber, bolCheckAll, strColumnName, r_objSW)
    End Sub

    ''' <summary>
    ''' Forwards validation with the ByRef bolValid flag; strActivity is not passed on.
    ''' </summary>
    Private Sub ctlReference1_ValidInput(ByVal lngTableNumber As Long, ByVal bolCheckAll As Boolean, ByVal strColumnName As String, ByRef r_objSW As TorviLin.clsSW, ByRef bolValid As Boolean, ByVal strActivity As String) Handles ctlReference1.ValidInput
        ScreenWizardCode.SWValidInput(Sys, lngTableNumber, bolCheckAll, strColumnName, r_objSW, bolValid)
    End Sub

    ''' <summary>
    ''' On screens that show the reference control, the current record is saved first. If the save
    ''' fails, the position stays unchanged. Back is disabled on screen 0, so the index cannot drop
    ''' below zero.
    ''' </summary>
    Private Sub cmdBack_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdBack.Click
        If picRef.Visible Then
            If Not ctlReference1.SaveReference() Then Exit Sub
        End If

        m_intPos = m_intPos - 1
        SetPosition(m_intPos)
    End Sub

    ''' <summary>
    ''' Follows the same save-then-move rule as Back. Next is disabled on the last screen, which
    ''' keeps m_intPos within the arrays' upper bound of 6.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdNext.Click
        If picRef.Visible Then
            If ctlReference1.SaveReference() = False Then Exit Sub
        End If

        m_intPos = m_intPos + 1
        SetPosition(m_intPos)
    End Sub

    ''' <summary>
    ''' On the last screen Exit is captioned Finish and closes after a thank-you message. On any
    ''' other screen the user must answer Yes to close, and No keeps the wizard open. This path does
    ''' not call SaveReference.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdExit.Click
        Dim strMessage As String

        If m_intPos = pMAXSCREENS Then
            strMessage = "This Concludes the VelsaRia Startup Wizard." & vbNewLine & _
                         vbNewLine & _
                         "Thank you for choosing VelsaRia!"
            MsgBox(strMessage, MsgBoxStyle.Exclamation, "VelsaRia Startup Wizard")
            Me.Close()
        Else
            strMessage = "The VelsaRia Startup Wizard has not finished the initialization of VelsaRia." & vbNewLine & _
                         vbNewLine & _
                         "Are you sure you want to close the wizard?"
            ' MsgBoxStyle flags are combined by adding them, giving Yes and No buttons with a
            ' question icon.
            If (MsgBox(strMessage, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "VelsaRia Startup Wizard")) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub

End Class
End Namespace
