' Sets up a reference-data user control: InitReference runs once to gather options from the host's
' Load event, the RefProperties row and the RefParent row for TableNumber, then shows or hides
' panes and buttons, builds the controls and grid, and picks the opening action (quick filter,
' search, advanced search or a new record). The other routines are helpers for that flow and for
' later use. They share state with it, chiefly m_strFlags, m_strQBWhere, m_strQBFROM and
' UnloadForm. The database reads need objRefCommonDB, so its fallback connection is settled before
' the first query.
Imports CommonDBLayer
Imports VB = Microsoft.VisualBasic

Partial Public Class ctlReference
	Inherits System.Windows.Forms.UserControl

	Public Function InitReference() As Boolean

		Dim rsDefaults As CommonDBLayer.Arrayset
		Dim strSQL As String
		Dim i As Integer
		Dim lngSaveCount As Integer
		Dim bolRetVal As Boolean
		Dim objInitParent As clsSWInit

		AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		' Twips per pixel, with integer division: with AutoScaleMode set to Dpi, a 96 DPI screen
		' gives 1440 \ 96 = 15.
		Utility.g_intDPIFactor = CLng(1440) \ CLng(CurrentAutoScaleDimensions.Width)

		With spVSet
			.HostPane = ParentForm
			.LeftPane = fraReference
			.RightPane = Frame1
			.SplitBar = picSplitter
			.SplitOn = False
		End With

		' objInitParent carries the control's current options into the Load event so a handler can
		' read and change them, and the values are copied back afterwards. ViewOnly is not copied
		' in, so the value read back is whatever the object holds after the event.
		objInitParent = New clsSWInit
		objInitParent.FormOnly = FormOnly
		objInitParent.HideAdd = HideAdd
		objInitParent.HideDelete = HideDelete
		objInitParent.HidePrint = HidePrint
		objInitParent.HideReplicate = HideReplicate
		objInitParent.UseImport = UseImport
		objInitParent.UseLetters = UseLetters
		objInitParent.WhereClause = WhereClause
		objInitParent.Top = ParentForm.Top
		objInitParent.Left = ParentForm.Left
		objInitParent.Width = ParentForm.Width
		objInitParent.Height = ParentForm.Height

		bolRetVal = ViewOnly

		RaiseEvent Load(lngTableNumber, objNewDefaults, Title, objInitParent, m_colCustomMergeFields)

		HideAdd = objInitParent.HideAdd
		HideDelete = objInitParent.HideDelete
		HidePrint = objInitParent.HidePrint
		HideReplicate = objInitParent.HideReplicate
		UseImport = objInitParent.UseImport
		UseLetters = objInitParent.UseLetters
		ViewOnly = objInitParent.ViewOnly
		WhereClause = objInitParent.WhereClause
		FormOnly = objInitParent.FormOnly
		ParentForm.Top = objInitParent.Top
		ParentForm.Left = objInitParent.Left
		ParentForm.Width = objInitParent.Width
		ParentForm.Height = objInitParent.Height
		strActivity = "LOAD"

		' When no connection setting of any kind is filled in, the control falls back to the
		' shared objSWCommonDB connection.
		If Len(objRefCommonDB.MSAccessDBName) = 0 And
				Len(objRefCommonDB.ODBCDSName) = 0 And
				Len(objRefCommonDB.OLEDBConnect) = 0 And
				Len(objRefCommonDB.Connect) = 0 Then
			objRefCommonDB = objSWCommonDB
		End If

		UpdateControls(True)

		' The result stays False until every step below has succeeded; each early Exit Function
		' returns False.
		InitReference = False

		m_blnAlreadyUnloaded = False
		m_strFlags = Flags

		strSQL = "SELECT Flags, RedForRequired FROM RefProperties"
		If objRefCommonDB.OpenArraySet(strSQL, rsDefaults) Then
			If Not (rsDefaults.IsEmptySet()) Then
				' A Flags value set on the control wins; the stored flags are used, in upper case,
				' only when the property is blank.
				If Len(Trim(m_strFlags)) = 0 Then
					m_strFlags = UCase(Utility.CC(rsDefaults.DefField("Flags").Value(-1)))
				End If
				m_blnRedForRequired = (Utility.CC(rsDefaults.DefField("RedForRequired").Value(-1)) = "Y")
			End If
		End If

		' This must succeed before the RefParent lookup, which depends on the table's
		' database-specific settings.
		If Not CommonRef.GetDBSpecific(objRefCommonDB, intDBType, TableNumber, strSysRowID, strSysRowIDType) Then
			Exit Function
		End If

		strSQL = "SELECT * FROM RefParent" & " WHERE Tab_Linkid = " & TableNumber
		If Not objRefCommonDB.OpenArraySet(strSQL, rsDefaults) Then
			Exit Function
		End If

		' Only the current row of the RefParent result is read; it supplies the table name and the
		' default title.
		strTableName = UCase(rsDefaults.DefField("TableName").Value(-1))
		lblTitle.Text =
				IIf(
						Len(Title) > 0,
						Title, rsDefaults.DefField("User_Reference").Value(-1))

		If Not UseAsWizard Then
			' Errors from setting the host form's caption are ignored so they cannot stop
			' initialisation.
			On Error Resume Next
			ParentForm.Text =
					IIf(
							Len(Title) > 0,
							Title, rsDefaults.DefField("User_Reference").Value(-1))
			On Error GoTo 0
		End If

		' The RefParent setting replaces any ViewOnly value returned by the Load handler, while
		' FormOnly is on if either the row or the property says so.
		ViewOnly = (Utility.CC(rsDefaults.DefField("ViewOnly").Value(-1)) = "Y")
		bolGridOnly = (Utility.CC(rsDefaults.DefField("gridonly").Value(-1)) = "Y")
		bolFormOnly = (Utility.CC(rsDefaults.DefField("FormOnly").Value(-1)) = "Y" Or FormOnly)

		If (FormOnly Or bolFormOnly) Then
			ParentForm.MaximizeBox = False
		End If

		lngDefHeight = 0
		lngDefWidth = 0
		' With AutoSize "Y" both default sizes stay 0; otherwise the stored twip sizes are
		' converted to pixels.
		If Utility.CC(rsDefaults.DefField("AutoSize").Value(-1)) <> "Y" Then
			lngDefHeight = Utility.Twips2Pixel(rsDefaults.DefField("DEFHEIGHT").Value(-1))
			lngDefWidth = Utility.Twips2Pixel(rsDefaults.DefField("DEFWIDTH").Value(-1))
		End If
		' A stored colour of 0 selects the system window colour; any other value is treated as an
		' OLE colour and converted.
		lngReqColor = IIf(Utility.NC(rsDefaults.DefField("ReqColor").Value(-1)) = 0, SystemColors.Window, ColorTranslator.FromOle(CInt(Utility.NC(rsDefaults.DefField("ReqColor").Value(-1)))))
		lngUnReqColor = IIf(Utility.NC(rsDefaults.DefField("UnReqColor").Value(-1)) = 0, SystemColors.Window, ColorTranslator.FromOle(CInt(Utility.NC(rsDefaults.DefField("UnReqColor").Value(-1)))))
		lngCursorColor = IIf(Utility.NC(rsDefaults.DefField("CursorColor").Value(-1)) = 0, SystemColors.Window, ColorTranslator.FromOle(CInt(Utility.NC(rsDefaults.DefField("CursorColor").Value(-1)))))
		If Len(Trim(HelpFile)) > 0 Then
			strHelpFile = HelpFile
		Else
			strHelpFile = Utility.CC(rsDefaults.DefField("HelpFile").Value(-1))
		End If
		lngHelpContextID = Utility.NC(rsDefaults.DefField("HelpContextID").Value(-1))

		m_lngLookupContextID = Utility.NC(rsDefaults.DefField("LookupContextID").Value(-1))
		m_lngSearchContextID = Utility.NC(rsDefaults.DefField("SearchContextID").Value(-1))
		m_lngAdvSearchContextID = Utility.NC(rsDefaults.DefField("AdvSearchContextID").Value(-1))
		m_lngQBContextID = Utility.NC(rsDefaults.DefField("QBContextID").Value(-1))
		m_lngMergeContextID = Utility.NC(rsDefaults.DefField("MergeContextID").Value(-1))
		m_lngDocumentContextID = Utility.NC(rsDefaults.DefField("DocumentContextID").Value(-1))
		m_lngEditorContextID = Utility.NC(rsDefaults.DefField("EditorContextID").Value(-1))

		m_blnUseDetailStatus = Utility.CC(rsDefaults.DefField("UseDetailStatus").Value(-1)) = "Y"

		strDefault2Search = Utility.CC(rsDefaults.DefField("Default2Search").Value(-1))
		' The Default2Search property can only switch the default search on, never off.
		If strDefault2Search = "N" And Default2Search Then
			strDefault2Search = "Y"
		End If

		strDefWhereClause = Utility.CC(rsDefaults.DefField("DefWhereClause").Value(-1))

		bolBusLock = (Utility.CC(rsDefaults.DefField("BUSLOCK").Value(-1)) = "Y")

		m_blnAuditTable = (Utility.CC(rsDefaults.DefField("AuditTable").Value(-1)) = "Y")

		' The stored left width is in twips; the splitter and right frame are then placed 2 and 20
		' pixels past the left frame.
		If Utility.NC(rsDefaults.DefField("LEFTGRIDWIDTH").Value(-1)) > 0 Then
			fraReference.Width = Utility.Twips2Pixel(rsDefaults.DefField("LEFTGRIDWIDTH").Value(-1))
		End If

		picSplitter.Left = fraReference.Width + 2
		Frame1.Left = fraReference.Width + 20

		If Utility.CC(rsDefaults.DefField("UseTitle").Value(-1)) = "N" Then
			lblTitle.Visible = False
			tabReference.Top = lblTitle.Top
		End If

		If UseAsWizard Then
			SWToolBar.Visible = False
			lblTitle.Visible = False
			tabReference.Top = 0
		End If

		' Stored settings can only hide these buttons; they never clear a Hide option already set
		' by the host.
		If Utility.CC(rsDefaults.DefField("HideAdd").Value(-1)) = "Y" Then HideAdd = True
		If Utility.CC(rsDefaults.DefField("HideDelete").Value(-1)) = "Y" Then HideDelete = True
		If Utility.CC(rsDefaults.DefField("HidePrint").Value(-1)) = "Y" Then HidePrint = True
		If HidePrint Then PrintListToolStripMenuItem.Visible = False
		If Utility.CC(rsDefaults.DefField("HideReplicate").Value(-1)) = "Y" Then HideReplicate = True

		cmdAddDup.Visible = False
		ReplicateToolStripMenuItem.Visible = False
		' The DPS flag shows the replicate button unless replication is hidden. With either DPS or
		' HideReplicate, cmdAdd2 takes the place of cmdAdd.
		If InStr(m_strFlags, "DPS") > 0 And Not HideReplicate Then
			cmdAddDup.Visible = True
			ReplicateToolStripMenuItem.Visible = True
		End If
		cmdAdd2.Visible = False
		If HideReplicate Or InStr(m_strFlags, "DPS") > 0 Then
			cmdAdd.Visible = False
			cmdAdd2.Visible = True
		End If

		' ReplaceMerge works as a level: 0 hides all of these; 1 shows field replace, its
		' separator and replace; 2 also shows merge.
		cmdFieldReplace.Visible = (Utility.NC(rsDefaults.DefField("ReplaceMerge").Value(-1)) > 0)
		cmdMergeSep.Visible = cmdFieldReplace.Visible

		cmdReplace.Visible = (Utility.NC(rsDefaults.DefField("ReplaceMerge").Value(-1)) >= 1)
		cmdMerge.Visible = (Utility.NC(rsDefaults.DefField("ReplaceMerge").Value(-1)) = 2)

		If Not UseQueryBuilder Then
			cmdQuery.Visible = False
		End If

		If Utility.CC(rsDefaults.DefField("ShowLetters").Value(-1)) = "Y" Then
			UseLetters = True
		End If

		If Utility.CC(rsDefaults.DefField("ShowImport").Value(-1)) = "Y" Then
			UseImport = True
		End If
		cmdImport.Visible = UseImport

		' Grid-only mode removes every editing button and the right pane, and moves the toolbar
		' onto this control.
		If bolGridOnly Then
			cmdAdd.Visible = False
			cmdAdd2.Visible = False
			cmdAddDup.Visible = False
			cmdSave.Visible = False
			cmdCancel.Visible = False
			cmdDelete.Visible = False
			cmdFieldReplace.Visible = False
			cmdMergeSep.Visible = cmdFieldReplace.Visible
			SWToolBar.Parent = Me
			Frame1.Visible = False
			picSplitter.Visible = False
		End If

		' Form-only mode hides the grid, the list print item and the add buttons, unless
		' ForceAddInFormOnly keeps the add buttons.
		If bolFormOnly Then
			If Not ForceAddInFormOnly Then
				cmdAdd.Visible = False
				cmdAdd2.Visible = False
				cmdAddDup.Visible = False
			End If
			PrintListToolStripMenuItem.Visible = False
			picSplitter.Visible = False
			grdReference.Visible = False
			lblStatus.Visible = False
		End If

		cmdExitLeft.Visible = False
		If ExitLeft Then
			cmdExit.Visible = False
			cmdExitLeft.Visible = True
		End If

		' Controls must be set up before the grid; a failure in either ends with a False result.
		If Not SetupControls() Then
			Exit Function
		End If

		If Not SetupGrid() Then
			Exit Function
		End If

		' With no default search, the grid is filled by a forced filter. If nothing comes back, a
		' new record is started when adding is allowed; otherwise the user is told and UnloadForm
		' is set.
		If strDefault2Search = "N" And Not Default2AdvSearch Then
			If Not FilterReference(True, SysRowID, False, False) Then
				If Not HideAdd And Not ViewOnly Then
					If Not bolGridOnly And bolEditButtons Then
						AddReference(False)
					End If
				Else
					MsgBox("No Records to Retrieve!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "System Message")
					Frame1.Visible = False
					cmdExit.Visible = True
					UnloadForm = True
				End If
			Else
				' When a SysRowID is given, the row whose Tag matches it is selected and scrolled
				' to top; pintBegRow keeps its 1-based position.
				If bolGridOnly Or bolUseSysRowID Or Default2New Then
					If bolUseSysRowID Then
						If bolUseSysRowID Then
							lngSaveCount = grdReference.Items.Count
							For i = 1 To lngSaveCount
								grdReference.Items(i - 1).Selected = False
								If grdReference.Items(i - 1).Tag = SysRowID Then
									pintBegRow = i
									grdReference.SelectedItems.Clear()
									grdReference.Items(i - 1).Selected = True
									grdReference.Items(i - 1).EnsureVisible()
									grdReference.TopItem = grdReference.Items(i - 1)
									Exit For
								End If
							Next i

							' When no Tag matches, the loop leaves i one past the count, for
							' example i = 6 with 5 rows, and the first row is selected instead.
							If i > lngSaveCount And i > 0 Then
								pintBegRow = 1
								grdReference.SelectedItems.Clear()
								grdReference.Items(0).Selected = True
								grdReference.Items(0).EnsureVisible()
								grdReference.TopItem = grdReference.Items(0)
							End If
						End If
					Else
						If Default2New Then
							AddReference(False)
						End If
					End If
				End If
			End If
		End If

		If Default2Replicate Then
			AddReference(True)
		End If

		' The frame border sizes are measured after the layout changes above have been applied.
		BordersHorizontal = ParentForm.Width - ParentForm.ClientSize.Width
		BordersVertical = ParentForm.Height - ParentForm.ClientSize.Height
		InitCustom()
		UpdateControls(False)

		' DefaultTab is 1-based; 0 or a negative value selects the first tab.
		tabReference.SelectedIndex = Utility.Max(DefaultTab - 1, 0)

		' The default search runs once and is then cleared so it does not run again. A failed or
		' cancelled search marks the form for unloading.
		If strDefault2Search = "Y" Then
			If Not SearchReference(True) Then
				UnloadForm = True
			End If
			strDefault2Search = "N"
		Else
			' A named saved query runs without user input through AdvancedFindAuto; without a name
			' the interactive AdvancedFind is shown.
			If Default2AdvSearch Then
				If Len(Trim(Default2AdvSearchName)) = 0 Then
					If Not AdvancedFind() Then
						UnloadForm = True
					End If
					Default2AdvSearch = False
				Else
					If Not AdvancedFindAuto(Default2AdvSearchName) Then
						UnloadForm = True
					End If
					Default2AdvSearch = False
				End If
			End If
		End If

		FindFirst(False)

		If Not UnloadForm Then
			ValidCol("", 14, False, 0, Nothing, False)
		End If

		InitReference = True

	End Function

	''' <summary>
	''' Opens the import dialog modally, passing both connections and the table identity. The grid
	''' is refreshed only when the dialog reports imported data.
	''' </summary>
	Private Sub ImportData()
		Dim frmTempF = New frmImportData
		With frmTempF
			.RefParent = Me
			.objSWCommonDB = objSWCommonDB
			.objRefCommonDB = objRefCommonDB
			.MyIcon = ParentForm.Icon
			.DBType = intDBType
			.TableNumber = TableNumber
			.TableName = strTableName
			.ShowDialog()
			If .DataHasBeenImported Then
				RefreshGrid()
			End If
		End With
	End Sub

	''' <summary>
	''' Builds FROM and WHERE text from the saved query v_strQueryID and fills the grid with it. If
	''' no rows match, the query is dropped and the grid refilled unfiltered, and a new record is
	''' started if that is also empty; the result stays True in that case.
	''' </summary>
	Private Function AdvancedFindAuto(v_strQueryID As String) As Boolean

		Dim objQuery As New ValvoTo.clsCommonQuery
		Dim strWhere As String

		strWhere = ""
		objQuery.QBSQLString(pintDBType, objQBCommonDB, objRefCommonDB, TableNumber, v_strQueryID, ValvoTo.CommonQuery.LevelType.Reference, m_strQBFROM, strWhere, False, CustomHiddenFlags, UseWhereForJoins)
		' An empty WHERE leaves m_strQBWhere as it was, so the result below depends on its earlier
		' value too.
		If Len(Trim(strWhere)) > 0 Then m_strQBWhere = "(" & strWhere & ")"

		AdvancedFindAuto = (Len(Trim(m_strQBWhere)) > 0)

		If Len(Trim(m_strQBWhere)) > 0 Then
			QBAdvFindName = v_strQueryID
			m_blnRetrieveAll = False
			UpdateControls(True)
			If Not FillGrid("", "", "", False) Then
				MsgBox("No records retrieved based on the current search criteria!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Search Error")
				m_strQBWhere = ""
				QBAdvFindName = ""
				m_strQBFROM = ""
				If Not FillGrid("", "", "", False) Then
					AddReference(False)
				End If
			End If
			UpdateControls(False)
		End If

	End Function

	''' <summary>
	''' With the DPS flag set, the detail status label is left-aligned and its font rebuilt from the
	''' same name, size and bold setting.
	''' </summary>
	Private Sub InitCustom()
		If InStr(m_strFlags, "DPS") > 0 Then
			lblDetailStatus.TextAlign = ContentAlignment.MiddleLeft
			lblDetailStatus.Font = Utility.CreateFont(lblDetailStatus.Font.Name, lblDetailStatus.Font.Size, lblDetailStatus.Font.Bold, False, False)
		End If
	End Sub

	''' <summary>
	''' Builds a WHERE clause from the quick-search entries, using "%" as wildcard and OR or AND as
	''' m_blnSearchByOR says. It returns True when the grid was filled, or when there was nothing to
	''' search, in which case r_blnNothingToSearch is set. A forced search with empty criteria still
	''' fills the grid.
	''' </summary>
	Private Function FilterReference(bolForceSearch As Boolean, Optional strSaveSysRowID As String = "", Optional ByRef r_blnNothingToSearch As Boolean = False, Optional v_blnSilent As Boolean = False) As Boolean

		Dim strSearchString As String

		FilterReference = False

		r_blnNothingToSearch = False

		strSearchString = CommonSearch.GetWhereFromQuickSearch(intDBType, arrSearch, m_blnSearchByOR, "%")

		If strSearchString <> "" Or bolForceSearch Then
			If Not FillGrid(strSaveSysRowID, strSearchString, "", bolForceSearch) Then
				If bolForceSearch Then
					' After a failed forced search the grid is cleared so no old rows stay on
					' show.
					grdReference.Items.Clear()
				End If
			Else
				FilterReference = True
			End If
		Else
			If Not v_blnSilent Then
				MsgBox("Nothing to Search!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Search Error")
			End If
			FilterReference = True
			r_blnNothingToSearch = True
		End If
	End Function

	''' <summary>
	''' The static locals keep the last retrieved and found counts between calls; a negative
	''' argument leaves the old value in place. v_intMult is added to both counts on each call. For
	''' example, counts of 50 with total 1234, v_intMult -1 and current 3 give "3 of 49 Retrieved /
	''' 49 Found / 1,234 Total".
	''' </summary>
	Private Sub SetStatusBar(v_lngTotalRecords As Long, Optional v_lngMaxRows As Long = -1, Optional v_lngNumRows As Long = -1, Optional v_intMult As Integer = 0, Optional v_lngCurrentRecord As Long = 0)
		Static m_lngNumRows As Long
		Static m_lngDISPLAYROWS As Long

		If v_lngMaxRows >= 0 Then
			m_lngDISPLAYROWS = v_lngMaxRows
		End If

		If v_lngNumRows >= 0 Then
			m_lngNumRows = v_lngNumRows
		End If

		m_lngDISPLAYROWS = m_lngDISPLAYROWS + v_intMult
		m_lngNumRows = m_lngNumRows + v_intMult

		lblStatus.Text = Format(v_lngCurrentRecord, "###,###,##0") & " of " &
											Format(m_lngDISPLAYROWS, "###,###,##0") & " Retrieved / " &
											Format(m_lngNumRows, "###,###,##0") & " Found / " &
											Format(v_lngTotalRecords, "###,###,##0") & " Total"
	End Sub

End Class
