Imports CommonDBLayer
Imports CommonSystem
Imports CultureManager

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Extensibility.Rendering.Components.Pdf


Partial Public Class LaserMultiModalPF
    Inherits GrapeCity.ActiveReports.SectionReport


#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.txtShipmentCount2.Top = 0!
        Me.txtShipmentCount2.Visible = False
        Me.txtShipmentCount2.Width = 1.033!
        Me.ReportHeader1.Height = 0!
        Me.ReportHeader1.Name = "ReportHeader1"
        Me.ReportFooter1.Height = 0!
        Me.ReportFooter1.Name = "ReportFooter1"
        Me.txtOverPackQty.DataField = "OverPackQty"
        Me.txtOverPackQty.Height = 0.2!
        Me.txtOverPackQty.Left = 0!
        Me.txtOverPackQty.Name = "txtOverPackQty"
        Me.txtOverPackQty.Text = "OverPackQty"
        Me.txtOverPackQty.Top = 0!
        Me.txtOverPackQty.Visible = False
        Me.txtOverPackQty.Width = 1.0!
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.75!
        Me.PageSettings.Margins.Left = 0.18!
        Me.PageSettings.Margins.Right = 0.18!
        Me.PageSettings.Margins.Top = 0.25!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.900834!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.grpPageHeader)
        Me.Sections.Add(Me.grpShipmentIDHeader)
        Me.Sections.Add(Me.grpOverPackIDHeaderD)
        Me.Sections.Add(Me.grpOverPackIDHeaderC)
        Me.Sections.Add(Me.grpOverPackIDHeaderB)
        Me.Sections.Add(Me.grpOverPackIDHeaderA)
        Me.Sections.Add(Me.grpPackageIDHeaderC)
        Me.Sections.Add(Me.grpPackageIDHeaderB)
        Me.Sections.Add(Me.grpPackageIDHeaderA)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.grpPackageIDFooterA)
        Me.Sections.Add(Me.grpPackageIDFooterB)
        Me.Sections.Add(Me.grpPackageIDFooterC)
        Me.Sections.Add(Me.grpOverPackIDFooterA)
        Me.Sections.Add(Me.grpOverPackIDFooterB)
        Me.Sections.Add(Me.grpOverPackIDFooterC)
        Me.Sections.Add(Me.grpOverPackIDFooterD)
        Me.Sections.Add(Me.grpShipmentIDFooter)
        Me.Sections.Add(Me.grpPageFooter)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fo" & _
                    "nt-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtExtendedDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQtyAndUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPackGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddBasic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClassDOT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUNNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDOTName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIMOInstruction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRQ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubsidiaryLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFlashPoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipMarine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRadioTypeDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipmentCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPackageQty2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIMOShowInnerQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLithiumBatteries, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLithiumCells, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaterialInnerQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChemicalWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInnerPack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRegType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRadioPack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChemicalID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassenger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCargo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConsignee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFacsig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeNameTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlaceAndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIMOShowGrossWeight2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOverPackID5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalGrossWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOverPackNetWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumOverPacks2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUseGrossWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOverPackMarkings4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOverPackID4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOverPackID3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOverPackMarkings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOverPackID2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumOverPacks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIMOShowGrossWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPackageGrossWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrossWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPackageQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOverPackID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOverPackType2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClass2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQRequired, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSumOfQ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipmentCount2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOverPackQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
