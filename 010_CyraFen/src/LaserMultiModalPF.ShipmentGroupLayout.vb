Imports System.Drawing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Partial Public Class LaserMultiModalPF
    Inherits GrapeCity.ActiveReports.SectionReport

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'Text27
        '
        Me.Text27.Name = "Text27"
        Me.Text27.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-al" & "ign: left"
        Me.Text27.Text = "CONTAINER/VEHICLE PACKING CERTIFICATE"
        Me.Text27.Top = 0.5638889!
        Me.Text27.Width = 2.738889!
        '
        'Text33
        '
        Me.Text33.Height = 0.4027778!
        Me.Text33.HyperLink = Nothing
        Me.Text33.Left = 0.1611111!
        Me.Text33.Name = "Text33"
        Me.Text33.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Text33.Text = "I hereby declare that the goods described above have been packed/loaded into the c" & "ontainer/vehicle identified above in accordance with the applicable provisions."
        Me.Text33.Top = 0.7451389!
        Me.Text33.Width = 3.061111!
        '
        'Text36
        '
        Me.Text36.Height = 0.4027778!
        Me.Text36.HyperLink = Nothing
        Me.Text36.Left = 0.1611111!
        Me.Text36.Name = "Text36"
        Me.Text36.Style = "background-color: White; color: Black; font-size: 8pt; font-weight: bold; text-al" & "ign: left"
        Me.Text36.Text = "MUST BE COMPLETED AND SIGNED FOR ALL CONTAINER/VEHICLE LOADS BY PERSON RESPONSIBLE" &
    " FOR PACKING/LOADING"
        Me.Text36.Top = 1.168056!
        Me.Text36.Width = 3.061111!
        '
        'Text39
        '
        Me.Text39.Height = 0.1409722!
        Me.Text39.HyperLink = Nothing
        Me.Text39.Left = 0.1611111!
        Me.Text39.Name = "Text39"
        Me.Text39.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Text39.Text = "20  Name of Company"
        Me.Text39.Top = 1.651389!
        Me.Text39.Width = 1.590972!
        '
        'Text40
        '
        Me.Text40.Height = 0.1409722!
        Me.Text40.HyperLink = Nothing
        Me.Text40.Left = 0.1611111!
        Me.Text40.Name = "Text40"
        Me.Text40.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Text40.Text = "Name/status of declarant"
        Me.Text40.Top = 2.134722!
        Me.Text40.Width = 1.590972!
        '
        'Text41
        '
        Me.Text41.Height = 0.1409722!
        Me.Text41.HyperLink = Nothing
        Me.Text41.Left = 0.1409722!
        Me.Text41.Name = "Text41"
        Me.Text41.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Text41.Text = "Place and date"
        Me.Text41.Top = 2.477083!
        Me.Text41.Width = 1.590972!
        '
        'txtPlaceAndDate
        '
        Me.txtPlaceAndDate.Height = 0.15625!
        Me.txtPlaceAndDate.HyperLink = Nothing
        Me.txtPlaceAndDate.Left = 5.497917!
        Me.txtPlaceAndDate.Name = "txtPlaceAndDate"
        Me.txtPlaceAndDate.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.txtPlaceAndDate.Text = "{@NewCompanyCityStateZip} PrintDate"
        Me.txtPlaceAndDate.Top = 2.638195!
        Me.txtPlaceAndDate.Width = 2.336111!
        '
        'Text42
        '
        Me.Text42.Height = 0.1411112!
        Me.Text42.HyperLink = Nothing
        Me.Text42.Left = 3.322917!
        Me.Text42.Name = "Text42"
        Me.Text42.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Text42.Text = "21 RECEIVING ORGANIZATION RECEIPT"
        Me.Text42.Top = 0.5638889!
        Me.Text42.Width = 4.309722!
        '
        'Text44
        '
        Me.Text44.Height = 0.3020833!
        Me.Text44.HyperLink = Nothing
        Me.Text44.Left = 3.322917!
        Me.Text44.Name = "Text44"
        Me.Text44.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Text44.Text = "Received the above number of packages/containers/trailers in apparent good order " &
    "and " & Global.Microsoft.VisualBasic.ChrW(10) & "condition, unless stated hereon:  RECEIVING ORGANIZATION REMARKS:"
        Me.Text44.Top = 0.7451389!
        Me.Text44.Width = 4.430555!
        '
        'Text46
        '
        Me.Text46.Height = 0.1284722!
        Me.Text46.HyperLink = Nothing
        Me.Text46.Left = 3.302778!
        Me.Text46.Name = "Text46"
        Me.Text46.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Text46.Text = "Hauler's name"
        Me.Text46.Top = 1.611111!
        Me.Text46.Width = 1.590972!
        '
        'Text52
        '
        Me.Text52.Height = 0.1409722!
        Me.Text52.HyperLink = Nothing
        Me.Text52.Left = 3.302778!
        Me.Text52.Name = "Text52"
        Me.Text52.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Text52.Text = "Vehicle reg. no."
        Me.Text52.Top = 1.953472!
        Me.Text52.Width = 1.590972!
        '
        'Text54
        '
        Me.Text54.Height = 0.1409722!
        Me.Text54.HyperLink = Nothing
        Me.Text54.Left = 3.302778!
        Me.Text54.Name = "Text54"
        Me.Text54.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Text54.Text = "Signature and date"
        Me.Text54.Top = 2.295833!
        Me.Text54.Width = 1.590972!
        '
        'Text55
        '
        Me.Text55.Height = 0.2625832!
        Me.Text55.HyperLink = Nothing
        Me.Text55.Left = 5.497917!
        Me.Text55.Name = "Text55"
        Me.Text55.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Text55.Text = "22  Name of company (OF SHIPPER" & Global.Microsoft.VisualBasic.ChrW(10) & "      PREPARING THIS NOTE)"
        Me.Text55.Top = 1.510417!
        Me.Text55.Width = 2.154861!
        '
        'Text56
        '
        Me.Text56.Height = 0.152!
        Me.Text56.HyperLink = Nothing
        Me.Text56.Left = 5.498!
        Me.Text56.Name = "Text56"
        Me.Text56.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Text56.Text = "Name/status of declarant"
        Me.Text56.Top = 2.134!
        Me.Text56.Width = 1.590972!
        '
        'Text57
        '
        Me.Text57.Height = 0.1409722!
        Me.Text57.HyperLink = Nothing
        Me.Text57.Left = 5.497917!
        Me.Text57.Name = "Text57"
        Me.Text57.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Text57.Text = "Place and date"
        Me.Text57.Top = 2.497222!
        Me.Text57.Width = 1.590972!
        '
        'Text58
        '
        Me.Text58.Height = 0.1409722!
        Me.Text58.HyperLink = Nothing
        Me.Text58.Left = 5.497917!
        Me.Text58.Name = "Text58"
        Me.Text58.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Text58.Text = "Signature of declarant"
        Me.Text58.Top = 2.839583!
        Me.Text58.Width = 1.590972!
        '
        'Text59
        '
        Me.Text59.Height = 0.1409722!
        Me.Text59.HyperLink = Nothing
        Me.Text59.Left = 3.302778!
        Me.Text59.Name = "Text59"
        Me.Text59.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Text59.Text = "DRIVER'S SIGNATURE"
        Me.Text59.Top = 2.859722!
        Me.Text59.Width = 1.590972!
        '
        'Field12
        '
        Me.Field12.DataField = "MULTI15"
        Me.Field12.Height = 0.125!
        Me.Field12.Left = 0.1409722!
        Me.Field12.Name = "Field12"
        Me.Field12.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field12.Text = "MULTI15"
        Me.Field12.Top = 0.3423611!
        Me.Field12.Width = 1.611111!
        '
        'Field13
        '
        Me.Field13.DataField = "MULTI16"
        Me.Field13.Height = 0.125!
        Me.Field13.Left = 1.792361!
        Me.Field13.Name = "Field13"
        Me.Field13.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field13.Text = "MULTI16"
        Me.Field13.Top = 0.3423611!
        Me.Field13.Width = 1.45!
        '
        'Field19
        '
        Me.Field19.DataField = "MULTI17"
        Me.Field19.Height = 0.125!
        Me.Field19.Left = 3.302778!
        Me.Field19.Name = "Field19"
        Me.Field19.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field19.Text = "MULTI17"
        Me.Field19.Top = 0.3423611!
        Me.Field19.Width = 1.570833!
        '
        'Field21
        '
        Me.Field21.DataField = "MULTI18"
        Me.Field21.Height = 0.125!
        Me.Field21.Left = 4.954167!
        Me.Field21.Name = "Field21"
        Me.Field21.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field21.Text = "MULTI18"
        Me.Field21.Top = 0.3423611!
        Me.Field21.Width = 0.8861111!
        '
        'Field22
        '
        Me.Field22.DataField = "MULTI19"
        Me.Field22.Height = 0.125!
        Me.Field22.Left = 5.940972!
        Me.Field22.Name = "Field22"
        Me.Field22.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field22.Text = "MULTI19"
        Me.Field22.Top = 0.3423611!
        Me.Field22.Width = 1.913194!
        '
        'Field25
        '
        Me.Field25.DataField = "MULTI201"
        Me.Field25.Height = 0.2416667!
        Me.Field25.Left = 0.1611111!
        Me.Field25.Name = "Field25"
        Me.Field25.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field25.Text = "MULTI201"
        Me.Field25.Top = 1.8125!
        Me.Field25.Width = 3.040972!
        '
        'Field26
        '
        Me.Field26.DataField = "MULTI202"
        Me.Field26.Height = 0.125!
        Me.Field26.Left = 0.1611111!
        Me.Field26.Name = "Field26"
        Me.Field26.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field26.Text = "MULTI202"
        Me.Field26.Top = 2.295833!
        Me.Field26.Width = 3.061111!
        '
        'Field27
        '
        Me.Field27.DataField = "MULTI203"
        Me.Field27.Height = 0.125!
        Me.Field27.Left = 0.1409722!
        Me.Field27.Name = "Field27"
        Me.Field27.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field27.Text = "MULTI203"
        Me.Field27.Top = 2.658333!
        Me.Field27.Width = 3.08125!
        '
        'Field29
        '
        Me.Field29.DataField = "MULTI211"
        Me.Field29.Height = 0.1357781!
        Me.Field29.Left = 3.302778!
        Me.Field29.Name = "Field29"
        Me.Field29.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field29.Text = "MULTI211"
        Me.Field29.Top = 1.772222!
        Me.Field29.Width = 2.094445!
        '
        'Field31
        '
        Me.Field31.DataField = "MULTI212"
        Me.Field31.Height = 0.125!
        Me.Field31.Left = 3.302778!
        Me.Field31.Name = "Field31"
        Me.Field31.Style = "background-color: White; color: Black; font-size: 8pt; text-align: left"
        Me.Field31.Text = "MULTI212"
        Me.Field31.Top = 2.114583!
        Me.Field31.Width = 2.094445!
        '
        'Box3LeftSection2
        '
        Me.Box3LeftSection2.Height = 3.231387!
        Me.Box3LeftSection2.Left = 0.101!
        Me.Box3LeftSection2.LineWeight = 0!
        Me.Box3LeftSection2.Name = "Box3LeftSection2"
        Me.Box3LeftSection2.Top = 0!
        Me.Box3LeftSection2.Width = 0!
        Me.Box3LeftSection2.X1 = 0.101!
        Me.Box3LeftSection2.X2 = 0.101!
        Me.Box3LeftSection2.Y1 = 0!
        Me.Box3LeftSection2.Y2 = 3.231387!
        '
        'Box3RightSection2
        '
        Me.Box3RightSection2.Height = 3.241387!
        Me.Box3RightSection2.Left = 7.875694!
        Me.Box3RightSection2.LineWeight = 0!
        Me.Box3RightSection2.Name = "Box3RightSection2"
        Me.Box3RightSection2.Top = 0!
        Me.Box3RightSection2.Width = 0.0003061295!
        Me.Box3RightSection2.X1 = 7.876!
        Me.Box3RightSection2.X2 = 7.875694!
        Me.Box3RightSection2.Y1 = 0!
        Me.Box3RightSection2.Y2 = 3.241387!
        '
        'Line20
        '
        Me.Line20.Height = 0.0!
        Me.Line20.Left = 0.1006944!
        Me.Line20.LineWeight = 1.0!
        Me.Line20.Name = "Line20"
        Me.Line20.Top = 2.799305!
        Me.Line20.Width = 7.758334!
        Me.Line20.X1 = 0.1006944!
        Me.Line20.X2 = 7.859028!
        Me.Line20.Y1 = 2.799305!
        Me.Line20.Y2 = 2.799305!
        '
        'Line8
        '
        Me.Line8.Height = 3.217361!
        Me.Line8.Left = 3.259722!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0!
        Me.Line8.Width = 0!
        Me.Line8.X1 = 3.259722!
        Me.Line8.X2 = 3.259722!
        Me.Line8.Y1 = 0!
        Me.Line8.Y2 = 3.217361!
        '
        'Line21
        '
        Me.Line21.Height = 0.0!
        Me.Line21.Left = 0.1006944!
        Me.Line21.LineWeight = 1.0!
        Me.Line21.Name = "Line21"
        Me.Line21.Top = 0.0!
        Me.Line21.Width = 7.770834!
        Me.Line21.X1 = 0.1006944!
        Me.Line21.X2 = 7.871528!
        Me.Line21.Y1 = 0.0!
        Me.Line21.Y2 = 0.0!
        '
        'Line12
        '
        Me.Line12.Height = 0!
        Me.Line12.Left = 0.117!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 0.497!
        Me.Line12.Width = 7.758333!
        Me.Line12.X1 = 0.117!
        Me.Line12.X2 = 7.875333!
        Me.Line12.Y1 = 0.497!
        Me.Line12.Y2 = 0.497!
        '
        'Line28
        '
        Me.Line28.Height = 0.5!
        Me.Line28.Left = 1.760417!
        Me.Line28.LineWeight = 2.0!
        Me.Line28.Name = "Line28"
        Me.Line28.Top = 0!
        Me.Line28.Width = 0!
        Me.Line28.X1 = 1.760417!
        Me.Line28.X2 = 1.760417!
        Me.Line28.Y1 = 0!
        Me.Line28.Y2 = 0.5!
        '
        'Line10
        '
        Me.Line10.Height = 0.5!
        Me.Line10.Left = 4.913889!
        Me.Line10.LineWeight = 2.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 0!
        Me.Line10.Width = 0!
        Me.Line10.X1 = 4.913889!
        Me.Line10.X2 = 4.913889!
        Me.Line10.Y1 = 0!
        Me.Line10.Y2 = 0.5!
        '
        'Line32
        '
        Me.Line32.Height = 0.5!
        Me.Line32.Left = 5.880556!
        Me.Line32.LineWeight = 2.0!
        Me.Line32.Name = "Line32"
        Me.Line32.Top = 0!
        Me.Line32.Width = 0!
        Me.Line32.X1 = 5.880556!
        Me.Line32.X2 = 5.880556!
        Me.Line32.Y1 = 0!
        Me.Line32.Y2 = 0.5!
        '
        'Line29
        '
        Me.Line29.Height = 0.0!
        Me.Line29.Left = 0.1006944!
        Me.Line29.LineWeight = 2.0!
        Me.Line29.Name = "Line29"
        Me.Line29.Top = 1.604861!
        Me.Line29.Width = 3.161806!
        Me.Line29.X1 = 0.1006944!
        Me.Line29.X2 = 3.2625!
        Me.Line29.Y1 = 1.604861!
        Me.Line29.Y2 = 1.604861!
        '
        'Line33
        '
        Me.Line33.Height = 0.0!
        Me.Line33.Left = 0.1006944!
        Me.Line33.LineWeight = 2.0!
        Me.Line33.Name = "Line33"
        Me.Line33.Top = 2.094445!
        Me.Line33.Width = 3.161806!
        Me.Line33.X1 = 0.1006944!
        Me.Line33.X2 = 3.2625!
        Me.Line33.Y1 = 2.094445!
        Me.Line33.Y2 = 2.094445!
        '
        'Line34
        '
        Me.Line34.Height = 0.0!
        Me.Line34.Left = 0.1006944!
        Me.Line34.LineWeight = 2.0!
        Me.Line34.Name = "Line34"
        Me.Line34.Top = 2.456944!
        Me.Line34.Width = 3.161806!
        Me.Line34.X1 = 0.1006944!
        Me.Line34.X2 = 3.2625!
        Me.Line34.Y1 = 2.456944!
        Me.Line34.Y2 = 2.456944!
        '
        'Line30
        '
        Me.Line30.Height = 1.747222!
        Me.Line30.Left = 5.447917!
        Me.Line30.LineWeight = 2.0!
        Me.Line30.Name = "Line30"
        Me.Line30.Top = 1.470139!
        Me.Line30.Width = 0!
        Me.Line30.X1 = 5.447917!
        Me.Line30.X2 = 5.447917!
        Me.Line30.Y1 = 1.470139!
        Me.Line30.Y2 = 3.217361!
        '
        'Line35
        '
        Me.Line35.Height = 0.0!
        Me.Line35.Left = 5.457639!
        Me.Line35.LineWeight = 2.0!
        Me.Line35.Name = "Line35"
        Me.Line35.Top = 1.470139!
        Me.Line35.Width = 2.416667!
        Me.Line35.X1 = 5.457639!
        Me.Line35.X2 = 7.874306!
        Me.Line35.Y1 = 1.470139!
        Me.Line35.Y2 = 1.470139!
        '
        'Line31
        '
        Me.Line31.Height = 0.0!
        Me.Line31.Left = 5.457639!
        Me.Line31.LineWeight = 2.0!
        Me.Line31.Name = "Line31"
        Me.Line31.Top = 2.103472!
        Me.Line31.Width = 2.416667!
        Me.Line31.X1 = 5.457639!
        Me.Line31.X2 = 7.874306!
        Me.Line31.Y1 = 2.103472!
        Me.Line31.Y2 = 2.103472!
        '
        'Line36
        '
        Me.Line36.Height = 0.0!
        Me.Line36.Left = 5.457639!
        Me.Line36.LineWeight = 2.0!
        Me.Line36.Name = "Line36"
        Me.Line36.Top = 2.456944!
        Me.Line36.Width = 2.416667!
        Me.Line36.X1 = 5.457639!
        Me.Line36.X2 = 7.874306!
        Me.Line36.Y1 = 2.456944!
        Me.Line36.Y2 = 2.456944!
        '
        'Line13
        '
        Me.Line13.Height = 0.0!
        Me.Line13.Left = 0.1!
        Me.Line13.LineWeight = 0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 3.23!
        Me.Line13.Width = 7.775002!
        Me.Line13.X1 = 0.1!
        Me.Line13.X2 = 7.875002!
        Me.Line13.Y1 = 3.23!
        Me.Line13.Y2 = 3.23!
        '
        'txtEmployeeID
        '
        Me.txtEmployeeID.DataField = "EmployeeID"
        Me.txtEmployeeID.Height = 0.125!
        Me.txtEmployeeID.Left = 7.042!
        Me.txtEmployeeID.Name = "txtEmployeeID"
        Me.txtEmployeeID.Text = "txtEmployeeID"
        Me.txtEmployeeID.Top = 3.021!
        Me.txtEmployeeID.Visible = False
        Me.txtEmployeeID.Width = 0.8125!
        '
        'grpShipmentIDHeader
        '
        Me.grpShipmentIDHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line11Section12, Me.Line2Section12, Me.Line14Section12, Me.Line15Section12, Me.Line16Section12, Me.Line18Section12, Me.Box3LeftSection12, Me.Box3RightSection12, Me.Line23Section12})
        Me.grpShipmentIDHeader.DataField = "ShipmentID"
        Me.grpShipmentIDHeader.Height = 0.0!
        Me.grpShipmentIDHeader.KeepTogether = True
        Me.grpShipmentIDHeader.Name = "grpShipmentIDHeader"
        '
        'Line11Section12
        '
        Me.Line11Section12.Height = 0.0!
        Me.Line11Section12.Left = 0.8541667!
        Me.Line11Section12.LineWeight = 1.0!
        Me.Line11Section12.Name = "Line11Section12"
        Me.Line11Section12.Top = 0.0!
        Me.Line11Section12.Width = 0.0!
        Me.Line11Section12.X1 = 0.8541667!
        Me.Line11Section12.X2 = 0.8541667!
        Me.Line11Section12.Y1 = 0.0!
        Me.Line11Section12.Y2 = 0.0!
        '
        'Line2Section12
        '
        Me.Line2Section12.Height = 0.0!
        Me.Line2Section12.Left = 3.020833!
        Me.Line2Section12.LineWeight = 1.0!
        Me.Line2Section12.Name = "Line2Section12"
        Me.Line2Section12.Top = 0.0!
        Me.Line2Section12.Width = 0.0!
        Me.Line2Section12.X1 = 3.020833!
        Me.Line2Section12.X2 = 3.020833!
        Me.Line2Section12.Y1 = 0.0!
        Me.Line2Section12.Y2 = 0.0!
        '
        'Line14Section12
        '
        Me.Line14Section12.Height = 0.0!
        Me.Line14Section12.Left = 5.175694!
        Me.Line14Section12.LineWeight = 1.0!
        Me.Line14Section12.Name = "Line14Section12"
        Me.Line14Section12.Top = 0.0!
        Me.Line14Section12.Width = 0.0!
        Me.Line14Section12.X1 = 5.175694!
        Me.Line14Section12.X2 = 5.175694!
        Me.Line14Section12.Y1 = 0.0!
        Me.Line14Section12.Y2 = 0.0!
        '
        'Line15Section12
        '
        Me.Line15Section12.Height = 0.0!
        Me.Line15Section12.Left = 6.766667!
        Me.Line15Section12.LineWeight = 1.0!
        Me.Line15Section12.Name = "Line15Section12"
        Me.Line15Section12.Top = 0.0!
        Me.Line15Section12.Width = 0.0!
        Me.Line15Section12.X1 = 6.766667!
        Me.Line15Section12.X2 = 6.766667!
        Me.Line15Section12.Y1 = 0.0!
        Me.Line15Section12.Y2 = 0.0!
        '
        'Line16Section12
        '
        Me.Line16Section12.Height = 0.0!
        Me.Line16Section12.Left = 7.25!
        Me.Line16Section12.LineWeight = 1.0!
        Me.Line16Section12.Name = "Line16Section12"
        Me.Line16Section12.Top = 0.0!
        Me.Line16Section12.Width = 0.0!
        Me.Line16Section12.X1 = 7.25!
        Me.Line16Section12.X2 = 7.25!
        Me.Line16Section12.Y1 = 0.0!
        Me.Line16Section12.Y2 = 0.0!
        '
        'Line18Section12
        '
        Me.Line18Section12.Height = 0.0!
        Me.Line18Section12.Left = 3.896528!
        Me.Line18Section12.LineWeight = 1.0!
        Me.Line18Section12.Name = "Line18Section12"
        Me.Line18Section12.Top = 0.0!
        Me.Line18Section12.Width = 0.0!
        Me.Line18Section12.X1 = 3.896528!
        Me.Line18Section12.X2 = 3.896528!
        Me.Line18Section12.Y1 = 0.0!
        Me.Line18Section12.Y2 = 0.0!
        '
        'Box3LeftSection12
        '
        Me.Box3LeftSection12.Height = 0.0!
        Me.Box3LeftSection12.Left = 0.1006944!
        Me.Box3LeftSection12.LineWeight = 0!
        Me.Box3LeftSection12.Name = "Box3LeftSection12"
        Me.Box3LeftSection12.Top = 0.0!
        Me.Box3LeftSection12.Width = 0.0!
        Me.Box3LeftSection12.X1 = 0.1006944!
        Me.Box3LeftSection12.X2 = 0.1006944!
        Me.Box3LeftSection12.Y1 = 0.0!
        Me.Box3LeftSection12.Y2 = 0.0!
        '
        'Box3RightSection12
        '
        Me.Box3RightSection12.Height = 0.0!
        Me.Box3RightSection12.Left = 7.875694!
        Me.Box3RightSection12.LineWeight = 0!
        Me.Box3RightSection12.Name = "Box3RightSection12"
        Me.Box3RightSection12.Top = 0.0!
        Me.Box3RightSection12.Width = 0.0!
        Me.Box3RightSection12.X1 = 7.875694!
        Me.Box3RightSection12.X2 = 7.875694!
        Me.Box3RightSection12.Y1 = 0.0!
        Me.Box3RightSection12.Y2 = 0.0!
        '
        'Line23Section12
        '
        Me.Line23Section12.Height = 0.0!
        Me.Line23Section12.Left = 4.370139!
        Me.Line23Section12.LineWeight = 1.0!
        Me.Line23Section12.Name = "Line23Section12"
        Me.Line23Section12.Top = 0.0!
        Me.Line23Section12.Width = 0.0!
        Me.Line23Section12.X1 = 4.370139!
        Me.Line23Section12.X2 = 4.370139!
        Me.Line23Section12.Y1 = 0.0!
        Me.Line23Section12.Y2 = 0.0!
        '
        'grpShipmentIDFooter
        '
        Me.grpShipmentIDFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line11Section13, Me.Line2Section13, Me.Line14Section13, Me.Line15Section13, Me.Line16Section13, Me.Line18Section13, Me.Box3LeftSection13, Me.Box3RightSection13, Me.Line23Section13})
        Me.grpShipmentIDFooter.Height = 0.0!
        Me.grpShipmentIDFooter.KeepTogether = True
        Me.grpShipmentIDFooter.Name = "grpShipmentIDFooter"
        '
        'Line11Section13
        '
        Me.Line11Section13.Height = 1.983333!
        Me.Line11Section13.Left = 0.8541667!
        Me.Line11Section13.LineWeight = 1.0!
        Me.Line11Section13.Name = "Line11Section13"
        Me.Line11Section13.Top = -1.983333!
        Me.Line11Section13.Width = 0.0!
        Me.Line11Section13.X1 = 0.8541667!
        Me.Line11Section13.X2 = 0.8541667!
        Me.Line11Section13.Y1 = 0.0!
        Me.Line11Section13.Y2 = -1.983333!
        '
        'Line2Section13
        '
        Me.Line2Section13.Height = 1.983333!
        Me.Line2Section13.Left = 3.020833!
        Me.Line2Section13.LineWeight = 1.0!
        Me.Line2Section13.Name = "Line2Section13"
        Me.Line2Section13.Top = -1.983333!
        Me.Line2Section13.Width = 0.0!
        Me.Line2Section13.X1 = 3.020833!
        Me.Line2Section13.X2 = 3.020833!
        Me.Line2Section13.Y1 = 0.0!
        Me.Line2Section13.Y2 = -1.983333!
        '
        'Line14Section13
        '
        Me.Line14Section13.Height = 1.983333!
        Me.Line14Section13.Left = 5.175694!
        Me.Line14Section13.LineWeight = 1.0!
        Me.Line14Section13.Name = "Line14Section13"
        Me.Line14Section13.Top = -1.983333!
        Me.Line14Section13.Width = 0.0!
        Me.Line14Section13.X1 = 5.175694!
        Me.Line14Section13.X2 = 5.175694!
        Me.Line14Section13.Y1 = 0.0!
        Me.Line14Section13.Y2 = -1.983333!
        '
        'Line15Section13
        '
        Me.Line15Section13.Height = 1.983333!
        Me.Line15Section13.Left = 6.766667!
        Me.Line15Section13.LineWeight = 1.0!
        Me.Line15Section13.Name = "Line15Section13"
        Me.Line15Section13.Top = -1.983333!
        Me.Line15Section13.Width = 0.0!
        Me.Line15Section13.X1 = 6.766667!
        Me.Line15Section13.X2 = 6.766667!
        Me.Line15Section13.Y1 = 0.0!
        Me.Line15Section13.Y2 = -1.983333!
        '
        'Line16Section13
        '
        Me.Line16Section13.Height = 1.983333!
        Me.Line16Section13.Left = 7.25!
        Me.Line16Section13.LineWeight = 1.0!
        Me.Line16Section13.Name = "Line16Section13"
        Me.Line16Section13.Top = -1.983333!
        Me.Line16Section13.Width = 0.0!
        Me.Line16Section13.X1 = 7.25!
        Me.Line16Section13.X2 = 7.25!
        Me.Line16Section13.Y1 = 0.0!
        Me.Line16Section13.Y2 = -1.983333!
        '
        'Line18Section13
        '
        Me.Line18Section13.Height = 1.983333!
        Me.Line18Section13.Left = 3.896528!
        Me.Line18Section13.LineWeight = 1.0!
        Me.Line18Section13.Name = "Line18Section13"
        Me.Line18Section13.Top = -1.983333!
        Me.Line18Section13.Width = 0.0!
        Me.Line18Section13.X1 = 3.896528!
        Me.Line18Section13.X2 = 3.896528!
        Me.Line18Section13.Y1 = 0.0!
        Me.Line18Section13.Y2 = -1.983333!
        '
        'Box3LeftSection13
        '
        Me.Box3LeftSection13.Height = 0.0!
        Me.Box3LeftSection13.Left = 0.1006944!
        Me.Box3LeftSection13.LineWeight = 0!
        Me.Box3LeftSection13.Name = "Box3LeftSection13"
        Me.Box3LeftSection13.Top = 0.0!
        Me.Box3LeftSection13.Width = 0.0!
        Me.Box3LeftSection13.X1 = 0.1006944!
        Me.Box3LeftSection13.X2 = 0.1006944!
        Me.Box3LeftSection13.Y1 = 0.0!
        Me.Box3LeftSection13.Y2 = 0.0!
        '
        'Box3RightSection13
        '
        Me.Box3RightSection13.Height = 0.0!
        Me.Box3RightSection13.Left = 7.875694!
        Me.Box3RightSection13.LineWeight = 0!
        Me.Box3RightSection13.Name = "Box3RightSection13"
        Me.Box3RightSection13.Top = 0.0!
        Me.Box3RightSection13.Width = 0.0!
        Me.Box3RightSection13.X1 = 7.875694!
        Me.Box3RightSection13.X2 = 7.875694!
        Me.Box3RightSection13.Y1 = 0.0!
        Me.Box3RightSection13.Y2 = 0.0!
        '
        'Line23Section13
        '
        Me.Line23Section13.Height = 1.983333!
        Me.Line23Section13.Left = 4.370139!
        Me.Line23Section13.LineWeight = 1.0!
        Me.Line23Section13.Name = "Line23Section13"
        Me.Line23Section13.Top = -1.983333!
        Me.Line23Section13.Width = 0.0!
        Me.Line23Section13.X1 = 4.370139!
        Me.Line23Section13.X2 = 4.370139!
        Me.Line23Section13.Y1 = 0.0!
        Me.Line23Section13.Y2 = -1.983333!
        '
        'grpOverPackIDHeaderD
        '
        Me.grpOverPackIDHeaderD.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line11Section10, Me.Line2Section10, Me.Line14Section10, Me.Line15Section10, Me.Line16Section10, Me.Line18Section10, Me.Box3LeftSection10, Me.Box3RightSection10, Me.Line23Section10})
        Me.grpOverPackIDHeaderD.DataField = "OverPackID"
        Me.grpOverPackIDHeaderD.Height = 0.0!
        Me.grpOverPackIDHeaderD.KeepTogether = True
        Me.grpOverPackIDHeaderD.Name = "grpOverPackIDHeaderD"
        '
        'Line11Section10
        '
        Me.Line11Section10.Height = 0.0!
        Me.Line11Section10.Left = 0.8541667!
        Me.Line11Section10.LineWeight = 1.0!
        Me.Line11Section10.Name = "Line11Section10"
        Me.Line11Section10.Top = 0.0!
        Me.Line11Section10.Width = 0.0!
        Me.Line11Section10.X1 = 0.8541667!
        Me.Line11Section10.X2 = 0.8541667!
        Me.Line11Section10.Y1 = 0.0!
        Me.Line11Section10.Y2 = 0.0!
        '
        'Line2Section10
        '
        Me.Line2Section10.Height = 0.0!
        Me.Line2Section10.Left = 3.020833!
        Me.Line2Section10.LineWeight = 1.0!
        Me.Line2Section10.Name = "Line2Section10"
        Me.Line2Section10.Top = 0.0!
        Me.Line2Section10.Width = 0.0!
        Me.Line2Section10.X1 = 3.020833!
        Me.Line2Section10.X2 = 3.020833!
        Me.Line2Section10.Y1 = 0.0!
        Me.Line2Section10.Y2 = 0.0!
        '
        'Line14Section10
        '
        Me.Line14Section10.Height = 0.0!
        Me.Line14Section10.Left = 5.175694!
        Me.Line14Section10.LineWeight = 1.0!
        Me.Line14Section10.Name = "Line14Section10"
        Me.Line14Section10.Top = 0.0!
        Me.Line14Section10.Width = 0.0!
        Me.Line14Section10.X1 = 5.175694!
        Me.Line14Section10.X2 = 5.175694!
        Me.Line14Section10.Y1 = 0.0!
        Me.Line14Section10.Y2 = 0.0!
        '
        'Line15Section10
        '
        Me.Line15Section10.Height = 0.0!
        Me.Line15Section10.Left = 6.766667!
        Me.Line15Section10.LineWeight = 1.0!
        Me.Line15Section10.Name = "Line15Section10"
        Me.Line15Section10.Top = 0.0!
        Me.Line15Section10.Width = 0.0!
        Me.Line15Section10.X1 = 6.766667!
        Me.Line15Section10.X2 = 6.766667!
        Me.Line15Section10.Y1 = 0.0!
        Me.Line15Section10.Y2 = 0.0!
        '
        'Line16Section10
        '
        Me.Line16Section10.Height = 0.0!
        Me.Line16Section10.Left = 7.25!
        Me.Line16Section10.LineWeight = 1.0!
        Me.Line16Section10.Name = "Line16Section10"
        Me.Line16Section10.Top = 0.0!
        Me.Line16Section10.Width = 0.0!
        Me.Line16Section10.X1 = 7.25!
        Me.Line16Section10.X2 = 7.25!
        Me.Line16Section10.Y1 = 0.0!
        Me.Line16Section10.Y2 = 0.0!
        '
        'Line18Section10
        '
        Me.Line18Section10.Height = 0.0!
        Me.Line18Section10.Left = 3.896528!
        Me.Line18Section10.LineWeight = 1.0!
        Me.Line18Section10.Name = "Line18Section10"
        Me.Line18Section10.Top = 0.0!
        Me.Line18Section10.Width = 0.0!
        Me.Line18Section10.X1 = 3.896528!
        Me.Line18Section10.X2 = 3.896528!
        Me.Line18Section10.Y1 = 0.0!
        Me.Line18Section10.Y2 = 0.0!
        '
        'Box3LeftSection10
        '
        Me.Box3LeftSection10.Height = 0.0!
        Me.Box3LeftSection10.Left = 0.1006944!
        Me.Box3LeftSection10.LineWeight = 0!
        Me.Box3LeftSection10.Name = "Box3LeftSection10"
        Me.Box3LeftSection10.Top = 0.0!
        Me.Box3LeftSection10.Width = 0.0!
        Me.Box3LeftSection10.X1 = 0.1006944!
        Me.Box3LeftSection10.X2 = 0.1006944!
        Me.Box3LeftSection10.Y1 = 0.0!
        Me.Box3LeftSection10.Y2 = 0.0!
        '
        'Box3RightSection10
        '
        Me.Box3RightSection10.Height = 0.0!
        Me.Box3RightSection10.Left = 7.875694!
        Me.Box3RightSection10.LineWeight = 0!
        Me.Box3RightSection10.Name = "Box3RightSection10"
        Me.Box3RightSection10.Top = 0.0!
        Me.Box3RightSection10.Width = 0.0!
        Me.Box3RightSection10.X1 = 7.875694!
        Me.Box3RightSection10.X2 = 7.875694!
        Me.Box3RightSection10.Y1 = 0.0!
        Me.Box3RightSection10.Y2 = 0.0!
        '
        'Line23Section10
        '
        Me.Line23Section10.Height = 0.0!
        Me.Line23Section10.Left = 4.370139!
        Me.Line23Section10.LineWeight = 1.0!
        Me.Line23Section10.Name = "Line23Section10"
        Me.Line23Section10.Top = 0.0!
        Me.Line23Section10.Width = 0.0!
        Me.Line23Section10.X1 = 4.370139!
        Me.Line23Section10.X2 = 4.370139!
        Me.Line23Section10.Y1 = 0.0!
        Me.Line23Section10.Y2 = 0.0!
        '
        'grpOverPackIDFooterD
        '
        Me.grpOverPackIDFooterD.CanShrink = True
        Me.grpOverPackIDFooterD.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtIMOShowGrossWeight2, Me.txtOverPackID5, Me.Line22, Me.Line92, Me.Line94, Me.Line95, Me.Line96, Me.Line97, Me.Line98, Me.Line100, Me.txtTotalGrossWeight})
        Me.grpOverPackIDFooterD.Height = 0.2263889!
        Me.grpOverPackIDFooterD.KeepTogether = True
        Me.grpOverPackIDFooterD.Name = "grpOverPackIDFooterD"
        '
        'txtIMOShowGrossWeight2
        '
        Me.txtIMOShowGrossWeight2.DataField = "IMOShowGrossWeight"
        Me.txtIMOShowGrossWeight2.Height = 0.15!
        Me.txtIMOShowGrossWeight2.Left = 0.0!
        Me.txtIMOShowGrossWeight2.Name = "txtIMOShowGrossWeight2"
        Me.txtIMOShowGrossWeight2.Text = "IMOShowGrossWeight"
        Me.txtIMOShowGrossWeight2.Top = 0.0!
        Me.txtIMOShowGrossWeight2.Visible = False
        Me.txtIMOShowGrossWeight2.Width = 1.033!
        '
        'txtOverPackID5
        '
        Me.txtOverPackID5.DataField = "OverPackID"
        Me.txtOverPackID5.Height = 0.172!
        Me.txtOverPackID5.Left = 0.0!
        Me.txtOverPackID5.Name = "txtOverPackID5"
        Me.txtOverPackID5.Text = "OverPackID"
        Me.txtOverPackID5.Top = 0.0!
        Me.txtOverPackID5.Visible = False
        Me.txtOverPackID5.Width = 1.033!
        '
        'Line22
        '
        Me.Line22.AnchorBottom = True
        Me.Line22.Height = 0.1847222!
        Me.Line22.Left = 3.016306!
        Me.Line22.LineWeight = 1.0!
        Me.Line22.Name = "Line22"
        Me.Line22.Top = 0.0!
        Me.Line22.Width = 0.0!
        Me.Line22.X1 = 3.016306!
        Me.Line22.X2 = 3.016306!
        Me.Line22.Y1 = 0.0!
        Me.Line22.Y2 = 0.1847222!
        '
        'Line92
        '
        Me.Line92.AnchorBottom = True
        Me.Line92.Height = 0.1847222!
        Me.Line92.Left = 0.8496391!
        Me.Line92.LineWeight = 1.0!
        Me.Line92.Name = "Line92"
        Me.Line92.Top = 0.0!
        Me.Line92.Width = 0.0!
        Me.Line92.X1 = 0.8496391!
        Me.Line92.X2 = 0.8496391!
        Me.Line92.Y1 = 0.0!
        Me.Line92.Y2 = 0.1847222!
        '
        'Line94
        '
        Me.Line94.AnchorBottom = True
        Me.Line94.Height = 0.1847222!
        Me.Line94.Left = 3.902!
        Me.Line94.LineWeight = 1.0!
        Me.Line94.Name = "Line94"
        Me.Line94.Top = 0.0!
        Me.Line94.Width = 0.0!
        Me.Line94.X1 = 3.902!
        Me.Line94.X2 = 3.902!
        Me.Line94.Y1 = 0.0!
        Me.Line94.Y2 = 0.1847222!
        '
        'Line95
        '
        Me.Line95.AnchorBottom = True
        Me.Line95.Height = 0.1847222!
        Me.Line95.Left = 4.365612!
        Me.Line95.LineWeight = 1.0!
        Me.Line95.Name = "Line95"
        Me.Line95.Top = 0.0!
        Me.Line95.Width = 0.0!
        Me.Line95.X1 = 4.365612!
        Me.Line95.X2 = 4.365612!
        Me.Line95.Y1 = 0.0!
        Me.Line95.Y2 = 0.1847222!
        '
        'Line96
        '
        Me.Line96.AnchorBottom = True
        Me.Line96.Height = 0.1847222!
        Me.Line96.Left = 5.182!
        Me.Line96.LineWeight = 1.0!
        Me.Line96.Name = "Line96"
        Me.Line96.Top = 0.0!
        Me.Line96.Width = 0.0!
        Me.Line96.X1 = 5.182!
        Me.Line96.X2 = 5.182!
        Me.Line96.Y1 = 0.0!
        Me.Line96.Y2 = 0.1847222!
        '
        'Line97
        '
        Me.Line97.AnchorBottom = True
        Me.Line97.Height = 0.1847222!
        Me.Line97.Left = 6.773!
        Me.Line97.LineWeight = 1.0!
        Me.Line97.Name = "Line97"
        Me.Line97.Top = 0.0!
        Me.Line97.Width = 0.0!
        Me.Line97.X1 = 6.773!
        Me.Line97.X2 = 6.773!
        Me.Line97.Y1 = 0.0!
        Me.Line97.Y2 = 0.1847222!
        '
        'Line98
        '
        Me.Line98.AnchorBottom = True
        Me.Line98.Height = 0.1847222!
        Me.Line98.Left = 7.245472!
        Me.Line98.LineWeight = 1.0!
        Me.Line98.Name = "Line98"
        Me.Line98.Top = 0.0!
        Me.Line98.Width = 0.0!
        Me.Line98.X1 = 7.245472!
        Me.Line98.X2 = 7.245472!
        Me.Line98.Y1 = 0.0!
        Me.Line98.Y2 = 0.1847222!
        '
        'Line100
        '
        Me.Line100.AnchorBottom = True
        Me.Line100.Height = 0.0!
        Me.Line100.Left = 0.125!
        Me.Line100.LineWeight = 1.0!
        Me.Line100.Name = "Line100"
        Me.Line100.Top = 0.211!
        Me.Line100.Width = 7.790833!
        Me.Line100.X1 = 0.125!
        Me.Line100.X2 = 7.915833!
        Me.Line100.Y1 = 0.211!
        Me.Line100.Y2 = 0.211!
        '
        'txtTotalGrossWeight
        '
        Me.txtTotalGrossWeight.Height = 0.157!
        Me.txtTotalGrossWeight.Left = 5.22!
        Me.txtTotalGrossWeight.Name = "txtTotalGrossWeight"
    End Sub

End Class
