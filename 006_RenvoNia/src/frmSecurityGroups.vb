''' <summary>
''' Form that lets the user move security groups between an available list and a selected list for
''' the node in NodeNbr, keep a view-only flag per selected group, and write the selection to
''' SecAccess.
''' </summary>
Public Class frmSecurityGroups
    Public objCommonDB As CommonDBLayer.clsCommonDBLayer
    ''' <summary>
    ''' Edit state of the form: "NOACT" when idle and "EDIT" once anything changes. UpdateControls
    ''' enables Save and Cancel only when the state is neither "NOACT" nor "LOAD", and the exit
    ''' handler treats any value other than "NOACT" as unsaved changes.
    ''' </summary>
    Dim strActivity As String
    ''' <summary>
    ''' Backing field for NodeNbr. It must be set before the form loads, because FillGroups queries
    ''' with it.
    ''' </summary>
    Dim lngNodeNbr As Long

    ' Security Group Properties Array
    Const pGRPGROUPNBR As Integer = 0
    Const pGRPVIEWONLY As Integer = 1
    ''' <summary>
    ''' Equal to pGRPVIEWONLY, so arrays sized with it have rows 0 and 1, one for each property.
    ''' </summary>
    Const pGRPMAXCOLS As Integer = 1
    ''' <summary>
    ''' Two-dimensional property table: the first index picks the property (group number or
    ''' view-only flag) and the second picks the group entry. It is Nothing until FillGroups finds
    ''' assigned groups or GetProperties adds one, and every reader checks for that.
    ''' </summary>
    Dim arrGrpProp
    '------------------------------------------------------------------------------------
    '   Fill the Groups Selected and Available Boxes.
    '------------------------------------------------------------------------------------
    Private Sub FillGroups()
        Dim arrData, I, intRefNbr As Integer
        Dim strSQL As String
        Dim vntData As Object

        vntData = Nothing

        ' Get the Available and Selected Groups
        strSQL = "SELECT Field1, Field2 FROM SecGroups WHERE Not Exists " & _
                 "(SELECT * FROM SecAccess WHERE SecAccess.Field2 = " & _
                 "SecGroups.Field1 AND SecAccess.Field1 = '" & _
                 Utility.xx_crypt(NodeNbr) & "')"

        ' Lists the groups that have no SecAccess row for this node. For example, with groups 1, 2
        ' and 3 and one row for group 2, groups 1 and 3 go to the left box. The loop reads the
        ' result as (row, column), with column 0 as the group number and column 1 as the name.
        If objCommonDB.OpenSQL(strSQL, vntData, Nothing, False) Then
            If Not IsNothing(vntData) Then
                ' Determine the Upper Bound of the Recordset
                arrData = UBound(vntData, 1)

                ' Fill the Available Groups List
                For intRefNbr = 0 To arrData
                    ' The group number becomes the item data, which GetProperties and
                    ' SaveSecurityGroups later use as the key for each list item.
                    ctlMultiSelect1.AddItemLeftBox(Utility.xx_uncrypt(Trim(vntData(intRefNbr, 1))), -1, NC(vntData(intRefNbr, 0)))
                Next intRefNbr
            End If

        Else
            MsgBox("Unable to Retrieve Groups!!", MsgBoxStyle.Exclamation, "Error Message")
        End If

        ' Check if the Node has Groups Assigned
        strSQL = "SELECT SecGroups.Field1, SecGroups.Field2, SecAccess.Field3 " & _
                 "FROM SecGroups, SecAccess WHERE " & _
                 "SecGroups.Field1 = SecAccess.Field2 AND " & _
                 "SecAccess.Field1 = '" & Utility.xx_crypt(NodeNbr) & "'"

        ' Joins SecGroups to this node's SecAccess rows to get the groups already assigned, along
        ' with the stored Field3 flag.
        If objCommonDB.OpenSQL(strSQL, vntData, Nothing, False) Then
            If Not IsNothing(vntData) Then
                ' Fill the Selected Groups List
                arrData = UBound(vntData, 1)
                ' One column per assigned group. With three rows, UBound gives 2, so the array has
                ' columns 0 to 2.
                ReDim arrGrpProp(1, arrData)
                For intRefNbr = 0 To arrData
                    ctlMultiSelect1.AddItemRightBox(Trim(Utility.xx_uncrypt(vntData(intRefNbr, 1))), -1, NC(vntData(intRefNbr, 0)))
                    arrGrpProp(pGRPGROUPNBR, intRefNbr) = NC(vntData(intRefNbr, 0))
                    ' Any decoded Field3 other than "Y", including an empty one, is stored as "N".
                    arrGrpProp(pGRPVIEWONLY, intRefNbr) = IIf(Trim(Utility.xx_uncrypt(CC(vntData(intRefNbr, 2)))) = "Y", "Y", "N")
                Next intRefNbr
            End If

        Else
            MsgBox("Unable to Retrieve Groups!!", MsgBoxStyle.Exclamation, "Error Message")
        End If

        ' Update the Properties Button
        cmdProperties.Enabled = (ctlMultiSelect1.RightListCount > 0)
    End Sub
    '------------------------------------------------------------------------------------
    '   Get the Properties of the Selected Group
    '------------------------------------------------------------------------------------
    Private Sub GetProperties()
        ' A new dialog is created on each call; its ViewOnly is set from the stored flag before it
        ' is shown and read back afterwards.
        Dim objGrpProp As New frmGrpProperties
        Dim I, X, Y As Integer

        ' -1 means nothing is selected in the right list.
        If ctlMultiSelect1.RightListIndex > -1 Then
            ' Opening properties counts as an edit, so the form switches to EDIT first, which
            ' enables Save and Cancel.
            If strActivity = "NOACT" Then
                If Not RefreshControls() Then
                    CancelGroup()
                End If
            End If

            ' Checked again because CancelGroup resets the state to "NOACT" when RefreshControls
            ' fails.
            If strActivity <> "NOACT" Then
                With ctlMultiSelect1
                    ' Get the Settings for the Selected Group
                    Y = -1
                    If Not IsNothing(arrGrpProp) Then
                        Y = UBound(arrGrpProp, 2)
                        For X = 0 To Y
                            ' Linear search by group number. If no entry matches, the dialog keeps
                            ' its own default for ViewOnly.
                            If arrGrpProp(pGRPGROUPNBR, X) = .RightItemData(.RightListIndex) Then
                                objGrpProp.ViewOnly = (arrGrpProp(pGRPVIEWONLY, X) = "Y")
                                Exit For
                            End If
                        Next X
                    End If

                    ' Show the Group Properties Form
                    objGrpProp.ShowDialog()

                    ' Update the Properties Array
                    I = -1
                    ' Reuses Y from the first search to find the column to update after the dialog
                    ' closes.
                    If Not IsNothing(arrGrpProp) Then
                        For X = 0 To Y
                            If arrGrpProp(pGRPGROUPNBR, X) = .RightItemData(.RightListIndex) Then
                                I = X
                                Exit For
                            End If
                        Next X
                    End If

                    ' The group has no entry yet, for example one moved over from the left list.
                    ' The array grows by one column, which gets the group number. With columns 0
                    ' to 2 (Y = 2), the new column is 3; with no array (Y = -1), column 0 is
                    ' created.
                    If I = -1 Then
                        If IsNothing(arrGrpProp) Then
                            ReDim arrGrpProp(pGRPMAXCOLS, Y + 1)
                        Else
                            ' Preserve keeps the existing entries. Only the last dimension
                            ' changes, which ReDim Preserve allows.
                            ReDim Preserve arrGrpProp(pGRPMAXCOLS, Y + 1)
                        End If

                        I = UBound(arrGrpProp, 2)
                        arrGrpProp(pGRPGROUPNBR, Y + 1) = .RightItemData(.RightListIndex)
                    End If

                    ' The flag is written whether the entry already existed or was just added.
                    arrGrpProp(pGRPVIEWONLY, I) = IIf(objGrpProp.ViewOnly, "Y", "N")
                End With
            End If

        Else
            MsgBox("Please Select a Group From the Selected Window!!", MsgBoxStyle.Exclamation)
        End If
        objGrpProp = Nothing
    End Sub
    '------------------------------------------------------------------------------------
    ' Save the Security Group
    '------------------------------------------------------------------------------------
    Private Function SaveSecurityGroups() As Boolean
        Dim intMaxItems, I, X, Y As Integer
        Dim strSQL, strViewOnly As String
        Dim fOK As Boolean = True

        With ctlMultiSelect1
            ' Delete all Current Permissions
            strSQL = "DELETE FROM SecAccess WHERE Field1 = '" & Utility.xx_crypt(NodeNbr) & "'"
            ' Saving replaces the node's rows: all are deleted and then one row is inserted per
            ' right-list item. If the delete fails, nothing is inserted.
            If objCommonDB.ExecuteSQL(strSQL) Then
                ' Save the Current items on the right list box
                intMaxItems = CInt(.RightListCount)
                For I = 1 To intMaxItems
                    ' Groups with no entry in arrGrpProp are saved as "N".
                    strViewOnly = "N"
                    If Not IsNothing(arrGrpProp) Then
                        Y = UBound(arrGrpProp, 2)
                        For X = 0 To Y
                            If arrGrpProp(pGRPGROUPNBR, X) = .RightItemData(I) Then
                                strViewOnly = CStr(arrGrpProp(pGRPVIEWONLY, X))
                                Exit For
                            End If
                        Next X
                    End If

                    ' Stores the encrypted node, the group number from the item data, and the
                    ' encrypted flag, in the form FillGroups reads them back.
                    strSQL = "INSERT INTO SecAccess (Field1, Field2, Field3) VALUES ('" & _
                             Utility.xx_crypt(NodeNbr) & "', '" & .RightItemData(I) & "', '" & _
                             Utility.xx_crypt(strViewOnly) & "')"

                    If Not objCommonDB.ExecuteSQL(strSQL) Then
                        MsgBox("Unable to Add Group!!", MsgBoxStyle.Critical, "Error Message")
                        ' Reloads both lists from the database, so they show whatever rows were
                        ' written before the failed insert.
                        CancelGroup()
                        fOK = False
                        Exit For
                    End If
                Next I

            Else
                MsgBox(Err.Description, MsgBoxStyle.OkOnly, "")
                fOK = False
            End If

            ' The state returns to "NOACT" even after a failure, which disables Save and Cancel.
            strActivity = "NOACT"
            UpdateControls()
        End With
        ' cmdext closes the form only when this returns True.
        Return fOK
    End Function
    '------------------------------------------------------------------------------------
    ' Purpose:  With Add or Edit, Cancel gives the user the opportunity to cancel the
    '           Item and requery to the last list
    '------------------------------------------------------------------------------------
    Private Sub CancelGroup()
        With ctlMultiSelect1
            strActivity = "NOACT"
            UpdateControls()
            .ClearAll()
            ' Cleared before FillGroups, which recreates the array only when assigned groups
            ' exist. Without this, entries for the old selection would remain.
            arrGrpProp = Nothing
            FillGroups()
        End With
    End Sub
    Private Sub cmdext(sender As System.Object, e As System.EventArgs) Handles cmdExit.Click
        Dim intReply As Integer = 0

        ' Prompts only when there are unsaved changes. Yes saves and closes only if the save
        ' succeeds, No discards and closes, and Cancel leaves the form open.
        If strActivity <> "NOACT" Then
            intReply = MsgBox("Do you wish to save your changes?", _
                       MsgBoxStyle.YesNoCancel, "System Message")

            ' MsgBoxResult and DialogResult share their numeric values (Yes = 6, No = 7), so the
            ' comparison works across the two enums.
            If intReply = DialogResult.Yes Then
                ' Save the Record
                If SaveSecurityGroups() Then
                    Me.Close()
                End If

            ElseIf intReply = DialogResult.No Then
                CancelGroup()
                Me.Close()
            End If

        Else
            Me.Close()
        End If
    End Sub
    '------------------------------------------------------------------------------------
    ' UpdateControls
    '       Updates Critical Controls
    '------------------------------------------------------------------------------------
    Private Sub UpdateControls()
        ' Update the Save Button
        cmdSave.Enabled = (strActivity <> "NOACT") And (strActivity <> "LOAD")
        cmdCancel.Enabled = (strActivity <> "NOACT") And (strActivity <> "LOAD")
        ' Update the Properties Button
        cmdProperties.Enabled = (ctlMultiSelect1.RightListCount > 0)
    End Sub
    '------------------------------------------------------------------------------------
    ' RefreshControls
    '       Sets the form controls for editing
    '------------------------------------------------------------------------------------
    Private Function RefreshControls() As Boolean
        Dim fOK As Boolean = True

        If fOK Then
            ' EDIT makes UpdateControls enable Save and Cancel.
            strActivity = "EDIT"
            UpdateControls()
        Else
            MsgBox("Record Locked by Another User!!" & vbCr & _
                   "Try Again Later...")
        End If
        Return fOK
    End Function
    Private Sub ctlMultiSelect1_Change() Handles ctlMultiSelect1.Change
        ' Only the first change while idle enters edit mode; later changes find the state already
        ' set.
        If strActivity = "NOACT" Then
            If Not RefreshControls() Then
                CancelGroup()
            End If
        End If
    End Sub
    ''' <summary>
    ''' After xx_crypt, this value is SecAccess.Field1 in every query on this form.
    ''' </summary>
    Public Property NodeNbr() As Long
        Get
            NodeNbr = lngNodeNbr
        End Get
        Set(ByVal NewNodeNbr As Long)
            lngNodeNbr = NewNodeNbr
        End Set
    End Property

    Private Sub ctlMultiSelect1_DblClickRightBox() Handles ctlMultiSelect1.DblClickRightBox
        GetProperties()
    End Sub

    ''' <summary>
    ''' Starts idle with no property table, then loads both lists for the current NodeNbr.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        strActivity = "NOACT"
        arrGrpProp = Nothing
        FillGroups()
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        CancelGroup()
    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        ' The result is ignored here and the form stays open either way.
        SaveSecurityGroups()
    End Sub

    Private Sub cmdProperties_Click(sender As System.Object, e As System.EventArgs) Handles cmdProperties.Click
        GetProperties()
    End Sub
End Class
