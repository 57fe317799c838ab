' Runs once for each record the ThreeDBox section report fetches and fills derived fields from the
' bound row: address blocks, the proper shipping name with its quantity text, caption strings and
' a set of *Visible booleans. It also sets class-level flags; each m_bln flag is only ever set to
' True here, so once one record raises it, it stays raised for later records. Two queries keyed on
' ChemicalID feed the work. The first can replace QtyAndUnits before the shipping-name code parses
' it, and the second drives the lithium battery label decision at the end.
Imports CommonSystem.Utility
Imports GrapeCity.ActiveReports.Export.Pdf
Imports CommonSystem

Imports Barcode.Enums

Partial Public Class ThreeDBox
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Everything after the EOF check writes into Me.Fields for the current row, so later steps
    ''' read values that earlier steps computed, such as QtyAndUnits and PsName.
    ''' </summary>
    Private Sub ThreeDBox_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Both array sets stay Nothing unless OpenArraySet fills them; arySet is only queried for
        ' air modes, while arySetPackaging is always queried.
        Dim arySet As Arrayset = Nothing
        Dim arySetPackaging As Arrayset = Nothing
        Dim strSQL As String
        Dim LTDQty As Double

        ' When the data source has no more rows there is no record to decorate, so the handler
        ' leaves before touching any field.
        If eArgs.EOF Then Exit Sub

        Me.Fields.Add("NewCompany")
        Me.Fields("NewCompany").Value = ""

        ' A non-blank DeptCompanyID selects the department address over the company address. Both
        ' blocks share one layout: the second address line appears only when it is non-blank, and
        ' the country is appended only for ICAO.
        If Len(Trim(CC(Me.Fields("DeptCompanyID").Value))) > 0 Then
            Me.Fields("NewCompany").Value = Me.Fields("DeptName").Value & vbCrLf & Me.Fields("DeptAdd1").Value & vbCrLf & _
             IIf(Len(Trim(CC(Me.Fields("DeptAdd2").Value))) > 0, Me.Fields("DeptAdd2").Value & vbCrLf, "") & _
             Me.Fields("DeptCity").Value & ", " & Me.Fields("DeptState").Value & "  " & Me.Fields("DeptZip").Value & " " & _
             IIf(Me.Fields("RegType").Value = RegulationType.e_ICAO, Me.Fields("DeptCountry").Value, "")
        Else
            Me.Fields("NewCompany").Value = Me.Fields("CompanyName").Value & vbCrLf & Me.Fields("CompanyAdd1").Value & vbCrLf & _
             IIf(Len(Trim(CC(Me.Fields("CompanyAdd2").Value))) > 0, Me.Fields("CompanyAdd2").Value & vbCrLf, "") & _
             Me.Fields("CompanyCity").Value & ", " & Me.Fields("CompanyState").Value & "  " & Me.Fields("CompanyZip").Value & " " & _
             IIf(Me.Fields("RegType").Value = RegulationType.e_ICAO, Me.Fields("CompanyCountry").Value, "")
        End If

        ' The quantity is recomputed only for Air or AirGround modes when Class is not "7";
        ' otherwise QtyAndUnits keeps whatever the record supplied.
        If ((Me.Fields("ModeID").Value = ModeType.Air) Or (Me.Fields("ModeID").Value = ModeType.AirGround)) And CC(Me.Fields("Class").Value) <> "7" Then

            strSQL = "SELECT ShipChemical.Qty, ShipChemical.InnerQty, ShipChemical.UnitsAbbr FROM ShipChemical WHERE ShipChemical.ChemicalID = " & NC(Me.Fields("ChemicalID").Value)

            If Sys.objCommonDB.OpenArraySet(strSQL, arySet) And Not arySet.IsEmptySet Then
                ' Qty times InnerQty is formatted without trailing zeros, so Qty 2 and InnerQty
                ' 0.25 with UnitsAbbr "L" gives "0.5 L". The space before the unit is what the
                ' parsing further down splits on.
                Me.Fields("QtyAndUnits").Value = Format(arySet.DefField("Qty").Value() * arySet.DefField("InnerQty").Value(), "0.##########") & " " & arySet.DefField("UnitsAbbr").Value()
            End If
        End If

        ' For ICAO, or when UseBoxNetQty is set, the quantity is appended to the name, with a "Net
        ' Qty " prefix unless UseGrossWeight is True.
        If (Me.Fields("RegType").Value = RegulationType.e_ICAO) Or (Me.Fields("UseBoxNetQty").Value = True) Then
            Me.Fields("NewPSName1").Value = Me.Fields("UPSName").Value & ", " & IIf(Me.Fields("UseGrossWeight").Value <> True, "Net Qty ", "") & Me.Fields("QtyAndUnits").Value
        Else
            Me.Fields("NewPSName1").Value = Me.Fields("UPSName").Value
        End If

        Me.Fields("NewCustomer").Value = Me.Fields("Name").Value & vbCrLf & _
                                         CC(Me.Fields("Address").Value) & vbCrLf & _
                                         IIf(Len(Trim(CC(Me.Fields("Address2").Value))) > 0, CC(Me.Fields("Address2").Value) & vbCrLf, "") & _
                                         CC(Me.Fields("Citystatezip").Value) & " " & CC(Me.Fields("COUNTRY").Value)

        ' CustomerInfoVisible on the next statement is the exact negation of this expression, so
        ' exactly one of the two is True for each record.
        Me.Fields("UPSLabelVisible").Value = (Me.Fields("ModeNum").Value = 6 Or Me.Fields("ModeNum").Value = 7) And (UCase(Me.Fields("UNNum").Value) <> "NONE") And Me.Fields("SHIP1732").Value = 0

        Me.Fields("CustomerInfoVisible").Value = Not ((Me.Fields("ModeNum").Value = 6 Or Me.Fields("ModeNum").Value = 7) And (UCase(Me.Fields("UNNum").Value) <> "NONE") And Me.Fields("SHIP1732").Value = 0)

        ' True unless the regulation is DOT 49 CFR with a ModeNum other than 8.
        Me.Fields("BurstStrengthVisible").Value = Not (Me.Fields("ModeNum").Value <> 8 And Me.Fields("RegType").Value = RegulationType.e_DOT49CFR)

        Me.Fields("BurstStrength2Visible").Value = Not ((Me.Fields("ModeNum").Value = 6 Or Me.Fields("ModeNum").Value = 7) _
                                                         And ((Me.Fields("SHIP17313").Value) <> 0 Or (Me.Fields("SHIP1732").Value) <> 0 Or Me.Fields("ShipExc").Value <> 0 Or Me.Fields("ShipNonBulk").Value <> 0))

        Me.Fields("TotalGrossWeight").Value = ""

        ' The order decides the text. SHIP1732 wins first, and a DBNull or zero UPSPackLimit falls
        ' back to the 70LBS text. The DBNull test comes before the zero comparison so that
        ' comparison only ever sees a value. A limit of 30 gives "Total Net Quantity not to Exceed
        ' 30 kg".
        If Me.Fields("SHIP1732").Value <> 0 Then
            Me.Fields("TotalGrossWeight").Value = "Total Gross Weight not to Exceed 64LBS"
        ElseIf IsDBNull(Me.Fields("UPSPackLimit").Value) Then
            Me.Fields("TotalGrossWeight").Value = "Total Gross Weight not to Exceed 70LBS"
        ElseIf Me.Fields("UPSPackLimit").Value = 0 Then
            Me.Fields("TotalGrossWeight").Value = "Total Gross Weight not to Exceed 70LBS"
        Else
            Me.Fields("TotalGrossWeight").Value = "Total Net Quantity not to Exceed " & Me.Fields("UPSPackLimit").Value & " kg"
        End If

        Me.Fields("TotalGrossWeightVisible").Value = (Me.Fields("ModeNum").Value = 6 Or Me.Fields("ModeNum").Value = 7) And Me.Fields("ShipNonBulk").Value <> 0 And Me.Fields("ModeNum").Value <> 8 And Me.Fields("SHIP17313").Value = 0 And Me.Fields("Expected").Value = 0

        ' OverPackID is a class member; an overpack only shows when there is more than one
        ' shipment.
        Me.Fields("OverPackVisible").Value = (OverPackID > 0) And Me.Fields("ShipmentCount").Value > 1


        ' Regulation types other than DOT 49 CFR and ICAO leave NonBulkLabel as the record
        ' supplied it; the same holds for Exception below.
        If Me.Fields("RegType").Value = RegulationType.e_DOT49CFR Then
            If Me.Fields("AirCargo").Value = 0 Then
                Me.Fields("NonBulkLabel").Value = "Non-Bulk"
            Else
                Me.Fields("NonBulkLabel").Value = "Bulk"
            End If
        ElseIf Me.Fields("RegType").Value = RegulationType.e_ICAO Then
            Me.Fields("NonBulkLabel").Value = "Packing Instructions"
        End If

        ' Hidden when neither ShipNonBulk nor AirCargo is set, when either SHIP flag is set, when
        ' there is an overpack, or when ShipmentCount is 1.
        Me.Fields("NonBulkVisible").Value = Not ((Me.Fields("ShipNonBulk").Value = 0 And Me.Fields("AirCargo").Value = 0) _
                                                 Or Me.Fields("SHIP1732").Value <> 0 Or Me.Fields("SHIP17313").Value <> 0 _
                                                 Or (OverPackID > 0) Or Me.Fields("ShipmentCount").Value = 1)


        If Me.Fields("RegType").Value = RegulationType.e_DOT49CFR Then
            Me.Fields("Exception").Value = "Exceptions"
        ElseIf Me.Fields("RegType").Value = RegulationType.e_ICAO Then
            Me.Fields("Exception").Value = "Ltd-Qty"
        End If

        Me.Fields("ExceptionVisible").Value = Not (Me.Fields("ShipExc").Value = 0 Or (OverPackID > 0) Or Me.Fields("ShipmentCount").Value = 1)

        ' Visible only for ModeNum 2, 3 or 7, and only when UseAirEligibility is non-zero.
        Me.Fields("AirEligibleVisible").Value = Not ((Me.Fields("ModeNum").Value <> 2 And Me.Fields("ModeNum").Value <> 3 _
                                                      And Me.Fields("ModeNum").Value <> 7) Or Me.Fields("UseAirEligibility").Value = 0)

        Me.Fields("RadioActiveLabel").Value = ""

        If Me.Fields("ShowUN").Value <> 0 Then m_blnShowUN = True

        If Me.Fields("ShowSpecBox").Value <> 0 Then m_blnShowSpecBox = True

        If Me.Fields("UNNum").Value = "UN2807" Then m_blnShipMag = True

        If Me.Fields("ShipMarine").Value <> 0 Then m_blnShipMarine = True

        ' Any of the nine label slots equal to 13 raises the flag; slots holding other values
        ' leave it as it was.
        If Me.Fields("Label1").Value = 13 Or Me.Fields("Label2").Value = 13 Or Me.Fields("Label3").Value = 13 _
           Or Me.Fields("Label4").Value = 13 Or Me.Fields("Label5").Value = 13 Or Me.Fields("Label6").Value = 13 _
           Or Me.Fields("Label7").Value = 13 Or Me.Fields("Label8").Value = 13 Or Me.Fields("Label9").Value = 13 _
            Then m_blnBioHazardVisible = True

        If Me.Fields("LTDQTY").Value = "LTD QTY" And Me.Fields("Exceptions").Value = "173.134" Then m_blnBioHazardVisible = True

        ' VB And binds tighter than Or, so this is (zone not blank or "NO ZONE", ICAO or IATA, and
        ' either country not "USA") Or (not ICAO and UNNum UN1005 or UN3318).
        If UCase(Me.Fields("HazardZone").Value) <> "NO ZONE" And UCase(Me.Fields("HazardZone").Value) <> "" And (Me.Fields("RegType").Value = RegulationType.e_ICAO Or Me.Fields("RegType").Value = RegulationType.e_IATA) _
            And (CC(Me.Fields("Country").Value) <> "USA" Or CC(Me.Fields("CompanyCountry").Value) <> "USA") _
            Or (Me.Fields("RegType").Value <> RegulationType.e_ICAO And (Me.Fields("UNNum").Value = "UN1005" Or Me.Fields("UNNum").Value = "UN3318")) Then m_blnInhaleHVisible = True

        ' CStr makes the Select Case a string comparison, so only an exact match on one of these
        ' UN numbers sets the flag.
        Select Case CStr(Me.Fields("UNNum").Value)

            Case "UN2591", "UN3136", "UN1977", "UN1913", "UN1970", "UN1963", "UN3158", "UN2187", "UN1951", "UN1003"

                m_blnCryoLiquid = True

        End Select

        Me.Fields("CompanyFullAddress").Value = CC(Me.Fields("CompanyAdd1").Value) & " " & CC(Me.Fields("CompanyCity").Value) & ", " & CC(Me.Fields("CompanyState").Value) & " " & CC(Me.Fields("CompanyZip").Value) & " " & CC(Me.Fields("CompanyCountry").Value)
        Me.Fields("ExWeight").Value = "Net qty " & Me.Fields("TotalVolume").Value & " " & Me.Fields("Units").Value & vbCrLf & "Gross Weight " & Me.Fields("GrossWeight").Value & " " & Me.Fields("Units").Value
        Me.Fields("BoxWeight").Value = Me.Fields("Qty").Value & " " & IIf(Me.Fields("Units").Value = "KG", "kg", Me.Fields("Units").Value)
        Me.Fields("LimitsAndConditions").Value = "This package conforms to the conditions and limitations specified in 49 CFR" & Me.Fields("Exceptions").Value & " for " & Me.Fields("MATERIAL").Value & ", UN2910"

        ' PsName is built in stages: Material and PSNAddOn, then an RQ prefix, then
        ' TechnicalName2. For example, RQ "RQ" with Material "Acetone" gives "RQ, Acetone " before
        ' any technical name.
        Me.Fields("PsName").Value = Me.Fields("Material").Value & " " & Me.Fields("PSNAddOn").Value

        If Len(Trim(CC(Me.Fields("RQ").Value))) > 0 Then
            Me.Fields("PsName").Value = Me.Fields("RQ").Value & ", " & Me.Fields("PsName").Value
        End If

        If Len(Trim(CC(Me.Fields("TechnicalName2").Value))) > 0 Then
            Me.Fields("PSName").Value &= " " & Me.Fields("TechnicalName2").Value
        End If

        ' This is the same ICAO or UseBoxNetQty test as for NewPSName1, but here the quantity is
        ' multiplied out by the package count.
        If (Me.Fields("RegType").Value = RegulationType.e_ICAO) Or Me.Fields("UseBoxNetQty").Value <> 0 Then

            If Me.Fields("UseGrossWeight").Value <> True Then

                'Package Count

                If OverPackID > 0 Then

                    ' The number is the text before the first space of QtyAndUnits and the unit is
                    ' everything after it. For "1.5 L" with PackageQty 4, this appends ", Net Qty
                    ' 6 L".
                    If InStr(CStr(Me.Fields("QtyAndUnits").Value), " ") > 0 Then

                        LTDQty = NC(Mid(CStr(Me.Fields("QtyAndUnits").Value), 1, InStr(CStr(Me.Fields("QtyAndUnits").Value), " ") - 1))

                        If LTDQty > 0 Then
                            Me.Fields("PSName").Value &= ", Net Qty " & Format(Me.Fields("PackageQty").Value * LTDQty, "0.########") & " " _
                                      & Mid(CStr(Me.Fields("QtyAndUnits").Value), InStr(CStr(Me.Fields("QtyAndUnits").Value), " ") + 1)
                        Else
                            ' When the parsed number is not positive, the raw text is shown as a
                            ' multiplication instead, e.g. ", Net Qty 4 x 1.5 L".
                            Me.Fields("PSName").Value &= ", Net Qty " & Me.Fields("PackageQty").Value & " x " & Me.Fields("QtyAndUnits").Value
                        End If
                    Else

                        Me.Fields("PSName").Value &= ", Net Qty " & Me.Fields("PackageQty").Value & " x " & Me.Fields("QtyAndUnits").Value
                    End If
                Else

                    ' Without an overpack the total also multiplies by NumOverPacks, with 1 passed
                    ' to Max as its lower bound. NumOverPacks 2, PackageQty 4 and "1.5 L" give ",
                    ' 12 L". Max with 1 also keeps the length argument to Mid at least 1 when no
                    ' space is found.
                    LTDQty = NC(Mid(CStr(Me.Fields("QtyAndUnits").Value), 1, Max(InStr(CStr(Me.Fields("QtyAndUnits").Value), " ") - 1, 1)))

                    Me.Fields("PSName").Value &= ", " & Format(Max(NC(Me.Fields("NumOverPacks").Value), 1) * Me.Fields("PackageQty").Value * LTDQty, "0.########") & " " _
                                              & Mid(CStr(Me.Fields("QtyAndUnits").Value), InStr(CStr(Me.Fields("QtyAndUnits").Value), " ") + 1)
                End If
            Else

                ' On the gross-weight path the arithmetic matches the no-overpack branch, with no
                ' "Net Qty" wording.
                LTDQty = NC(Mid(CStr(Me.Fields("QtyAndUnits").Value), 1, Max(InStr(CStr(Me.Fields("QtyAndUnits").Value), " ") - 1, 1)))

                Me.Fields("PSName").Value &= ", " & Format(Max(NC(Me.Fields("NumOverPacks").Value), 1) * Me.Fields("PackageQty").Value * LTDQty, "0.########") & " " _
                                          & Mid(CStr(Me.Fields("QtyAndUnits").Value), InStr(CStr(Me.Fields("QtyAndUnits").Value), " ") + 1)
            End If

        End If


        Me.Fields("RadioActive173").Value = ""

        ' Once blnUseLTDQty is True, this block never turns it off; only the domestic check that
        ' follows can reset it.
        If blnUseLTDQty = False Then

            If (Me.Fields("ModeNum").Value = 2 Or Me.Fields("ModeNum").Value = 3 Or Me.Fields("ModeNum").Value = 7) Then

                blnUseLTDQty = True

            End If
        End If

        ' This check runs after the mode test, so a domestic record always ends with blnUseLTDQty
        ' False whatever its mode.
        If Me.Fields("RegType").Value = RegulationType.e_Domestic Then

            blnUseLTDQty = False

        End If

        ' The joins walk ShipChemical to ShipPackage by PackageID, then to OuterPackaging by
        ' company, regulation type and outer pack ID. This yields the lithium counts, the
        ' chemical's UPSName as PSName, and OuterQty.
        strSQL = "SELECT ShipChemical.Shipping173_301, ShipChemical.LithiumCells, ShipChemical.LithiumBatteries, ShipChemical.Lithium1B, ShipChemical.NonBulk, ShipChemical.UPSName As PSName" & _
                        ", ShipChemical.ShipNonBulk, OuterPackaging.CFRCode As OuterType, ShipPackage.OuterQty" & _
                            " FROM ((ShipChemical INNER JOIN ShipPackage ON ShipPackage.PackageID = ShipChemical.PackageID)" & _
                                " INNER JOIN OuterPackaging ON OuterPackaging.CompanyID = ShipPackage.CompanyID And OuterPackaging.RegType = ShipPackage.RegType" & _
                                                " And OuterPackaging.OuterPackID = ShipPackage.OuterPackID)" & _
                        " WHERE ShipChemical.ChemicalID = " & NC(Me.Fields("ChemicalID").Value)

        ' A failed or empty packaging query ends the handler here. All fields above are already
        ' set, and only the lithium label decision is skipped.
        If (Not Sys.objCommonDB.OpenArraySet(strSQL, arySetPackaging)) Or arySetPackaging.IsEmptySet Then

            Exit Sub

        End If

        ' The lithium checks apply only to these four UN numbers, and only when NoShippingPapers
        ' or Lithium1B is non-zero.
        If ((Me.Fields("UNNum").Value = "UN3090") Or (Me.Fields("UNNum").Value = "UN3091") Or (Me.Fields("UNNum").Value = "UN3480") Or (Me.Fields("UNNum").Value = "UN3481")) _
                    And ((NC(Me.Fields("NoShippingPapers").Value) <> 0) Or (arySetPackaging.DefField("Lithium1B").Value <> 0)) Then

            If Me.Fields("RegType").Value = RegulationType.e_DOT49CFR Then

                ' A PSName containing "CONTAINED" needs a count threshold before the label is
                ' raised: more than 4 cells, more than 2 batteries or an OuterQty above 2. Any
                ' other name raises it outright.
                If InStr(UCase(arySetPackaging.DefField("PSName").Value), "CONTAINED") > 0 Then

                    If (arySetPackaging.DefField("LithiumCells").Value > 4) Or (arySetPackaging.DefField("LithiumBatteries").Value > 2) _
                                                                             Or (arySetPackaging.DefField("OuterQty").Value > 2) Then

                        m_blnLithBattLabel = True

                    End If

                Else

                    m_blnLithBattLabel = True

                End If

            ElseIf (Me.Fields("RegType").Value = RegulationType.e_ICAO) Or (Me.Fields("RegType").Value = RegulationType.e_IATA) Then

                If InStr(UCase(arySetPackaging.DefField("PSName").Value), "CONTAINED") > 0 Then

                    If (arySetPackaging.DefField("LithiumCells").Value > 4) Or (arySetPackaging.DefField("LithiumBatteries").Value > 2) _
                                                                             Or (arySetPackaging.DefField("OuterQty").Value > 2) Then

                        m_blnLithBattLabel = True

                    End If

                Else

                    m_blnLithBattLabel = True

                End If


            End If

        End If

    End Sub

End Class
