' Holds one chemical line of a shipment and fills its members from database lookups as key
' properties are assigned. Setters for units, packaging, organic and radioactive IDs each run a
' query through Sys.objCommonDB or Sys.objHazCommonDB and copy the matched columns into other
' members, and some of those assignments run further setters in turn. The queries and checks read
' Shipment.RegType and members such as ShippingUnits, ClassDOT and Subsidiary1, so the shipment
' and those members must be set before the IDs that consult them. The limit setters sort a stored
' quantity limit into bracket pairs, and read-only properties and predicate functions derive
' classifications (lithium size band, radioactive exceptions, quantity in TBq, special provisions)
' from the current state. A small item class at the end pairs display text with a value.
Option Explicit On
Partial Public Class clsChemical

    '30-APR-2018
    '29-SEP-2011
    '29-SEP-2011
    '29-SEP-2011
    '7-FEB-2011
    '24-MAR-2009
    Public HazardousSubstance As Boolean = False
    '29-JAN-2009
    '4-DEC-2008
    '29-JAN-2009
    '11-JUL-2008
    '17-JUL-2008
    '27-JUN-2008
    '17-JUL-2008
    '6-JUN-2008
    '6-JUN-2008
    '6-JUN-2008
    '27-JUN-2008
    '27-JUN-2008
    '27-JUN-2008
    '27-JUN-2008
    '5-NOV-2009
    '17-OCT-2008
    '4-DEC-2008
    '30-DEC-2008
    '30-DEC-2008
    '30-DEC-2008
    '30-DEC-2008
    '30-DEC-2008
    '25-JUN-2008
    '30-DEC-2008
    '30-DEC-2008
    '11-JUL-2008
    '18-JUL-2009
    Public LithiumPosition As Integer = 0
    '26-AUG-2013
    '26-AUG-2013
    '2-AUG-2013
    '23-JAN-2009
    Public ReSaving As Boolean = False
    '5-JUN-2008
    '23-JUN-2008
    '23-JUN-2008
    '30-DEC-2008
    '30-DEC-2008
    '5-JUN-2008
    '29-JAN-2009
    '29-JAN-2009
    '29-JAN-2009
    '25-JUN-2008
    '25-JUN-2008
    '25-JUN-2008
    '25-JUN-2008
    '1-JUL-2008
    '17-OCT-2008
    '30-DEC-2008
    '30-DEC-2008
    '30-DEC-2008
    '29-JAN-2009
    '29-JAN-2009
    '29-JAN-2009
    '29-JAN-2009
    '23-MAR-2015

    Public Function WeightRequired() As Boolean
        '14-SEP-2010
        'Modified for IATA radioactive DGR regulation
        WeightRequired = (Shipment.RegType = 3 Or Shipment.RegType = 4 Or RQLimit <= 5000 Or ((Shipment.ModeNum = 8 Or Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 5 Or Shipment.ModeNum = 6 Or Shipment.ModeNum = 7) And Shipment.RegType = 1)) And UCase(ShippingUnits) <> "KG" And ClassDOT <> "7"
    End Function

    ''' <summary>
    ''' True only when Shipment.RegType is 2 and ClassDOT begins with "1", so any division such as
    ''' "1.4S" counts.
    ''' </summary>
    Public ReadOnly Property IATA_Explosive As Boolean
        Get
            IATA_Explosive = Shipment.RegType = 2 And Left(ClassDOT, 1) = "1"
        End Get
    End Property

    ''' <summary>
    ''' A narrower check than WeightRequired: it ignores RegType and RQLimit and asks only that the
    ''' units aren't "KG" in any case (via UCase), that the class isn't "7", and that ModeNum is 2.
    ''' </summary>
    Public Function WeightRequiredForOverpack() As Boolean
        WeightRequiredForOverpack = UCase(ShippingUnits) <> "KG" And ClassDOT <> "7" And Shipment.ModeNum = 2
    End Function

    ''' <summary>
    ''' The assignments to UnitsAbbr, InnerPackID and OrganicID go through the setters below, and
    ''' with these empty or zero values each of them skips its database lookup. ValidChemical starts
    ''' as True.
    ''' </summary>
    Public Sub New()
        ChemicalID = 0
        InnerQty = 1
        InnerPackID = ""
        ProperName = ""
        OrganicID = 0
        Qty = 0
        RQ = ""
        UnitsAbbr = ""
        ValidChemical = True
        m_lngHazMatID = 0
    End Sub

    ''' <summary>
    ''' The setter keeps the abbreviation only if the Units table pairs it with the current
    ''' ShippingUnits, so ShippingUnits must be set first. A match then loads RegUnits from
    ''' Conversions. If the first query fails to open, the value is kept unchecked and RegUnits is
    ''' left untouched.
    ''' </summary>
    Public Property UnitsAbbr() As String
        Get
            UnitsAbbr = m_strUnitsAbbr
        End Get
        Set(ByVal value As String)
            Dim strSQL As String
            Dim ratsRecords As CommonDBLayer.Arrayset = Nothing

            m_strUnitsAbbr = value

            If Len(UnitsAbbr) > 0 Then
                ' Single quotes are doubled so that the values can sit inside SQL string literals.
                strSQL = "SELECT ToUnit FROM Units WHERE Abbreviation = '" & Replace(UnitsAbbr, "'", "''") & "' AND ToUnit = '" & Replace(ShippingUnits, "'", "''") & "'"
                If Sys.objCommonDB.OpenArraySet(strSQL, ratsRecords) Then
                    If Not ratsRecords.IsEmptySet() Then
                        ' The Conversions key is the abbreviation joined to the matched ToUnit
                        ' with no separator, so "LB" with ToUnit "KG" looks up "LBKG". This second
                        ' query goes to the hazard database rather than the common one, and it
                        ' reuses the same record set variable.
                        strSQL = "SELECT RegUnits FROM Conversions WHERE UnitUnit = '" & Replace(UnitsAbbr, "'", "''") & ratsRecords.DefField("ToUnit").Value & "'"
                        If Sys.objHazCommonDB.OpenArraySet(strSQL, ratsRecords) Then
                            If Not ratsRecords.IsEmptySet() Then
                                RegUnits = UCase(ratsRecords.DefField("RegUnits").Value)
                            End If
                        End If
                    Else
                        ' When the units have no pairing with the shipping units, the abbreviation
                        ' is dropped, so reading UnitsAbbr afterwards returns empty text.
                        m_strUnitsAbbr = ""
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A new ID is accepted only when no inner-packaging row is set yet and a row for the company,
    ''' RegType and ID exists. Otherwise the assignment is silently ignored and the old ID stays.
    ''' </summary>
    Public Property InnerPackID() As String
        Get
            InnerPackID = m_strInnerPackID
        End Get
        Set(ByVal value As String)
            Dim strSQL As String
            Dim ratsRecords As CommonDBLayer.Arrayset = Nothing

            If Len(Trim(value)) > 0 And InnerPackaging_RowID = 0 Then
                strSQL = "SELECT RowID FROM InnerPackaging WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND RegType = " & Shipment.RegType & " AND InnerPackID = '" & Replace(value, "'", "''") & "'"
                If Sys.objCommonDB.OpenArraySet(strSQL, ratsRecords) Then
                    With ratsRecords
                        If Not .IsEmptySet() Then
                            m_strInnerPackID = value
                            ' Setting the row ID runs its setter, which reloads limit type,
                            ' packaging text and SinglePack. That setter assigns InnerPackID back,
                            ' but because the row ID is now non-zero the nested assignment does
                            ' nothing, so the two setters don't keep calling each other.
                            InnerPackaging_RowID = ratsRecords.DefField("RowID").Value
                        End If
                    End With
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The row ID is typed as String but stored in a numeric field, and Val turns it into a number
    ''' for the query. This lookup filters only by RegType and RowID.
    ''' </summary>
    Public Property InnerPackaging_RowID() As String
        Get
            InnerPackaging_RowID = m_lngInnerPackaging_RowID
        End Get
        Set(ByVal value As String)
            Dim strSQL As String
            Dim ratsRecords As CommonDBLayer.Arrayset = Nothing

            If Len(Trim(value)) > 0 Then
                strSQL = "SELECT LimitType, InnerPack, SinglePack, InnerPackID FROM InnerPackaging " & "WHERE RegType = " & Shipment.RegType & " AND RowID = " & Val(value)
                If Sys.objCommonDB.OpenArraySet(strSQL, ratsRecords) Then
                    With ratsRecords
                        If Not .IsEmptySet() Then
                            m_lngInnerPackaging_RowID = value
                            InnerColumn = (.DefField("LimitType").Value)
                            InnerPackaging = (.DefField("InnerPack").Value)
                            ' Any non-zero SinglePack column value reads as True.
                            SinglePack = (.DefField("SinglePack").Value <> 0)
                            InnerPackID = (.DefField("InnerPackID").Value)
                            ' The field is written directly because the InnerPackID assignment
                            ' just above is ignored once a row ID is set; this line is what
                            ' actually records the ID.
                            m_strInnerPackID = (.DefField("InnerPackID").Value)
                        End If
                    End With
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The organic limits are reset to their defaults (9999 allowed, 0 inner) and the ID to 0
    ''' before the lookup. A zero, negative or unmatched value therefore leaves those defaults, not
    ''' the previous pack's values.
    ''' </summary>
    Public Property OrganicPackID() As Long
        Get
            OrganicPackID = m_lngOrganicPackId
        End Get
        Set(ByVal value As Long)
            Dim strSQL As String
            Dim ratsRecords As CommonDBLayer.Arrayset = Nothing

            OrganicAllowed = 9999
            OrganicInner = 0
            m_lngOrganicPackId = 0

            If value > 0 Then
                strSQL = "SELECT InnerLimit, OuterLimit, PackingType, OuterPackID, InnerPackID FROM OrganicPacking" & " WHERE RegType = " & Shipment.RegType & " AND OrganicPackID = " & value
                If Sys.objHazCommonDB.OpenArraySet(strSQL, ratsRecords) Then
                    With ratsRecords
                        If Not .IsEmptySet() Then
                            m_lngOrganicPackId = value
                            OrganicInner = (.DefField("InnerLimit").Value)
                            OrganicAllowed = (.DefField("OuterLimit").Value)
                            PackMethod = (.DefField("PackingType").Value)
                            ' If no inner-packaging row is set yet, this assignment can run the
                            ' InnerPackID lookup and, through it, load a row and its limits.
                            ' Either way, the next line overwrites the stored ID directly.
                            InnerPackID = (.DefField("InnerPackID").Value)
                            m_strInnerPackID = (.DefField("InnerPackID").Value)
                            ' OuterPackID's setter runs its own company-scoped lookup and stores
                            ' the ID only when a row is found.
                            OuterPackID = (.DefField("OuterPackID").Value)
                        End If
                    End With
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The stored ID is cleared first. An unmatched or non-positive value therefore reads back as
    ''' 0, while PackMethod, ProperName and SubRisk keep whatever they held.
    ''' </summary>
    Public Property OrganicID() As Long
        Get
            OrganicID = m_lngOrganicID
        End Get
        Set(ByVal value As Long)
            Dim strSQL As String
            Dim ratsRecords As CommonDBLayer.Arrayset = Nothing

            m_lngOrganicID = 0

            If value > 0 Then
                strSQL = "SELECT Material, SubRisk, SubType, PackMethod FROM Organic WHERE RegType = " & Shipment.RegType & " AND OrganicID = " & value
                If Sys.objHazCommonDB.OpenArraySet(strSQL, ratsRecords) Then
                    If Not ratsRecords.IsEmptySet() Then
                        m_lngOrganicID = value
                        PackMethod = (ratsRecords.DefField("PackMethod").Value)
                        ProperName = (ratsRecords.DefField("Material").Value)
                        SubRisk = (ratsRecords.DefField("SubRisk").Value)
                        ' The organic subtype fills Subsidiary1 if it is blank after trimming;
                        ' otherwise it goes to Subsidiary2, overwriting any value already there.
                        If Len(Trim(Subsidiary1)) = 0 Then
                            Subsidiary1 = (ratsRecords.DefField("SubType").Value)
                        Else
                            Subsidiary2 = (ratsRecords.DefField("SubType").Value)
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other ID setters, this one has no reset and no zero guard. The query always runs,
    ''' and an unmatched value leaves the previous ID and OuterPack unchanged.
    ''' </summary>
    Public Property OuterPackID() As Long
        Get
            OuterPackID = m_lngOuterPackID
        End Get
        Set(ByVal value As Long)
            Dim strSQL As String
            Dim ratsRecords As CommonDBLayer.Arrayset = Nothing

            strSQL = "SELECT OuterPack, UPSApproved FROM OuterPackaging WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND RegType = " & Shipment.RegType & " AND OuterPackID = " & value
            If Sys.objCommonDB.OpenArraySet(strSQL, ratsRecords) Then
                With ratsRecords
                    If Not .IsEmptySet() Then
                        m_lngOuterPackID = value
                        OuterPack = (.DefField("OuterPack").Value)
                    End If
                End With
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the raw flag but the getter derives its result, so a value read back can
    ''' differ from the one assigned.
    ''' </summary>
    Public Property InhaleHazard() As Boolean
        Get
            Dim blnInhaleHazard As Boolean

            blnInhaleHazard = m_blnInhaleHazard

            If m_blnInhaleHazard = True Then
                ' For RegType 2, the stored flag is cleared when neither the customer country nor
                ' the company country is "USA".
                If Shipment.RegType = 2 And Shipment.CustomerCountry <> "USA" And Shipment.CompanyCountry <> "USA" Then blnInhaleHazard = False
            End If

            ' May 03, 2013
            If Special2 = "A4" Or Special2 = "A5" Then blnInhaleHazard = True

            ' The A4/A5 check on Special2 runs after the country check, so it wins. With Special2
            ' "A5" the result is True even for a RegType 2 shipment between two non-USA countries,
            ' and even when the stored flag is False.
            InhaleHazard = blnInhaleHazard
        End Get
        Set(ByVal value As Boolean)
            m_blnInhaleHazard = value
        End Set
    End Property

    ''' <summary>
    ''' The members take implicit values None = 0, Vapour = 1 and Mist = 2, so a variable of this
    ''' type that has not been assigned is None.
    ''' </summary>
    Public Enum InhalationToxicityTypeType
        None
        Vapour
        Mist
    End Enum

    ''' <summary>
    ''' Returns a size band of 1, 2 or 3 from the cell and battery content. Both figures must be
    ''' within a band's limits, and anything beyond the band-2 limits keeps the default 3.
    ''' </summary>
    Public ReadOnly Property LithiumSize() As Integer
        '15-JUL-2009
        Get
            Dim dblCellContent As Double
            Dim dblBatteryContent As Double
            Dim intSize As Integer

            dblCellContent = LithiumContentCell
            dblBatteryContent = LithiumContentBattery

            intSize = 3

            ' The exact comparison works for lower-case input because the UNNum setter upper-cases
            ' it. Any other number, including empty, uses the second, tighter set of limits.
            If UNNum = "UN3480" Or UNNum = "UN3481" Then

                '30-JUL-2013
                ' UN3480 and UN3481
                ' Cell
                '   Metallic lithium content not more than 1 g
                ' Battery
                '   Metallic lithium content not more than 2 g

                ' Lithium-ion
                ' Cell
                '   Equivalent lithium content not more than 20 Wh
                ' Battery
                '   Equivalent lithium content not more than 100 Wh
                If (LithiumType = 3 And dblCellContent <= 20 And dblBatteryContent <= 100) Or
                    (LithiumType <> 3 And dblCellContent <= 1 And dblBatteryContent <= 2) Then
                    intSize = 1

                ElseIf dblCellContent <= 60 And dblBatteryContent <= 300 Then
                    ' The band-2 limits apply to every LithiumType. Example: UN3480 with
                    ' LithiumType 3, cell 25 and battery 150 fails band 1 (25 > 20) but fits band
                    ' 2 (25 <= 60, 150 <= 300), giving 2.
                    intSize = 2

                End If

            Else

                '30-JUL-2013
                ' Lithium-metal
                ' Cell
                '   Metallic lithium content not more than 1 g
                ' Battery
                '   Metallic lithium content not more than 2 g

                ' Lithium-ion
                ' Cell
                '   Equivalent lithium content not more than 1.5 Wh
                ' Battery
                '   Equivalent lithium content not more than 8 Wh
                If (LithiumType = 3 And dblCellContent <= 1.5 And dblBatteryContent <= 8) Or
                    (LithiumType <> 3 And dblCellContent <= 1 And dblBatteryContent <= 2) Then
                    intSize = 1

                ElseIf dblCellContent <= 5 And dblBatteryContent <= 25 Then
                    ' Example: another UN number with LithiumType 1, cell 3 and battery 10 misses
                    ' band 1 (3 > 1) but meets band 2 (3 <= 5, 10 <= 25), giving 2. A battery
                    ' content of 30 would leave it at 3.
                    intSize = 2

                End If

            End If

            LithiumSize = intSize

        End Get
    End Property

    Public Property UNNum() As String
        Get
            UNNum = m_strUNNum
        End Get
        Set(ByVal value As String)
            ' Upper-casing here lets the exact comparisons in LithiumSize, PassLimits,
            ' IsRadioActive and IsLithiumBattery match input typed in any case.
            m_strUNNum = UCase(value)
        End Set
    End Property

    Public Property PassLimits() As Double
        Get
            Dim strSQL As String
            Dim ratsRecords As CommonDBLayer.Arrayset = Nothing
            Dim rstShipChem As CommonDBLayer.Arrayset = Nothing
            Dim dblPassLimits As Double
            dblPassLimits = m_dblPassLimits

            ' Only RegType 1 compares against other chemicals in the same package; for any other
            ' RegType the stored limit is returned as it is.
            If Shipment.RegType = 1 Then
                '19-AUG-2013
                strSQL = "SELECT HazmatID FROM ShipChemical WHERE ShipChemical.PackageID = " & PackageID & " AND ShipChemical.ChemicalID <> " & ChemicalID
                ' The HazMatID is read once from the record set as opened, with no loop, so only
                ' one other chemical in the package is compared.
                If Sys.objCommonDB.OpenArraySet(strSQL, rstShipChem) Then
                    If Not rstShipChem.IsEmptySet() Then
                        strSQL = "SELECT PassLimits FROM HazMat WHERE Hazmat.RegType = " & Shipment.RegType & " AND Hazmat.HazmatID = " & rstShipChem.DefField("HazMatID").Value
                        If Sys.objHazCommonDB.OpenArraySet(strSQL, ratsRecords) Then
                            If Not ratsRecords.IsEmptySet() Then
                                ' The other chemical's limit replaces this one only when it is
                                ' positive and smaller. With an own limit of 5, another limit of 1
                                ' gives 1, while 0 or 10 leaves 5.
                                If (ratsRecords.DefField("PassLimits").Value < m_dblPassLimits) And (ratsRecords.DefField("PassLimits").Value > 0) Then
                                    dblPassLimits = (ratsRecords.DefField("PassLimits").Value)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            PassLimits = dblPassLimits

        End Get
        Set(ByVal value As Double)

            ' The setter sorts the stored raw limit into the Air1/Air2 pair, not the
            ' package-adjusted value that the getter returns.
            m_dblPassLimits = value

            ' This is an exact comparison with "L", so a lower-case "l" takes the other branch.
            If ShippingUnits = "L" Then

                ' Example in litres: a limit of 3 falls in the (1, 5] bracket and gives Air1 1 and
                ' Air2 5. A negative limit matches no bracket and leaves Air1 and Air2 unchanged.
                If m_dblPassLimits = 0 Then
                    Air1 = 0.0
                    Air2 = 0.0
                ElseIf m_dblPassLimits > 0 And m_dblPassLimits <= 0.5 Then
                    Air1 = 0.5
                    Air2 = 0.5
                ElseIf m_dblPassLimits > 0.5 And m_dblPassLimits <= 1 Then
                    Air1 = 0.5
                    Air2 = 1
                ElseIf m_dblPassLimits > 1 And m_dblPassLimits <= 5 Then
                    Air1 = 1
                    Air2 = 5
                ElseIf m_dblPassLimits > 5 And m_dblPassLimits <= 60 Then
                    Air1 = 2.5
                    Air2 = 10
                ElseIf m_dblPassLimits > 60 And m_dblPassLimits <= 220 Then
                    Air1 = 5
                    Air2 = 25
                ElseIf m_dblPassLimits > 220 Then
                    Air1 = 99999
                    Air2 = 99999
                End If
            Else
                'TDG - 5/19/08
                If m_dblPassLimits >= 0 And m_dblPassLimits <= 5 Then
                    ' In this branch, zero shares the lowest bracket with values up to 5 and gives
                    ' 0.5 and 1, whereas the litre branch gives 0 for zero.
                    Air1 = 0.5
                    Air2 = 1
                ElseIf m_dblPassLimits > 5 And m_dblPassLimits <= 25 Then
                    Air1 = 1
                    Air2 = 2.5
                ElseIf m_dblPassLimits > 25 And m_dblPassLimits <= 200 Then
                    Air1 = 5
                    Air2 = 10
                ElseIf m_dblPassLimits > 200 Then
                    Air1 = 99999
                    Air2 = 99999
                End If

                'TDG - 5/19/08
                If UNNum = "UN3090" Or UNNum = "UN3091" Then
                    ' These two UN numbers override the bracket whatever the limit, but only
                    ' outside the litre branch.
                    Air1 = 99999
                    Air2 = 99999
                End If
            End If

        End Set
    End Property

    '11-JUL-2008
    Public Property CargoLimits() As Double
        Get
            ' Uses the same package-wide minimum as PassLimits, plus a choice of column. ModeID
            ' 304 or 305 reads the alternative cargo-limit column, aliased to CargoLimits so that
            ' the comparison below reads either column through one name.
            Dim strSQL As String
            Dim ratsRecords As CommonDBLayer.Arrayset = Nothing
            Dim rstShipChem As CommonDBLayer.Arrayset = Nothing
            Dim dblCargoLimits As Double
            dblCargoLimits = m_dblCargoLimits

            If Shipment.RegType = 1 Then

                strSQL = "SELECT HazmatID FROM ShipChemical WHERE ShipChemical.PackageID = " & PackageID & " AND ShipChemical.ChemicalID <> " & ChemicalID
                If Sys.objCommonDB.OpenArraySet(strSQL, rstShipChem) Then
                    If Not rstShipChem.IsEmptySet() Then

                        If Shipment.ModeID = 304 Or Shipment.ModeID = 305 Then
                            strSQL = "SELECT UPSCargoLimits AS CargoLimits FROM HazMat WHERE Hazmat.RegType = " & Shipment.RegType & " AND Hazmat.HazmatID = " & rstShipChem.DefField("HazMatID").Value

                        Else
                            strSQL = "SELECT CargoLimits FROM HazMat WHERE Hazmat.RegType = " & Shipment.RegType & " AND Hazmat.HazmatID = " & rstShipChem.DefField("HazMatID").Value
                        End If

                        If Sys.objHazCommonDB.OpenArraySet(strSQL, ratsRecords) Then
                            If Not ratsRecords.IsEmptySet() Then
                                If (ratsRecords.DefField("CargoLimits").Value < m_dblCargoLimits) And (ratsRecords.DefField("CargoLimits").Value > 0) Then
                                    dblCargoLimits = (ratsRecords.DefField("CargoLimits").Value)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            CargoLimits = dblCargoLimits
        End Get
        Set(ByVal Value As Double)

            ' Example: outside litres, a limit of 40 falls in (15, 50] and gives Cargo1 2.5 and
            ' Cargo2 5. In litres, the same 40 falls in (30, 60] and gives 5 and 10.
            m_dblCargoLimits = Value

            If ShippingUnits = "L" Then

                ' Here zero falls in the first bracket (0 to 2.5) and gives 1 and 1. A negative
                ' limit matches nothing and leaves Cargo1 and Cargo2 unchanged.
                If m_dblCargoLimits >= 0 And m_dblCargoLimits <= 2.5 Then
                    Cargo1 = 1
                    Cargo2 = 1
                ElseIf m_dblCargoLimits > 2.5 And m_dblCargoLimits <= 30 Then
                    Cargo1 = 2.5
                    Cargo2 = 2.5
                ElseIf m_dblCargoLimits > 30 And m_dblCargoLimits <= 60 Then
                    Cargo1 = 5
                    Cargo2 = 10
                ElseIf m_dblCargoLimits > 60 And m_dblCargoLimits <= 220 Then
                    Cargo1 = 5
                    Cargo2 = 25
                ElseIf m_dblCargoLimits > 220 Then
                    '30-JUL-2008
                    Cargo1 = 99999
                    Cargo2 = 99999
                End If
            Else
                If m_dblCargoLimits >= 0 And m_dblCargoLimits <= 15 Then
                    Cargo1 = 1
                    Cargo2 = 2.5
                ElseIf m_dblCargoLimits > 15 And m_dblCargoLimits <= 50 Then
                    Cargo1 = 2.5
                    Cargo2 = 5
                ElseIf m_dblCargoLimits > 50 And m_dblCargoLimits <= 200 Then
                    Cargo1 = 5
                    Cargo2 = 10
                ElseIf m_dblCargoLimits > 200 Then
                    '30-JUL-2008
                    Cargo1 = 99999
                    Cargo2 = 99999
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Every radioactive field is cleared before the query, so an unmatched ID leaves them blank
    ''' and the ID at 0. There is no guard for zero, so the query always runs.
    ''' </summary>
    Public Property RadioActiveID() As Long
        Get
            RadioActiveID = m_lngRadioActiveID
        End Get
        Set(ByVal value As Long)
            Dim strSQL As String
            Dim ratsRecords As CommonDBLayer.Arrayset = Nothing

            m_lngRadioActiveID = 0
            RadioNuclide = ""
            RadioElement = ""
            RadioA1Value = 0.0
            RadioA2Value = 0.0
            ' RQLimit is cleared only when ClassDOT is "7", so ClassDOT should be set before this
            ' ID. A matched row overwrites RQLimit whatever the class.
            If ClassDOT = "7" Then RQLimit = 0
            RadioTypeDesc = ""

            strSQL = "SELECT Nuclide, Element, T1Value, T2Value, RQLimit FROM RadioActive WHERE RadioActiveID = " & value
            If Sys.objHazCommonDB.OpenArraySet(strSQL, ratsRecords) Then
                If Not ratsRecords.IsEmptySet() Then
                    m_lngRadioActiveID = value
                    RadioNuclide = (ratsRecords.DefField("Nuclide").Value)
                    RadioElement = (ratsRecords.DefField("Element").Value)
                    RadioA1Value = (ratsRecords.DefField("T1Value").Value)
                    RadioA2Value = (ratsRecords.DefField("T2Value").Value)
                    RQLimit = (ratsRecords.DefField("RQLimit").Value)

                    ' RadioAddElement and RadioDesc are read at this moment, so they must already
                    ' be set to appear in the composed description.
                    RadioTypeDesc = RadioNuclide & ", " & RadioElement & AC(RadioAddElement) & ", " & RadioDesc
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' One text field is chosen for the test: NonBulk when ShipNonBulk is set, otherwise AirCargo
    ''' when ShipBulk is set, otherwise Exceptions.
    ''' </summary>
    Public ReadOnly Property RadioActiveExceptions() As Boolean
        Get
            Dim blnRadioActiveException As Boolean

            blnRadioActiveException = False

            If ShipNonBulk = True Then
                '18-APR-2016
                ' no exceptions for 173.425 - low sp activity and LSA materials
                If Len(Trim(NonBulk)) > 0 Then
                    ' A blank chosen field gives False even if Special contains A130. Otherwise,
                    ' any non-zero InStr position from either search converts to True. The result
                    ' is therefore true when the field's text is found inside the pipe-separated
                    ' list or when "A130" occurs in Special.
                    blnRadioActiveException = InStr("173.421|173.422|173.424|173.426|173.428", NonBulk) Or InStr(Special, "A130")
                End If
            ElseIf ShipBulk = True Then
                '18-APR-2016
                ' no exceptions for 173.425 - low sp activity and LSA materials
                If Len(Trim(AirCargo)) > 0 Then
                    blnRadioActiveException = InStr("173.421|173.422|173.424|173.426|173.428", AirCargo) Or InStr(Special, "A130")
                End If
            Else
                If Len(Trim(Exceptions)) > 0 Then
                    blnRadioActiveException = InStr("173.421|173.422|173.424|173.426|173.428", Exceptions) Or InStr(Special, "A130")
                End If
            End If

            RadioActiveExceptions = blnRadioActiveException
        End Get
    End Property

    ''' <summary>
    ''' All is the zero member, so a variable of this type that has not been assigned means All.
    ''' </summary>
    Public Enum RadioActivePackagingType
        All
        TypeA
        TypeB
        TypeC
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so the default value 0 of a variable of this type matches no named
    ''' label.
    ''' </summary>
    Public Enum RadioActiveLabelType
        WhiteI = 1
        YellowII = 2
        YellowIII = 3
        YellowIIIExclusive = 4
    End Enum

    ''' <summary>
    ''' RadioQtyCalc switches on these members, whose implicit values run from TBq = 0 to mCi = 6.
    ''' </summary>
    Public Enum RadioTypeType
        TBq
        GBq
        MBq
        kBq
        Bq
        Ci
        mCi
    End Enum

    Public Enum OrganicTypeType
        DEF
        BC
    End Enum

    ''' <summary>
    ''' Converts RadioQty to terabecquerels according to the selected unit, and returns 0 when
    ''' RadioType matches none of the cases.
    ''' </summary>
    Public ReadOnly Property RadioQtyCalc() As Double
        Get
            Dim dblRadioQtyTBq As Double
            dblRadioQtyTBq = 0

            Select Case RadioType
                Case RadioTypeType.TBq
                    dblRadioQtyTBq = RadioQty
                Case RadioTypeType.GBq
                    dblRadioQtyTBq = RadioQty * 0.001
                Case RadioTypeType.MBq
                    dblRadioQtyTBq = RadioQty * 0.000001
                Case RadioTypeType.kBq
                    dblRadioQtyTBq = RadioQty * 0.000000001
                Case RadioTypeType.Bq
                    dblRadioQtyTBq = RadioQty * 0.000000000001
                Case RadioTypeType.Ci
                    '20-OCT-2008
                    dblRadioQtyTBq = RadioQty * 0.037
                ' The curie case uses 1 Ci = 0.037 TBq, so 2 Ci gives 0.074. Millicuries scale
                ' that by 0.001, so 500 mCi gives 0.0185 TBq.
                Case RadioTypeType.mCi
                    '20-OCT-2008
                    dblRadioQtyTBq = (RadioQty * 0.037) * 0.001
            End Select

            RadioQtyCalc = dblRadioQtyTBq

        End Get
    End Property

    '20-FEB-2009
    Public Function IsRadioActive() As Boolean
        ' The non-empty check is needed because InStr with an empty search string returns 1, which
        ' would mark every blank UN number as radioactive. A non-empty number counts when it
        ' occurs inside the pipe-separated list.
        IsRadioActive = Len(Trim(UNNum)) > 0 And InStr("UN2908|UN2909|UN2910|UN2911|UN2912|UN2913|UN2915|UN2916|UN2917|UN2919|UN2977|UN2978|UN3321|UN3322|UN3327|UN3328|UN3329|UN3331|UN3332|UN3333|UN3507", UNNum) > 0
    End Function

    '26-AUG-2013
    Public Function IsLithiumBattery() As Boolean
        ' These are exact matches on the four UN numbers that LithiumSize and the PassLimits
        ' setter also single out.
        IsLithiumBattery = UNNum = "UN3090" Or
                            UNNum = "UN3091" Or
                            UNNum = "UN3480" Or
                            UNNum = "UN3481"
    End Function

    ''' <summary>
    ''' Treats Special as a comma-separated list: a code counts when it appears followed by a comma,
    ''' equals the whole text, or ends it. With Special "A4,A130", "A4" matches through "A4," and
    ''' "A130" through the suffix test. An empty argument always returns True, because
    ''' Right(Special, 0) is empty.
    ''' </summary>
    Public Function IsSpecialProv(v_strSpecialProvision As String) As Boolean
        Dim blnSpecialProv As Boolean
        blnSpecialProv = False

        If InStr(Special, v_strSpecialProvision & ",") > 0 _
        Or Special = v_strSpecialProvision _
        Or Right(Special, Len(v_strSpecialProvision)) = v_strSpecialProvision Then

            blnSpecialProv = True
        End If

        IsSpecialProv = blnSpecialProv

    End Function

    ''' <summary>
    ''' Unlike IsSpecialProv, which reads the in-memory Special text, this checks the
    ''' SpecialProvisions rows stored for this ChemicalID. It compares each RegulationID exactly and
    ''' stops at the first match.
    ''' </summary>
    Public Function IsSpecialProvUsed(v_strSpecialProvision As String) As Boolean

        Dim blnSpecialProvUsed As Boolean
        Dim rstSpecial As CommonDBLayer.Arrayset = Nothing

        blnSpecialProvUsed = False

        Dim strSQL As String = "SELECT RegulationID FROM SpecialProvisions WHERE ChemicalID = " & ChemicalID

        ' A query that fails to open leaves the result False, the same as a query that finds no
        ' rows.
        If Not Sys.objCommonDB.OpenArraySet(strSQL, rstSpecial) Then

        Else
            With rstSpecial
                If Not .IsEmptySet() Then
                    .MoveFirst()
                    Do While Not .EOF
                        If v_strSpecialProvision = rstSpecial.DefField("RegulationID").Value Then
                            blnSpecialProvUsed = True
                            Exit Do
                        End If

                        .MoveNext()

                    Loop
                End If
            End With
        End If

        IsSpecialProvUsed = blnSpecialProvUsed

    End Function
End Class

''' <summary>
''' Pairs display text with a numeric Value and a free Tag, so that one object can be placed in a
''' list control.
''' </summary>
Public Class clsListBoxItem

    Public Text As String = ""
    Public Value As Long
    Public Tag As String

    ''' <summary>
    ''' List controls without a display member show ToString, so overriding it makes the item
    ''' display its Text. Because Text defaults to empty, a new item never returns Nothing here.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Text
    End Function

End Class
