' A wizard step for an explosive hazardous shipment that shows the chemical's UN number, material,
' class and packing group, then offers the pack methods that the Explosive table lists for that UN
' number. The pack methods are matched to NewExplosive rows, and the packing details of the
' selected method are shown. Sys and ValidShip must be set before the form loads, because
' Form_Load reads both. Closing tells the caller what happened through the public flags:
' OK2Continue for Next, BackOne for Back, and neither for Cancel. When no packing data is found,
' the load only raises m_blnUnloadMe, and the Activated handler then leaves the screen as if Next
' had been pressed.
Imports CommonDBLayer

Public Class frmShipWizExplosive
	Inherits System.Windows.Forms.Form
	
	Public Sys As CommonSystem.clsSystem
	''' <summary>
	''' Cleared in Form_Load and set True only by cmdNext_Click, so a Cancel or a Back leaves it
	''' False.
	''' </summary>
	Public OK2Continue As Boolean
	''' <summary>
	''' Set by cmdBack_Click but never cleared in this form, so the caller owns resetting it between
	''' steps.
	''' </summary>
	Public BackOne As Boolean
	
	Public ValidShip As clsValidShip
    ''' <summary>
    ''' Raised by Form_Load when either lookup finds nothing. Form_Activate then calls
    ''' cmdNext_Click, which skips the screen with OK2Continue True.
    ''' </summary>
    Private m_blnUnloadMe As Boolean

    '**********************************************************************
    '**  Name: cmdBack_Click
    '**  Description: Backup to the Mode Selection Screen
    '**  Calling Syntax: Call cmdBack_Click(cmdBack, New System.EventArgs())
    '**
    '**********************************************************************
    Private Sub cmdBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBack.Click
        'Signals to the main shipping cycle to backup one step in the cycle
        BackOne = True
        Me.Close()
    End Sub
	
	'**********************************************************************
	'**  Name: cmdCancel_Click
	'**  Description: Cancel current package.
	'**  Calling Syntax: Call cmdCancel_click(cmdCancel, New System.EventArgs())
	'**
	'**********************************************************************
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' A Yes answer closes the form with both flags untouched, which the caller reads as a
        ' cancel.
        If MsgBox("Are you Sure You Want to Cancel This Package!", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Cancel Package") = MsgBoxResult.Yes Then
            Me.Close()
        End If
	End Sub
	
	'**********************************************************************
	'**  Name: cmdHelp_Click
	'**  Description: Show context sensitive help for this screen.
	'**  Calling Syntax: Call cmdHelp_click(cmdHelp, New System.EventArgs())
	'**
	'**********************************************************************
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        Call HelpFile.ShowHelp(Me, ToolTip1, "1052", False, False)
    End Sub
	
	'**********************************************************************
	'**  Name: cmdNext_Click
	'**  Description: Accept this screen and continue to the next screen.
	'**  Calling Syntax: Call cmdNext_click(cmdNext, New System.EventArgs())
	'**
	'**********************************************************************
    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click
		
        OK2Continue = True
        Me.Close()
		
	End Sub
	

    ''' <summary>
    ''' This runs on every activation, but once the flag is set the first call closes the form.
    ''' </summary>
    Private Sub Form_Activate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If m_blnUnloadMe Then
            cmdNext_Click(eventSender, eventArgs)
        End If
    End Sub

    '**********************************************************************
    '**  Name: Form_Load
    '**  Description: Initialize form screen fields.
    '**  Calling Syntax: Call Form_Load(Me, New System.EventArgs())
    '**
    '**********************************************************************
    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim strSQL As String
        Dim rsPacking As Arrayset = Nothing
        Dim rsExplosive As Arrayset = Nothing
        Dim strPackMethod As String
        Dim strList As String
        Dim s() As String
        Dim Cnt As Integer

        m_blnUnloadMe = False

        lblTitle.Text = lblTitle.Text & " (" & ValidShip.Shipment.RegDescript & ")"

        OK2Continue = False

        'Get UN number from existing package, to display for information only
        lblUNNum.Text = ValidShip.Chemical.UNNum
        lblMaterial.Text = ValidShip.Chemical.Material

        lblClass.Text = BuildClass(ValidShip.Chemical.ClassDOT, ValidShip.Chemical.Subsidiary1, ValidShip.Chemical.Subsidiary2)
        lblPkGroup.Text = ValidShip.Chemical.PKGroup

        lstPackMethod.Items.Clear()

        ' Single quotes are doubled so the value stays one SQL literal; for example, O'X becomes
        ' 'O''X'.
        strSQL = "SELECT PackMethod FROM Explosive WHERE Explosive.UNNum = '" & Replace(ValidShip.Chemical.UNNum, "'", "''") & "'"
        If Not Sys.objHazCommonDB.OpenArraySet(strSQL, rsPacking) OrElse rsPacking.IsEmptySet Then
            m_blnUnloadMe = True
            Exit Sub
        End If
        'Get the Pack Method code
        strPackMethod = CStr(rsPacking.DefField("PackMethod").Value(-1))
        If Len(Trim(strPackMethod)) <= 0 Then
            'Cannot locate the packing method
            m_blnUnloadMe = True
        Else
            strList = strPackMethod
            ' The stored codes are separated by spaces. For example, "1A 2B" becomes the IN list
            ' '1A','2B'. Two spaces in a row give an empty entry, which becomes '' in the list.
            s = strList.Split(Chr(32))
            strPackMethod = ""
            For Cnt = 0 To UBound(s)
                If Cnt > 0 Then
                    strPackMethod = strPackMethod & ","
                End If
                strPackMethod = strPackMethod & "'" & Replace(s(Cnt), "'", "''") & "'"
            Next
            strSQL = "SELECT NewExplosive.PackMethod, NewExplosive.Packing, NewExplosive.OuterRec, NewExplosive.InnerRec, NewExplosive.Intermediate" & " FROM NewExplosive WHERE PackMethod IN (" & strPackMethod & ")"
            If Not Sys.objHazCommonDB.OpenArraySet(strSQL, rsExplosive) OrElse rsExplosive.IsEmptySet Then
                'Required PackMethod missing from NewExplosive table, terminate screen after load
                m_blnUnloadMe = True
            Else
                ' The text boxes are filled from the row read here before the list is built, so
                ' they show data even if no item ends up selected.
                txtPacking.Text = CStr(rsExplosive.DefField("Packing").Value(-1))
                txtInnerRec.Text = CStr(rsExplosive.DefField("InnerRec").Value(-1))
                txtOuterRec.Text = CStr(rsExplosive.DefField("OuterRec").Value(-1))
                txtIntermediate.Text = CStr(rsExplosive.DefField("Intermediate").Value(-1))

                With rsExplosive
                    While Not .EOF
                        ' One list entry is added per NewExplosive row, so a method that has
                        ' several rows is listed more than once.
                        lstPackMethod.Items.Add(rsExplosive.DefField("PackMethod").Value(-1))
                        .MoveNext()
                    End While
                End With
                ' Setting the index raises SelectedIndexChanged, which queries again for the first
                ' listed method and refills the text boxes.
                lstPackMethod.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' This looks up the selected method on its own. If the query fails or returns no rows, the
    ''' text boxes keep their previous values.
    ''' </summary>
    Private Sub lstPackMethod_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles lstPackMethod.SelectedIndexChanged
        
        Dim strSql As String
        Dim rsExplosive As Arrayset = Nothing

        ' Only the first matching row is shown, even when one method has several rows.
        strSql = "SELECT NewExplosive.PackMethod, NewExplosive.Packing, NewExplosive.OuterRec, NewExplosive.InnerRec, NewExplosive.Intermediate" _
               & " FROM NewExplosive WHERE PackMethod = '" & Replace(CStr(lstPackMethod.SelectedItem), "'", "''") & "'"

        If Sys.objHazCommonDB.OpenArraySet(strSql, rsExplosive) Then
            If Not rsExplosive.IsEmptySet Then
                txtPacking.Text = CStr(rsExplosive.DefField("Packing").Value(-1))
                txtInnerRec.Text = CStr(rsExplosive.DefField("InnerRec").Value(-1))
                txtOuterRec.Text = CStr(rsExplosive.DefField("OuterRec").Value(-1))
                txtIntermediate.Text = CStr(rsExplosive.DefField("Intermediate").Value(-1))
            End If
        End If
        
    End Sub
End Class
