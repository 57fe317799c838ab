' Lets the user pick an earlier group of posted shipments and reprint its paperwork: an end-of-day
' certification report when RegType is 1, or a NOTOC report when RegType is 2. Form_Load queries
' Shipments for distinct date/EOD-number or date/flight pairs, fills cboPrint with them and stores
' each row's position in the item's ItemData. cmdPrint_Click moves m_arsShipments back to the
' chosen row and builds a WHERE clause over PrintPaperWork from that row's values before calling
' RunReport. RegType and SystemType must be set before the form loads, because both handlers
' branch on them. Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports CommonSystem
Imports CommonDBLayer
Imports Haz_Shipment

Public Class frmReprintCert
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the values 1 and 2 are handled; any other value leaves the title and combo unset and
    ''' makes Print do nothing after repositioning.
    ''' </summary>
    Public RegType As Integer

    Public SystemType As SystemTypeType
    ''' <summary>
    ''' The values are 0, 2 and 3; there is no member with value 1.
    ''' </summary>
    Enum SystemTypeType As Integer
        SysUPS = 0
        SysFedEx = 2
        SysUPSCanada = 3
    End Enum

    ''' <summary>
    ''' Stays open for the life of the form so that Print can jump back to the row behind the
    ''' selected combo item.
    ''' </summary>
    Private m_arsShipments As Arrayset
    ''' <summary>
    ''' Set once in Form_Load; it chooses between the plain and the "950" report names and turns off
    ''' department filtering in the list queries.
    ''' </summary>
    Private m_blnUseOP950 As Boolean

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        ShowHelp(Me, ToolTip1, "1032", False, False)
    End Sub

    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Dim strPrintWhere As String

        ' A ListIndex below zero means nothing is selected, so nothing is printed.
        If cboPrint.ListIndex < 0 Then Exit Sub

        ' ItemData holds the AbsolutePosition recorded when the item was added, which restores the
        ' matching ShipDate/EODNumber or ShipDate/FlightNum row.
        m_arsShipments.AbsolutePosition = CLng(cboPrint.ItemData(cboPrint.ListIndex))

        'Print NOTOC Report
        If RegType = 2 Then

            ' NOTOC rows must match the ship date exactly; single quotes in the company ID are
            ' doubled so the literal stays closed.
            strPrintWhere = "PrintPaperWork.CancelShipment = 0 AND PrintPaperWork.HoldShipment = 0 AND PrintPaperWork.RegType = 2 AND PrintPaperWork.Template = 0 AND PrintPaperWork.CompanyID = '" & Replace(objSecurity.CompanyID, "'", "''") & "' AND PrintPaperWork.Posted <> 0 AND PrintPaperWork.Log2Manifest <> 0 AND PrintPaperWork.ShipDate = " & SQLDate(Sys.DBType, CDate(m_arsShipments.DefField("ShipDate").Value), Nothing)
            ' A blank flight number adds no flight filter, so every flight on that date is
            ' printed.
            If Len(Trim(m_arsShipments.DefField("FlightNum").Value)) > 0 Then strPrintWhere = strPrintWhere & " AND PrintPaperWork.FlightNum = '" & Replace(CStr(m_arsShipments.DefField("FlightNum").Value), "'", "''") & "'"

            RunReport(Sys, "Captain", ("NOTOC Report"), "NOTOC Report", "", strPrintWhere, "", "N", "N", "PCOMPANYID", objSecurity.CompanyID, False, True, "", 0, 0, 0, 0, "")

            'Print UPS End of Day or FedEx End of Day Report
        ElseIf RegType = 1 Then
            ' The upper bound passes the date as text in yyyy-MM-dd form with " 23:59" appended,
            ' so the range covers the whole ship day even if stored values carry a time.
            strPrintWhere = "PrintPaperWork.Posted <> 0 AND PrintPaperWork.Template = 0 AND PrintPaperWork.CancelShipment = 0 AND PrintPaperWork.CompanyID = '" & Replace(objSecurity.CompanyID, "'", "''") & "' AND PrintPaperWork.Log2Manifest <> 0 AND PrintPaperWork.ShipDate >= " & SQLDate(Sys.DBType, CDate(m_arsShipments.DefField("ShipDate").Value), Nothing) & _
                          " AND PrintPaperWork.ShipDate <= " & SQLDate(Sys.DBType, CDate(m_arsShipments.DefField("ShipDate").Value), (CDate(Format(m_arsShipments.DefField("ShipDate").Value, "yyyy-MM-dd") & " 23:59"))) & _
                          " AND PrintPaperWork.NoShippingPapers = 0 "

            ' These ModeID sets must match the ones in the Form_Load queries, or the listed groups
            ' would print reports for different shipments.
            If SystemType = SystemTypeType.SysUPS Then
                strPrintWhere = strPrintWhere & " AND ((PrintPaperWork.ModeID >= 6 AND PrintPaperWork.ModeID <= 9) OR PrintPaperWork.ModeID = 304 OR PrintPaperWork.ModeID = 305)"
            ElseIf SystemType = SystemTypeType.SysUPSCanada Then
                strPrintWhere = strPrintWhere & " AND PrintPaperWork.ModeID = 14"
            ElseIf SystemType = SystemTypeType.SysFedEx Then
                strPrintWhere = strPrintWhere & " AND PrintPaperWork.ModeID = 10"
            End If

            ' With a blank EOD number the report covers every manifested shipment of that day for
            ' the chosen mode.
            If Len(Trim(m_arsShipments.DefField("EODNumber").Value)) > 0 Then strPrintWhere = strPrintWhere & " AND PrintPaperWork.ShipEODNumber = '" & Replace(CStr(m_arsShipments.DefField("EODNumber").Value), "'", "''") & "'"

            ' SysUPSCanada uses the same report files as SysUPS and differs only in the selection
            ' title.
            If SystemType = SystemTypeType.SysUPS Then
                RunReport(Sys, IIf(m_blnUseOP950 = False, "UPSEndOfDay", "UPSEndOfDay950"), ("UPS Daily Report Selection"), "UPS Daily Report Selection", "", strPrintWhere, "", "N", "N", "", "", False, True, "", 0, 0, 0, 0, "")
            ElseIf SystemType = SystemTypeType.SysUPSCanada Then
                RunReport(Sys, IIf(m_blnUseOP950 = False, "UPSEndOfDay", "UPSEndOfDay950"), ("UPS Crossborder Canada Daily Report Selection"), "UPS Crossborder Canada Daily Report Selection", "", strPrintWhere, "", "N", "N", "", "", False, True, "", 0, 0, 0, 0, "")
            Else
                RunReport(Sys, IIf(m_blnUseOP950 = False, "FedExEndOfDay", "FedExEndOfDay950"), ("FedEx Daily Report Selection"), "FedEx Daily Report Selection", "", strPrintWhere, "", "N", "N", "", "", False, True, "", 0, 0, 0, 0, "")
            End If

            ' The comparison is case-insensitive under Option Compare Text, so any casing of the
            ' flag triggers the interface file for the selected ship date.
            If (Sys.objSecurity.Flags = "UPSINTERFACE") Then
                'Create Interface file
                GenerateInterfaceFile(Sys, CDate(m_arsShipments.DefField("ShipDate").Value))
            End If
        End If

        Exit Sub

    End Sub
    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim strSQL As String
        Dim arsCompany As Arrayset = Nothing
        ' Defaults to off, so a failed query or a missing company row leaves the plain reports and
        ' department filtering in place.
        m_blnUseOP950 = False
        strSQL = "SELECT USEOP950 FROM Company WHERE CompanyID = '" & Replace(Sys.objSecurity.CompanyID, "'", "''") & "'"
        If Sys.objCommonDB.OpenArraySet(strSQL, arsCompany) Then
            If Not arsCompany.IsEmptySet() Then
                ' Both conditions are needed: a nonzero UseOP950 on the company row and a positive
                ' department count.
                m_blnUseOP950 = (arsCompany.DefField("UseOP950").Value <> 0 And Sys.g_intDepartments > 0)
            End If
        End If
        arsCompany = Nothing

        If RegType = 1 Then
            If SystemType = SystemTypeType.SysUPS Then
                lblTitle.Text = "Re-Print UPS Certification"
            ElseIf SystemType = SystemTypeType.SysUPSCanada Then
                lblTitle.Text = "Re-Print UPS Cross Border Certification"
            ElseIf SystemType = SystemTypeType.SysFedEx Then
                lblTitle.Text = "Re-Print FedEx Certificiation"
            End If
            lblCombo.Text = "Select Date/EOD # to Print"
        ElseIf RegType = 2 Then
            lblTitle.Text = "Re-Print NOTOC"
            lblCombo.Text = "Select Date/Flight to Print"
        End If
        ' The window caption copies the title; if RegType is neither 1 nor 2, it keeps whatever
        ' text lblTitle already held.
        Me.Text = lblTitle.Text
        With cboPrint

            .Clear()
            .Cols = 1
            .ListBoxWidth = 3000
            .ValueCol = 2
            .ColWidth(0) = 2750
            .ColAlignment(0) = CyleNix.ctlComboBox.ColAlignType.LeftAlign

            If RegType = 1 Then
                If SystemType = SystemTypeType.SysUPS Then
                    strSQL = "SELECT ShipDate, EODNumber FROM Shipments WHERE Posted <> 0 AND Template = 0 AND CancelShipment = 0 AND ((ModeID >= 6 AND ModeID <= 9) OR ModeID = 304 OR ModeID = 305) AND ValidShip <> 0 AND CompanyID = '" & Replace(objSecurity.CompanyID, "'", "''") & "' AND Log2Manifest <> 0 "
                ElseIf SystemType = SystemTypeType.SysUPSCanada Then
                    strSQL = "SELECT ShipDate, EODNumber FROM Shipments WHERE Posted <> 0 AND Template = 0 AND CancelShipment = 0 AND RegType = 1 AND ModeID = 14 AND ValidShip <> 0 AND CompanyID = '" & Replace(objSecurity.CompanyID, "'", "''") & "' AND Log2Manifest <> 0 "
                ElseIf SystemType = SystemTypeType.SysFedEx Then
                    strSQL = "SELECT ShipDate, EODNumber FROM Shipments WHERE Posted <> 0 AND Template = 0 AND CancelShipment = 0 AND RegType = 1 AND ModeID = 10 AND ValidShip <> 0 AND CompanyID = '" & Replace(objSecurity.CompanyID, "'", "''") & "' AND Log2Manifest <> 0 "
                End If
                ' The department filter applies only when the user has a non-blank department and
                ' the OP950 mode is off, so OP950 users see every department.
                If Len(Trim(Sys.objSecurity.Department)) > 0 And Not m_blnUseOP950 Then
                    strSQL = strSQL & "AND Department = '" & Replace(Sys.objSecurity.Department, "'", "''") & "'"
                End If
                ' Grouping gives one row per date and EOD number, listed newest date first; the
                ' trailing spaces on the earlier fragments keep the joined clauses apart.
                strSQL = strSQL & "GROUP BY ShipDate, EODNumber ORDER BY ShipDate DESC, EODNumber"

            ElseIf RegType = 2 Then
                ' Unlike the end-of-day lists, held shipments are excluded here, matching the
                ' HoldShipment = 0 condition in the NOTOC print filter.
                strSQL = "SELECT ShipDate, FlightNum FROM Shipments WHERE Posted <> 0 AND Template = 0 AND CancelShipment = 0 AND RegType = 2 AND HoldShipment = 0 AND ValidShip <> 0 AND CompanyID = '" & Replace(objSecurity.CompanyID, "'", "''") & "' "
                If Len(Trim(Sys.objSecurity.Department)) > 0 And Not m_blnUseOP950 Then
                    strSQL = strSQL & "AND Department = '" & Replace(Sys.objSecurity.Department, "'", "''") & "'"
                End If
                strSQL = strSQL & "GROUP BY ShipDate, FlightNum ORDER BY ShipDate DESC, FlightNum"
            End If

            If objCommonDB.OpenArraySet(strSQL, m_arsShipments) Then
                If Not m_arsShipments.IsEmptySet Then
                    m_arsShipments.MoveFirst()
                    Do While Not m_arsShipments.EOF
                        If RegType = 1 Then
                            .AddItem(Format(m_arsShipments.DefField("ShipDate").Value, "Short Date") & ", " & m_arsShipments.DefField("EODNumber").Value)
                        ElseIf RegType = 2 Then
                            .AddItem(Format(m_arsShipments.DefField("ShipDate").Value, "Short Date") & ", " & m_arsShipments.DefField("FlightNum").Value)
                        End If
                        ' The recorded position is what cmdPrint_Click uses to find this row
                        ' again.
                        .ItemData(.ListCount - 1) = m_arsShipments.AbsolutePosition
                        m_arsShipments.MoveNext()
                    Loop
                    ' Selects the first, newest entry so Print works without a manual choice.
                    .ListIndex = 0
                End If
            End If
            .ValueCol = 0
        End With
    End Sub


End Class
