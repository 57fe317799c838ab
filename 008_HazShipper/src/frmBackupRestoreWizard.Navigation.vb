' Drives a six-page backup/restore wizard whose page index m_intPos picks a title and text from
' m_arrTitle/m_arrText and the controls SetPosition shows. Form_Load fills the pages, preselects
' backup or restore from WizardType and calls cmdNext_Click once, so the form opens on page 1 or 2
' rather than page 0. cmdNext_Click checks or runs the current page before advancing, and
' cmdBack_Click steps back. Both skip the other mode's pages, so backup runs 1, 3, 5 and restore
' runs 2, 4, 5. CopySQLData replaces a table's rows in a given database with rows read through
' ProjectMain.objCommonDB.
Option Compare Text

Imports CommonDBLayer

Partial Friend Class frmBackupRestoreWizard
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Clears v_strTableName in l_objCommonDB first, so rows there are replaced, not merged. Source
	''' rows come from ProjectMain.objCommonDB. GetSameSQL turns each one into a statement, taking
	''' the admin rows and the same l_varGetNextID variable on every call, and the statement is
	''' executed against l_objCommonDB.
	''' </summary>
	Private Sub CopySQLData(ByRef l_objCommonDB As clsCommonDBLayer, v_strTableName As String, Optional v_blnCopyAll As Boolean = False, Optional v_strAddWhere As String = "")
		Dim l_rsAdmin As Arrayset = Nothing
		Dim l_rs As Arrayset = Nothing
		' Kept so each progress update appends a counter to the original caption rather than to
		' the previous counter.
		Dim l_strSave As String = lblProgress.Text
		Dim l_varGetNextID As Object = Nothing
		Dim l_strSQL As String = "DELETE FROM " & v_strTableName
		
		l_objCommonDB.ExecuteSQL(l_strSQL)
		
		l_strSQL = "SELECT * FROM " & v_strTableName
		
		' Admin rows are those with CompanyID '999999'; with v_blnCopyAll they are the whole
		' table.
		If v_blnCopyAll = False Then l_strSQL = l_strSQL & " WHERE CompanyID = '999999'"
		l_objCommonDB.OpenArraySet(l_strSQL, l_rsAdmin)
		
		l_strSQL = "SELECT * FROM " & v_strTableName
		' Example: table Customers, company O'Brien and v_strAddWhere "Active=1" give SELECT *
		' FROM Customers WHERE CompanyID = 'O''Brien' AND Active=1. v_strAddWhere is inserted as
		' given, and a blank or all-space value adds nothing.
		If v_blnCopyAll = False Then
			l_strSQL = l_strSQL & " WHERE CompanyID = '" & Replace(ProjectMain.Sys.objSecurity.CompanyID, "'", "''") & "'"
			If Len(Trim(v_strAddWhere)) > 0 Then l_strSQL = l_strSQL & " AND " & v_strAddWhere
		Else
			If Len(Trim(v_strAddWhere)) > 0 Then l_strSQL = l_strSQL & " WHERE " & v_strAddWhere
		End If
		
		' If the source set fails to open, the target table stays empty after the DELETE above.
		If ProjectMain.objCommonDB.OpenArraySet(l_strSQL, l_rs) = True Then
			l_rs.MoveFirst()
			
			Do While l_rs.EOF = False
				lblProgress.Text = l_strSave & " (" & l_rs.AbsolutePosition & " / " & l_rs.ArrayCount & ")"
				' Lets the label repaint and the form handle messages during a long copy.
				Application.DoEvents()
				
				l_strSQL = GetSameSQL(ProjectMain.Sys, l_rs, l_rsAdmin, v_strTableName, l_varGetNextID, "")
				l_objCommonDB.ExecuteSQL(l_strSQL)
				
				l_rs.MoveNext()
			Loop 
		End If
	End Sub
	
	''' <summary>
	''' The mode and restore-choice controls are disabled on both kinds of call, so re-enabling
	''' restores only the navigation buttons and the form itself.
	''' </summary>
	Private Sub SetScreen(v_blnEnable As Boolean)
		If v_blnEnable = True Then
			Cursor = System.Windows.Forms.Cursors.Default
		Else
			Cursor = System.Windows.Forms.Cursors.WaitCursor
		End If
		optBackup.Enabled = False
		optRestore.Enabled = False
		cmdSelectRestoreFile.Enabled = False
		cmdSelectBackupFile.Enabled = False
		chkCustomers.Enabled = False
		chkTemplates.Enabled = False
		chkBasic.Enabled = False
		chkCompany.Enabled = False
		chkAll.Enabled = False
		
		cmdNext.Enabled = v_blnEnable
		cmdBack.Enabled = v_blnEnable
		cmdExit.Enabled = v_blnEnable
		Enabled = v_blnEnable
		Application.DoEvents()
	End Sub
	
	
	Private Sub cmdSelectBackupFile_Click(sender As Object, e As EventArgs) Handles cmdSelectBackupFile.Click
		FolderBrowserDialog1.Description = "Select the directory that you want to use As the default."
		
		FolderBrowserDialog1.ShowDialog()
		
		' An empty SelectedPath leaves the current file name unchanged.
		If Len(FolderBrowserDialog1.SelectedPath) > 0 Then
			' Compared upper-cased, so the installation folder is refused whatever its letter
			' case. The fixed name HazShipperBackup.mdb is appended to the chosen folder.
			If UCase(FolderBrowserDialog1.SelectedPath) <> UCase(AppPath()) Then
				m_strFileName = FolderBrowserDialog1.SelectedPath & "\HazShipperBackup.mdb"
				lblFileName.Text = m_strFileName
			Else
				MsgBox("Unable to backup to the Installation Directory!", MsgBoxStyle.Exclamation, "Backup/Restore")
			End If
		End If
		
	End Sub
	
	Private Sub cmdSelectRestoreFile_Click(sender As Object, e As EventArgs) Handles cmdSelectRestoreFile.Click
		With CommonDialog1Open
			.InitialDirectory = "C:\"
			.FilterIndex = 1
			.Filter = "Haz-Shipper Backup Files (.MDB)|*.MDB"
			.FileName = "HazShipperBackup.mdb"
			.ShowDialog()
			' The preset FileName has no backslash, so if the dialog leaves it unchanged no file
			' is taken. Any full path is accepted.
			If InStr(1, .FileName, "\") = 0 Then
			Else
				m_strFileName = .FileName
				lblFileName.Text = .FileName
			End If
		End With 
	End Sub
	
	Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' Indexes 0 to 5 are the pages: 0 choose mode, 1 backup folder, 2 restore file, 3 run
		' backup, 4 run restore, 5 finish.
		ReDim m_arrTitle(5)
		ReDim m_arrText(5)
		
		' These extra template controls appear only when IsMasterPass returns True.
		cmdImportTemplates.Visible = IsMasterPass(ProjectMain.Sys, False)
		chkImportTemplates.Visible = IsMasterPass(ProjectMain.Sys, False)
		chkBackupTemplatesOnly.Visible = IsMasterPass(ProjectMain.Sys, False)
		chkKeepDuplicates.Visible = IsMasterPass(ProjectMain.Sys, False)
		
		m_arrTitle(0) = "Welcome to the Haz-Shipper Backup/Restore Wizard!"
		m_arrText(0) = "Please Select the type of operation you wish to perform?" & vbNewLine & vbNewLine & vbNewLine & "The Backup Operation with backup all Information." & vbNewLine & vbNewLine & vbNewLine & "The Restore Operation will give you the option to restore any of the following:" & vbNewLine & "    a. Customers" & vbNewLine & "    b. Templates" & vbNewLine & "    c. Basic Info (Inner & Outer Packaging, etc...)" & vbNewLine & "    d. All (Customers, Templates, Basic Information)" & vbNewLine
		
		m_arrTitle(1) = "Select Backup Directory"
		m_arrText(1) = "Select the backup directory where the file HazShipperBackup.mdb will be stored.  It is best to back this file up to your hard-drive (c:) since it is likely that the file will exceed the 1.44M size of a floppy disk." & vbNewLine & vbNewLine & "Please note where this file is backed up, since you will need to find it later."
		
		
		m_arrTitle(3) = "Backup File Now"
		m_arrText(3) = "Press ""Next >"" to backup your existing database.  This operation may take a few minutes."
		
		m_arrTitle(2) = "Select Restore File"
		m_arrText(2) = "The file to restore will be called HazShipperBackup.mdb."
		
		m_arrTitle(4) = "Restore File Now"
		m_arrText(4) = "Select one or more of the following options to restore all or specific portions of the backup file." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "Press ""Next >"" to restore to your existing database."
		
		m_arrTitle(5) = "Backup/Restore Wizard Complete"
		m_arrText(5) = "This concludes the Backup/Restore Wizard." & vbNewLine & vbNewLine & "We hope that you enjoy using Haz-Shipper." & vbNewLine & vbNewLine & "We are available to support you in any way we can.  Please refer to the ""Contact Information"" and ""Technical Support"" chapters in the On-line Help or Printed Documentation for additional details on our support policies and on how to contact us."
		
		m_intPos = 0
		lblTitle.Text = m_arrTitle(m_intPos)
		lblText.Text = m_arrText(m_intPos)
		cmdBack.Enabled = False
		
		If WizardType = WizardTypeType.Backup Then
			optBackup.Checked = True
			optRestore.Checked = False
		ElseIf WizardType = WizardTypeType.Restore Then 
			optBackup.Checked = False
			optRestore.Checked = True
			
		End If
		' Advances from page 0 at once. With backup checked it goes to page 1; with restore it
		' goes to 1 and is skipped on to 2. With neither checked, the form opens on page 1.
		cmdNext_Click(sender, e)
	End Sub
	
	Private Sub SetPosition(v_intPos As Integer)
		' Back is off on pages 0 to 2, so the user cannot return to the mode choice. Next is off
		' on the final page 5.
		cmdBack.Enabled = (v_intPos > 2)
		cmdNext.Enabled = (v_intPos < 5)
		
		cmdExit.Text = IIf(v_intPos = 5, "&Finish", "&Exit")
		Application.DoEvents()
		
		lblTitle.Text = m_arrTitle(v_intPos)
		lblText.Text = m_arrText(v_intPos)
		
		' Everything page-specific is hidden first, then the Select below shows only the current
		' page's controls.
		optBackup.Visible = False
		optRestore.Visible = False
		
		cmdSelectRestoreFile.Visible = False
		cmdSelectBackupFile.Visible = False
		lblFileName.Visible = False
		
		lblProgress.Visible = False
		
		chkCustomers.Visible = False
		chkTemplates.Visible = False
		chkBasic.Visible = False
		chkCompany.Visible = False
		chkAll.Visible = False
		
		Select Case v_intPos
			Case 0
				optBackup.Visible = True
				optRestore.Visible = True
				
			Case 2
				cmdSelectRestoreFile.Visible = True
				lblFileName.Visible = True
				
			Case 1
				cmdSelectBackupFile.Visible = True
				lblFileName.Visible = True
				
			Case 3
				lblProgress.Visible = True
				
				Exit Select
			Case 4
				lblProgress.Visible = True
				
				chkCustomers.Visible = True
				chkTemplates.Visible = True
				chkBasic.Visible = True
				chkCompany.Visible = True
				chkAll.Visible = True
				
				Exit Select
				
		End Select
		Application.DoEvents()
	End Sub
	
	Private Sub cmdBack_Click(sender As Object, e As EventArgs) Handles cmdBack.Click
		m_intPos = m_intPos - 1
		
		If optBackup.Checked Then
			' Skips the other mode's pages: backup steps back from 3 to 1, restore from 4 to 2.
			If m_intPos = 2 Or m_intPos = 4 Then m_intPos = m_intPos - 1
		Else
			If optRestore.Checked Then
				If m_intPos = 1 Or m_intPos = 3 Then m_intPos = m_intPos - 1
			End If
		End If
		SetPosition(m_intPos)
	End Sub
	
	Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
		Select Case m_intPos
			Case 2
				' Both tests run because Or does not short-circuit; the file must exist before the
				' wizard advances.
				If Len(Dir(lblFileName.Text)) = 0 Or Len(Trim(lblFileName.Text)) = 0 Then
					MsgBox("Restore File Does not Exist!  Please select another file.", MsgBoxStyle.Exclamation, "Haz-Shipper Backup/Restore Wizard")
					Exit Sub
				End If
				
			Case 1
				If Len(Trim(lblFileName.Text)) = 0 Then
					MsgBox("Please Enter a Backup File!  Please select another file.", MsgBoxStyle.Exclamation, "Haz-Shipper Backup/Restore Wizard")
					Exit Sub
				End If
			Case 3
				' A failed backup or restore keeps the wizard on its page so it can be retried.
				If Not BackupMDB() Then
					Exit Sub
				End If
				
			Case 4
				' At least one restore option must be ticked.
				If chkAll.Checked = False And chkCompany.Checked = False And chkBasic.Checked = False And chkCustomers.Checked = False And chkTemplates.Checked = False Then
					MsgBox("Please Select an Restore Operation!", MsgBoxStyle.Exclamation, "Haz-Shipper Backup/Restore Wizard")
					Exit Sub
				Else
					
					If Not RestoreMDB() Then
						Exit Sub
					End If
				End If
				
			Case Else
		End Select
		
		m_intPos = m_intPos + 1
		
		' Example for backup: 1 becomes 2 and is skipped to 3; after the backup, 4 is skipped to
		' 5. Restore goes from 2 to 3, skipped to 4, then to 5.
		If optBackup.Checked Then
			If m_intPos = 2 Or m_intPos = 4 Then
				m_intPos = m_intPos + 1
			End If
		Else
			If optRestore.Checked Then
				If m_intPos = 1 Or m_intPos = 3 Then
					m_intPos = m_intPos + 1
				End If
			End If
		End If
		SetPosition(m_intPos)
		
	End Sub
End Class
