Partial Public Class LaserMultiModalBrazil
    Inherits GrapeCity.ActiveReports.SectionReport

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.Line86.X2 = 3.897!
        Me.Line86.Y1 = 0!
        Me.Line86.Y2 = 0.1847222!
        Me.Line87.AnchorBottom = True
        Me.Line87.Height = 0.1847222!
        Me.Line87.Left = 4.373307!
        Me.Line87.LineWeight = 1.0!
        Me.Line87.Name = "Line87"
        Me.Line87.Top = 0!
        Me.Line87.Width = 0!
        Me.Line87.X1 = 4.373307!
        Me.Line87.X2 = 4.373307!
        Me.Line87.Y1 = 0!
        Me.Line87.Y2 = 0.1847222!
        Me.Line88.AnchorBottom = True
        Me.Line88.Height = 0.1847222!
        Me.Line88.Left = 5.176!
        Me.Line88.LineWeight = 1.0!
        Me.Line88.Name = "Line88"
        Me.Line88.Top = 0!
        Me.Line88.Width = 0!
        Me.Line88.X1 = 5.176!
        Me.Line88.X2 = 5.176!
        Me.Line88.Y1 = 0!
        Me.Line88.Y2 = 0.1847222!
        Me.Line89.AnchorBottom = True
        Me.Line89.Height = 0.1847222!
        Me.Line89.Left = 6.767!
        Me.Line89.LineWeight = 1.0!
        Me.Line89.Name = "Line89"
        Me.Line89.Top = 0!
        Me.Line89.Width = 0!
        Me.Line89.X1 = 6.767!
        Me.Line89.X2 = 6.767!
        Me.Line89.Y1 = 0!
        Me.Line89.Y2 = 0.1847222!
        Me.Line90.AnchorBottom = True
        Me.Line90.Height = 0.1847222!
        Me.Line90.Left = 7.25!
        Me.Line90.LineWeight = 1.0!
        Me.Line90.Name = "Line90"
        Me.Line90.Top = 0!
        Me.Line90.Width = 0!
        Me.Line90.X1 = 7.25!
        Me.Line90.X2 = 7.25!
        Me.Line90.Y1 = 0!
        Me.Line90.Y2 = 0.1847222!
        '
        'grpOverPackIDHeaderB
        '
        Me.grpOverPackIDHeaderB.DataField = "OverPackID"
        Me.grpOverPackIDHeaderB.Height = 0!
        Me.grpOverPackIDHeaderB.Name = "grpOverPackIDHeaderB"
        '
        'grpOverPackIDFooterB
        '
        Me.grpOverPackIDFooterB.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtOverPackID3, Me.Line76, Me.Line75, Me.Line77, Me.Line78, Me.Line79, Me.Line80, Me.Line81, Me.txtOverPackMarkings})
        Me.grpOverPackIDFooterB.Height = 0.1916667!
        Me.grpOverPackIDFooterB.Name = "grpOverPackIDFooterB"
        '
        'txtOverPackID3
        '
        Me.txtOverPackID3.DataField = "OverPackID"
        Me.txtOverPackID3.Height = 0.172!
        Me.txtOverPackID3.Left = 0!
        Me.txtOverPackID3.Name = "txtOverPackID3"
        Me.txtOverPackID3.Text = "OverPackID"
        Me.txtOverPackID3.Top = 0!
        Me.txtOverPackID3.Visible = False
        Me.txtOverPackID3.Width = 1.033!
        '
        'Line76
        '
        Me.Line76.AnchorBottom = True
        Me.Line76.Height = 0.1847222!
        Me.Line76.Left = 3.021!
        Me.Line76.LineWeight = 1.0!
        Me.Line76.Name = "Line76"
        Me.Line76.Top = 0!
        Me.Line76.Width = 0!
        Me.Line76.X1 = 3.021!
        Me.Line76.X2 = 3.021!
        Me.Line76.Y1 = 0!
        Me.Line76.Y2 = 0.1847222!
        '
        'Line75
        '
        Me.Line75.AnchorBottom = True
        Me.Line75.Height = 0.1847222!
        Me.Line75.Left = 0.85!
        Me.Line75.LineWeight = 1.0!
        Me.Line75.Name = "Line75"
        Me.Line75.Top = 0!
        Me.Line75.Width = 0!
        Me.Line75.X1 = 0.85!
        Me.Line75.X2 = 0.85!
        Me.Line75.Y1 = 0!
        Me.Line75.Y2 = 0.1847222!
        '
        'Line77
        '
        Me.Line77.AnchorBottom = True
        Me.Line77.Height = 0.1847222!
        Me.Line77.Left = 3.897!
        Me.Line77.LineWeight = 1.0!
        Me.Line77.Name = "Line77"
        Me.Line77.Top = 0!
        Me.Line77.Width = 0!
        Me.Line77.X1 = 3.897!
        Me.Line77.X2 = 3.897!
        Me.Line77.Y1 = 0!
        Me.Line77.Y2 = 0.1847222!
        '
        'Line78
        '
        Me.Line78.AnchorBottom = True
        Me.Line78.Height = 0.1847222!
        Me.Line78.Left = 4.372307!
        Me.Line78.LineWeight = 1.0!
        Me.Line78.Name = "Line78"
        Me.Line78.Top = 0!
        Me.Line78.Width = 0!
        Me.Line78.X1 = 4.372307!
        Me.Line78.X2 = 4.372307!
        Me.Line78.Y1 = 0!
        Me.Line78.Y2 = 0.1847222!
        '
        'Line79
        '
        Me.Line79.AnchorBottom = True
        Me.Line79.Height = 0.1847222!
        Me.Line79.Left = 5.176!
        Me.Line79.LineWeight = 1.0!
        Me.Line79.Name = "Line79"
        Me.Line79.Top = 0!
        Me.Line79.Width = 0!
        Me.Line79.X1 = 5.176!
        Me.Line79.X2 = 5.176!
        Me.Line79.Y1 = 0!
        Me.Line79.Y2 = 0.1847222!
        '
        'Line80
        '
        Me.Line80.AnchorBottom = True
        Me.Line80.Height = 0.1847222!
        Me.Line80.Left = 6.767!
        Me.Line80.LineWeight = 1.0!
        Me.Line80.Name = "Line80"
        Me.Line80.Top = 0!
        Me.Line80.Width = 0!
        Me.Line80.X1 = 6.767!
        Me.Line80.X2 = 6.767!
        Me.Line80.Y1 = 0!
        Me.Line80.Y2 = 0.1847222!
        '
        'Line81
        '
        Me.Line81.AnchorBottom = True
        Me.Line81.Height = 0.1847222!
        Me.Line81.Left = 7.25!
        Me.Line81.LineWeight = 1.0!
        Me.Line81.Name = "Line81"
        Me.Line81.Top = 0!
        Me.Line81.Width = 0!
        Me.Line81.X1 = 7.25!
        Me.Line81.X2 = 7.25!
        Me.Line81.Y1 = 0!
        Me.Line81.Y2 = 0.1847222!
        '
        'txtOverPackMarkings
        '
        Me.txtOverPackMarkings.DataField = "OverPackMarkings"
        Me.txtOverPackMarkings.Height = 0.1463889!
        Me.txtOverPackMarkings.Left = 5.22!
        Me.txtOverPackMarkings.Name = "txtOverPackMarkings"
        Me.txtOverPackMarkings.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtOverPackMarkings.Text = "OverPackMarkings"
        Me.txtOverPackMarkings.Top = 0.01!
        Me.txtOverPackMarkings.Width = 1.382639!
        '
        'grpOverPackIDHeaderA
        '
        Me.grpOverPackIDHeaderA.DataField = "OverPackID"
        Me.grpOverPackIDHeaderA.Height = 0!
        Me.grpOverPackIDHeaderA.Name = "grpOverPackIDHeaderA"
        '
        'grpOverPackIDFooterA
        '
        Me.grpOverPackIDFooterA.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtOverPackID2, Me.Line67, Me.Line66, Me.Line68, Me.Line69, Me.Line70, Me.Line71, Me.Line72, Me.txtNumOverPacks})
        Me.grpOverPackIDFooterA.Height = 0.1916667!
        Me.grpOverPackIDFooterA.Name = "grpOverPackIDFooterA"
        '
        'txtOverPackID2
        '
        Me.txtOverPackID2.DataField = "OverPackID"
        Me.txtOverPackID2.Height = 0.172!
        Me.txtOverPackID2.Left = 0!
        Me.txtOverPackID2.Name = "txtOverPackID2"
        Me.txtOverPackID2.Text = "OverPackID"
        Me.txtOverPackID2.Top = 0!
        Me.txtOverPackID2.Visible = False
        Me.txtOverPackID2.Width = 1.033!
        '
        'Line67
        '
        Me.Line67.AnchorBottom = True
        Me.Line67.Height = 0.1847222!
        Me.Line67.Left = 3.021!
        Me.Line67.LineWeight = 1.0!
        Me.Line67.Name = "Line67"
        Me.Line67.Top = 0!
        Me.Line67.Width = 0!
        Me.Line67.X1 = 3.021!
        Me.Line67.X2 = 3.021!
        Me.Line67.Y1 = 0!
        Me.Line67.Y2 = 0.1847222!
        '
        'Line66
        '
        Me.Line66.AnchorBottom = True
        Me.Line66.Height = 0.1847222!
        Me.Line66.Left = 0.85!
        Me.Line66.LineWeight = 1.0!
        Me.Line66.Name = "Line66"
        Me.Line66.Top = 0!
        Me.Line66.Width = 0!
        Me.Line66.X1 = 0.85!
        Me.Line66.X2 = 0.85!
        Me.Line66.Y1 = 0!
        Me.Line66.Y2 = 0.1847222!
        '
        'Line68
        '
        Me.Line68.AnchorBottom = True
        Me.Line68.Height = 0.1847222!
        Me.Line68.Left = 3.897!
        Me.Line68.LineWeight = 1.0!
        Me.Line68.Name = "Line68"
        Me.Line68.Top = 0!
        Me.Line68.Width = 0!
        Me.Line68.X1 = 3.897!
        Me.Line68.X2 = 3.897!
        Me.Line68.Y1 = 0!
        Me.Line68.Y2 = 0.1847222!
        '
        'Line69
        '
        Me.Line69.AnchorBottom = True
        Me.Line69.Height = 0.1847222!
        Me.Line69.Left = 4.365304!
        Me.Line69.LineWeight = 1.0!
        Me.Line69.Name = "Line69"
        Me.Line69.Top = 0!
        Me.Line69.Width = 0!
        Me.Line69.X1 = 4.365304!
        Me.Line69.X2 = 4.365304!
        Me.Line69.Y1 = 0!
        Me.Line69.Y2 = 0.1847222!
        '
        'Line70
        '
        Me.Line70.AnchorBottom = True
        Me.Line70.Height = 0.1847222!
        Me.Line70.Left = 5.176!
        Me.Line70.LineWeight = 1.0!
        Me.Line70.Name = "Line70"
        Me.Line70.Top = 0!
        Me.Line70.Width = 0!
        Me.Line70.X1 = 5.176!
        Me.Line70.X2 = 5.176!
        Me.Line70.Y1 = 0!
        Me.Line70.Y2 = 0.1847222!
        '
        'Line71
        '
        Me.Line71.AnchorBottom = True
        Me.Line71.Height = 0.1847222!
        Me.Line71.Left = 6.767!
        Me.Line71.LineWeight = 1.0!
        Me.Line71.Name = "Line71"
        Me.Line71.Top = 0!
        Me.Line71.Width = 0!
        Me.Line71.X1 = 6.767!
        Me.Line71.X2 = 6.767!
        Me.Line71.Y1 = 0!
        Me.Line71.Y2 = 0.1847222!
        '
        'Line72
        '
        Me.Line72.AnchorBottom = True
        Me.Line72.Height = 0.1847222!
        Me.Line72.Left = 7.25!
        Me.Line72.LineWeight = 1.0!
        Me.Line72.Name = "Line72"
        Me.Line72.Top = 0!
        Me.Line72.Width = 0!
        Me.Line72.X1 = 7.25!
        Me.Line72.X2 = 7.25!
        Me.Line72.Y1 = 0!
        Me.Line72.Y2 = 0.1847222!
        '
        'txtNumOverPacks
        '
        Me.txtNumOverPacks.DataField = "NumOverPacks"
        Me.txtNumOverPacks.Height = 0.145!
        Me.txtNumOverPacks.Left = 5.22!
        Me.txtNumOverPacks.Name = "txtNumOverPacks"
        Me.txtNumOverPacks.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtNumOverPacks.Text = "NumOverPacks"
        Me.txtNumOverPacks.Top = 0.01!
        Me.txtNumOverPacks.Width = 1.389583!
        '
        'grpPackageIDHeaderC
        '
        Me.grpPackageIDHeaderC.DataField = "PackageID"
        Me.grpPackageIDHeaderC.Height = 0!
        Me.grpPackageIDHeaderC.Name = "grpPackageIDHeaderC"
        '
        'grpPackageIDFooterC
        '
        Me.grpPackageIDFooterC.CanShrink = True
        Me.grpPackageIDFooterC.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtIMOShowGrossWeight, Me.txtPackageGrossWeight, Me.txtGrossWeight, Me.txtPackageQty, Me.txtOverPackID, Me.Line58, Me.Line57, Me.Line59, Me.Line60, Me.Line61, Me.Line62, Me.Line63, Me.Line19})
        Me.grpPackageIDFooterC.Height = 0.22!
        Me.grpPackageIDFooterC.Name = "grpPackageIDFooterC"
        '
        'txtIMOShowGrossWeight
        '
        Me.txtIMOShowGrossWeight.DataField = "IMOShowGrossWeight"
        Me.txtIMOShowGrossWeight.Height = 0.15!
        Me.txtIMOShowGrossWeight.Left = 0.06!
        Me.txtIMOShowGrossWeight.Name = "txtIMOShowGrossWeight"
        Me.txtIMOShowGrossWeight.Text = "IMOShowGrossWeight"
        Me.txtIMOShowGrossWeight.Top = 0!
        Me.txtIMOShowGrossWeight.Visible = False
        Me.txtIMOShowGrossWeight.Width = 1.033!
        '
        'txtPackageGrossWeight
        '
        Me.txtPackageGrossWeight.Height = 0.1516667!
        Me.txtPackageGrossWeight.HyperLink = Nothing
        Me.txtPackageGrossWeight.Left = 5.22!
        Me.txtPackageGrossWeight.Name = "txtPackageGrossWeight"
        Me.txtPackageGrossWeight.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtPackageGrossWeight.Text = "Total gross wt: {@GrossWeight2} kg"
        Me.txtPackageGrossWeight.Top = 0.01!
        Me.txtPackageGrossWeight.Width = 2.134722!
        '
        'txtGrossWeight
        '
        Me.txtGrossWeight.DataField = "GrossWeight"
        Me.txtGrossWeight.Height = 0.172!
        Me.txtGrossWeight.Left = 0!
        Me.txtGrossWeight.Name = "txtGrossWeight"
        Me.txtGrossWeight.Text = "GrossWeight"
        Me.txtGrossWeight.Top = 0!
        Me.txtGrossWeight.Visible = False
        Me.txtGrossWeight.Width = 1.033!
        '
        'txtPackageQty
        '
        Me.txtPackageQty.DataField = "PackageQty"
        Me.txtPackageQty.Height = 0.172!
        Me.txtPackageQty.Left = 0!
        Me.txtPackageQty.Name = "txtPackageQty"
        Me.txtPackageQty.Text = "PackageQty"
        Me.txtPackageQty.Top = 0!
        Me.txtPackageQty.Visible = False
        Me.txtPackageQty.Width = 1.033!
        '
        'txtOverPackID
        '
        Me.txtOverPackID.DataField = "OverPackID"
        Me.txtOverPackID.Height = 0.172!
        Me.txtOverPackID.Left = 0!
        Me.txtOverPackID.Name = "txtOverPackID"
        Me.txtOverPackID.Text = "OverPackID"
        Me.txtOverPackID.Top = 0!
        Me.txtOverPackID.Visible = False
        Me.txtOverPackID.Width = 1.033!
        '
        'Line58
        '
        Me.Line58.AnchorBottom = True
        Me.Line58.Height = 0.1847222!
        Me.Line58.Left = 3.021!
        Me.Line58.LineWeight = 1.0!
        Me.Line58.Name = "Line58"
        Me.Line58.Top = 0!
        Me.Line58.Width = 0!
        Me.Line58.X1 = 3.021!
        Me.Line58.X2 = 3.021!
        Me.Line58.Y1 = 0!
        Me.Line58.Y2 = 0.1847222!
        '
        'Line57
        '
        Me.Line57.AnchorBottom = True
        Me.Line57.Height = 0.1847222!
        Me.Line57.Left = 0.85!
        Me.Line57.LineWeight = 1.0!
        Me.Line57.Name = "Line57"
        Me.Line57.Top = 0!
        Me.Line57.Width = 0!
        Me.Line57.X1 = 0.85!
        Me.Line57.X2 = 0.85!
        Me.Line57.Y1 = 0!
        Me.Line57.Y2 = 0.1847222!
        '
        'Line59
        '
        Me.Line59.AnchorBottom = True
        Me.Line59.Height = 0.1847222!
        Me.Line59.Left = 3.897!
        Me.Line59.LineWeight = 1.0!
        Me.Line59.Name = "Line59"
        Me.Line59.Top = 0!
        Me.Line59.Width = 0!
        Me.Line59.X1 = 3.897!
        Me.Line59.X2 = 3.897!
        Me.Line59.Y1 = 0!
        Me.Line59.Y2 = 0.1847222!
        '
        'Line60
        '
        Me.Line60.AnchorBottom = True
        Me.Line60.Height = 0.1847222!
        Me.Line60.Left = 4.373305!
        Me.Line60.LineWeight = 1.0!
        Me.Line60.Name = "Line60"
        Me.Line60.Top = 0!
        Me.Line60.Width = 0!
        Me.Line60.X1 = 4.373305!
        Me.Line60.X2 = 4.373305!
        Me.Line60.Y1 = 0!
        Me.Line60.Y2 = 0.1847222!
        '
        'Line61
        '
        Me.Line61.AnchorBottom = True
        Me.Line61.Height = 0.1847222!
        Me.Line61.Left = 5.176!
        Me.Line61.LineWeight = 1.0!
        Me.Line61.Name = "Line61"
        Me.Line61.Top = 0!
        Me.Line61.Width = 0!
        Me.Line61.X1 = 5.176!
        Me.Line61.X2 = 5.176!
        Me.Line61.Y1 = 0!
        Me.Line61.Y2 = 0.1847222!
        '
        'Line62
        '
        Me.Line62.AnchorBottom = True
        Me.Line62.Height = 0.1847222!
        Me.Line62.Left = 6.767!
        Me.Line62.LineWeight = 1.0!
        Me.Line62.Name = "Line62"
        Me.Line62.Top = 0!
        Me.Line62.Width = 0!
        Me.Line62.X1 = 6.767!
        Me.Line62.X2 = 6.767!
        Me.Line62.Y1 = 0!
        Me.Line62.Y2 = 0.1847222!
        '
        'Line63
        '
        Me.Line63.AnchorBottom = True
        Me.Line63.Height = 0.1847222!
        Me.Line63.Left = 7.25!
        Me.Line63.LineWeight = 1.0!
        Me.Line63.Name = "Line63"
        Me.Line63.Top = 0!
        Me.Line63.Width = 0!
        Me.Line63.X1 = 7.25!
        Me.Line63.X2 = 7.25!
        Me.Line63.Y1 = 0!
        Me.Line63.Y2 = 0.1847222!
        '
        'Line19
        '
        Me.Line19.AnchorBottom = True
        Me.Line19.Height = 0!
        Me.Line19.Left = 0.09086141!
        Me.Line19.LineWeight = 1.0!
        Me.Line19.Name = "Line19"
        Me.Line19.Top = 0.211!
        Me.Line19.Width = 7.790833!
        Me.Line19.X1 = 0.09086141!
        Me.Line19.X2 = 7.881695!
        Me.Line19.Y1 = 0.211!
        Me.Line19.Y2 = 0.211!
        '
        'grpPackageIDHeaderB
        '
        Me.grpPackageIDHeaderB.DataField = "PackageID"
        Me.grpPackageIDHeaderB.Height = 0!
        Me.grpPackageIDHeaderB.Name = "grpPackageIDHeaderB"
        '
        'grpPackageIDFooterB
        '
        Me.grpPackageIDFooterB.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtOverPackType2, Me.txtClass2, Me.txtQRequired, Me.txtQValue, Me.Line49, Me.Line48, Me.Line50, Me.Line51, Me.Line52, Me.Line53, Me.Line54, Me.Text31, Me.txtSumOfQ})
        Me.grpPackageIDFooterB.Height = 0.2!
        Me.grpPackageIDFooterB.Name = "grpPackageIDFooterB"
        '
        'txtOverPackType2
        '
        Me.txtOverPackType2.DataField = "OverPackType"
        Me.txtOverPackType2.Height = 0.141!
        Me.txtOverPackType2.Left = 0!
        Me.txtOverPackType2.Name = "txtOverPackType2"
        Me.txtOverPackType2.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left; ddo-fo" &
    "nt-vertical: none"
        Me.txtOverPackType2.Text = "OverPackType"
        Me.txtOverPackType2.Top = 0!
        Me.txtOverPackType2.Visible = False
        Me.txtOverPackType2.Width = 1.510417!
        '
        'txtClass2
        '
        Me.txtClass2.DataField = "ClassDOT"
        Me.txtClass2.Height = 0.141!
        Me.txtClass2.Left = 0!
        Me.txtClass2.Name = "txtClass2"
        Me.txtClass2.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left; ddo-fo" &
    "nt-vertical: none"
        Me.txtClass2.Text = "OverPackType"
        Me.txtClass2.Top = 0!
        Me.txtClass2.Visible = False
        Me.txtClass2.Width = 1.510417!
        '
        'txtQRequired
        '
        Me.txtQRequired.DataField = "QRequired"
        Me.txtQRequired.Height = 0.141!
        Me.txtQRequired.Left = 0!
        Me.txtQRequired.Name = "txtQRequired"
        Me.txtQRequired.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left; ddo-fo" &
    "nt-vertical: none"
        Me.txtQRequired.Text = "QRequired"
        Me.txtQRequired.Top = 0!
        Me.txtQRequired.Visible = False
        Me.txtQRequired.Width = 1.510417!
        '
        'txtQValue
        '
        Me.txtQValue.DataField = "QValue"
        Me.txtQValue.Height = 0.2!
        Me.txtQValue.Left = 0!
        Me.txtQValue.Name = "txtQValue"
        Me.txtQValue.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.txtQValue.SummaryGroup = "grpPackageIDHeaderB"
        Me.txtQValue.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtQValue.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtQValue.Text = "QValue"
        Me.txtQValue.Top = 0!
        Me.txtQValue.Visible = False
        Me.txtQValue.Width = 1.0!
        '
        'Line49
        '
        Me.Line49.AnchorBottom = True
        Me.Line49.Height = 0.1847222!
        Me.Line49.Left = 3.021!
        Me.Line49.LineWeight = 1.0!
        Me.Line49.Name = "Line49"
        Me.Line49.Top = 0!
        Me.Line49.Width = 0!
        Me.Line49.X1 = 3.021!
        Me.Line49.X2 = 3.021!
        Me.Line49.Y1 = 0!
        Me.Line49.Y2 = 0.1847222!
        '
        'Line48
        '
        Me.Line48.AnchorBottom = True
        Me.Line48.Height = 0.1847222!
        Me.Line48.Left = 0.85!
        Me.Line48.LineWeight = 1.0!
        Me.Line48.Name = "Line48"
        Me.Line48.Top = 0!
        Me.Line48.Width = 0!
        Me.Line48.X1 = 0.85!
        Me.Line48.X2 = 0.85!
        Me.Line48.Y1 = 0!
        Me.Line48.Y2 = 0.1847222!
        '
        'Line50
        '
        Me.Line50.AnchorBottom = True
        Me.Line50.Height = 0.1847222!
        Me.Line50.Left = 3.897!
        Me.Line50.LineWeight = 1.0!
        Me.Line50.Name = "Line50"
        Me.Line50.Top = 0!
        Me.Line50.Width = 0!
        Me.Line50.X1 = 3.897!
        Me.Line50.X2 = 3.897!
        Me.Line50.Y1 = 0!
        Me.Line50.Y2 = 0.1847222!
        '
        'Line51
        '
        Me.Line51.AnchorBottom = True
        Me.Line51.Height = 0.1847222!
        Me.Line51.Left = 4.374305!
        Me.Line51.LineWeight = 1.0!
        Me.Line51.Name = "Line51"
        Me.Line51.Top = 0!
        Me.Line51.Width = 0!
        Me.Line51.X1 = 4.374305!
        Me.Line51.X2 = 4.374305!
        Me.Line51.Y1 = 0!
        Me.Line51.Y2 = 0.1847222!
        '
        'Line52
        '
        Me.Line52.AnchorBottom = True
        Me.Line52.Height = 0.1847222!
        Me.Line52.Left = 5.176!
        Me.Line52.LineWeight = 1.0!
        Me.Line52.Name = "Line52"
        Me.Line52.Top = 0!
        Me.Line52.Width = 0!
        Me.Line52.X1 = 5.176!
        Me.Line52.X2 = 5.176!
        Me.Line52.Y1 = 0!
        Me.Line52.Y2 = 0.1847222!
        '
        'Line53
        '
        Me.Line53.AnchorBottom = True
        Me.Line53.Height = 0.1847222!
        Me.Line53.Left = 6.767!
        Me.Line53.LineWeight = 1.0!
        Me.Line53.Name = "Line53"
        Me.Line53.Top = 0!
        Me.Line53.Width = 0!
        Me.Line53.X1 = 6.767!
        Me.Line53.X2 = 6.767!
        Me.Line53.Y1 = 0!
        Me.Line53.Y2 = 0.1847222!
        '
        'Line54
        '
        Me.Line54.AnchorBottom = True
        Me.Line54.Height = 0.1847222!
        Me.Line54.Left = 7.25!
        Me.Line54.LineWeight = 1.0!
        Me.Line54.Name = "Line54"
        Me.Line54.Top = 0!
        Me.Line54.Width = 0!
        Me.Line54.X1 = 7.25!
        Me.Line54.X2 = 7.25!
        Me.Line54.Y1 = 0!
        Me.Line54.Y2 = 0.1847222!
        '
        'Text31
        '
        Me.Text31.Height = 0.141!
        Me.Text31.HyperLink = Nothing
        Me.Text31.Left = 5.219!
        Me.Text31.Name = "Text31"
        Me.Text31.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-a" &
    "lign: left"
        Me.Text31.Text = "Q="
        Me.Text31.Top = 0.01!
        Me.Text31.Width = 0.2013889!
        '
        'txtSumOfQ
        '
        Me.txtSumOfQ.Height = 0.157!
        Me.txtSumOfQ.Left = 5.458!
        Me.txtSumOfQ.Name = "txtSumOfQ"
        Me.txtSumOfQ.Style = "font-size: 8pt; font-weight: bold; ddo-char-set: 1"
        Me.txtSumOfQ.Text = "SumOfQ"
        Me.txtSumOfQ.Top = 0.01!
        Me.txtSumOfQ.Width = 1.27!
        '
        'Line39
        '
        Me.Line39.AnchorBottom = True
        Me.Line39.Height = 0.1847222!
        Me.Line39.Left = 0.85!
        Me.Line39.LineWeight = 1.0!
        Me.Line39.Name = "Line39"
        Me.Line39.Top = 0!
        Me.Line39.Width = 0!
        Me.Line39.X1 = 0.85!
        Me.Line39.X2 = 0.85!
        Me.Line39.Y1 = 0!
        Me.Line39.Y2 = 0.1847222!
        '
        'Line40
        '
        Me.Line40.AnchorBottom = True
        Me.Line40.Height = 0.1847222!
        Me.Line40.Left = 3.021!
        Me.Line40.LineWeight = 1.0!
        Me.Line40.Name = "Line40"
        Me.Line40.Top = 0!
        Me.Line40.Width = 0!
        Me.Line40.X1 = 3.021!
        Me.Line40.X2 = 3.021!
        Me.Line40.Y1 = 0!
        Me.Line40.Y2 = 0.1847222!
        '
        'Line41
        '
        Me.Line41.AnchorBottom = True
        Me.Line41.Height = 0.1847222!
        Me.Line41.Left = 3.897!
        Me.Line41.LineWeight = 1.0!
        Me.Line41.Name = "Line41"
        Me.Line41.Top = 0!
        Me.Line41.Width = 0!
        Me.Line41.X1 = 3.897!
        Me.Line41.X2 = 3.897!
        Me.Line41.Y1 = 0!
        Me.Line41.Y2 = 0.1847222!
        '
        'Line42
        '
        Me.Line42.AnchorBottom = True
        Me.Line42.Height = 0.1847222!
        Me.Line42.Left = 4.374305!
        Me.Line42.LineWeight = 1.0!
        Me.Line42.Name = "Line42"
        Me.Line42.Top = 0!
        Me.Line42.Width = 0!
        Me.Line42.X1 = 4.374305!
        Me.Line42.X2 = 4.374305!
        Me.Line42.Y1 = 0!
        Me.Line42.Y2 = 0.1847222!
        '
        'Line43
        '
        Me.Line43.AnchorBottom = True
        Me.Line43.Height = 0.1847222!
        Me.Line43.Left = 5.176!
        Me.Line43.LineWeight = 1.0!
        Me.Line43.Name = "Line43"
        Me.Line43.Top = 0!
        Me.Line43.Width = 0!
        Me.Line43.X1 = 5.176!
        Me.Line43.X2 = 5.176!
        Me.Line43.Y1 = 0!
        Me.Line43.Y2 = 0.1847222!
        '
        'Line44
        '
        Me.Line44.AnchorBottom = True
        Me.Line44.Height = 0.1847222!
        Me.Line44.Left = 6.767!
        Me.Line44.LineWeight = 1.0!
        Me.Line44.Name = "Line44"
        Me.Line44.Top = 0!
        Me.Line44.Width = 0!
        Me.Line44.X1 = 6.767!
        Me.Line44.X2 = 6.767!
        Me.Line44.Y1 = 0!
        Me.Line44.Y2 = 0.1847222!
        '
        'Line45
        '
        Me.Line45.AnchorBottom = True
        Me.Line45.Height = 0.1847222!
        Me.Line45.Left = 7.25!
        Me.Line45.LineWeight = 1.0!
        Me.Line45.Name = "Line45"
        Me.Line45.Top = 0!
        Me.Line45.Width = 0!
        Me.Line45.X1 = 7.25!
        Me.Line45.X2 = 7.25!
        Me.Line45.Y1 = 0!
        Me.Line45.Y2 = 0.1847222!
        '
        'Field28
        '
        Me.Field28.DataField = "OverPackType"
        Me.Field28.Height = 0.161!
        Me.Field28.Left = 5.22!
        Me.Field28.Name = "Field28"
        Me.Field28.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field28.Text = "OverPackType"
        Me.Field28.Top = 0.01!
        Me.Field28.Width = 1.510417!
        '
        'grpPackageIDHeaderA
        '
        Me.grpPackageIDHeaderA.DataField = "PackageID"
        Me.grpPackageIDHeaderA.Height = 0!
        Me.grpPackageIDHeaderA.Name = "grpPackageIDHeaderA"
        '
        'grpPackageIDFooterA
        '
        Me.grpPackageIDFooterA.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtShipmentCount2, Me.Line40, Me.Line39, Me.Line41, Me.Line42, Me.Line43, Me.Line44, Me.Line45, Me.Field28})
        Me.grpPackageIDFooterA.Height = 0.2083333!
        Me.grpPackageIDFooterA.Name = "grpPackageIDFooterA"
        '
        'txtShipmentCount2
        '
        Me.txtShipmentCount2.DataField = "ShipmentCount"
        Me.txtShipmentCount2.Height = 0.172!
        Me.txtShipmentCount2.Left = 0!
        Me.txtShipmentCount2.Name = "txtShipmentCount2"
        Me.txtShipmentCount2.Text = "ShipmentCount"
        Me.txtShipmentCount2.Top = 0!
        Me.txtShipmentCount2.Visible = False
        Me.txtShipmentCount2.Width = 1.033!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Height = 0!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Height = 0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'LaserMultiModalBrazil
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.25!
        Me.PageSettings.Margins.Left = 0.18!
        Me.PageSettings.Margins.Right = 0.18!
        Me.PageSettings.Margins.Top = 0.25!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.135209!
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

    End Sub

End Class
