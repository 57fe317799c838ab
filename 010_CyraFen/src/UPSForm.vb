Imports CommonSystem.Utility

''' <summary>
''' Prints one shipment's paperwork on a custom 8 by 4.67 inch page. ReportStart loads the
''' shipment's rows, and the header's Format handler then writes every visible material into
''' txtShippingName as one text block. The detail and footer sections have zero height, so all
''' visible output comes from the header.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class UPSForm
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Section5_Section6 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Section3 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents Section4 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents txtEmergencyNum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCustName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUPSNum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPrintDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtGround As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtAir2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtAir As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtCargo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtUPSBuild As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtShippingName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Supplies the database access used in ReportStart and is passed to IsMaterialHidden for each
    ''' row during formatting.
    ''' </summary>
    Public Sys As CommonSystem.clsSystem
    ''' <summary>
    ''' Sys and ShipmentID must be set before the report runs, because ReportStart reads both.
    ''' </summary>
    Public ShipmentID As Long
    ''' <summary>
    ''' Filled by OpenDataSet in ReportStart and read again in Section3_Format. While it is Nothing,
    ''' formatting sets only the print date.
    ''' </summary>
    Private m_objDataSet As DataSet = Nothing

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the ActiveReports Designer.
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UPSForm))
        Me.Section5_Section6 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Section3 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.txtEmergencyNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSNum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUPSBuild = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPrintDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGround = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAir2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAir = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCargo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtEmployeeName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtShippingName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Section4 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        CType(Me.txtEmergencyNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUPSNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUPSBuild, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGround, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAir2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCargo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Section5_Section6
        '
        Me.Section5_Section6.ColumnSpacing = 0!
        Me.Section5_Section6.Height = 0!
        Me.Section5_Section6.KeepTogether = True
        Me.Section5_Section6.Name = "Section5_Section6"
        '
        'Section3
        '
        Me.Section3.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtEmergencyNum, Me.txtCustName, Me.txtUPSNum, Me.txtUPSBuild, Me.txtPrintDate, Me.txtGround, Me.txtAir2, Me.txtAir, Me.Text3, Me.txtCargo, Me.txtEmployeeName, Me.txtShippingName})
        Me.Section3.Height = 4.125!
        Me.Section3.Name = "Section3"
        '
        'txtEmergencyNum
        '
        Me.txtEmergencyNum.CanGrow = False
        Me.txtEmergencyNum.DataField = "EmergencyNum"
        Me.txtEmergencyNum.Height = 0.4027778!
        Me.txtEmergencyNum.Left = 0.07700001!
        Me.txtEmergencyNum.Name = "txtEmergencyNum"
        Me.txtEmergencyNum.Style = "color: Black; text-align: left"
        Me.txtEmergencyNum.Text = "EmergencyNum"
        Me.txtEmergencyNum.Top = 0.068!
        Me.txtEmergencyNum.Width = 2.376389!
        '
        'txtCustName
        '
        Me.txtCustName.CanGrow = False
        Me.txtCustName.DataField = "CustName"
        Me.txtCustName.Height = 0.4027778!
        Me.txtCustName.Left = 2.470001!
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Style = "color: Black; text-align: left"
        Me.txtCustName.Text = "CustName"
        Me.txtCustName.Top = 0.064!
        Me.txtCustName.Width = 2.497222!
        '
        'txtUPSNum
        '
        Me.txtUPSNum.DataField = "'= [@NewUPSNum]"
        Me.txtUPSNum.Height = 0.4027778!
        Me.txtUPSNum.Left = 4.955403!
        Me.txtUPSNum.Name = "txtUPSNum"
        Me.txtUPSNum.Style = "color: Black; text-align: left"
        Me.txtUPSNum.Text = "UPSNum"
        Me.txtUPSNum.Top = 0.0584444!
        Me.txtUPSNum.Width = 0.90625!
        '
        'txtUPSBuild
        '
        Me.txtUPSBuild.DataField = "UPSBuild"
        Me.txtUPSBuild.Height = 0.35!
        Me.txtUPSBuild.HyperLink = Nothing
        Me.txtUPSBuild.Left = 0.075!
        Me.txtUPSBuild.Name = "txtUPSBuild"
        Me.txtUPSBuild.Style = "background-color: White; color: Black; text-align: left"
        Me.txtUPSBuild.Text = "UPSBuild"
        Me.txtUPSBuild.Top = 2.582!
        Me.txtUPSBuild.Width = 3.830555!
        '
        'txtPrintDate
        '
        Me.txtPrintDate.CanGrow = False
        Me.txtPrintDate.Height = 0.1583333!
        Me.txtPrintDate.Left = 1.765973!
        Me.txtPrintDate.Name = "txtPrintDate"
        Me.txtPrintDate.Style = "background-color: White; color: Black; text-align: left"
        Me.txtPrintDate.Text = "PrintDate"
        Me.txtPrintDate.Top = 3.510473!
        Me.txtPrintDate.Width = 0.8861111!
        '
        'txtGround
        '
        Me.txtGround.Height = 0.1666667!
        Me.txtGround.HyperLink = Nothing
        Me.txtGround.Left = 2.652084!
        Me.txtGround.Name = "txtGround"
        Me.txtGround.Style = "background-color: White; color: Black; text-align: left"
        Me.txtGround.Text = "XXXXXXXXX "
        Me.txtGround.Top = 3.007!
        Me.txtGround.Width = 0.6847223!
        '
        'txtAir2
        '
        Me.txtAir2.Height = 0.1416667!
        Me.txtAir2.HyperLink = Nothing
        Me.txtAir2.Left = 2.813195!
        Me.txtAir2.Name = "txtAir2"
        Me.txtAir2.Style = "background-color: White; color: Black; text-align: left"
        Me.txtAir2.Text = "XXXXXXXXXXXX"
        Me.txtAir2.Top = 3.510473!
        Me.txtAir2.Width = 0.8861111!
        '
        'txtAir
        '
        Me.txtAir.Height = 0.1666667!
        Me.txtAir.HyperLink = Nothing
        Me.txtAir.Left = 3.638884!
        Me.txtAir.Name = "txtAir"
        Me.txtAir.Style = "background-color: White; color: Black; text-align: left"
        Me.txtAir.Text = "XXXXXXXXX "
        Me.txtAir.Top = 3.007!
        Me.txtAir.Width = 0.725!
        '
        'Text3
        '
        Me.Text3.Height = 0.1666667!
        Me.Text3.HyperLink = Nothing
        Me.Text3.Left = 4.545125!
        Me.Text3.Name = "Text3"
        Me.Text3.Style = "background-color: White; color: Black; text-align: left"
        Me.Text3.Text = "XXXXXXXXX "
        Me.Text3.Top = 3.007!
        Me.Text3.Width = 0.725!
        '
        'txtCargo
        '
        Me.txtCargo.Height = 0.1416667!
        Me.txtCargo.HyperLink = Nothing
        Me.txtCargo.Left = 4.041652!
        Me.txtCargo.Name = "txtCargo"
        Me.txtCargo.Style = "background-color: White; color: Black; text-align: left"
        Me.txtCargo.Text = "XXXXXXXXXXXXXXX"
        Me.txtCargo.Top = 3.510473!
        Me.txtCargo.Width = 1.047222!
        '
        'txtEmployeeName
        '
        Me.txtEmployeeName.CanGrow = False
        Me.txtEmployeeName.DataField = "EmployeeName"
        Me.txtEmployeeName.Height = 0.1611111!
        Me.txtEmployeeName.Left = 0.1145834!
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.Style = "background-color: White; color: Black; text-align: left"
        Me.txtEmployeeName.Text = "EmployeeName"
        Me.txtEmployeeName.Top = 3.510473!
        Me.txtEmployeeName.Width = 1.611111!
        '
        'txtShippingName
        '
        Me.txtShippingName.Height = 1.447!
        Me.txtShippingName.Left = 0.08200009!
        Me.txtShippingName.Name = "txtShippingName"
        Me.txtShippingName.Style = "font-size: 10pt"
        Me.txtShippingName.Text = "Shipping Name"
        Me.txtShippingName.Top = 0.7920003!
        Me.txtShippingName.Width = 5.795!
        '
        'Section4
        '
        Me.Section4.Height = 0!
        Me.Section4.KeepTogether = True
        Me.Section4.Name = "Section4"
        '
        'UPSForm
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.2!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.2!
        Me.PageSettings.PaperHeight = 4.67!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.PageSettings.PaperName = "Custom paper"
        Me.PageSettings.PaperWidth = 8.0!
        Me.PrintWidth = 5.945833!
        Me.Sections.Add(Me.Section3)
        Me.Sections.Add(Me.Section5_Section6)
        Me.Sections.Add(Me.Section4)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtEmergencyNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUPSNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUPSBuild, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGround, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAir2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCargo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShippingName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Runs before any section formats, so the rows exist by the time Section3_Format walks them.
    ''' The join on ChemicalID adds FedExShipperName from PrintPaperWork2 to each row.
    ''' </summary>
    Private Sub UPSForm_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Dim strSql As String

        strSql = "SELECT PrintPaperWork.DeptCompanyID, PrintPaperWork.[DeptUPS#] As DeptUPSNum, " &
          "PrintPaperWork.[UPS#] AS UPSNum, PrintPaperWork.EmergencyNum, " &
          "PrintPaperWork.CustName, PrintPaperWork.ModeID, PrintPaperWork.ModeNum, " &
          "PrintPaperWork.ShippingName, " &
          "PrintPaperWork.ShipmentID, PrintPaperWork.ChemicalID, PrintPaperWork.ShipMarine, " &
          "PrintPaperWork.AddBasic, PrintPaperWork.Qty, PrintPaperWork.QtyAndUnits, PrintPaperWork.Flags, " &
          "PrintPaperWork.UPSBuild, PrintPaperWork.EmployeeName, " &
          "PrintPaperWork.HZonesAndClasses, " &
          "PrintPaperWork.PackageQty, PrintPaperWork.BoxType, PrintPaperWork.ShipmentCount, " &
          "PrintPaperWork.OverPackID, PrintPaperWork.NumOverPacks, PrintPaperWork.OverPackType, " &
          "PrintPaperWork.PackageID, PrintPaperWork2.FedExShipperName " &
          "FROM PrintPaperWork INNER JOIN PrintPaperWork2 ON PrintPaperWork2.ChemicalID = PrintPaperWork.ChemicalID "

        ' Sorting by PackageID keeps each package's rows together, which the overpack grouping
        ' below relies on. Rows flagged NoShippingPapers are left out.
        strSql &= "WHERE PrintPaperWork.ShipmentID = " & ShipmentID & " AND NoShippingPapers = 0 ORDER BY PrintPaperWork.ShipmentID, PrintPaperWork.PackageID"

        ' Only when OpenDataSet reports success is the data set bound as the report's source.
        ' Otherwise no data source is assigned here.
        If Sys.objCommonDB.OpenDataSet(strSql, m_objDataSet, "UPSLaserFormData") Then
            m_objDataSet.DataSetName = "UPSLaserForm"
            Me.DataSource = m_objDataSet
            ' This must match the table name passed to OpenDataSet.
            Me.DataMember = "UPSLaserFormData"
        End If
    End Sub

    ''' <summary>
    ''' Builds the whole shipping description by hand from the loaded rows. It also sets the account
    ''' number and transport-mode labels from row 0.
    ''' </summary>
    Private Sub Section3_Format(sender As Object, e As EventArgs) Handles Section3.Format

        Dim x As Integer
        Dim i As Integer
        Dim nClassID As Long
        Dim strTmp As String
        Dim objOverPackType As Object = Nothing

        ' x counts the shown rows in the current package. nClassID holds that package's ID, and 0
        ' means no shown row has been seen yet.
        nClassID = 0 : x = 0
        ' Set before the Nothing check, so the date prints even when no data was loaded.
        Me.txtPrintDate.Text = Format(Now, "Short Date")
        strTmp = ""
        If m_objDataSet Is Nothing Then Exit Sub

        ' The header formats once, so the whole description is built here from every row rather
        ' than per detail record.
        With m_objDataSet.Tables(0)
            For i = 0 To .Rows.Count - 1
                With .Rows(i)

                    'First let's see if we should skip this Material
                    'based on HideMaterial
                    If Not IsMaterialHidden(Sys, CLng(.Item("ShipmentID")), CLng(.Item("ChemicalID"))) Then
                        'OverPack specific information
                        If nClassID <> 0 And nClassID <> .Item("PackageID") Then
                            ' When PackageID changes, an overpack line is added only if the
                            ' package just finished had more than one shown row. Hidden rows never
                            ' change x or nClassID.
                            If x > 1 Then
                                ' Carriage returns become spaces so the type stays on its indented
                                ' line.
                                strTmp = strTmp & Space(7) & Replace(objOverPackType, vbCr, " ") & vbCrLf
                            End If
                            ' Example with shown rows whose PackageIDs are 5, 5, 8: x reaches 2 on
                            ' package 5. The row for package 8 then appends package 5's overpack
                            ' type, resets x here, and counts itself as 1. The package still open
                            ' when the loop ends gets no line from this check.
                            x = 0
                        End If
                        x = x + 1
                        nClassID = .Item("PackageID")
                        ' Remembered from the latest shown row, so the type written when a package
                        ' closes comes from that package's last shown row.
                        objOverPackType = .Item("OverPackType")

                        strTmp = strTmp & .Item("ShippingName")
                        strTmp = strTmp & ","
                        ' The package count prints only for a single-shipment row. Truncate drops
                        ' fractions, so a PackageQty of 2.5 prints as 2.
                        If .Item("ShipmentCount") = 1 Then
                            ' Example: PackageQty 3 and BoxType "Box" add a line break followed by
                            ' "3 Box". The quantity text from the next step then goes on that same
                            ' line.
                            strTmp = strTmp & " " & vbCrLf & Math.Truncate(.Item("PackageQty")) & " " & .Item("BoxType")
                        End If

                        ' A Qty of zero or less prints "Empty" instead of the quantity.
                        If NC(.Item("Qty")) > 0 Then
                            strTmp = strTmp & " x " & .Item("QtyAndUnits")
                        Else
                            strTmp = strTmp & " Empty"
                        End If
                        ' NC's result is used as a Boolean here, so any nonzero ShipMarine adds
                        ' the pollutant marking.
                        If NC(.Item("ShipMarine")) Then strTmp = strTmp & ",  MARINE POLLUTANT"
                        If Len(Trim(CC(.Item("AddBasic")))) > 0 Then
                            strTmp = strTmp & ", " & .Item("AddBasic")
                        End If
                        strTmp = strTmp & vbCrLf
                        ' Only the first table row sets the account number and markings. If that
                        ' row's material is hidden, they keep their designer defaults.
                        If i = 0 Then
                            ' CC is applied so the text box gets a string from the field value.
                            Me.txtUPSNum.Text = CC(.Item("UPSNum"))
                            ' A non-blank DeptCompanyID replaces the shipment account number with
                            ' the department one.
                            If Len(Trim(CC(.Item("DeptCompanyID")))) > 0 Then Me.txtUPSNum.Text = CC(.Item("DeptUPSNum"))
                            ' ModeNum 7 hides both air labels and shows the ground label. Any
                            ' other value does the reverse.
                            Me.txtAir.Visible = .Item("ModeNum") <> 7
                            ' The second air label always matches the first, and the ground label
                            ' in the next line is always their opposite.
                            Me.txtAir2.Visible = Me.txtAir.Visible
                            Me.txtGround.Visible = Not Me.txtAir.Visible
                            ' The cargo label is hidden for ModeID 304 or 305.
                            Me.txtCargo.Visible = .Item("ModeID") <> 304 And .Item("ModeID") <> 305
                        End If
                    End If
                End With
            Next i
            'The overpack adds confusion to the tranportation company
            'and they want to only see the Overpack once.
            If .Rows.Count >= 1 Then
                ' These overpack notes are added once, after all packages, from row 0 only,
                ' whether or not row 0's material was hidden.
                With .Rows(0)
                    ' A ShipmentCount above 1 appends row 0's overpack type once at the end.
                    ' Inside the loop, packages with more than one shown row can already have
                    ' added their own type lines.
                    If .Item("ShipmentCount") > 1 Then
                        strTmp = strTmp & Space(7) & Replace(.Item("OverPackType"), vbCr, " ") & vbCrLf
                    End If
                    ' Example: OverPackID 2 with NumOverPacks 3 appends "Overpack Used x 3". With
                    ' NumOverPacks 1, only "Overpack Used" is added. An OverPackID of 1 or less
                    ' adds nothing.
                    If .Item("OverPackID") > 1 Then
                        strTmp = strTmp & Space(7) & "Overpack Used"
                        If NC(.Item("NumOverPacks")) > 1 Then
                            strTmp = strTmp & " x " & .Item("NumOverPacks")
                        End If
                    End If
                End With
            End If
        End With
        ' The built text replaces the designer placeholder text. When no row is shown, the box
        ' ends up empty unless the row-0 notes added text.
        Me.txtShippingName.Text = strTmp

    End Sub

End Class
