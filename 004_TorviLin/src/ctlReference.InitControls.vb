' Sets up a reference-data user control and keeps its controls in step with its editing state. The
' constructor builds the designer controls, calls InitControls to reset per-load state, and then
' assigns the display and behaviour defaults. A two-dimensional field property array,
' arrFieldProp, is shared by the helpers: GetControl finds a row's control and label by column ID,
' and SetUDFContainers uses that lookup to move field controls into their container or tab page.
' UpdateControls works out an idle, editing or busy state from strActivity and enables, locks or
' hides the toolbar buttons, grid-column controls and field controls to match.
#Region "Imports statements"

Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Data.Sql
Imports System.Configuration
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports CDBNETCL
#End Region

Partial Public Class ctlReference
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Three separate database-layer instances are created with each control instance, one per
    ''' field.
    ''' </summary>
    Public objSWCommonDB As CommonDBLayer.clsCommonDBLayer = New CommonDBLayer.clsCommonDBLayer
    Public objRefCommonDB As CommonDBLayer.clsCommonDBLayer = New CommonDBLayer.clsCommonDBLayer
    Public objQBCommonDB As CommonDBLayer.clsCommonDBLayer = New CommonDBLayer.clsCommonDBLayer
    Private m_blnListView As Boolean = False
    Private m_blnAuditTable As Boolean = False
    Private spVSet As VSplit = New VSplit

    ''' <summary>
    ''' InitializeComponent must run before InitControls, because InitControls clears grdReference
    ''' items and reads tabReference pages, which only exist after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        FirstName = ""
        LastName = ""
        StationID = ""
        arrStack = Nothing
        pintBegRow = 1
        InitControls()
        m_colCustomMergeFields = New Collection
        Default2Search = False
        DefaultTab = 1
        FocusSelect = True
        ForceAddInFormOnly = False
        Title = ""
        m_intAutoTab = -1
        HourFormat = HourFormatType.Format12Hour
        m_blnSearchByOR = False
        m_lngTotalRecords = 0
        MSWordSupport = True
        HideAdd = False
        HideDelete = False
        HidePrint = False
        SilentCount = False
        SilentSort = False
        SnapToIncr = 4
        m_blnUseDetailStatus = False
        QBLevelToShow = ValvoTo.CommonQuery.LevelType.Basic
        UseAsWizard = False
        UseQueryBuilder = False
        UseLetters = False
        UseSpellChecker = True
        UseThesaurus = True
        UseSWFields = False
        WildChar = ""
        m_blnDontUnloadAutoControls = False
        RefreshGridAfterSave = False
        Flags = ""
        CustomTabs = ""
        UseWhereForJoins = True
        ' The CType needs cmdExit2.Image to be a Bitmap. Magenta pixels become transparent, and
        ' the modified bitmap is assigned back so the button shows it.
        Dim bmpExit As System.Drawing.Bitmap = CType(cmdExit2.Image, System.Drawing.Bitmap)
        bmpExit.MakeTransparent(System.Drawing.Color.Magenta)
        cmdExit2.Image = bmpExit
    End Sub

    ''' <summary>
    ''' Property setting for QuerBuilder Advance Find name  
    ''' </summary>
    Public Property QBAdvFindName() As String
        Get
            Return m_strQBAdvFindName
        End Get
        Set(ByVal Value As String)
            m_strQBAdvFindName = Value
        End Set
    End Property

    ''' <summary>
    ''' Resets the per-session state. The activity is set to "NOACT", which UpdateControls treats as
    ''' idle state 0. Both property arrays are set to Nothing, so UpdateControls skips its grid and
    ''' field loops until they are rebuilt.
    ''' </summary>
    Public Sub InitControls()
        bolOK2Exit = False
        grdReference.Items.Clear()
        strActivity = "NOACT"
        m_intCurrRow = 0
        bolModifyRow = False
        MaxRows = 200
        bolUseSysRowID = False
        AllowMove = False ' Internal use
        Default2New = False
        Default2Replicate = False ' Internal use
        arrGridProp = Nothing ' array holding Grid control properties
        objNewDefaults = New DefFields
        WhereClause = ""
        WhereClauseInitial = ""
        strDefWhereClause = ""
        m_strQBWhere = ""
        QBAdvFindName = ""
        m_strQBFROM = ""
        bolCheckControl = False ' Last control that has been set
        bolControlChanged = False 'if a controls data was modified
        arrFieldProp = Nothing
        bolFirstControlSet = False
        bolctlFirstHasBeenSet = False
        bolFirstTime = True
        ' Every tab page's Tag is set back to 0.
        Dim intTabs As Integer = tabReference.TabPages.Count
        For iTab As Integer = 0 To intTabs - 1
            tabReference.TabPages(iTab).Tag = 0
        Next
    End Sub
    ''' <summary>
    ''' Scans the rows of the field array in order. Column 10 holds the column ID. The first
    ''' matching row returns its column 44 control and passes its column 45 label out through
    ''' r_objLabel. With no match both come back Nothing. The array must be set, because UBound is
    ''' applied to it directly.
    ''' </summary>
    Private Function GetControl(ByVal arrFieldProp As Object, ByVal v_intCol_ID As Integer, Optional ByRef r_objLabel As Label = Nothing) As Control
        Dim objControl As Control = Nothing
        Dim intMaxElement As Integer
        ' The label is cleared first so a caller never keeps a label from an earlier call when no
        ' row matches.
        r_objLabel = Nothing
        intMaxElement = UBound(CType(arrFieldProp, Array), 1)
        Dim i As Integer
        For i = 0 To intMaxElement
            If arrFieldProp(i, 10) = v_intCol_ID Then 'matches the control Index
                objControl = arrFieldProp(i, 44)
                r_objLabel = arrFieldProp(i, 45)
                Exit For
            End If
        Next
        Return objControl
    End Function
    Private Sub SetUDFContainers()
        Dim objFrame As Control = Nothing
        Dim objLabel As Control = Nothing
        Dim intMaxElement As Integer = UBound(CType(arrFieldProp, Array), 1)
        Dim new_top As Long
        Dim new_left As Long
        Dim new_w As Long
        Dim i As Integer
        Dim objUDFContainer As Control
        Dim intTab As Integer
        Dim tabControl As TabControl
        For i = 0 To intMaxElement
            If NC(arrFieldProp(i, 38)) > 0 Then ' add values to be used
                objUDFContainer = GetControl(arrFieldProp, NC(arrFieldProp(i, 38)))
                If Not IsNothing(objUDFContainer) Then
                    objLabel = GetControl(arrFieldProp, NC(arrFieldProp(i, 10)), objFrame)
                    ' A "T" in column 40 marks the container as a TabControl. Column 39 is then a
                    ' 1-based page number, so 2 selects TabPages(1).
                    If CC(arrFieldProp(i, 40)) = "T" Then
                        tabControl = objUDFContainer
                        intTab = NC(arrFieldProp(i, 39)) - 1
                        objUDFContainer = tabControl.TabPages(intTab)
                    End If
                    Dim intMoveRows As Integer
                    If Not IsNothing(objFrame) Then
                        ' The width is read before the Parent change and written back afterwards,
                        ' so the moved item keeps the width it had.
                        new_w = objFrame.Width
                        objFrame.Parent = objUDFContainer
                        objFrame.Width = new_w
                        ' Column 41 is a top offset in twips. It is converted with Twips2Pixel and
                        ' moved down 3 pixels, but only when it is positive.
                        If arrFieldProp(i, 41) > 0 Then
                            objFrame.Top = Twips2Pixel(arrFieldProp(i, 41)) + 3
                        End If
                    End If
                    If Not IsNothing(objLabel) Then
                        new_w = objLabel.Width
                        new_left = objLabel.Left
                        new_top = objLabel.Top
                        objLabel.Parent = objUDFContainer
                        ' SetBounds restores the left, top and width captured before the move and
                        ' keeps the current height.
                        objLabel.SetBounds(new_left, new_top, new_w, objLabel.Height)
                        'Adjust...              
                        intMoveRows = 0
                        If CC(arrFieldProp(i, 40)) = "T" Then
                            ' Inside a tab page the position is raised by (pGRIDTABADJUST - 2)
                            ' times column 47. For example, with pGRIDTABADJUST 10 and column 47
                            ' equal to 2, the shift is 20 - 4 = 16 pixels.
                            intMoveRows = pGRIDTABADJUST * arrFieldProp(i, 47) - 2 * arrFieldProp(i, 47)
                        End If
                        ' For "M" fields, when column 29 is not "Y" the label sits at the offset
                        ' and the control goes directly beneath it. When column 29 is "Y" the
                        ' control sits at the offset and the label sits 3 pixels lower.
                        If arrFieldProp(i, 1) = "M" Then
                            If arrFieldProp(i, 29) <> "Y" Then
                                If Not IsNothing(objFrame) Then
                                    objFrame.Top = Twips2Pixel(arrFieldProp(i, 41)) - intMoveRows
                                End If
                                If Not IsNothing(objFrame) Then
                                    objLabel.Top = objFrame.Top + objFrame.Height
                                End If
                            Else
                                objLabel.Top = Twips2Pixel(arrFieldProp(i, 41)) - intMoveRows
                                If Not IsNothing(objFrame) Then
                                    objFrame.Top = Twips2Pixel(arrFieldProp(i, 41)) - intMoveRows + 3
                                End If
                            End If
                        Else
                            ' Other types move only for a positive offset; otherwise they keep the
                            ' coordinates restored by SetBounds.
                            If arrFieldProp(i, 41) > 0 Then
                                objLabel.Top = Twips2Pixel(arrFieldProp(i, 41)) - intMoveRows
                                If Not IsNothing(objFrame) Then
                                    objFrame.Top = Twips2Pixel(arrFieldProp(i, 41)) - intMoveRows + 3
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' intState is 2 when bolBusy is passed, 0 when strActivity is "NOACT" or "LOAD", and 1
    ''' otherwise. Every case is covered, so "intState = 0 And Not intState = 2" below is simply
    ''' intState = 0.
    ''' </summary>
    Private Sub UpdateControls(Optional ByVal bolBusy As Boolean = False)
        Dim intState As Integer
        If bolBusy Then
            intState = 2
        ElseIf strActivity = "NOACT" Or strActivity = "LOAD" Then
            intState = 0
        ElseIf strActivity <> "NOACT" And strActivity <> "LOAD" Then
            intState = 1
        End If
        ' The editing buttons appear only when the control is neither ViewOnly nor bolGridOnly.
        ' Save and Cancel are enabled only while editing; Add, Delete and field replace are
        ' enabled only while idle.
        If Not ViewOnly And Not bolGridOnly Then
            cmdSave.Visible = True
            cmdCancel.Visible = True
            ' "DPS" in m_strFlags selects cmdAdd2 over cmdAdd, so exactly one of the two is
            ' visible unless HideAdd is set.
            cmdAdd.Visible = Not HideAdd And InStr(m_strFlags, "DPS") = 0
            cmdAdd2.Visible = Not HideAdd And InStr(m_strFlags, "DPS") > 0
            cmdAddDup.Visible = Not HideAdd And Not HideReplicate
            cmdDelete.Visible = True
            cmdFieldReplace.Visible = cmdReplace.Available
            cmdSave.Enabled = intState = 1 And Not intState = 2
            cmdCancel.Enabled = intState = 1 And Not intState = 2
            If Not HideAdd Then
                cmdAdd.Enabled = intState = 0 And Not intState = 2
                cmdAdd2.Enabled = intState = 0 And Not intState = 2
                cmdAddDup.Enabled = intState = 0 And Not intState = 2
            End If
            If Not HideDelete Then
                cmdDelete.Enabled = intState = 0 And Not intState = 2
            End If
            cmdFieldReplace.Enabled = intState = 0 And Not intState = 2
        Else
            cmdSave.Visible = False
            cmdCancel.Visible = False
            cmdAdd.Visible = False
            cmdAdd2.Visible = False
            cmdAddDup.Visible = False
            cmdDelete.Visible = False
            cmdFieldReplace.Visible = False
        End If
        ' Print and the exit buttons stay enabled in both states 0 and 1 and are disabled only
        ' while busy.
        cmdPrint.Enabled = Not (intState = 2)
        cmdExit.Enabled = Not (intState = 2)
        cmdExitLeft.Enabled = Not (intState = 2)
        cmdQuery.Enabled = intState = 0 And Not intState = 2
        cmdRefresh.Enabled = intState = 0 And Not intState = 2
        ' In form-only mode Find and its separator are hidden rather than disabled, and nothing in
        ' this method shows them again.
        If Not bolFormOnly Then
            cmdFind.Enabled = intState = 0 And Not intState = 2
        Else
            cmdFind.Visible = False
            cmdFindSep.Visible = False
        End If
        cmdExtra.Enabled = intState = 0 And Not intState = 2
        grdReference.Enabled = intState = 0 And Not intState = 2
        ' The grid text turns grey whenever the control is not idle, matching the grid being
        ' disabled.
        If intState = 0 And Not intState = 2 Then
            grdReference.ForeColor = System.Drawing.SystemColors.WindowText
        Else
            grdReference.ForeColor = System.Drawing.SystemColors.GrayText
        End If
        Dim intMaxElement As Integer
        Dim i As Integer
        ' Columns 14 to 18 of each grid row hold controls, which are enabled only while idle. A
        ' "Y" in column 0 disables 14 to 17 but not 18. Column 5 affects 14 and 15, column 6
        ' affects 15, column 7 affects 17 and column 8 affects 18. ViewOnly affects all of them
        ' except 18.
        If Not IsNothing(arrGridProp) Then
            intMaxElement = UBound(CType(arrGridProp, Array), 1)
            For i = 0 To intMaxElement
                arrGridProp(i, 14).Enabled = (intState = 0 And Not intState = 2) And Not ViewOnly _
                And (arrGridProp(i, 5) <> "Y" And arrGridProp(i, 0) <> "Y")
                arrGridProp(i, 15).Enabled = (intState = 0 And Not intState = 2) And Not ViewOnly _
                And (arrGridProp(i, 6) <> "Y" And arrGridProp(i, 5) <> "Y" And arrGridProp(i, 0) <> "Y")
                arrGridProp(i, 16).Enabled = (intState = 0 And Not intState = 2) And Not ViewOnly _
                And arrGridProp(i, 0) <> "Y"
                arrGridProp(i, 17).Enabled = (intState = 0 And Not intState = 2) And Not ViewOnly _
                And (arrGridProp(i, 7) <> "Y" And arrGridProp(i, 0) <> "Y")
                arrGridProp(i, 18).Enabled = (intState = 0 And Not intState = 2) _
                And arrGridProp(i, 8) <> "Y"
            Next
        End If
        ' Field controls are handled by the type code in column 1. Type "M" is locked rather than
        ' disabled. Rows with no control, or with codes not listed, are left untouched.
        If Not IsNothing(arrFieldProp) Then
            intMaxElement = UBound(CType(arrFieldProp, Array), 1)
            For i = 0 To intMaxElement
                If Not IsNothing(arrFieldProp(i, 44)) Then
                    Select Case arrFieldProp(i, 1)
                        Case "U"
                            ' Fields whose column 0 name starts with "UDF" are enabled when idle
                            ' or when column 4 is "E". Other "U" fields are enabled through
                            ' Update2Enabled, or when column 4 is "E" and column 30 is true. No
                            ' field is enabled while busy.
                            If VB.Left(arrFieldProp(i, 0), 3) = "UDF" Then
                                arrFieldProp(i, 44).Enabled = ((intState = 0) Or CC(arrFieldProp(i, 4)) = "E") And Not intState = 2
                            Else
                                arrFieldProp(i, 44).Enabled = (Update2Enabled(i, intState) Or (CC(arrFieldProp(i, 4)) = "E" And arrFieldProp(i, 30))) And Not intState = 2
                            End If
                        Case "M"
                            arrFieldProp(i, 44).Locked = Not (Update2Enabled(i, intState))
                        Case "N", "S", "A", "D", "B", "C"
                            arrFieldProp(i, 44).Enabled = Update2Enabled(i, intState)
                    End Select
                End If
            Next
        End If
    End Sub

End Class
