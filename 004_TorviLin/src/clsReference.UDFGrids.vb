' Loads the grid definitions for the current table from the RefGrids reference table into two
' arrays that the class keeps as shared state. SetupUDFGrids runs one query that joins each grid
' to its RefParent row and, through a left join, to the RefColumn of its container column. The
' query is filtered by TableNumber and CustomHiddenFlags and sorted by grid tab. Each returned row
' adds one row of display properties to arrGridProp: flags, position, tab index and UDF tab
' settings. It also fills the matching row of arrMasterGrids with the parent table name, default
' where clause, tab and IDs. CustomHiddenFlags must be set before the call if flagged grids are to
' be included.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class clsReference


    ''' <summary>
    ''' Grids whose RefGrids.Flags is null, empty or exactly equal to this value are loaded. When it
    ''' is Nothing it is concatenated as an empty string, so only unflagged grids load.
    ''' </summary>
    Public CustomHiddenFlags As Object

    'DATA RETRIEVED FROM REFGRIDS TABLE
    Private arrMasterGrids As Object
    ''' <summary>
    ''' arrMasterGrids is rebuilt on each call with one row per query row and 16 columns (0 to 15).
    ''' arrGridProp is not cleared here, so each call adds its rows through Utility.AddRow to
    ''' whatever it already holds.
    ''' </summary>
    Private arrGridProp As Object


    ''' <summary>
    ''' When the query fails or returns Nothing, arrMasterGrids is left as Nothing and arrGridProp
    ''' is left unchanged.
    ''' </summary>
    Private Sub SetupUDFGrids(ByRef lngMaxHeight As Long, ByRef lngMaxWidth As Long)
        Dim arrData As Object
        Dim arrColumns As Object
        Dim i, intRecordCount, intArrayIndex As Integer
        Dim arrSet As CommonDBLayer.Arrayset
        Dim lngColumnNumber As Long
        Dim strFromClause As String
        Dim strSQL As String

        Dim sSortOrder As String
        Dim sPosition As String
        Dim sWhereClause1 As String
        Dim sWhereClause2 As String
        Dim sParentName As String
        Dim sFromClauseMaster As String
        Dim sWhereClauseMaster As String


        Dim lngWidth As Long
        Dim lngTaborder As Long

        Dim sGridName As String
        Dim sGridCaption As String
        Dim sGridPosition As String
        Dim sWhere1 As String
        Dim sWhere2 As String


        Dim bCreated As Boolean
        Dim lngMaster As Long
        Dim lngChild As Long
        Dim lngParentID As Long
        Dim sFKLinkName As String
        Dim lngParentLinkID As Long
        Dim sChildTable As String

        Dim lngGridLeft As Long
        Dim lngGridTop As Long
        Dim lngGridHeight As Long
        Dim lngGridWidth As Long
        Dim lngDistanceFromBottom As Long
        Dim sTabs As String, sTabsPerRow As String

        Dim mTabName As String
        Dim mWhereClause As String

        Dim sTab1 As String
        Dim sTab2 As String
        Dim sWhere As String

        Dim sRelationshipInbound As String
        Dim sRelationshipOutbound As String

        Dim arrContainingTabs As Object

        Dim strParentTable As String
        Dim strChildTable As String
        Dim strTableAlias As String
        Dim strRelationshipKey As String

        Dim strChildTable_Ctrl As String
        Dim strContainerID_Ctrl As String
        Dim strContainerTab_Ctrl As String

        Dim intContainerColumnNumber As Integer

        Dim strSQLFields As String
        Dim lngGridID As Long

        Dim sNameKeyField As String
        Dim sWhereClauseChildTables As String

        sParentName = ""
        sRelationshipInbound = ""
        sRelationshipOutbound = ""
        sNameKeyField = ""
        sWhereClauseChildTables = ""

        sFromClauseMaster = ""
        sWhereClauseMaster = ""
        arrSet = Nothing
        sFKLinkName = ""
        ' Cleared first so that a failed or empty query leaves no grids from an earlier call.
        arrMasterGrids = Nothing

        'Retrieve all the fields that define a screen container
        strSQLFields = "SELECT RefGrids.Grid_ID, " & _
            "RefGrids.Grid_Name, " & _
            "RefGrids.Child_Tab_LinkID, " & _
            "RefGrids.GridTop, " & _
            "RefGrids.GridLeft, " & _
            "RefGrids.GridHeight, " & _
            "RefGrids.GridWidth, " & _
            "RefGrids.GridTab, " & _
            "RefGrids.GridViewOnly, " & _
            "RefParent.Tablename, " & _
            "RefParent.Tab_LinkID, " & _
            "RefGrids.DefWhereClause, " & _
            "RefGrids.Container_Col_ID, " & _
            "RefGrids.Container_Tab, " & _
            "RefColumn.CType, " & _
            "RefGrids.GridHideAdd, " & _
            "RefGrids.GridHideReplicate, " & _
            "RefGrids.GridHideDelete, " & _
            "RefGrids.GridHidePrint, " & _
            "RefGrids.UDFGrid, " & _
            "RefGrids.ResizeField, " & _
            "RefGrids.DistanceFromBottom, " & _
            "RefColumn.UDFTABS, " & _
            "RefColumn.UDFTABSPERROW"

        'ADD THE FROM CLAUSE
        strFromClause = " FROM (RefGrids INNER JOIN RefParent ON RefGrids.CHILD_TAB_LINKID = RefParent.TAB_LINKID) " & _
            "LEFT JOIN REFCOLUMN ON (RefGrids.CONTAINER_COL_ID = REFCOLUMN.COL_ID) " & _
            "AND (RefGrids.TAB_LINKID = REFCOLUMN.TAB_LINKID)"

        'AND THE WHERE CLAUSE
        strSQL = " WHERE RefGrids.Tab_LinkID = " & TableNumber & " "
        ' Single quotes are doubled so the flag value stays one SQL string literal, e.g. O'K
        ' becomes 'O''K'.
        strSQL = strSQL & "AND (RefGrids.Flags Is Null OR RefGrids.Flags = '' OR RefGrids.Flags = '" & Replace(CustomHiddenFlags & "", "'", "''") & "')"

        ' Sorting by GridTab puts the rows of both arrays in tab order, e.g. all tab 1 grids
        ' before tab 2 grids.
        strSQL = strSQL & "ORDER BY RefGrids.GridTab"

        If objRefCommonDB.OpenSQL(strSQLFields & strFromClause & strSQL, arrData, Nothing, False) Then

            'Read records into a 2 dimensional array
            If Not IsNothing(arrData) Then

                ' UBound gives the last row index, not the count: 3 rows give 2, and ReDim (2, 15)
                ' then gives rows 0 to 2.
                intRecordCount = UBound(arrData)
                ReDim arrMasterGrids(intRecordCount, 15)

                'BUILD THE GRID PROPERTY ARRAY (REFGRIDS)
                'INCLUDE: TAB-ORDER, VISIBLE-INVISIBLE, TAB-POSITION, GRID-NAME, CAPTIONS, LEFT AND TOP POSITON, HEIGHT, WIDTH, VIEW ONLY, RELATIONSHIP OF TABLE, FLAG
                'AND UDFGRID status."
                'AND THEN SET THE GRID PROPERTY ARRAY BASED ON THE VALUES IN THE 2-DIMENSIONAL DATA ARRAY

                For intArrayIndex = 0 To intRecordCount

                    ' The new row is then read back as UBound(arrGridProp), so arrGridProp rows
                    ' are addressed by intLastIndex while arrMasterGrids rows use intArrayIndex.
                    arrGridProp = Utility.AddRow(arrGridProp, 22)

                    Dim intLastIndex = UBound(arrGridProp)

                    ' Like the hide flags below, the view-only flag becomes "N" for anything but
                    ' "Y", null included. Column 1 below stores GridTab minus one, so tab 3
                    ' becomes index 2, while arrMasterGrids column 11 keeps the raw tab.
                    arrGridProp(intLastIndex, 0) = IIf(Utility.CC(arrData(intArrayIndex, 8)) = "Y", "Y", "N")

                    'POSITION THE GRIDS TO BE DISPLAYED IN THE LATER ON
                    arrGridProp(intLastIndex, 1) = arrData(intArrayIndex, 7) - 1  'GridTab
                    arrGridProp(intLastIndex, 2) = arrData(intArrayIndex, 3) 'Grid Top
                    ' Left is converted from twips with Twips2Pixel, as is the distance from
                    ' bottom, while Top on the line above is stored as read.
                    arrGridProp(intLastIndex, 3) = Utility.Twips2Pixel(arrData(intArrayIndex, 4)) 'Grid Left
                    arrGridProp(intLastIndex, 4) = UCase(arrData(intArrayIndex, 1)) 'Grid Name
                    arrGridProp(intLastIndex, 5) = IIf(Utility.CC(arrData(intArrayIndex, 15)) = "Y", "Y", "N") 'Hide Add
                    arrGridProp(intLastIndex, 6) = IIf(Utility.CC(arrData(intArrayIndex, 16)) = "Y", "Y", "N")   'Hide Replicate
                    arrGridProp(intLastIndex, 7) = IIf(Utility.CC(arrData(intArrayIndex, 17)) = "Y", "Y", "N") 'Hide Delete
                    arrGridProp(intLastIndex, 8) = IIf(Utility.CC(arrData(intArrayIndex, 18)) = "Y", "Y", "N") 'Hide Print
                    arrGridProp(intLastIndex, 9) = IIf(Utility.CC(arrData(intArrayIndex, 19)) = "Y", "Y", "N") 'UDF Grid
                    arrGridProp(intLastIndex, 10) = IIf(Utility.CC(arrData(intArrayIndex, 20)) = "Y", "Y", "N") 'Resize Field
                    arrGridProp(intLastIndex, 11) = Utility.Twips2Pixel(arrData(intArrayIndex, 21)) 'Distance from Bottom
                    ' Every row loaded by this method gets "Y" in column 12.
                    arrGridProp(intLastIndex, 12) = "Y"
                    arrGridProp(intLastIndex, 19) = Utility.CC(arrData(intArrayIndex, 14)) 'Container column type
                    arrGridProp(intLastIndex, 20) = Utility.NC(arrData(intArrayIndex, 22)) 'UDF Tabs
                    arrGridProp(intLastIndex, 21) = Utility.NC(arrData(intArrayIndex, 23)) 'UDF in tabs per row
                    ' The guard stops an out-of-range read: column 22 is "Y" only when the result
                    ' has a 25th column holding "Y", and "N" otherwise.
                    arrGridProp(intLastIndex, 22) = If(UBound(arrData, 2) >= 24 AndAlso Utility.CC(arrData(intArrayIndex, 24)) = "Y", "Y", "N")

                    'Additional Where Clause
                    sWhereClause1 = ""
                    sWhereClause2 = ""
                    sSortOrder = ""

                    If Len(Utility.CC(arrData(intArrayIndex, 11))) > 0 Then
                        ' A stored clause gets " AND " appended so that further conditions can
                        ' follow it, e.g. Status='A' becomes Status='A' AND ; an empty clause
                        ' stays "".
                        sWhereClause2 = Utility.CC(arrData(intArrayIndex, 11)) & " AND "
                    End If
                    sPosition = ""

                    'GRID ARRAY
                    'Row 1
                    sWhere1 = ""
                    sWhere2 = ""
                    sTab1 = ""
                    sTab2 = ""
                    ' Both the name and the caption take RefParent.Tablename, not Grid_Name, which
                    ' goes upper-cased into arrGridProp column 4.
                    sGridName = arrData(intArrayIndex, 9)
                    sGridCaption = arrData(intArrayIndex, 9)

                    arrMasterGrids(intArrayIndex, 1) = sGridCaption
                    arrMasterGrids(intArrayIndex, 2) = sGridName
                    arrMasterGrids(intArrayIndex, 3) = sWhereClause2 'WHERE CLAUSE
                    ' Column 10 keeps the clause without the trailing " AND ", for use where it
                    ' ends the condition.
                    arrMasterGrids(intArrayIndex, 10) = Utility.CC(arrData(intArrayIndex, 11)) 'WHERE CLAUSE END
                    ' Columns 4, 5, 7 and 8 come from variables set to "" before the loop and not
                    ' changed in it, so they are empty in every row.
                    arrMasterGrids(intArrayIndex, 4) = sPosition 'PARENT RELATION
                    arrMasterGrids(intArrayIndex, 5) = sParentName 'PARENT CAPTION
                    arrMasterGrids(intArrayIndex, 6) = Nothing  'RELATION
                    arrMasterGrids(intArrayIndex, 7) = sRelationshipInbound
                    arrMasterGrids(intArrayIndex, 8) = sRelationshipOutbound
                    ' Column 0 holds the child table's link ID from Child_Tab_LinkID.
                    arrMasterGrids(intArrayIndex, 0) = arrData(intArrayIndex, 2)
                    arrMasterGrids(intArrayIndex, 9) = vbNullString
                    arrMasterGrids(intArrayIndex, 11) = arrData(intArrayIndex, 7)
                    arrMasterGrids(intArrayIndex, 12) = arrData(intArrayIndex, 13) 'Container Tab
                    arrMasterGrids(intArrayIndex, 13) = CBool(False)
                    ' The raw UDFGrid value is stored here, unlike arrGridProp column 9, which is
                    ' turned into "Y" or "N".
                    arrMasterGrids(intArrayIndex, 14) = arrData(intArrayIndex, 19) 'UDF Grid
                    arrMasterGrids(intArrayIndex, 15) = arrData(intArrayIndex, 0) 'Grid ID

                Next

            End If

        End If

TheExit:


    End Sub

End Class
