' Builds a printable report chosen by name, configures it, applies stored layout settings and runs
' it. LoadReportInternal maps the upper-cased report name to a report class. It hands the report
' the shared Sys object plus whichever shipment, package, chemical or NOTOC identifiers it uses,
' and sets its paper and margins. For FEDEXCFR and FEDEXIATA it instead runs several sub-reports
' and concatenates their pages into one empty section report. SetMarginsAct then overlays the
' margins, printer and paper tray stored in the Reports table, and a non-blank PrinterName
' argument overrides the printer last. Option Strict Off lets every report be held as Object, so
' each property set is bound at run time and a misspelt or absent property fails only when that
' case executes.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing

Module WebPrinting
    ''' <summary>
    ''' Returns the report, already run, through the ByRef m_objReport. Only the parameters relevant
    ''' to the chosen case are read, so callers may pass zero or empty values for the rest.
    ''' </summary>
    Public Sub LoadReportInternal(ByRef Sys As CommonSystem.clsSystem, ByRef m_objReport As Object,
                                  ByVal m_strReportName As String, ByVal M_strReportFilter As String,
                                  ByVal M_strReportTitle As String, ByVal PrinterName As String,
                                  ByVal m_lngCopies As Long, ByVal ShipmentID As Long, ByVal PackageID As Long,
                                  ByVal ChemicalID As Long, ByVal OverPackID As Long, ByVal NOTOCID As Long,
                                  ByVal CheckListType As String)

        Dim v_rstAddress As CommonDBLayer.Arrayset = Nothing
        Dim v_strSQL As String
        ' Both variables are Object and hold the sub-reports that the FEDEXCFR and FEDEXIATA cases
        ' run and merge.
        Dim objPMReport, objImgReport As Object

        Dim v_objSection As GrapeCity.ActiveReports.Document.Section.Margins


        Dim objEndOfDayMexReport As FedExEndOfDay

        ' Matching is on the upper-cased name, so any letter case selects the same branch;
        ' SetMarginsAct upper-cases the name again for its table lookup.
        Select Case UCase(m_strReportName)
        Case "CUSTOMERLIST"
            m_objReport = New CustomerList
            m_objReport.Sys = Sys
            m_objReport.Document.Printer.PrinterName = ""
            m_objReport.PageSettings.PaperKind = PaperKind.Letter

        Case "EMPLOYEELIST"
            m_objReport = New EmployeeList
            m_objReport.Sys = Sys
            m_objReport.Document.Printer.PrinterName = ""
            m_objReport.PageSettings.PaperKind = PaperKind.Letter

        Case "EXPECTED"
            m_objReport = New Expected
            m_objReport.Sys = Sys
            m_objReport.ShipmentID = ShipmentID

        Case "TEMPLATEBARCODES"
            m_objReport = New TemplateBarCodes
            m_objReport.Sys = Sys
            m_objReport.ReportFilter = M_strReportFilter


        Case "UPSLASERFORM"
            m_objReport = New UPSLaserForm
            m_objReport.Sys = Sys
            m_objReport.ShipmentID = ShipmentID
            m_objReport.Document.Printer.PrinterName = ""
            m_objReport.PageSettings.PaperKind = PaperKind.Letter

        Case "UPSFORM"
            m_objReport = New UPSForm
            m_objReport.Sys = Sys
            m_objReport.ShipmentID = ShipmentID
            m_objReport.Document.Printer.PrinterName = ""
            'Custom paper size must be made
            Dim v_UPSPaperSize As New PaperSize("UPS", 700, 467)
            ' PaperSize takes width and height in hundredths of an inch, so this page is 7 by 4.67
            ' inches; the FedEx and laser label cases below build their sizes the same way.
            m_objReport.Document.Printer.PaperSize = v_UPSPaperSize

        Case "UPSCROSSLASERFORM"
            m_objReport = New UPSCrossLaserForm
            m_objReport.Sys = Sys
            m_objReport.ShipmentID = ShipmentID
            m_objReport.Document.Printer.PrinterName = ""

        Case "UPSENDOFDAY"
            m_objReport = New UPSEndOfDay
            m_objReport.Sys = Sys
            m_objReport.ReportFilter = M_strReportFilter
            m_objReport.ReportTitle = M_strReportTitle
            m_objReport.Document.Printer.PrinterName = ""

        Case "UPSENDOFDAY950"
            m_objReport = New UPSEndOfDay950
            m_objReport.Sys = Sys
            m_objReport.ReportFilter = M_strReportFilter
            m_objReport.ReportTitle = M_strReportTitle
            m_objReport.Document.Printer.PrinterName = ""

        Case "FEDEXGROUND"
            m_objReport = New FedExGround
            m_objReport.Sys = Sys
            m_objReport.ShipmentID = ShipmentID
            m_objReport.Document.Printer.PrinterName = ""
            'Custom paper size must be made
            Dim v_FedExPaperSize As New PaperSize("FEDEX", 625, 285)
            m_objReport.Document.Printer.PaperSize = v_FedExPaperSize

        Case "FEDEXGROUNDLARGE" ' Large label version
            m_objReport = New FedExGroundLarge
            m_objReport.Sys = Sys
            m_objReport.ShipmentID = ShipmentID
            m_objReport.Document.Printer.PrinterName = ""
            'Custom paper size must be made
            Dim v_FedExPaperSizeLarge As New PaperSize("FEDEXLARGE", 700, 425)
            m_objReport.Document.Printer.PaperSize = v_FedExPaperSizeLarge

        Case "FEDEXLASERFORM"
            m_objReport = New FedExLaserForm
            m_objReport.Sys = Sys
            m_objReport.ShipmentID = ShipmentID
            m_objReport.Document.Printer.PrinterName = ""

        Case "FEDEXENDOFDAY"
            m_objReport = New FedExEndOfDay
            m_objReport.Sys = Sys
            m_objReport.ReportFilter = M_strReportFilter
            m_objReport.ReportTitle = M_strReportTitle
            m_objReport.Document.Printer.PrinterName = ""

        Case "FEDEXENDOFDAY950"
            m_objReport = New FedExEndOfDay950
            m_objReport.Sys = Sys
            m_objReport.ReportFilter = M_strReportFilter
            m_objReport.ReportTitle = M_strReportTitle
            m_objReport.Document.Printer.PrinterName = ""

        Case "NOTOC", "CAPTAIN"
            ' NOTOC and CAPTAIN share one class and differ only in the filter and title passed in.
            m_objReport = New NOTOC
            m_objReport.Sys = Sys
            m_objReport.ReportFilter = M_strReportFilter
            m_objReport.ReportTitle = M_strReportTitle
            ' A zero NOTOCID is not assigned, so the report keeps whatever NOTOCID it starts with.
            If NOTOCID <> 0 Then m_objReport.NOTOCID = NOTOCID

        Case "LASERAIRBILL", "LASERAIRBILLALT"
            ' The GARLAVIA flag takes precedence over FOOTERONLASTPAGE. Any value other than "Y",
            ' including an unset one, selects the PF version.
            If Sys.objSecurity.Flags = "GARLAVIA" Then
                m_objReport = New LaserAirBillGarlavia
            ElseIf Sys.Value("FOOTERONLASTPAGE") <> "Y" Then
                m_objReport = New LaserAirBillPF
            Else
                m_objReport = New LaserAirBill
            End If
            m_objReport.Sys = Sys
            m_objReport.ShipmentID = ShipmentID

            'Laser Air Bill Alt has been redesigned to print a UPS form on normal paper
            'with a DocuTAB.
            'It does not work with the dash Form
            m_objReport.ReportType = LaserAirBill.ReportTypeType.NewBasic
            m_objReport.Document.Printer.PrinterName = ""

            m_objReport.PageSettings.PaperKind = PaperKind.Letter

        Case "LASERAIRBILLA4", "LASERAIRBILLA4ALT"
            ' Unlike the Letter air bill, a single class serves both names here, with no
            ' flag-based choice.
            m_objReport = New LaserAirBillA4
            m_objReport.Sys = Sys
            m_objReport.ShipmentID = ShipmentID
            m_objReport.ReportType = LaserAirBillA4.ReportTypeType.NewBasic
            m_objReport.PageSettings.Margins.Top = 0
            m_objReport.PageSettings.Margins.Left = 0.25
            m_objReport.PageSettings.Margins.Right = 0.25
            m_objReport.PageSettings.Margins.Bottom = 0.25
            ' 11.69 inches is the A4 height, matching PaperKind.A4 below; a stored TopMargin from
            ' SetMarginsAct replaces the zero top margin.
            m_objReport.PageSettings.PaperHeight = 11.69
            m_objReport.Document.Printer.PrinterName = ""

            m_objReport.PageSettings.PaperKind = PaperKind.A4

        Case "BLANKLASERAIRBILL"
            m_objReport = New BlankLaserAirBill
            m_objReport.Sys = Sys
            m_objReport.ReportType = BlankLaserAirBill.ReportTypeType.Normal
            m_objReport.Document.Printer.PrinterName = ""

            m_objReport.PageSettings.PaperKind = PaperKind.Letter

        Case "LASERAIRBILLFEDEXALT", "LASERAIRBILLFEDEX"
            ' Only the GARLAVIA flag decides the class here; FOOTERONLASTPAGE is not consulted for
            ' the FedEx air bill.
            If Sys.objSecurity.Flags = "GARLAVIA" Then
                m_objReport = New LaserAirBillFedExAltGarlavia
            Else
                m_objReport = New LaserAirBillFedExAlt
            End If
            m_objReport.Sys = Sys
            m_objReport.ShipmentID = ShipmentID

            v_objSection = m_objReport.PageSettings.Margins
            ' Widens the left margin by 0.4 inch over whatever the report class sets, so 0.25
            ' becomes 0.65; a matching Reports row later replaces Left outright and discards this
            ' offset.
            v_objSection.Left = v_objSection.Left + 0.4

            m_objReport.PrintWidth = 7
            m_objReport.Document.Printer.PrinterName = ""
            m_objReport.PageSettings.PaperKind = PaperKind.Letter

        Case "SHIPPERSDECOPEN"
            m_objReport = New ShippersDecOpen
            m_objReport.Sys = Sys
            m_objReport.ShipmentID = ShipmentID

            ' ShippersDecOpen takes its ReportType value from the LaserAirBill enumeration; the
            ' assignment is bound at run time.
            m_objReport.ReportType = LaserAirBill.ReportTypeType.NewBasic
            m_objReport.Document.Printer.PrinterName = ""

        Case "LASERLABEL"
            m_objReport = New LaserLabel
            m_objReport.Sys = Sys
            ' The label reports are keyed by ChemicalID rather than ShipmentID.
            m_objReport.ChemicalID = ChemicalID

        Case "LASERLABEL2X4"
            m_objReport = New LaserLabel2X4
            m_objReport.Sys = Sys
            m_objReport.ChemicalID = ChemicalID
            m_objReport.Document.Printer.PrinterName = ""
            'Custom paper size
            Dim v_LaserPaperSize As New PaperSize("2X4", 400, 400)
            m_objReport.Document.Printer.PaperSize = v_LaserPaperSize

        Case "LASERLABEL3X5"
            m_objReport = New LaserLabel3x5
            m_objReport.Sys = Sys
            m_objReport.ChemicalID = ChemicalID
            m_objReport.Document.Printer.PrinterName = ""
            'Custom paper size
            Dim v_LaserPaperSize As New PaperSize("3X5", 500, 300)
            ' Width 500 and height 300 give a landscape 5 by 3 inch page; the 5X3 case swaps them
            ' to portrait.
            m_objReport.Document.Printer.PaperSize = v_LaserPaperSize

        Case "LASERLABEL5X3"
            m_objReport = New LaserLabel5x3
            m_objReport.Sys = Sys
            m_objReport.ChemicalID = ChemicalID
            m_objReport.Document.Printer.PrinterName = ""
            'Custom paper size
            Dim v_LaserPaperSize As New PaperSize("5X3", 300, 500)
            m_objReport.Document.Printer.PaperSize = v_LaserPaperSize

        Case "LASERLABELUPS"
            m_objReport = New LaserLabelUPS
            m_objReport.Sys = Sys
            m_objReport.ChemicalID = ChemicalID

        Case "LASERLABELBATTERY"
            m_objReport = New LaserLabelBattery
            m_objReport.Sys = Sys
            m_objReport.ChemicalID = ChemicalID

        Case "LASERGROUNDBILL"
            ' As for the air bill, only an exact "Y" in FOOTERONLASTPAGE selects the non-PF class;
            ' LASERMULTIMODAL follows the same rule.
            If Sys.Value("FOOTERONLASTPAGE") <> "Y" Then
                m_objReport = New LaserGroundBillPF
            Else
                m_objReport = New LaserGroundBill
            End If
            m_objReport.Sys = Sys
            m_objReport.ShipmentID = ShipmentID
            m_objReport.Document.Printer.PrinterName = ""

            m_objReport.PageSettings.PaperKind = PaperKind.Letter

        Case "LASERMULTIMODAL"
            If Sys.Value("FOOTERONLASTPAGE") <> "Y" Then
                m_objReport = New LaserMultiModalPF
            Else
                m_objReport = New LaserMultiModal
            End If
            m_objReport.Sys = Sys
            m_objReport.ShipmentID = ShipmentID
            m_objReport.Document.Printer.PrinterName = ""

            m_objReport.PageSettings.PaperKind = PaperKind.Letter

        Case "LASERMULTIMODALBRAZIL"
            m_objReport = New LaserMultiModalBrazil
            m_objReport.Sys = Sys
            m_objReport.ShipmentID = ShipmentID
            m_objReport.Document.Printer.PrinterName = ""

            m_objReport.PageSettings.PaperKind = PaperKind.Letter

        Case "3DBOX"
            ' The three 3D cases share ThreeDBox and differ only in ReportType; each takes the
            ' shipment, package and overpack IDs together.
            m_objReport = New ThreeDBox
            m_objReport.Sys = Sys
            m_objReport.ReportType = ThreeDBox.ReportTypeType.Box
            m_objReport.ShipmentID = ShipmentID
            m_objReport.PackageID = PackageID
            m_objReport.OverPackID = OverPackID
            m_objReport.Document.Printer.PrinterName = ""

            m_objReport.PageSettings.PaperKind = PaperKind.Letter

        Case "3DDRUM"
            m_objReport = New ThreeDBox
            m_objReport.Sys = Sys
            m_objReport.ReportType = ThreeDBox.ReportTypeType.Drum
            m_objReport.ShipmentID = ShipmentID
            m_objReport.PackageID = PackageID
            m_objReport.OverPackID = OverPackID
            m_objReport.Document.Printer.PrinterName = ""

            m_objReport.PageSettings.PaperKind = PaperKind.Letter

        Case "3DCYLINDER"
            m_objReport = New ThreeDBox
            m_objReport.Sys = Sys
            m_objReport.ReportType = ThreeDBox.ReportTypeType.Cylinder
            m_objReport.ShipmentID = ShipmentID
            m_objReport.PackageID = PackageID
            m_objReport.OverPackID = OverPackID
            m_objReport.Document.Printer.PrinterName = ""

            m_objReport.PageSettings.PaperKind = PaperKind.Letter

        Case "CHECKLISTS"
            m_objReport = New CheckLists
            m_objReport.Sys = Sys
            ' CheckListType is passed through unchanged; this is the only case that reads it.
            m_objReport.CheckListType = CheckListType
            m_objReport.ShipmentID = ShipmentID

            m_objReport.PageSettings.Margins.Top = 0.25
            m_objReport.PageSettings.Margins.Left = 0.25
            m_objReport.PageSettings.Margins.Right = 0.25
            m_objReport.PageSettings.Margins.Bottom = 0.25

            m_objReport.PageSettings.PaperKind = PaperKind.Letter

        Case "CHECKLIST06NWA"
            m_objReport = New CheckList06NWA
            m_objReport.Sys = Sys
            m_objReport.ShipmentID = ShipmentID

            m_objReport.PageSettings.Margins.Top = 0.15
            m_objReport.PageSettings.Margins.Left = 0.25
            m_objReport.PageSettings.Margins.Right = 0.25
            m_objReport.PageSettings.Margins.Bottom = 0.25

            m_objReport.PageSettings.PaperKind = PaperKind.Letter

        Case "FEDEXCFR", "FEDEXIATA"
            ' Starts as an empty SectionReport with no layout of its own; its pages come only from
            ' the sub-reports run and appended below.
            m_objReport = New GrapeCity.ActiveReports.SectionReport

            ' One row per distinct package and overpack combination on the shipment, ordered by
            ' PackageID so package labels come out in that order.
            v_strSQL = "SELECT ShipmentID, PackageID, OverPackID FROM PrintPaperWork "
            v_strSQL = v_strSQL & "WHERE ShipmentID = " & ShipmentID & " "
            v_strSQL = v_strSQL & "GROUP BY ShipmentID, PackageID, OverPackID "
            v_strSQL = v_strSQL & "ORDER BY PackageID"

            ' If the query fails or returns no rows, no box labels are produced and the composite
            ' holds only the pages appended after this block.
            If Sys.objCommonDB.OpenArraySet(v_strSQL, v_rstAddress) Then
                If Not v_rstAddress.IsEmptySet() Then

                    ' Only the first row's OverPackID is checked: when it is positive, one
                    ' overpack label is rendered from that row, and the loop below then starts
                    ' again from that same first row.
                    If v_rstAddress.DefField("OverPackID").Value() > 0 Then
                        objPMReport = New ThreeDBox

                        objPMReport.Sys = Sys
                        objPMReport.ShipmentID = v_rstAddress.DefField("ShipmentID").Value()
                        objPMReport.PackageID = v_rstAddress.DefField("PackageID").Value()
                        objPMReport.OverPackID = v_rstAddress.DefField("OverPackID").Value()

                        ' Each sub-report gets the stored 3DBOX layout before it runs, because its
                        ' pages are laid out when Run executes and are then copied into the
                        ' composite.
                        SetMarginsAct(Sys, objPMReport, "3DBOX", m_lngCopies)
                        objPMReport.Run(False)
                        m_objReport.Document.Pages.AddRange(objPMReport.Document.Pages)
                    End If

                    Do While Not v_rstAddress.EOF()
                        objPMReport = New ThreeDBox
                        objPMReport.Sys = Sys
                        objPMReport.ShipmentID = v_rstAddress.DefField("ShipmentID").Value()
                        objPMReport.PackageID = v_rstAddress.DefField("PackageID").Value()
                        ' OverPackID is forced to 0 so each iteration yields a plain package
                        ' label, even for rows that carry an overpack.
                        objPMReport.OverPackID = 0

                        SetMarginsAct(Sys, objPMReport, "3DBOX", m_lngCopies)
                        objPMReport.Run(False)
                        m_objReport.Document.Pages.AddRange(objPMReport.Document.Pages)

                        ' Without MoveNext the loop would never reach EOF.
                        v_rstAddress.MoveNext()
                    Loop
                End If
            End If

            ' FEDEXCFR appends a shipment image and an end-of-day summary; FEDEXIATA appends an
            ' air bill instead.
            If UCase(m_strReportName) = "FEDEXCFR" Then

                ' Append the image
                objImgReport = New FedExGroundImage
                objImgReport.Sys = Sys
                objImgReport.ShipmentID = ShipmentID
                objImgReport.Run(False)
                m_objReport.Document.Pages.AddRange(objImgReport.Document.Pages)

                ' Append the EOD report
                objEndOfDayMexReport = New FedExEndOfDay
                objEndOfDayMexReport.Sys = Sys
                ' The filter is built from the shipment ID, so ShipmentID 42 gives
                ' "PrintPaperWork.ShipmentID = 42" and limits the summary to this shipment; the
                ' M_strReportFilter argument is not used here.
                objEndOfDayMexReport.ReportFilter = "PrintPaperWork.ShipmentID = " & ShipmentID
                objEndOfDayMexReport.Run(False)
                m_objReport.Document.Pages.AddRange(objEndOfDayMexReport.Document.Pages)
            Else
                ' Print the FedEx CFR Fields
                If Sys.objSecurity.Flags = "GARLAVIA" Then
                    objPMReport = New LaserAirBillGarlavia
                Else
                    objPMReport = New LaserAirBill
                End If
                objPMReport.Sys = Sys
                objPMReport.ShipmentID = ShipmentID
                objPMReport.ReportType = LaserAirBill.ReportTypeType.NewBasic

                ' The air bill is laid out with the LASERAIRBILL settings from the Reports table,
                ' whichever of the two classes was chosen.
                SetMarginsAct(Sys, objPMReport, "LASERAIRBILL", m_lngCopies)
                objPMReport.Run(False)
                m_objReport.Document.Pages.AddRange(objPMReport.Document.Pages)
            End If

        Case Else
            ' Unknown names exit before SetMarginsAct and Run, so nothing is printed and the
            ' caller's m_objReport is left unassigned.
            MsgBox("Report has not been converted (" & m_strReportName & ")!")
            Exit Sub
        End Select

        If Sys.g_blnDemo = True Then
            ' The file name is appended directly, so ServerPathReports must end with a backslash.
            ' The read throws if the file is missing.
            m_objReport.Watermark = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Sys.Value("ServerPathReports") & "images\Demo.jpg")))
        End If

        ' Runs after every case-specific setting, so a matching Reports row replaces the
        ' hard-coded top and left margins and may replace the printer; for the composite reports
        ' the name looked up is FEDEXCFR or FEDEXIATA itself.
        Call SetMarginsAct(Sys, m_objReport, m_strReportName, m_lngCopies)

        'Check if the PrinterName has been set up. If so, set it with this
        'value else it will be set up from the SetMargins procedure
        If Len(Trim(PrinterName)) > 0 Then
            m_objReport.Document.Printer.PrinterName = PrinterName
        End If

        ' Called once, after all layout and printer settings, since the pages are laid out when
        ' the report runs.
        m_objReport.Run()

    End Sub

    ''' <summary>
    ''' Applies the stored Reports row for this company and report name, preferring one for the
    ''' user's department and falling back to a default row. Top and left are set absolutely. Bottom
    ''' and right move by the opposite amount, so the printable height and width stay unchanged. If
    ''' neither row exists, the report is left as the caller configured it.
    ''' </summary>
    Private Sub SetMarginsAct(ByRef Sys As CommonSystem.clsSystem, ByRef r_CRReport As Object, ByVal v_strReportName As String, ByVal m_lngCopies As Long)
        Dim v_rstReportInfo As CommonDBLayer.Arrayset = Nothing
        Dim v_dblTopMargin As Double
        Dim v_dblLeftMargin As Double
        Dim v_dblCurTopMargin As Double
        Dim v_dblCurLeftMargin As Double
        Dim v_strSQL As String

        ' A blank department skips straight to the default lookup.
        If Len(Trim(Sys.objSecurity.Department)) > 0 Then
            v_strSQL = "SELECT TopMargin, BottomMargin, LeftMargin, RightMargin, PrinterName, Copies, PaperTray " & _
                        "FROM Reports" & _
                        " WHERE CompanyID = '" & Utility.ApConv(Sys.objSecurity.CompanyID) & "' AND" & _
                        " ReportName = '" & Utility.ApConv(UCase(v_strReportName)) & "' AND" & _
                        " Department = '" & Utility.ApConv(Sys.objSecurity.Department) & "'"


            If Sys.objCommonDB.OpenArraySet(v_strSQL, v_rstReportInfo) Then

                With v_rstReportInfo
                    If Not v_rstReportInfo.IsEmptySet() Then
                        v_dblCurTopMargin = r_CRReport.PageSettings.Margins.Top
                        v_dblCurLeftMargin = r_CRReport.PageSettings.Margins.Left
                        ' Stored margins are twips, 1440 per inch, so a TopMargin of 720 gives 0.5
                        ' inch.
                        v_dblTopMargin = v_rstReportInfo.DefField("TopMargin").Value() / 1440
                        v_dblLeftMargin = v_rstReportInfo.DefField("LeftMargin").Value() / 1440

                        r_CRReport.PageSettings.Margins.Top = v_dblTopMargin
                        r_CRReport.PageSettings.Margins.Left = v_dblLeftMargin
                        ' Top has already been reassigned, so the difference is new minus old.
                        ' Example: old top 0.25, new top 0.5 and bottom 0.5 give a bottom of 0.25;
                        ' a negative result is clamped to 0.
                        r_CRReport.PageSettings.Margins.Bottom = Utility.Max(r_CRReport.PageSettings.Margins.Bottom - (r_CRReport.PageSettings.Margins.Top - v_dblCurTopMargin), 0)
                        r_CRReport.PageSettings.Margins.Right = Utility.Max(r_CRReport.PageSettings.Margins.Right - (r_CRReport.PageSettings.Margins.Left - v_dblCurLeftMargin), 0)

                        ' A blank PrinterName column leaves the printer as set earlier.
                        If Len(Trim(v_rstReportInfo.DefField("PrinterName").Value())) > 0 Then
                            r_CRReport.Document.Printer.PrinterName = v_rstReportInfo.DefField("PrinterName").Value()
                        End If

                        m_lngCopies = Utility.Max(m_lngCopies, v_rstReportInfo.DefField("Copies").Value())

                        ' A PaperTray of zero or less leaves the report's paper source unchanged.
                        If v_rstReportInfo.DefField("PaperTray").Value() > 0 Then
                            r_CRReport.PageSettings.PaperSource = v_rstReportInfo.DefField("PaperTray").Value()
                        End If
                        ' Returning here keeps the default row from overriding a
                        ' department-specific match.
                        Exit Sub
                    End If
                End With
            End If
        End If

        ' Default rows are those whose Department is 'XXXXXX', '0' or empty.
        v_strSQL = "SELECT TopMargin, BottomMargin, LeftMargin, RightMargin, PrinterName, Copies, PaperTray " & _
                    "FROM Reports" & _
                    " WHERE CompanyID = '" & Utility.ApConv(Sys.objSecurity.CompanyID) & "' AND" & _
                    " ReportName = '" & Utility.ApConv(UCase(v_strReportName)) & "' AND" & _
                    " (Department = 'XXXXXX' OR Department = '0' OR Department = '')"

        If Sys.objCommonDB.OpenArraySet(v_strSQL, v_rstReportInfo) Then

            With v_rstReportInfo
                If Not v_rstReportInfo.IsEmptySet() Then
                    v_dblCurTopMargin = r_CRReport.PageSettings.Margins.Top
                    v_dblCurLeftMargin = r_CRReport.PageSettings.Margins.Left
                    v_dblTopMargin = v_rstReportInfo.DefField("TopMargin").Value() / 1440
                    v_dblLeftMargin = v_rstReportInfo.DefField("LeftMargin").Value() / 1440

                    r_CRReport.PageSettings.Margins.Top = v_dblTopMargin
                    r_CRReport.PageSettings.Margins.Left = v_dblLeftMargin
                    ' Same relative adjustment as the department branch: bottom and right absorb
                    ' the change in top and left.
                    r_CRReport.PageSettings.Margins.Bottom = Utility.Max(r_CRReport.PageSettings.Margins.Bottom - (r_CRReport.PageSettings.Margins.Top - v_dblCurTopMargin), 0)
                    r_CRReport.PageSettings.Margins.Right = Utility.Max(r_CRReport.PageSettings.Margins.Right - (r_CRReport.PageSettings.Margins.Left - v_dblCurLeftMargin), 0)

                    If Len(Trim(v_rstReportInfo.DefField("PrinterName").Value())) > 0 Then
                        r_CRReport.Document.Printer.PrinterName = v_rstReportInfo.DefField("PrinterName").Value()
                    End If

                    m_lngCopies = Utility.Max(m_lngCopies, v_rstReportInfo.DefField("Copies").Value())

                    If v_rstReportInfo.DefField("PaperTray").Value() > 0 Then
                        r_CRReport.PageSettings.PaperSource = v_rstReportInfo.DefField("PaperTray").Value()
                    End If
                End If
            End With
        End If

    End Sub
End Module
