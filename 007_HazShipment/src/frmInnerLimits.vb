' Lists the inner packagings that are allowed for the chemical and shipment held in ValidShip,
' with three quantity limits for each, and lets the user pick one. The caller must set Sys and
' ValidShip before the form loads, because Form_Load reads both. Load queries the active
' packagings for the company and regulation type, then runs three passes per row through that
' regulation's quantity check and writes each limit into columns 2 to 4. OK or a double-click
' copies the selected row's id into InnerPackaging_RowID and closes the form. Cancel closes it and
' leaves the 0 that Load stored.
Option Strict Off
Option Explicit On

#Region "Imports statements"

Imports System.Windows.Forms
Imports CommonDBLayer
Imports CommonSystem
Imports VB = Microsoft.VisualBasic
Imports CyleNix

#End Region '# Imports statements

Public Class frmInnerLimits

#Region "Events"

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Each GotFocus handler copies the focused control's tooltip into the status line, so that
    ''' line describes whichever control has focus.
    ''' </summary>
    Private Sub cmdCancel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdCancel)
        ' Update repaints the status line at once, before focus handling goes on, without handling other messages.
        lblDetailStatus.Update()

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' RegType 2 opens topic 1071, 3 and 4 both open 1072, and any other value falls back to
        ' 1047.
        If ValidShip.Shipment.RegType = 2 Then
            Call HelpFile.ShowHelp(Me, ToolTip1, "1071", False, False)
        ElseIf ValidShip.Shipment.RegType = 3 Then
            Call HelpFile.ShowHelp(Me, ToolTip1, "1072", False, False)
        ElseIf ValidShip.Shipment.RegType = 4 Then
            Call HelpFile.ShowHelp(Me, ToolTip1, "1072", False, False)
        Else
            Call HelpFile.ShowHelp(Me, ToolTip1, "1047", False, False)
        End If

    End Sub

    Private Sub cmdHelp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdHelp)
        lblDetailStatus.Update()

    End Sub

    Private Sub cmdOK_Click(ByVal cEventSender As Object, ByVal cEventArgs As System.EventArgs) Handles cmdOK.Click

        ' Only the first selected row counts. With nothing selected the property keeps its earlier
        ' value, which is 0 when Load has run.
        If Me.flxLimits.SelectedRows.Count > 0 Then
            ' The pINNERPACKID column holds the query's RowID, not its InnerPackID, so the caller
            ' receives a RowID.
            Me.InnerPackaging_RowID = flxLimits.SelectedRows(0).Cells(pINNERPACKID).Value
        End If

        Me.Close()

    End Sub

    Private Sub cmdOK_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(cmdOK)
        lblDetailStatus.Update()

    End Sub

    ''' <summary>
    ''' A double-click goes through the OK path, so it accepts the selected row in the same way.
    ''' </summary>
    Private Sub flxLimits_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxLimits.DoubleClick
        Call cmdOK_Click(sender, e)

    End Sub

    Private Sub flxLimits_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxLimits.GotFocus
        lblDetailStatus.Text = ToolTip1.GetToolTip(flxLimits)
        lblDetailStatus.Update()

    End Sub

    Private Sub Form_Load(ByVal cEventSender As Object, ByVal cEventArgs As System.EventArgs) Handles MyBase.Load

        Dim intCount As Integer
        Dim objRS As CommonDBLayer.Arrayset = Nothing
        Dim dblLimit As Double
        Dim strProblems As String = ""
        Dim objCol As DataGridViewColumn
        Dim objRow As DataGridViewRow = Nothing
        Dim strSQL As String

        ' The wait cursor is set and DoEvents is called so the cursor shows before the slow query
        ' and limit checks begin.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Application.DoEvents()

        '# Ok, initialize the form.
        lblTitle.Text = lblTitle.Text & " (" & ValidShip.Shipment.RegDescript & ")"

        ' Starting at 0 means that closing without a selection, or cancelling, reports no
        ' packaging chosen.
        Me.InnerPackaging_RowID = 0

        lblUNNum.Text = ValidShip.Chemical.UNNum
        lblMaterial.Text = ValidShip.Chemical.Material
        lblClass.Text = BuildClass(ValidShip.Chemical.ClassDOT, ValidShip.Chemical.Subsidiary1, ValidShip.Chemical.Subsidiary2)
        lblPkGroup.Text = ValidShip.Chemical.PKGroup
        lblModeDesc.Text = ValidShip.Shipment.ModeDesc
        lblCustomerID.Text = ValidShip.Shipment.CustomerID
        ' The RQ label is made visible only when the marker is exactly "RQ". Otherwise it keeps
        ' its designer state.
        If ValidShip.Chemical.RQ = "RQ" Then
            lblRQ.Visible = True
        End If

        With flxLimits

            '# Computes the Dot and Per Container Quantity Limits for the Material.
            objCol = AddColumn("ID", 27, DataGridViewContentAlignment.MiddleCenter)
            ' The ID column is visible only under IMO or TDG. It still exists for other types
            ' because cmdOK reads it by index.
            objCol.Visible = (ValidShip.Shipment.RegType = RegulationType.IMO) Or (ValidShip.Shipment.RegType = RegulationType.TDG)
            flxLimits.Columns.Add(objCol)

            objCol = AddColumn("Inner Packaging", 167, DataGridViewContentAlignment.MiddleLeft)
            flxLimits.Columns.Add(objCol)

            objCol = AddColumn("", 60, DataGridViewContentAlignment.MiddleRight)
            flxLimits.Columns.Add(objCol)
            objCol = AddColumn("", 60, DataGridViewContentAlignment.MiddleRight)
            flxLimits.Columns.Add(objCol)
            objCol = AddColumn("", 60, DataGridViewContentAlignment.MiddleRight)
            flxLimits.Columns.Add(objCol)

            ' Headers are set for IATA, DOT, IMO and TDG only. Any other regulation type keeps the
            ' three limit columns with empty headers.
            If ValidShip.Shipment.RegType = RegulationType.IATA Then
                flxLimits.Columns(pINNERLIMIT1).HeaderText = "LTD QTY"
                flxLimits.Columns(pINNERLIMIT2).HeaderText = "Passenger"
                flxLimits.Columns(pINNERLIMIT3).HeaderText = "Cargo"
            ElseIf ValidShip.Shipment.RegType = RegulationType.DOT Then
                flxLimits.Columns(pINNERLIMIT1).HeaderText = "Exception"
                flxLimits.Columns(pINNERLIMIT2).HeaderText = "Non-Bulk"
                flxLimits.Columns(pINNERLIMIT3).HeaderText = "Bulk"
            ElseIf ValidShip.Shipment.RegType = RegulationType.IMO Or ValidShip.Shipment.RegType = RegulationType.TDG Then
                flxLimits.Columns(pINNERLIMIT1).HeaderText = "Packing"
                flxLimits.Columns(pINNERLIMIT2).HeaderText = "IBC"
                flxLimits.Columns(pINNERLIMIT3).HeaderText = "IMO"
            End If

            ' This runs once before the loop, on the same Shipment and Chemical objects that every
            ' quantity check reads.
            Call CalcVariables(ValidShip.Shipment, ValidShip.Chemical)

            ' Single quotes in the company id are doubled so it fits inside the SQL literal. ORDER
            ' BY decides the row order of the grid.
            strSQL = "SELECT RowID, InnerPackID, InnerPack As InnerPackaging, LimitType " &
                      "FROM InnerPackaging " &
                      "WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "' AND RegType = " & ValidShip.Shipment.RegType &
                        " AND Inactive = 0 " &
                      "ORDER BY ListOrder, InnerPack"
            ' If the query fails or returns no rows, the grid keeps its columns but shows no rows.
            If Sys.objCommonDB.OpenArraySet(strSQL, objRS) Then
                With objRS
                    If Not .IsEmptySet() Then
                        .MoveFirst()
                        Do While Not .EOF()
                            objRow = New DataGridViewRow
                            ' CreateCells builds one cell per grid column. The row is then fetched
                            ' again by its index, so the values are written to the row the grid
                            ' holds.
                            objRow.CreateCells(flxLimits)
                            flxLimits.Rows.Add(objRow)
                            objRow = flxLimits.Rows(flxLimits.Rows.Count - 1)

                            objRow.Cells(pINNERPACKID).Value = .DefField("RowID").Value
                            objRow.Cells(pINNERPACKAGING).Value = .DefField("InnerPackaging").Value

                            '# Set the Ship options false because we don't know nuthin yet.
                            ValidShip.Package.Ship17313 = False
                            ValidShip.Package.Ship1734 = False
                            ValidShip.Package.Excepted = False

                            '# Loop through the Three quantity fields, (Exception, Non-Bulk, and Bulk if UN).
                            ValidShip.Chemical.InnerPackID = .DefField("InnerPackID").Value
                            ' Each pass sets exactly one of ShipExc, ShipNonBulk and ShipBulk. The
                            ' same index offsets pINNERLIMIT1, so passes 0, 1 and 2 fill columns
                            ' 2, 3 and 4.
                            For intCount = 0 To 2
                                Select Case intCount
                                    Case 0
                                        ValidShip.Chemical.ShipExc = True
                                        ValidShip.Chemical.ShipNonBulk = False
                                        ValidShip.Chemical.ShipBulk = False
                                    Case 1
                                        ValidShip.Chemical.ShipExc = False
                                        ValidShip.Chemical.ShipNonBulk = True
                                        ValidShip.Chemical.ShipBulk = False
                                    Case 2
                                        ValidShip.Chemical.ShipExc = False
                                        ValidShip.Chemical.ShipNonBulk = False
                                        ValidShip.Chemical.ShipBulk = True
                                End Select
                                Select Case ValidShip.Shipment.RegType
                                    Case RegulationType.DOT
                                        ' DOT takes its limit from GetInnerLimit and caps it at
                                        ' Chemical.Allowed except in the bulk pass. For example, a
                                        ' limit of 20 with Allowed 5 shows 5 in the Non-Bulk pass
                                        ' and 20 in the Bulk pass.
                                        dblLimit = GetInnerLimit(Sys, ValidShip.Shipment, ValidShip.Package, ValidShip.Chemical, .DefField("InnerPackID").Value, .DefField("InnerPackaging").Value, .DefField("LimitType").Value, "", False)
                                        If dblLimit > ValidShip.Chemical.Allowed And Not ValidShip.Chemical.ShipBulk Then
                                            dblLimit = ValidShip.Chemical.Allowed
                                        End If
                                        Call CheckQuantityCFR(Sys, ValidShip.Shipment, ValidShip.Package, ValidShip.Chemical, .DefField("InnerPackID").Value, strProblems, .DefField("LimitType").Value, dblLimit, True)
                                    Case RegulationType.IATA
                                        ' For IATA, IMO and TDG, dblLimit is not assigned in this
                                        ' method, so the value displayed is whatever dblLimit
                                        ' holds after the check call.
                                        Call CheckQuantityIATA(Sys, ValidShip.Shipment, ValidShip.Package, ValidShip.Chemical, .DefField("InnerPackID").Value, strProblems, dblLimit, True, False)
                                    Case RegulationType.IMO
                                        Call CheckQuantityIMO(Sys, ValidShip.Shipment, ValidShip.Package, ValidShip.Chemical, .DefField("InnerPackID").Value, strProblems, .DefField("LimitType").Value, dblLimit, True)
                                    Case RegulationType.TDG
                                        Call CheckQuantityTDG(Sys, ValidShip.Shipment, ValidShip.Package, ValidShip.Chemical, .DefField("InnerPackID").Value, strProblems, .DefField("LimitType").Value, dblLimit, True)
                                End Select
                                ' Limits below 9999 are shown with units. A unit of "KG" in any
                                ' case is appended in lowercase with no space, so 5 becomes "5kg",
                                ' while "L" gives "5 L". A limit of 9999 or more shows "No Limit".
                                If dblLimit < 9999 Then
                                    objRow.Cells(pINNERLIMIT1 + intCount).Value = dblLimit &
                                        IIf(UCase(ValidShip.Chemical.ShippingUnits) = "KG", LCase(ValidShip.Chemical.ShippingUnits), " " & ValidShip.Chemical.ShippingUnits)
                                Else
                                    objRow.Cells(pINNERLIMIT1 + intCount).Value = "No Limit"
                                End If
                            Next

                            ' MoveNext must run on every path, or the Do While loop would never
                            ' reach EOF.
                            Call .MoveNext()
                        Loop
                    End If
                End With
            End If
        End With

        ' The default cursor is restored only at the end of Load, after every row has been filled.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Application.DoEvents()

    End Sub

#End Region ' Events

#Region "Variables, Properties and Enums"

    ''' <summary>
    ''' Sys supplies the database connection and the company id, and Load uses it before this form
    ''' can show anything.
    ''' </summary>
    Public Sys As CommonSystem.clsSystem
    Public OK2Continue As Boolean
    Public BackOne As Boolean

    ''' <summary>
    ''' ValidShip is shared with the caller. Load reads from it and also changes its Package and
    ''' Chemical flags.
    ''' </summary>
    Public ValidShip As clsValidShip

    ''' <summary>
    ''' The caller reads this after the form closes. It holds the selected row's RowID, or 0 when
    ''' nothing was accepted.
    ''' </summary>
    Public InnerPackaging_RowID As Long

    ''' <summary>
    ''' These indexes must match the order in which Load adds the five columns: id, name, then three
    ''' limits.
    ''' </summary>
    Private Const pINNERPACKID As Integer = 0
    Private Const pINNERPACKAGING As Integer = 1
    Private Const pINNERLIMIT1 As Integer = 2
    Private Const pINNERLIMIT2 As Integer = 3
    Private Const pINNERLIMIT3 As Integer = 4

#End Region ' Variables and Enums

    ''' <summary>
    ''' AddColumn only builds the column, and the caller adds it to the grid. The width is raised to
    ''' at least MinimumWidth, and auto-sizing is off, so the widths given stay fixed.
    ''' </summary>
    Private Function AddColumn(ByVal v_strTitle As String, ByVal v_lngWidth As Long, Optional ByVal v_intAlign As DataGridViewContentAlignment = DataGridViewContentAlignment.MiddleCenter) As DataGridViewColumn

        Dim objColumn As New DataGridViewColumn

        objColumn.HeaderText = v_strTitle
        objColumn.Width = Math.Max(v_lngWidth, objColumn.MinimumWidth)
        objColumn.CellTemplate = New DataGridViewTextBoxCell
        objColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        objColumn.DefaultCellStyle.Alignment = v_intAlign

        Return objColumn
    End Function

End Class
