Imports CommonDBLayer
Imports VBP_MultiSelect
Imports CyleNix
Imports System.ComponentModel
Imports CommonSystem

Public Class ctlSecurityTree

#Region "Interface Text"

    Public Event CommandExit()

#End Region

    Public objCommonDB As clsCommonDBLayer
    Public objRefCommonDB As clsCommonDBLayer

    'Build this control to administrate security

#Region "Local Declarations"

    Public objSecurity As clsSecurity
    Public Redraw As Boolean

    Public TreeType As String 'Could be Form , Report, Menu

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Builds a text key for a tree node from a numeric short code. The remainder mod 26 picks one
    ''' letter with Chr(64 + remainder), and that letter is repeated once more for each whole 26 in
    ''' the code. For example, 3 gives "C", 27 (remainder 1, quotient 1) gives "AA" and 53 gives
    ''' "AAA". A code that divides evenly by 26 has remainder 0, so its letter is Chr(64).
    ''' </summary>
    Private Function ConvertKey(ByVal lngKey As Long) As String
        Dim i As Integer
        Dim intCountDiviser As Integer
        Dim lngRemainder As Integer

        lngRemainder = lngKey Mod 26
        ' Int after floating division floors the quotient, so 51 / 26 = 1.96 gives 1.
        intCountDiviser = Int(lngKey / 26)

        Dim strBase As String = Chr(64 + lngRemainder)
        ConvertKey = strBase

        For i = 1 To intCountDiviser

            ConvertKey = ConvertKey & strBase

        Next

    End Function

    ''' <summary>
    ''' Appending "" turns Nothing into an empty string, and each single quote is doubled so the
    ''' value can sit inside a quoted SQL literal.
    ''' </summary>
    Private Function SqlText(ByVal objValue As Object) As String
        SqlText = Replace(objValue & "", "'", "''")
    End Function

    ''' <summary>
    ''' Removes every descendant of lngParent depth first, but not lngParent itself, which
    ''' DeleteNode removes afterwards. Children are found by matching field2 (the encrypted parent
    ''' code). Each child's own children are deleted before its SecAccess rows and then its SecNodes
    ''' row. Failures are raised as errors rather than shown to the user, so the caller must catch
    ''' them.
    ''' </summary>
    Private Sub DeleteAllChildNodes(ByVal lngParent As Long)

        Dim arrChild As Object = Nothing
        Dim i As Integer, intCount As Integer
        Dim strSQL As String

        strSQL = "SELECT field1 FROM SecNodes WHERE field2 = '" & SqlText(xx_crypt(lngParent)) & "'"

        If objCommonDB.OpenSQL(strSQL, arrChild, Nothing, False) = False Then
            Err.Raise(vbObjectError + 1, , "Unable to read child nodes")
        Else

            If IsNothing(arrChild) = False Then

                ' UBound on the two-dimensional result gives the last row index, so rows run from
                ' 0 to intCount.
                intCount = UBound(arrChild)

                For i = 0 To intCount
                    ' The stored code is still encrypted. It is decrypted to a number for the
                    ' recursive call, while the DELETE statements below reuse the encrypted text
                    ' as it was read.
                    Call DeleteAllChildNodes(Val(xx_uncrypt(arrChild(i, 0))))

                    strSQL = "DELETE FROM SecAccess WHERE field1 = '" & SqlText(arrChild(i, 0)) & "'"
                    If objCommonDB.ExecuteSQL(strSQL) = False Then Err.Raise(vbObjectError + 1, , "Unable to delete child node")

                    strSQL = "DELETE FROM SecNodes WHERE field1 = '" & SqlText(arrChild(i, 0)) & "'"
                    If objCommonDB.ExecuteSQL(strSQL) = False Then Err.Raise(vbObjectError + 1, , "Unable to delete child node")

                Next

            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the group dialog for the selected node. The node number is taken from the node's Tag,
    ''' not from its tree key. Without a selection only a warning is shown.
    ''' </summary>
    Public Sub ModifyGroups()

        Dim frmTemp As frmSecurityGroups
        Dim nodCurrent As TreeNode
        frmTemp = New frmSecurityGroups

        If IsNothing(treeSecurity.SelectedNode) = False Then
            nodCurrent = treeSecurity.SelectedNode
            With frmTemp

                .objCommonDB = objCommonDB
                .lblTitle.Text = "Select Groups for " & nodCurrent.Text
                .NodeNbr = UnConvertKey(nodCurrent.Tag)
                .ShowDialog()
            End With
        Else
            MsgBox("Please Select a Security Node!!", MsgBoxStyle.Exclamation, "Error")
        End If

        nodCurrent = Nothing
        frmTemp = Nothing

    End Sub

    ''' <summary>
    ''' Only converts the Tag value with CLng. It does not reverse ConvertKey; the lettered tree key
    ''' is never read back.
    ''' </summary>
    Private Function UnConvertKey(ByVal strKey As String) As Long
        UnConvertKey = CLng(strKey)
    End Function

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Rebuilds the tree from the SecNodes rows whose field5 matches the encrypted TreeType. It
    ''' returns False only when the query fails. Columns 0 and 1 (parent code and own code) are
    ''' decrypted to numbers, and 2 and 3 (title and description) to text. Rows with parent 0 become
    ''' roots. Every other row is hung under its parent by AddNode2Tree. The caller must set
    ''' objSecurity and objCommonDB before calling.
    ''' </summary>
    Public Function InitTree() As Boolean
        Dim arrSecurity As Object = Nothing

        ' This comparison is case-sensitive, unlike the UCase check further down. Any user other
        ' than exactly SECADMIN loses the add, delete and edit buttons.
        If objSecurity.UserID <> "SECADMIN" Then
            toolAddChildNode.Visible = False
            toolDeleteNode.Visible = False
            toolOpenNode.Visible = False
        End If

        Dim strSQL As String
        Dim i As Integer
        Dim j As Integer
        Dim intCount As Integer
        Dim intCol As Integer

        InitTree = True

        ' Redraw is reset here and set True again by the add, edit and delete methods, so a host
        ' can tell whether the tree changed since the last load.
        Redraw = False
        treeSecurity.Nodes.Clear()

        strSQL = "SELECT field2, field1, field3, field4, field10 As SortOrder FROM SecNodes WHERE field5 = '" & SqlText(xx_crypt(TreeType)) & "' ORDER BY field6"

        If objCommonDB.OpenSQL(strSQL, arrSecurity, Nothing, False) = False Then
            InitTree = False
        Else

            If IsNothing(arrSecurity) = False Then

                intCount = UBound(arrSecurity)
                ' Only indices 0 to 3 are decrypted. The SortOrder column at index 4 is stored as
                ' a plain number, as the INSERT statements write it.
                intCol = 3

                '-----DECRYPT DATA-----
                For i = 0 To intCount
                    For j = 0 To intCol
                        If j = 0 Or j = 1 Then
                            arrSecurity(i, j) = Val(xx_uncrypt(arrSecurity(i, j)))
                        Else
                            arrSecurity(i, j) = xx_uncrypt(arrSecurity(i, j))
                        End If
                    Next
                Next
                '-----------------------

                arrSecurity = ArraySort(arrSecurity, 0, 4)

                Dim nodCurrent As TreeNode

                For i = 0 To intCount

                    ' A parent code of 0 marks a root, matching the encrypted 0 that AddNode
                    ' writes for root nodes.
                    If arrSecurity(i, 0) = 0 Then
                        nodCurrent = treeSecurity.Nodes.Add(ConvertKey(CLng(arrSecurity(i, 1))), CStr(arrSecurity(i, 2)))
                        nodCurrent.Tag = arrSecurity(i, 1)
                    Else
                        'UCase must me used to load objects
                        'The only user modifying nodes is the administrator, whose password is hardcoded here

                        If UCase(arrSecurity(i, 2)) <> "ADMIN MAINTENANCE" Or (UCase(objSecurity.UserID) = "SECADMIN" And UCase(objSecurity.Password) = "<ADMIN_PASSWORD>") Then
                            ' A child is attached only if its parent node is already in the tree.
                            ' A parent row must therefore come before its children in the sorted
                            ' array, or the child is not shown. Titles other than ADMIN
                            ' MAINTENANCE are always added. Nodes with that title (any case) need
                            ' the SECADMIN user and the password tested above.
                            Call AddNode2Tree(treeSecurity.Nodes, arrSecurity, i)
                        End If

                    End If

                Next

            End If

        End If

    End Function

    ''' <summary>
    ''' Searches the collection depth first for a node whose Tag equals the row's parent code, and
    ''' adds the row there. At each level the search descends into a node's children before moving
    ''' on to that node's later siblings. Exit For stops only the current level once a match is
    ''' added.
    ''' </summary>
    Private Sub AddNode2Tree(ByRef r_objNodes As System.Windows.Forms.TreeNodeCollection, ByVal arrSecurity As Object, ByVal intRow As Integer)

        Dim i As Integer
        Dim objNodeNew As TreeNode
        Dim objNode As TreeNode

        For i = 0 To r_objNodes.Count - 1

            objNode = r_objNodes(i)

            If objNode.Tag = arrSecurity(intRow, 0) Then
                objNodeNew = objNode.Nodes.Add(ConvertKey(CLng(arrSecurity(intRow, 1))), CStr(arrSecurity(intRow, 2)))
                objNodeNew.Tag = arrSecurity(intRow, 1)
                Exit For
            Else
                If objNode.Nodes.Count > 0 Then Call AddNode2Tree(objNode.Nodes, arrSecurity, intRow)
            End If
        Next

    End Sub


    ''' <summary>
    ''' Asks for the node details in frmText and does nothing unless the dialog was confirmed. The
    ''' new short code and the field6 order are each one more than the highest found across all
    ''' SecNodes rows, whatever their tree type. For example, codes 1, 4 and 7 give 8, and an empty
    ''' table gives 1 for both. A root gets parent 0 with shortcut and sort order 0. A child takes
    ''' its parent from the selected node's Tag, and its shortcut and order from the dialog.
    ''' </summary>
    Public Sub AddNode(ByVal bolRoot As Boolean)

        Dim frmTemp As frmText  'the form used to retreive the text
        Dim arrSecurity As Object = Nothing
        Dim i As Integer, intCount As Integer
        Dim nodCurrent As TreeNode = Nothing  'if nothing, then root
        Dim lngNewNode_ShortCode As Long
        Dim lngMaxNode_SortOrder As Long
        Dim lngTemp As Long
        Dim nodNew As TreeNode
        Dim strSQL As String

        frmTemp = New frmText

        With frmTemp
            .objCommonDB = objCommonDB
            .objRefCommonDB = objRefCommonDB
            .Text = "Add" & IIf(bolRoot = True, " Root ", " ") & "Security Node"
            .cmdOK.Text = "Add"
            .ShowDialog()
        End With

        If frmTemp.bolButtonClicked = True Then

            strSQL = "SELECT field1, field6 FROM SecNodes"

            If objCommonDB.OpenSQL(strSQL, arrSecurity, Nothing, False) = False Then
                GoTo UnResolvedError
            Else

                If IsNothing(arrSecurity) Then
                    lngMaxNode_SortOrder = 1
                    lngNewNode_ShortCode = 1
                Else
                    lngMaxNode_SortOrder = 0
                    lngNewNode_ShortCode = 1

                    'Find the Max Short Code
                    intCount = UBound(arrSecurity)
                    For i = 0 To intCount
                        lngTemp = Val(xx_uncrypt(arrSecurity(i, 0)))
                        If lngNewNode_ShortCode < lngTemp Then lngNewNode_ShortCode = lngTemp
                        ' field6 is compared without decryption because inserts store it as a
                        ' plain number.
                        If lngMaxNode_SortOrder < NC(arrSecurity(i, 1)) Then lngMaxNode_SortOrder = CLng(NC(arrSecurity(i, 1)))
                    Next

                    lngNewNode_ShortCode = lngNewNode_ShortCode + 1
                    lngMaxNode_SortOrder = lngMaxNode_SortOrder + 1
                End If

                If bolRoot = True Then 'set the parent = 0
                    strSQL = "INSERT INTO SecNodes (field1, field2, field3, field4, field5, field6, field7, field8, field9, field10) VALUES ('" & SqlText(xx_crypt(lngNewNode_ShortCode)) & "', '" & SqlText(xx_crypt(0)) & "', '" & SqlText(xx_crypt(frmTemp.strTitle)) & "', '" & SqlText(xx_crypt(frmTemp.strDescript)) & "', '" & SqlText(xx_crypt(TreeType)) & "', " & lngMaxNode_SortOrder & ", " & frmTemp.intTab_LinkID & ", " & frmTemp.intBeginGroup & ", " & 0 & ", " & 0 & " )"
                    If objCommonDB.ExecuteSQL(strSQL) = False Then GoTo UnResolvedError
                    ' The key comes from ConvertKey, and the Tag keeps the numeric code that
                    ' EditNode, DeleteNode and ModifyGroups read back.
                    nodNew = treeSecurity.Nodes.Add(ConvertKey(lngNewNode_ShortCode), frmTemp.strTitle)
                    nodNew.Tag = lngNewNode_ShortCode
                Else
                    If IsNothing(treeSecurity.SelectedNode) = False Then
                        nodCurrent = treeSecurity.SelectedNode
                        strSQL = "INSERT INTO SecNodes (field1, field2, field3, field4, field5, field6, Field7, Field8, Field9, field10) VALUES ('" & SqlText(xx_crypt(lngNewNode_ShortCode)) & "', '" & SqlText(xx_crypt(nodCurrent.Tag)) & "', '" & SqlText(xx_crypt(frmTemp.strTitle)) & "', '" & SqlText(xx_crypt(frmTemp.strDescript)) & "', '" & SqlText(xx_crypt(TreeType)) & "', " & lngMaxNode_SortOrder & ", " & frmTemp.intTab_LinkID & ", " & frmTemp.intBeginGroup & ", " & Val(frmTemp.intShortCut) & ", " & frmTemp.intSortOrder & ")"
                        If objCommonDB.ExecuteSQL(strSQL) = False Then GoTo UnResolvedError
                        nodNew = nodCurrent.Nodes.Add(ConvertKey(lngNewNode_ShortCode), frmTemp.strTitle)
                        nodNew.Tag = lngNewNode_ShortCode
                    Else
                        MsgBox("Please Select a Security Node!!", MsgBoxStyle.Exclamation, "Error")
                    End If
                End If

                Redraw = True

            End If

        End If

        frmTemp = Nothing
        nodNew = Nothing

' Keeps the normal path from falling into the error handler below.
Exit Sub
UnResolvedError:
        MsgBox("Unable to add a new node due to the following reason!!" & vbCr & Err.Description, MsgBoxStyle.Critical, "Data Error")

        frmTemp = Nothing
        nodNew = Nothing

    End Sub

    ''' <summary>
    ''' Loads the selected node's row by its decrypted Tag code. Title and description are
    ''' encrypted; the link, begin-group, shortcut and order columns are plain numbers. These values
    ''' fill frmText. On confirmation, the node text is changed in the tree first, and then the row
    ''' is updated with the dialog's values.
    ''' </summary>
    Private Sub EditNode()

        Dim frmTemp As frmText
        Dim arrSecurity As Object = Nothing
        Dim nodCurrent As TreeNode
        Dim strSQL As String

        frmTemp = New frmText

        If IsNothing(treeSecurity.SelectedNode) = False Then
            nodCurrent = treeSecurity.SelectedNode

            strSQL = "SELECT field3, field4, Field7, Field8, Field9, Field10 FROM SecNodes WHERE field1 = '" & SqlText(xx_crypt(UnConvertKey(nodCurrent.Tag))) & "'"

            If objCommonDB.OpenSQL(strSQL, arrSecurity, Nothing, False) = False Then
                GoTo UnResolvedError
            Else
                If IsNothing(arrSecurity) = False Then
                    With frmTemp
                        .objCommonDB = objCommonDB
                        .objRefCommonDB = objRefCommonDB
                        .Text = "Edit Security Node"
                        .cmdOK.Text = "Update"
                        .txtTitle.Text = xx_uncrypt(arrSecurity(0, 0))
                        .txtDescript.Text = xx_uncrypt(arrSecurity(0, 1))
                        ' Any non-zero field8 value checks the begin-group box.
                        .chkBeginGroup.Checked = Not (NC(arrSecurity(0, 3)) = 0)
                        .intTab_LinkID = NC(arrSecurity(0, 2))
                        .intShortCut = NC(arrSecurity(0, 4))
                        .intOrder.Value = NC(arrSecurity(0, 5))
                        .ShowDialog()
                    End With

                    If frmTemp.bolButtonClicked = True Then
                        nodCurrent.Text = frmTemp.strTitle
                        strSQL = "UPDATE SecNodes SET field3 = '" & SqlText(xx_crypt(frmTemp.strTitle)) & "', field4 = '" & SqlText(xx_crypt(frmTemp.strDescript)) & "', field7 = " & frmTemp.intTab_LinkID & ", field8 = " & frmTemp.intBeginGroup & ", field9 = " & Val(frmTemp.intShortCut) & ", field10 = " & Val(frmTemp.intSortOrder) & " WHERE field1 = '" & SqlText(xx_crypt(UnConvertKey(nodCurrent.Tag))) & "'"
                        If objCommonDB.ExecuteSQL(strSQL) = False Then GoTo UnResolvedError

                        Redraw = True
                    End If

                End If
            End If
        Else
            MsgBox("Please Select a Security Node!!", MsgBoxStyle.Exclamation, "Error")
        End If

        frmTemp = Nothing
        nodCurrent = Nothing

Exit Sub
UnResolvedError:
        MsgBox("Unable to edit node due to the following reason!!" & vbCr & Err.Description, MsgBoxStyle.Critical, "Data Error")

        frmTemp = Nothing
        nodCurrent = Nothing
    End Sub

    ''' <summary>
    ''' Deletes the selected node after a Yes answer. Descendants go first through
    ''' DeleteAllChildNodes; its raised errors are caught and routed to the message below. Then the
    ''' node's own SecAccess and SecNodes rows are deleted. Removing the TreeNode last also removes
    ''' its displayed subtree.
    ''' </summary>
    Public Sub DeleteNode()

        Dim frmTemp As frmText
        Dim nodCurrent As TreeNode
        Dim strSQL As String

        frmTemp = New frmText

        If IsNothing(treeSecurity.SelectedNode) = False Then
            nodCurrent = treeSecurity.SelectedNode
            If MsgBox("Delete " & nodCurrent.Text & "!!", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Delete") = MsgBoxResult.Yes Then
                Try
                    ' Any exception from the recursive delete jumps to the error message, and the
                    ' node's own rows are left in place.
                    Call DeleteAllChildNodes(UnConvertKey(nodCurrent.Tag))
                Catch ex As Exception
                    GoTo UnResolvedError
                End Try

                strSQL = "DELETE FROM SecAccess WHERE field1 = '" & SqlText(xx_crypt(UnConvertKey(nodCurrent.Tag))) & "'"
                If objCommonDB.ExecuteSQL(strSQL) = False Then GoTo UnResolvedError

                strSQL = "DELETE FROM SecNodes WHERE field1 = '" & SqlText(xx_crypt(UnConvertKey(nodCurrent.Tag))) & "'"
                If objCommonDB.ExecuteSQL(strSQL) = False Then GoTo UnResolvedError

                nodCurrent.Remove()
                Redraw = True
            End If
        End If

        Exit Sub
UnResolvedError:
        MsgBox("Unable to delete node due to the following reason!!" & vbCr & Err.Description, MsgBoxStyle.Critical, "Data Error")

    End Sub

#End Region

    ''' <summary>
    ''' Adds a child under the selected node.
    ''' </summary>
    Private Sub mnuAddChildNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddChildNode.Click
        Call AddNode(False)
    End Sub

    ''' <summary>
    ''' Adds a root node, which needs no selection.
    ''' </summary>
    Private Sub mnuAddRootNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddRootNode.Click
        Call AddNode(True)
    End Sub

    ''' <summary>
    ''' Editing is reached only through this button, which InitTree hides for users other than
    ''' SECADMIN.
    ''' </summary>
    Private Sub toolOpenNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolOpenNode.Click
        Call EditNode()
    End Sub

    Private Sub toolDeleteNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolDeleteNode.Click
        Call DeleteNode()
    End Sub

    Private Sub toolModifyGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolModifyGroups.Click
        Call ModifyGroups()
    End Sub

    ''' <summary>
    ''' Leaves it to the host to react to the exit request.
    ''' </summary>
    Private Sub toolExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolExit.Click
        RaiseEvent CommandExit()
    End Sub

    ''' <summary>
    ''' TreeType starts as MENU, so InitTree loads menu nodes unless the host changes TreeType
    ''' first.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call..
        TreeType = "MENU"

    End Sub

    ''' <summary>
    ''' Keeps the tree directly below ToolStrip1 and leaves 26 pixels at the bottom. For example, a
    ''' 300-pixel-high control with a 25-pixel toolbar gives a 249-pixel tree. Both the height and
    ''' the width are kept from going negative.
    ''' </summary>
    Private Sub ctlSecurityTree_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize

        With treeSecurity
            .Top = ToolStrip1.Height
            .Left = 0
            .Height = IIf(Me.Height - 26 - ToolStrip1.Height >= 0, Me.Height - 26 - ToolStrip1.Height, 0)
            .Width = IIf(Me.Width >= 0, Me.Width, 0)
        End With

    End Sub

End Class
