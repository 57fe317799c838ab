' Shows the hazardous-material details for one shipment's FedEx Ground paperwork and runs the
' matching report from it. The caller must set Sys and ShipmentID before showing the form, because
' Load reads the PrintPaperWork row for that shipment through Sys. The Preview and Print buttons
' both record the report's result in RanReport and then close the form.
#Region "Imports Statements"

Imports VB = Microsoft.VisualBasic
Imports CommonDBLayer
Imports CyraFen


#End Region

Public Class frmFedExForm
	Inherits System.Windows.Forms.Form
	
	
	Public Sys As CommonSystem.clsSystem
	
	
	'--FedEx Global Vars
	Public ShipmentID As Long
	
	''' <summary>
	''' Set to False on each Load and then holds the last RunReport result, so it stays False if the
	''' user exits without running a report.
	''' </summary>
	Public RanReport As Boolean
	
#Region "Command Event Handlers"

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click

        '--Exit

        Me.Close()

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click

        HelpFile.ShowHelp(Me, Me.ToolTip1, "", False, False)

    End Sub

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click

        RanReport = RunReport(Me.Sys, "FedExGround", "FedEx Ground", "FedEx Ground", "", "PRINTPAPERWORK.SHIPMENTID = " & Me.ShipmentID, "", "N", "N", "", "", False, False, "", Me.ShipmentID, 0, 0, 0, "", 1)

        Me.Close()

    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim S As String
        Dim ARS As Arrayset = Nothing

        '---code to make the form work with the crystal viewer or not
        S = "SELECT UseCRViewer FROM Company WHERE CompanyID = '" & Replace(CStr(Me.Sys.objSecurity.CompanyID), "'", "''") & "'"
        ' If the lookup fails or no company row is found, the form stays open and no report runs.
        If Not Me.Sys.objCommonDB.OpenArraySet(S, ARS) Then Exit Sub
        If ARS.IsEmptySet Then Exit Sub

        ' The two calls differ only in their twelfth argument: True is passed when UseCRViewer is
        ' 0, and False otherwise.
        If ARS.DefField("UseCRViewer").Value(-1) = 0 Then
            RanReport = RunReport(Me.Sys, "FedExGround", "FedEx Ground", "FedEx Ground", "", "PRINTPAPERWORK.SHIPMENTID = " & Me.ShipmentID, "", "N", "N", "", "", True, False, "", Me.ShipmentID, 0, 0, 0, "", 1)
        Else
            RanReport = RunReport(Me.Sys, "FedExGround", "FedEx Ground", "FedEx Ground", "", "PRINTPAPERWORK.SHIPMENTID = " & Me.ShipmentID, "", "N", "N", "", "", False, False, "", Me.ShipmentID, 0, 0, 0, "", 1)
        End If

        Me.Close()

    End Sub
#End Region

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim S As String

        '--Background Image
        Dim I As Integer
        ' The loop walks backward because adding a label to Image1 removes it from Me.Controls,
        ' which shifts the later indices; a forward loop would skip controls.
        For I = Me.Controls.Count - 1 To 0 Step -1
            '--Add the text labels to the background image
            If TypeOf Me.Controls.Item(I) Is System.Windows.Forms.Label Then
                Image1.Controls.Add(Me.Controls.Item(I))
            End If
        Next

        Dim rsFedExForm As Arrayset = Nothing

        ' This is reset before the query so that an early exit below still leaves it False.
        Me.RanReport = False

        S = "SELECT " & _
        "CompanyFedExNum, " & _
        "EmergencyNum, " & _
        "UPSName, " & _
        "Class, " & _
        "UNNum, " & _
        "PackGroup, " & _
        "UPSBuild, " & _
        "ChemicalWeight, " & _
        "ShippingName, " & _
        "QtyAndUnits, " & _
        "AddBasic, " & _
        "UseNewSubRisk, " & _
        "PackageQty, " & _
        "SubsidiaryLabel, " & _
        "BoxType, " & _
        "OverPacked, " & _
        "OverPackType, " & _
        "DOTName " & _
        "FROM PrintPaperWork " & _
        "WHERE ShipmentID = " & Me.ShipmentID

        If Not Me.Sys.objCommonDB.OpenArraySet(S, rsFedExForm) Then Exit Sub

        With rsFedExForm
            ' With no matching row, the labels keep their designer text.
            If .IsEmptySet Then
                Exit Sub
            End If

            '---customer source information
            Me.lblEmergencyNum.Text = CStr(.DefField("EmergencyNum").Value(-1))
            Me.lblCompanyFedExNum.Text = CStr(.DefField("CompanyFedExNum").Value(-1))
            '--FedEx UPS Name is now DOTName (10/27/14)
            Me.lblUPSName.Text = CStr(.DefField("DOTName").Value(-1))

            '--UPS class
            Me.lblClass.Text = CStr(.DefField("Class").Value(-1))
            ' A non-blank subsidiary label is added in parentheses, so Class "3" with
            ' SubsidiaryLabel "8" shows as "3 (8)".
            If Len(Trim(CStr(.DefField("SubsidiaryLabel").Value(-1)))) > 0 Then
                Me.lblClass.Text = CStr(Me.lblClass.Text) & " (" & CStr(.DefField("SubsidiaryLabel").Value(-1)) & ")"
            End If

            '--UN Number
            Me.lblUNNum.Text = CStr(.DefField("UNNum").Value(-1))

            '--Pack Group
            Me.lblPackGroup.Text = CStr(.DefField("PackGroup").Value(-1))

            '--UPS Build
            Me.lblUPSBuild.Text = CStr(.DefField("UPSBuild").Value(-1))

            '--Weight
            Me.lblWeight.Text = CStr(.DefField("QtyAndUnits").Value(-1))
        End With

    End Sub
End Class
