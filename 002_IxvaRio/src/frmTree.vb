Partial Public Class frmTree

    Public objCommonDB As CommonDBLayer.clsCommonDBLayer   ' Handle to the commondb object to query for data
    Public TableName As String                      ' Name of the table
    Public DefWhereClause As String                 ' Additional where clause
    Public Value As String                          ' Returns the Value as the only field in the view
    Public ItemSelected As Boolean                  ' Item has been selected
    ' > Fields Info Array (arrDefinitions) <
    ' 0-Column Name
    ' 1-Column Size
    ' 2-Screen Label
    ' 3-Column Type
    ' 4-Column Encryption
    ' 5-IsChild
    ' 6-Column Uppercase
    ' 7-Column Default Value
    ' 8-Column Order
    ' 9-Column Custom Format
    ' 10-Branch Column
    ' 11-Lookup Table Info Column
    ' 12-Parent Column
    ' 13-Child Column
    ' 14-Display Node Column
    Private Const pDEFCNAME As Integer = 0
    Private Const pDEFCSIZE As Integer = 1
    Private Const pDEFSLABEL As Integer = 2
    Private Const pDEFCTYPE As Integer = 3
    Private Const pDEFENCRYPT As Integer = 4
    Private Const pDEFCOL2BIND As Integer = 5
    Private Const pDEFCUCASE As Integer = 6
    Private Const pDEFDEFAULT As Integer = 7
    Private Const pDEFORDER As Integer = 8
    Private Const pDEFCUSTOMFORMAT As Integer = 9
    Private Const pDEFBRANCHCOL As Integer = 10
    Private Const pDEFLINKTABLENAME As Integer = 11
    Private Const pDEFLINKCNAME As Integer = 12
    Private Const pDEFLINKDISPLAYCNAME As Integer = 13
    Private Const pDEFDISPNODE As Integer = 14
    ''' <summary>
    ''' This is the highest index of the second dimension, not a count.
    ''' </summary>
    Private Const pDEFMAXCOLS As Integer = 14
    ''' <summary>
    ''' Rows are fields and columns are the pDEF indexes; UBound on it gives the last field row.
    ''' </summary>
    Public arrDefinitions As Object                  ' Notice: Arrays cannot be null, so catch NOT IsNothing exceptions
    ' Fields Number Values. For DB Numeric fields (Some versions of DB2 for instance).
    Private Const pACCESS As Integer = 0
    ''' <summary>
    ''' FillTree tests these values as the literals 0 and 1 (and 3, MySQL); any other type uses SQL
    ''' Server syntax.
    ''' </summary>
    Private Const pSQLSERVER As Integer = 2
    Private Const pORACLE As Integer = 1
    Public intDBType As Integer

    ''' <summary>
    ''' ItemSelected is reset on each load, so closing the form without a leaf click leaves it
    ''' False.
    ''' </summary>
    Private Sub frmTree_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initialized values
        ItemSelected = False

        ' Fill tree
        FillTree()
        ' Sizes the tree to the form, since the tree starts at its designer bounds.
        frmTree_Resize(sender, e)
    End Sub

    Private Sub FillTree()
        Dim lngTotal As Integer, lngLoop As Integer
        Dim rsTevLbUpCol As CommonDBLayer.Arrayset = Nothing
        Dim blnEMPTY As Boolean
        Dim strColOrd As String, strDescription As String
        Dim strTempColumnValue As String = ""
        Dim strBranchCol As String, strTree2 As String
        Dim node As TreeNode
        Dim strNodes As String, strTree1 As String, strSQLCommand As String
        Dim strWhere As String

        ' Initialized
        strColOrd = ""
        blnEMPTY = False

        ' Main WHERE clause.
        strWhere = ""

        ' Set up the WHERE clause to be applied.
        ' Loop thru fields values (array).
        lngTotal = UBound(arrDefinitions)
        ' Every row whose default is not Nothing adds "column = value AND ". Two defaults give
        ' "WHERE A = 'x' AND B = 3 ".
        For lngLoop = 0 To lngTotal
            ' If the default value is not nothing then add this to the where clause.
            ' Modified 8/13/03 tenia de ser Default and not Default Value !

            If Not IsNothing(arrDefinitions(lngLoop, pDEFDEFAULT)) Then
                ' Adding column name.
                strWhere = strWhere & arrDefinitions(lngLoop, pDEFCNAME) & " = "

                Select Case arrDefinitions(lngLoop, pDEFCTYPE)

                    Case "C", "M"
                        strWhere = strWhere & "'" & Utility.ApConv(arrDefinitions(lngLoop, pDEFDEFAULT)) & "'"
                    Case "D"
                        strWhere = strWhere & Utility.SQLDate(intDBType, arrDefinitions(lngLoop, pDEFDEFAULT), Nothing)      'Date Values convert "#" to SQL Char
                    Case "N", "S", "A"
                        strWhere = strWhere & arrDefinitions(lngLoop, pDEFDEFAULT)                                  'Numeric Values don't do anything but convert
                    Case "B" 'Double
                        ' Type B values that are not numeric are quoted as text.
                        If IsNumeric(arrDefinitions(lngLoop, pDEFDEFAULT)) Then
                            strWhere = strWhere & arrDefinitions(lngLoop, pDEFDEFAULT)
                        Else
                            strWhere = strWhere & "'" & Utility.ApConv(arrDefinitions(lngLoop, pDEFDEFAULT)) & "'"
                        End If
                End Select

                ' Adding operator.
                strWhere = strWhere & " AND "
            End If
        Next

        ' Deleting extra AND operator.
        If strWhere <> "" Then strWhere = "WHERE " & Strings.Left(strWhere, Len(strWhere) - 5) & " "

        ' Adding additional WHERE clause given.
        If Len(Trim(DefWhereClause)) > 0 Then
            ' strWhere ends with a space when defaults exist, hence the Trim. The extra clause is
            ' added without parentheses.
            If Len(Trim(strWhere)) = 0 Then
                strWhere = "WHERE " & DefWhereClause
            Else
                strWhere = strWhere & " AND " & DefWhereClause
            End If
        End If

        ' *****************************************************
        ' 1st Part of the tree
        ' *****************************************************
        ' Build the nodes query
        strNodes = ""
        strBranchCol = ""
        ' For columns fields values assign appropriate Table Aliases letters.
        ' Loop thru fields values (array).
        lngTotal = UBound(arrDefinitions)
        For lngLoop = 0 To lngTotal
            If Utility.CC(arrDefinitions(lngLoop, pDEFBRANCHCOL)) = "Y" Then
                ' Save the branch column. The point at which one level becomes the next
                strBranchCol = arrDefinitions(lngLoop, pDEFCNAME)
                ' Depending on the field define the SELECT clause of the NODES query

                If arrDefinitions(lngLoop, pDEFCTYPE) = "D" Then
                    ' Dates become MM/DD/YYYY text so the branch key from this query matches the
                    ' Parent value read back by the leaf query. 1 is Oracle and 0 is Access; every
                    ' other type gets SQL Server's Convert style 101.
                    Select Case intDBType
                        Case 1
                            strNodes = strNodes & "TO_CHAR(" & arrDefinitions(lngLoop, pDEFCNAME) & ",'MM/DD/YYYY') As Parent, "
                        Case 0
                            strNodes = strNodes & "Format(" & arrDefinitions(lngLoop, pDEFCNAME) & ",'MM/DD/YYYY') As Parent, "
                        Case 3
                            strNodes = strNodes & "DATE_FORMAT(" & arrDefinitions(lngLoop, pDEFCNAME) & ",'%m/%d/%Y') As Parent, "
                        Case Else
                            strNodes = strNodes & "Convert(char(10)," & arrDefinitions(lngLoop, pDEFCNAME) & ",101) As Parent, "
                    End Select
                Else
                    strNodes = strNodes & arrDefinitions(lngLoop, pDEFCNAME) & " As Parent, "
                End If

                ' *****************************************************
                ' 2nd Part of the tree
                ' *****************************************************
                ' We have a column with lookup table info
                ' For columns fields values assign appropriate Table Aliases letters.
                ' Depending on the field define the SELECT clause of the NODES query
                If Len(Trim(arrDefinitions(lngLoop, pDEFLINKTABLENAME))) = 0 Then
                    If arrDefinitions(lngLoop, pDEFCTYPE) = "D" Then
                        Select Case intDBType
                            Case 1
                                strNodes = strNodes & "TO_CHAR(" & arrDefinitions(lngLoop, pDEFCNAME) & ",'MM/DD/YYYY') As ParentDescription, "
                            Case 0
                                strNodes = strNodes & "Format(" & arrDefinitions(lngLoop, pDEFCNAME) & ",'MM/DD/YYYY') As ParentDescription, "
                            Case 3
                                strNodes = strNodes & "DATE_FORMAT(" & arrDefinitions(lngLoop, pDEFCNAME) & ",'%m/%d/%Y') As ParentDescription, "
                            Case Else
                                strNodes = strNodes & "Convert(char(10)," & arrDefinitions(lngLoop, pDEFCNAME) & ",101) As ParentDescription, "
                        End Select
                    Else
                        strNodes = strNodes & arrDefinitions(lngLoop, pDEFCNAME) & " As ParentDescription, "
                    End If
                Else

                    ' The correlated subquery reads the branch description from the lookup table;
                    ' it must return at most one row per branch value or the query fails.
                    strNodes = strNodes & "(SELECT " & arrDefinitions(lngLoop, pDEFLINKDISPLAYCNAME) & " FROM " & arrDefinitions(lngLoop, pDEFLINKTABLENAME) & " " & "WHERE " & arrDefinitions(lngLoop, pDEFLINKCNAME) & " = " & TableName & "." & arrDefinitions(lngLoop, pDEFCNAME) & ") As ParentDescription, "

                End If
            End If
        Next

        ' Deleting extra operators.
        If strNodes <> "" Then strNodes = Strings.Left(strNodes, Len(strNodes) - 2)


        ' SQL Command for data array opening.
        strSQLCommand = "SELECT " & strNodes & " FROM " & TableName & " " & strWhere & " GROUP BY " & strBranchCol & " ORDER BY " & strBranchCol


        ' Load the nodes
        If objCommonDB.OpenArraySet(strSQLCommand, rsTevLbUpCol) Then
            If Not rsTevLbUpCol.IsEmptySet Then
                rsTevLbUpCol.MoveFirst()

                Do While Not rsTevLbUpCol.EOF
                    If Len(Trim(rsTevLbUpCol.DefField("Parent").Value)) > 0 Then
                        ' Keys get an "X" prefix and upper-case, so parent keys stay apart from
                        ' "A" child keys and "<Empty>", and matching ignores case.
                        node = treeField.Nodes.Add("X" & UCase(rsTevLbUpCol.DefField("Parent").Value), rsTevLbUpCol.DefField("ParentDescription").Value)
                    Else
                        ' blnEMPTY later decides whether leaves with a blank branch value go
                        ' straight under the root or under the <Empty> node.
                        blnEMPTY = (rsTevLbUpCol.ArrayCount = 0)
                        If Not blnEMPTY Then
                            ' Any error from adding the <Empty> node is ignored so loading goes
                            ' on.
                            On Error Resume Next
                            node = treeField.Nodes.Add("<Empty>", "<Empty>")
                            On Error GoTo 0
                        End If
                    End If
                    rsTevLbUpCol.MoveNext()
                Loop
            End If
        End If

        ' *****************************************************
        ' Now 3rd part of the tree
        ' *****************************************************
        ' Build the SODES query
        strTree1 = ""
        strTree2 = ""


        ' For columns fields values assign appropriate letters for the parent and child.
        lngTotal = UBound(arrDefinitions)
        For lngLoop = 0 To lngTotal
            ' A column flagged as both child and branch gets only the Child alias.
            If Utility.CC(arrDefinitions(lngLoop, pDEFCOL2BIND)) = "Y" Or Utility.CC(arrDefinitions(lngLoop, pDEFBRANCHCOL)) = "Y" Then
                ' Setting Parent/Child fields names.
                If Utility.CC(arrDefinitions(lngLoop, pDEFCOL2BIND)) = "Y" Then
                    strTempColumnValue = "Child"
                ElseIf Utility.CC(arrDefinitions(lngLoop, pDEFBRANCHCOL)) = "Y" Then
                    strTempColumnValue = "Parent"
                End If

                ' For columns fields values assign appropriate Table Aliases letters.
                ' Depending on the field define the SELECT clause of the dataarray query
                If arrDefinitions(lngLoop, pDEFCTYPE) = "D" Then
                    Select Case intDBType
                        Case 1
                            strTree1 = strTree1 & "TO_CHAR(" & arrDefinitions(lngLoop, pDEFCNAME) & ",'MM/DD/YYYY') As " & strTempColumnValue & ", "
                        Case 0
                            strTree1 = strTree1 & "Format(" & arrDefinitions(lngLoop, pDEFCNAME) & ",'MM/DD/YYYY') As " & strTempColumnValue & ", "
                        Case 3
                            strTree1 = strTree1 & "DATE_FORMAT(" & arrDefinitions(lngLoop, pDEFCNAME) & ",'%m/%d/%Y') As " & strTempColumnValue & ", "
                        Case Else
                            strTree1 = strTree1 & "Convert(char(10)," & arrDefinitions(lngLoop, pDEFCNAME) & ",101) As " & strTempColumnValue & ", "
                    End Select
                Else
                    strTree1 = strTree1 & arrDefinitions(lngLoop, pDEFCNAME) & " As " & strTempColumnValue & ", "
                End If
            End If

            If Utility.CC(arrDefinitions(lngLoop, pDEFCOL2BIND)) = "Y" Then
                ' The last child-flagged column orders the leaf query and is the fallback display
                ' value.
                strColOrd = arrDefinitions(lngLoop, pDEFCNAME)          ' setting child column field name.
            End If

            If Utility.CC(arrDefinitions(lngLoop, pDEFORDER)) = "Y" Then
                strTree2 = strTree2 & arrDefinitions(lngLoop, pDEFCNAME) & ", "
            End If

        Next

        ' Build the display value of the child nodes.
        strDescription = ""
        lngTotal = UBound(arrDefinitions)
        For lngLoop = 0 To lngTotal
            If Utility.CC(arrDefinitions(lngLoop, pDEFDISPNODE)) = "Y" Then
                ' SQL Server cannot join text columns with +, so memo columns are cast to
                ' varchar(300), which cuts longer values.
                If intDBType = pSQLSERVER And arrDefinitions(lngLoop, pDEFCTYPE) = "M" Then
                    strDescription = strDescription & "Convert(varchar(300)," & arrDefinitions(lngLoop, pDEFCNAME) & ")+'  |  '+"
                Else
                    strDescription = strDescription & arrDefinitions(lngLoop, pDEFCNAME) & "+'  |  '+"
                End If
            End If
        Next

        ' Deleting extra separator, or using the child column when no display column is set.
        If Len(strDescription) > 0 Then
            ' Each display column adds "+'  |  '+", which is nine characters, so this strips the
            ' last separator. Columns A and B give "A+'  |  '+B".
            strDescription = Strings.Left(strDescription, Len(strDescription) - 9)
            If intDBType = 3 Then strDescription = "CONCAT(" & Replace(strDescription, "+'  |  '+", ",'  |  ',") & ")"
        Else
            strDescription = strColOrd
        End If

        ' Re-Setting Display Value .
        strTree1 = strTree1 & strDescription & " As ChildDescription, "
        ' Deleting extra operators.
        If strTree2 <> "" Then strTree2 = Strings.Left(strTree2, Len(strTree2) - 2)
        ' Deleting extra operators.
        If strTree1 <> "" Then strTree1 = Strings.Left(strTree1, Len(strTree1) - 2)

        ' SQL Command for data array opening.
        If Len(strColOrd) > 0 Then
            strSQLCommand = "SELECT " & strTree1 & " FROM " & TableName & " " & strWhere & " ORDER BY " & strColOrd
        Else
            ' With no child column, the first definition's column name orders the rows.
            strSQLCommand = "SELECT " & strTree1 & " FROM " & TableName & " " & strWhere & " ORDER BY " & arrDefinitions(0, 0)
        End If

        ' Loop thru arrayset objects to add them in the tree.
        If objCommonDB.OpenArraySet(strSQLCommand, rsTevLbUpCol) Then
            If Not rsTevLbUpCol.IsEmptySet Then
                rsTevLbUpCol.MoveFirst()

                Do While Not rsTevLbUpCol.EOF
                    If Len(Trim(rsTevLbUpCol.DefField("Parent").Value)) > 0 Then
                        For Each node In treeField.Nodes
                            ' Parent nodes are found by Name, which Nodes.Add sets from the key.
                            ' The branch column must therefore be formatted the same way here as
                            ' in the nodes query. A row whose parent matches no node is dropped.
                            If node.Name = "X" & UCase(rsTevLbUpCol.DefField("Parent").Value) Then
                                ' Now add the child node
                                node = node.Nodes.Add("A" & UCase(rsTevLbUpCol.DefField("Child").Value), rsTevLbUpCol.DefField("ChildDescription").Value)
                                ' Tag keeps the raw child value, without the "A" prefix or
                                ' upper-casing, and it is what the form returns in Value.
                                node.Tag = rsTevLbUpCol.DefField("Child").Value
                                ' node now points to the new child, so the loop must end here
                                ' rather than go on over the root collection.
                                Exit For
                            End If
                        Next
                    Else
                        If blnEMPTY Then
                            ' These root-level nodes have no children, so a click on them returns
                            ' their value.
                            node = treeField.Nodes.Add("A" & UCase(rsTevLbUpCol.DefField("Child").Value), rsTevLbUpCol.DefField("ChildDescription").Value)
                            node.Tag = rsTevLbUpCol.DefField("Child").Value
                        Else
                            ' If no <Empty> node was added, rows with a blank branch value are not
                            ' shown.
                            For Each node In treeField.Nodes
                                If node.Name = "<Empty>" Then
                                    node = node.Nodes.Add("A" & UCase(rsTevLbUpCol.DefField("Child").Value), rsTevLbUpCol.DefField("ChildDescription").Value)
                                    node.Tag = rsTevLbUpCol.DefField("Child").Value
                                    Exit For
                                End If
                            Next
                        End If

                    End If

                    rsTevLbUpCol.MoveNext()
                Loop
            End If
        End If
    End Sub

    Private Sub frmTree_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim lngXExtra As Long, lngYExtra As Long
        ' Call resize function for the device form

        If Not CommonDBLayer.Utility.GetBorders(Me, lngXExtra, lngYExtra) Then
            ' Fallback border sizes used when GetBorders fails.
            lngXExtra = 7
            lngYExtra = 25
        End If

        ' Width loses a border on each side and height loses lngYExtra once; both are held at 0 or
        ' more. Width 300 with 7 borders gives 286.
        treeField.SetBounds(0, 0, CInt(Utility.Max(Me.Width - (lngXExtra * 2), 0)), CInt(Utility.Max(Me.Height - lngYExtra, 0)))
    End Sub

    Private Sub treeField_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles treeField.NodeMouseClick
        Dim node As TreeNode
        node = e.Node
        ' Only leaves return a value; clicks on branch nodes just select them. A branch with no
        ' leaves has no Tag, so the blank check ignores it.
        If node.Nodes.Count = 0 Then
            If Len(Trim(node.Tag)) > 0 Then
                ItemSelected = True
                Value = node.Tag
                ' No DialogResult is set; callers read ItemSelected and Value after the form
                ' closes.
                Me.Close()
            End If
        End If
    End Sub

End Class
