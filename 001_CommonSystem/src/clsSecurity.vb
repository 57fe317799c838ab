' Holds the signed-in user's identity and permission flags, and checks whether that user may reach
' a given security node. ValidUser builds a query over node, access and group-membership tables,
' runs it through the shared objCommonDB, and reads the matching access rows to choose between
' full and view-only access. objCommonDB must be assigned, and UserNbr and Group set, before
' ValidUser is called.
Option Strict Off
Option Explicit On

Imports System.Web
Imports CommonDBLayer
Imports CommonDBLayer.Arraysets

Public Class clsSecurity

    Public objCommonDB As clsCommonDBLayer

    'This object has two ID fields. This is a legacy issue from move from Access to SQL.
    'One was a string(20), other was a long
    Public UserID
    Public RowID As Long

    Public UserCode As String
    Public UserString As String
    Public FirstName As String
    Public LastName As String
    Public Password As String
    Public SystemAdmin As Boolean
    Public MultiPropEdit As Boolean
    Public SecGroups_RowID As Long
    Public Flags As String
    Public BackDoorPassword As Boolean
    Public AllProperties As Boolean
    Public CCMaskType As CCMaskTypeType
    Public EMail As String
    Public EMailUserName As String
    Public EMailPassword As String
    Public UserNbr As Long
    Public Group As Integer
    Public ProperUserID As String
    Public LimitToAssigned As Boolean

    Public OverridePrivateFlag As Boolean
    Public BackDoorPasswordUsed As Boolean

    Public WAM As Boolean
    Public RforW As Boolean
    Public LastContactID As Long

    Public Sky_NightAuditor As Boolean

    Public Sky_SM As Boolean                'Is Service Manager
    Public Sky_CM As Boolean                'Is Operations Manager
    Public Sky_CSM As Boolean               'Is Corporate Service Manager

    Public CompanyID As String
    Public Department As String
    Public TrainingID As String
    Public ZipCode As String


    ''' <summary>
    ''' Sets only some defaults; other fields keep their type defaults (False, 0, Nothing), so
    ''' masking starts at NoMasking until a caller changes it.
    ''' </summary>
    Sub New()
        BackDoorPassword = False
        AllProperties = False
        CCMaskType = CCMaskTypeType.NoMasking
        EMail = ""
        EMailUserName = ""
        EMailPassword = ""
        WAM = False
        RforW = False
        Sky_NightAuditor = False

    End Sub
    '===================================================

    Public Function ValidUser(ByVal varNode As Object, Optional ByRef bolViewOnly As Boolean = False) As Boolean
        Dim aryGroups As Arrayset
        Dim strSQL As String

        ' A non-numeric node is matched on field3 after passing through xx_crypt, while a numeric
        ' node is matched on field6 as it stands, so "Reports" and 42 look up different columns.
        If Not IsNumeric(varNode) Then
            strSQL = "SELECT SecAccess.Field3 FROM SecNodes, SecAccess, SecGroupUsers WHERE " & "SecNodes.field3 = '" & xx_crypt(varNode) & "'" & " AND SecAccess.field1 = SecNodes.field1" & " AND SecAccess.field2 = SecGroupUsers.field1" & " AND SecGroupUsers.field2 = '" & xx_crypt(UserNbr) & "'"
            ' When Group is above zero, rows granted straight to that group are added; UNION ALL
            ' may repeat rows, which does not change the outcome below.
            If Group > 0 Then
                strSQL = strSQL & " UNION ALL "
                strSQL = strSQL & "SELECT SecAccess.Field3 FROM SecNodes, SecAccess WHERE " & "SecNodes.field3 = '" & xx_crypt(varNode) & "'" & " AND SecAccess.field1 = SecNodes.field1" & " AND SecAccess.field2 = '" & xx_crypt(Group) & "'"
            End If
        Else

            strSQL = "SELECT SecAccess.Field3 FROM SecNodes, SecAccess, SecGroupUsers WHERE " &
                     "SecNodes.field6 = " & varNode & " AND SecAccess.field1 = SecNodes.field1 AND " &
                     "SecAccess.field2 = SecGroupUsers.field1 AND SecGroupUsers.field2 = '" & xx_crypt(UserNbr) & "'"

            If Group > 0 Then
                strSQL = strSQL & " UNION ALL "
                strSQL = strSQL & "SELECT SecAccess.Field3 FROM SecNodes, SecAccess WHERE " &
                         "SecNodes.field6 = " & varNode & " AND SecAccess.field1 = SecNodes.field1 AND " &
                         "SecAccess.field2 = '" & xx_crypt(Group) & "'"
            End If
        End If
        ' If the query cannot be opened, the function returns False and bolViewOnly is left as
        ' passed in.
        If Not objCommonDB.OpenArraySet(strSQL, aryGroups) Then Exit Function

        ' No rows means no access and a False result. Otherwise access is granted and view-only
        ' holds only while every row's Field3 reads "Y" after trimming: rows "Y","Y" give
        ' view-only, rows "Y","N" give full access.
        If Not (aryGroups.IsEmptySet) Then
            ValidUser = True
            bolViewOnly = True
            aryGroups.MoveFirst()

            While Not aryGroups.EOF
                If Trim(xx_uncrypt(CC(aryGroups.DefField("Field3").Value))) <> "Y" Then
                    bolViewOnly = False
                    ' One row other than "Y" already settles full access, so the remaining rows
                    ' are not read.
                    Exit While
                End If

                aryGroups.MoveNext()
            End While

        End If

    End Function

    ''' <summary>
    ''' Numbered from the most to the least hidden, with NoMasking as the default set in New.
    ''' </summary>
    Public Enum CCMaskTypeType
        FullMasking = 0
        PartialMasking = 1
        NoMasking = 2
    End Enum
End Class
