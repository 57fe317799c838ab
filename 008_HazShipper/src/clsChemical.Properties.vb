' Holds the per-chemical shipping rules and database-backed properties for one hazardous item in a
' shipment. The rules decide whether the spec box and UN field are hidden, whether a weight is
' required, and how large a lithium battery is. The property setters look up packaging, organic,
' unit and radioactive rows filtered by Shipment.RegType and fill dependent fields, so Shipment
' and ShippingUnits must be set before those IDs are assigned. The CFR limit getters can return a
' lower limit taken from another chemical in the same package. Option Compare Text makes `=`, `<`
' and InStr without a compare argument case-insensitive throughout.
Option Compare Text
Imports CommonSystem
Imports CommonDBLayer
Imports RenvoNia
Imports CyraFen
Imports HAZMATShipping
Partial Public Class clsChemical
    ''' <summary>
    ''' Builds a "show" condition for the spec box and the UN field per regulation type, then
    ''' negates both at the end. The returned value and r_blnShowSpecBox are therefore True when the
    ''' show conditions failed. v_blnShowInCombo widens the CFR, IATA, IMO and AD conditions. For
    ''' IMO, r_blnShowUN is never assigned, so the caller's value is simply negated. VB `Or`/`And`
    ''' do not short-circuit, so every ShipDOTESPEC() and Check173_63 call in an expression runs.
    ''' </summary>
    Public Function ShowSpecBox(Optional ByRef r_blnShowSpecBox As Boolean = False, Optional ByRef r_blnShowUN As Boolean = False, Optional ByVal v_blnShowInCombo As Boolean = False) As Boolean
        Dim lngLimit As Double
        Dim blnShippingPapers As Boolean
        lngLimit = Me.Qty * Multiplier
        blnShippingPapers = False
        If Shipment.RegType = RegulationType.CFR Then
            If v_blnShowInCombo Then
                ' Because `And` binds tighter than `Or`, the 173.173 clause reads as (InnerColumn
                ' 1 or 9 with TotalVolume under 1.01) or (InnerColumn 2 or more with TotalVolume
                ' under 5.01). So InnerColumn 9 at 3.0 passes through the second half, while
                ' InnerColumn 1 at 2.0 fails. `Exceptions < "173.156"` compares text character by
                ' character, so "173.13" passes and "173.2" does not.
                r_blnShowSpecBox = UCase(UNNum) = "NONE" Or _
                                   Package.Ship17313 Or _
                                   (ShipNonBulk And _
                                    NonBulk = "173.173" And _
                                    ((InnerColumn = 1 Or _
                                      InnerColumn = 9) And _
                                      TotalVolume < 1.01 Or _
                                      InnerColumn >= 2 And _
                                      TotalVolume < 5.01)) Or _
                                   Package.Ship1734 Or _
                                   (((Exceptions = "173.63" And Not Me.Check173_63) Or _
                                     Exceptions < "173.156" Or _
                                     Exceptions = "173.306" Or _
                                     Exceptions = "173.309" Or _
                                     Exceptions = "173.230") And _
                                     ShipExc And Not ShipDOTESPEC() And _
                                     (Not UPSDotAir Or Shipment.GroundShipment) And _
                                     (Not UPSDotGround Or Shipment.ModeNum <> 6)) Or _
                                   (ShipExc And Not ShipDOTESPEC() And _
                                    (Not UPSDotAir Or Shipment.GroundShipment) And _
                                    (Not UPSDotGround Or Shipment.ModeNum <> 6)) Or _
                                   Package.Excepted Or _
                                   UNNum = "ID8000"
            Else
                ' Without the combo, only the NONE UN number, the 173.13, small 173.173 and 173.4
                ' package cases, and excepted packages count.
                r_blnShowSpecBox = UCase(UNNum) = "NONE" Or _
                                   Package.Ship17313 Or _
                                   (ShipNonBulk And _
                                    NonBulk = "173.173" And _
                                    ((InnerColumn = 1 Or _
                                      InnerColumn = 9) And _
                                      TotalVolume < 1.01 Or _
                                      InnerColumn >= 2 And _
                                      TotalVolume < 5.01)) Or _
                                   Package.Ship1734 Or _
                                   Package.Excepted
            End If
        ElseIf Shipment.RegType = RegulationType.IATA Then
            If v_blnShowInCombo Then
                ' The UPSDotAir branch passes only when ModeNum is not 7 and, additionally, when
                ' ModeID is not 12 or the packing group is III or the item is group II class 4.3.
                ' A DOT special permit (ShipDOTESPEC) blocks the exception path.
                r_blnShowSpecBox = UCase(UNNum) = "UN2910" Or _
                                   NonBulk = "967" Or _
                                   UNNum = "ID8000" Or _
                                              (ShipExc And _
                                               (Not UPSDotAir Or _
                                                (Shipment.ModeNum <> 7 And (Shipment.ModeID <> 12 Or PKGroup = "III" Or (PKGroup = "II" And ClassDOT = "4.3")))) And _
                                               Not ShipDOTESPEC()) _
                                              Or _
                                   Package.Excepted
            Else
                r_blnShowSpecBox = UCase(UNNum) = "UN2910" Or _
                                   Package.Excepted
            End If

            ' blnShippingPapers starts False and is passed as NoShippingPapers' second argument.
            ' The spec box is forced on only if it comes back True.
            If Me.IsLithiumBattery Then
                Call NoShippingPapers("", blnShippingPapers)
                If blnShippingPapers Then
                    r_blnShowSpecBox = True
                End If
            End If
        ElseIf Shipment.RegType = RegulationType.IMO Then
            If v_blnShowInCombo Then
                ' For IMO, only the combo case can show the box, and only for limited quantity
                ' without a special permit.
                r_blnShowSpecBox = IMOLTDQTY And Not ShipDOTESPEC
            Else
                r_blnShowSpecBox = False
            End If
        ElseIf Shipment.RegType = RegulationType.AD Then
            If v_blnShowInCombo Then
                r_blnShowSpecBox = ShipExc And Not ShipDOTESPEC
            Else
                r_blnShowSpecBox = False
            End If
        End If

        ' The UN field is also shown when the package has a special permit or an empty
        ' description. For IATA, the permit counts only on domestic shipments.
        If Shipment.RegType = RegulationType.CFR Then
            r_blnShowUN = r_blnShowSpecBox Or _
                          Me.Package.DOTESPEC Or _
                          Len(Package.Description) = 0
        ElseIf Shipment.RegType = RegulationType.IATA Then
            r_blnShowUN = r_blnShowSpecBox Or _
                          (Package.DOTESPEC And _
                          Not Shipment.International) Or _
                          Len(Package.Description) = 0
        ElseIf Shipment.RegType = RegulationType.AD Then
            r_blnShowUN = r_blnShowSpecBox
        End If

        ' Both flags are inverted after all conditions are settled, so every branch above is
        ' written in positive "show" terms.
        r_blnShowSpecBox = Not r_blnShowSpecBox
        r_blnShowUN = Not r_blnShowUN
        Return r_blnShowSpecBox
    End Function
    ''' <summary>
    ''' The outer parentheses group the OR list, and inside it the mode list is ANDed with the
    ''' numeric RegType 1 before joining the ORs. The result always requires units other than KG and
    ''' class other than 7. Example: CFR with RQLimit 5000, units "lb" and class "3" gives True; the
    ''' same item with class "7" gives False.
    ''' </summary>
    Public Function WeightRequired() As Boolean
        Return (Shipment.RegType = RegulationType.IMO Or _
                Shipment.RegType = RegulationType.AD Or _
                Me.RQLimit <= 5000 Or _
                (Shipment.ModeNum = 8 Or _
                 Shipment.ModeNum = 2 Or _
                 Shipment.ModeNum = 3 Or _
                 Shipment.ModeNum = 5 Or _
                 Shipment.ModeNum = 6 Or _
                 Shipment.ModeNum = 7) And Shipment.RegType = 1) And _
               UCase(Me.ShippingUnits) <> "KG" And _
               Me.ClassDOT <> "7"
    End Function
    ''' <summary>
    ''' Any IATA class starting with "1", such as "1.4", counts as explosive.
    ''' </summary>
    Public ReadOnly Property IATA_Explosive As Boolean
        Get
            Return (Shipment.RegType = RegulationType.IATA And Left(Me.ClassDOT, 1) = "1")
        End Get
    End Property
    ''' <summary>
    ''' Applies only to mode 2 and uses the same KG and class 7 exclusions as WeightRequired.
    ''' </summary>
    Public Function WeightRequiredForOverpack() As Boolean
        Return UCase(Me.ShippingUnits) <> "KG" And _
               Me.ClassDOT <> "7" And _
               Shipment.ModeNum = 2
    End Function

    ''' <summary>
    ''' Filled from the Organic table's Material column when OrganicID is set.
    ''' </summary>
    Public ProperName As String

    ''' <summary>
    ''' The empty and zero values given to UnitsAbbr, InnerPackID and OrganicID make their setters
    ''' skip their database queries, so construction reads nothing from the database.
    ''' </summary>
    Public Sub New()
        HazardousSubstance = False
        LithiumPosition = 0
        ReSaving = False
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
    ''' Accepts the abbreviation only if a Units row maps it to the current ShippingUnits; otherwise
    ''' it is cleared. A failed query leaves it as given. When it is accepted, Conversions is keyed
    ''' by the abbreviation and ToUnit joined with no separator (e.g. "ML" + "L" gives "MLL"), and
    ''' the match sets RegUnits in upper case.
    ''' </summary>
    Public Property UnitsAbbr() As String
        Get
            Return m_strUnitsAbbr
        End Get
        Set(ByVal Value As String)
            Dim strSQL As String
            Dim objArray As Arrayset = Nothing
            m_strUnitsAbbr = Value
            If Len(Me.UnitsAbbr) > 0 Then
                strSQL = "SELECT ToUnit FROM Units " & _
                         "WHERE Abbreviation = '" & Replace(Me.UnitsAbbr, "'", "''") & "' " & _
                         "AND ToUnit = '" & Replace(Me.ShippingUnits, "'", "''") & "'"
                ' The same objArray is reused for the second query, so ToUnit is read into the key
                ' before it is overwritten.
                If objCommonDB.OpenArraySet(strSQL, objArray) Then
                    If Not objArray.IsEmptySet Then
                        strSQL = "SELECT RegUnits FROM Conversions " & _
                                 "WHERE UnitUnit = '" & Replace(Me.UnitsAbbr, "'", "''") & objArray.DefField("ToUnit").Value & "'"
                        If objHazCommonDB.OpenArraySet(strSQL, objArray) Then
                            If Not objArray.IsEmptySet Then
                                Me.RegUnits = UCase(objArray.DefField("RegUnits").Value)
                            End If
                        End If
                    Else
                        m_strUnitsAbbr = ""
                    End If
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Ignored while an inner packaging row is already selected or the value is blank. An unknown
    ''' ID leaves the previous value.
    ''' </summary>
    Public Property InnerPackID() As String
        Get
            Return m_strInnerPackID
        End Get
        Set(ByVal Value As String)
            Dim strSQL As String
            Dim objArray As Arrayset = Nothing
            If Len(Trim(Value)) > 0 And InnerPackaging_RowID = 0 Then
                strSQL = "SELECT RowID FROM InnerPackaging " & _
                         "WHERE CompanyID = '" & ApConv(objSecurity.CompanyID) & "' " & _
                         "AND RegType = " & Shipment.RegType & " " & _
                         "AND InnerPackID = '" & Replace(Value, "'", "''") & "'"
                If objCommonDB.OpenArraySet(strSQL, objArray) Then
                    With objArray
                        If Not .IsEmptySet Then
                            m_strInnerPackID = Value
                            ' Assigning the row ID runs its setter, which reloads InnerColumn,
                            ' InnerPackaging and SinglePack for this row.
                            InnerPackaging_RowID = objArray.DefField("RowID").Value
                        End If
                    End With
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Loads the InnerPackaging row by numeric RowID for the current RegType; non-numeric or blank
    ''' values are ignored. The ID is stored before InnerPackID is assigned. That nested InnerPackID
    ''' set therefore sees a nonzero row ID and returns at once, which prevents the two setters
    ''' calling each other in a loop.
    ''' </summary>
    Public Property InnerPackaging_RowID() As String
        Get
            Return m_lngInnerPackaging_RowID
        End Get
        Set(ByVal Value As String)
            Dim strSQL As String
            Dim objArray As Arrayset = Nothing
            If Len(Trim(Value)) > 0 And IsNumeric(Value) Then
                strSQL = "SELECT LimitType, InnerPack, SinglePack, InnerPackID FROM InnerPackaging " & _
                         "WHERE RegType = " & Shipment.RegType & " " & _
                         "AND RowID = " & Value
                If objCommonDB.OpenArraySet(strSQL, objArray) Then
                    With objArray
                        If Not .IsEmptySet Then
                            m_lngInnerPackaging_RowID = Value
                            ' LimitType becomes InnerColumn, which ShowSpecBox uses for its
                            ' 173.173 volume bands.
                            InnerColumn = .DefField("LimitType").Value
                            ' this field is returned from the SQL statement
                            InnerPackaging = .DefField("InnerPack").Value
                            ' Any nonzero SinglePack value in the table means True.
                            SinglePack = (.DefField("SinglePack").Value <> 0)
                            InnerPackID = .DefField("InnerPackID").Value
                            m_strInnerPackID = .DefField("InnerPackID").Value
                        End If
                    End With
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' The allowed limit resets to 9999 and the inner limit to 0 before the lookup, so a zero,
    ''' failed or unmatched ID leaves those defaults and an ID of 0.
    ''' </summary>
    Public Property OrganicPackID() As Long
        Get
            Return m_lngOrganicPackId
        End Get
        Set(ByVal Value As Long)
            Dim strSQL As String
            Dim objArray As Arrayset = Nothing
            Me.OrganicAllowed = 9999
            Me.OrganicInner = 0
            m_lngOrganicPackId = 0
            If Value > 0 Then
                strSQL = "SELECT InnerLimit, OuterLimit, PackingType, OuterPackID, InnerPackID FROM OrganicPacking " & _
                         "WHERE RegType = " & Shipment.RegType & " " & _
                         "AND OrganicPackID = " & Value
                If objHazCommonDB.OpenArraySet(strSQL, objArray) Then
                    With objArray
                        If Not .IsEmptySet Then
                            m_lngOrganicPackId = Value
                            Me.OrganicInner = .DefField("InnerLimit").Value
                            ' this field is returned from the SQL statement
                            Me.OrganicAllowed = .DefField("OuterLimit").Value
                            Me.PackMethod = .DefField("PackingType").Value
                            ' The property set is skipped if an inner row is already selected, so
                            ' the field is also written directly to always hold this row's inner
                            ' pack ID. Setting OuterPackID runs its own OuterPackaging lookup.
                            Me.InnerPackID = .DefField("InnerPackID").Value
                            m_strInnerPackID = .DefField("InnerPackID").Value
                            Me.OuterPackID = .DefField("OuterPackID").Value
                        End If
                    End With
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' The ID resets to 0 and is kept only when an Organic row matches. A match fills PackMethod,
    ''' ProperName and SubRisk.
    ''' </summary>
    Public Property OrganicID() As Long
        Get
            Return m_lngOrganicID
        End Get
        Set(ByVal Value As Long)
            Dim strSQL As String
            Dim objArray As Arrayset = Nothing
            m_lngOrganicID = 0
            If Value > 0 Then
                strSQL = "SELECT Material, SubRisk, SubType, PackMethod FROM Organic " & _
                         "WHERE RegType = " & Shipment.RegType & " " & _
                         "AND OrganicID = " & Value
                If objHazCommonDB.OpenArraySet(strSQL, objArray) Then
                    If Not objArray.IsEmptySet Then
                        m_lngOrganicID = Value
                        Me.PackMethod = objArray.DefField("PackMethod").Value
                        Me.ProperName = objArray.DefField("Material").Value
                        Me.SubRisk = objArray.DefField("SubRisk").Value
                        ' SubType fills Subsidiary1 if it is blank; otherwise it overwrites
                        ' Subsidiary2 on every later set.
                        If Len(Trim(Me.Subsidiary1)) = 0 Then
                            Me.Subsidiary1 = objArray.DefField("SubType").Value
                        Else
                            Me.Subsidiary2 = objArray.DefField("SubType").Value
                        End If
                    End If
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' No guard on the value. The lookup is scoped to the company and RegType, and an unmatched ID
    ''' keeps the previous ID and OuterPack.
    ''' </summary>
    Public Property OuterPackID() As Long
        Get
            Return m_lngOuterPackID
        End Get
        Set(ByVal Value As Long)
            Dim strSQL As String
            Dim objArray As Arrayset = Nothing
            strSQL = "SELECT OuterPack, UPSApproved FROM OuterPackaging " & _
                     "WHERE CompanyID = '" & ApConv(objSecurity.CompanyID) & "' " & _
                     "AND RegType = " & Shipment.RegType & " " & _
                     "AND OuterPackID = " & Value
            If objCommonDB.OpenArraySet(strSQL, objArray) Then
                With objArray
                    If Not .IsEmptySet Then
                        m_lngOuterPackID = Value
                        OuterPack = .DefField("OuterPack").Value
                    End If
                End With
            End If
        End Set
    End Property

    ''' <summary>
    ''' The stored flag is dropped for IATA when neither customer nor company country is USA.
    ''' Special provision A4 or A5 then forces True either way. For example, a flagged item on an
    ''' IATA shipment between two non-USA countries reads False unless Special2 is A4.
    ''' </summary>
    Public Property InhaleHazard As Boolean
        Get
            Dim blnIHazard As Boolean = m_blnInhaleHazard
            If m_blnInhaleHazard Then
                If Shipment.RegType = RegulationType.IATA _
                        And Shipment.CustomerCountry <> "USA" _
                        And Shipment.CompanyCountry <> "USA" Then
                    blnIHazard = False
                End If
            End If
            If Me.Special2 = "A4" Or Me.Special2 = "A5" Then
                blnIHazard = True
            End If
            Return blnIHazard
        End Get
        Set(value As Boolean)
            m_blnInhaleHazard = value
        End Set
    End Property
    ''' <summary>
    ''' Starts at size 3 and drops to 1 or 2 when both the cell and battery contents are within the
    ''' thresholds. UN3480/UN3481 use larger bounds. Example: UN3481, type 3, cell 15 and battery 90
    ''' gives 1; cell 30 and battery 200 gives 2; cell 70 gives 3. Another UN number with type 3,
    ''' cell 4 and battery 20 gives 2.
    ''' </summary>
    Public ReadOnly Property LithiumSize As Integer
        Get
            Dim lngSize As Integer
            Dim dblLithiumContent As Double = LithiumContentCell
            Dim dblLithiumContentBattery As Double = LithiumContentBattery

            lngSize = 3
            If Me.UNNum = "UN3480" Or Me.UNNum = "UN3481" Then
                If (Me.LithiumType = 3 And dblLithiumContent <= 20 And dblLithiumContentBattery <= 100) _
                            Or (Me.LithiumType <> 3 And dblLithiumContent <= 1 And dblLithiumContentBattery <= 2) Then
                    lngSize = 1
                ElseIf dblLithiumContent <= 60 And dblLithiumContentBattery <= 300 Then
                    lngSize = 2

                End If
            Else
                If (Me.LithiumType = 3 And dblLithiumContent <= 1.5 And dblLithiumContentBattery <= 8) _
                            Or (Me.LithiumType <> 3 And dblLithiumContent <= 1 And dblLithiumContentBattery <= 2) Then
                    lngSize = 1
                ElseIf dblLithiumContent <= 5 And dblLithiumContentBattery <= 25 Then
                    lngSize = 2
                End If
            End If
            Return lngSize
        End Get
    End Property
    ''' <summary>
    ''' Stored upper-cased so comparisons such as "UN3090" match whatever case was entered.
    ''' </summary>
    Public Property UNNum() As String
        Get
            Return m_strUNNum
        End Get
        Set(ByVal Value As String)
            m_strUNNum = UCase(Value)
        End Set
    End Property
    ''' <summary>
    ''' For CFR, reads the HazmatID of another chemical in the same package and returns that
    ''' hazmat's PassLimits if it is positive and below the stored value. Example: stored 5 and
    ''' other 1 returns 1; other 0 returns 5. The stored value is not changed.
    ''' </summary>
    Public Property PassLimits() As Double
        Get
            Dim strSQL As String
            Dim objArray As Arrayset = Nothing
            Dim objArray2 As Arrayset = Nothing
            PassLimits = m_dblPassLimits
            If Shipment.RegType = RegulationType.CFR Then
                strSQL = "SELECT HazmatID FROM ShipChemical " & _
                         "WHERE ShipChemical.PackageID = " & PackageID & " " & _
                         "AND ShipChemical.ChemicalID <> " & ChemicalID
                If objCommonDB.OpenArraySet(strSQL, objArray2) Then
                    If Not objArray2.IsEmptySet Then
                        strSQL = "SELECT PassLimits FROM HazMat " & _
                                 "WHERE Hazmat.RegType = " & Shipment.RegType & " " & _
                                 "AND Hazmat.HazmatID = " & objArray2.DefField("HazMatID").Value
                        If objHazCommonDB.OpenArraySet(strSQL, objArray) Then
                            If Not objArray.IsEmptySet Then
                                If objArray.DefField("PassLimits").Value < m_dblPassLimits And objArray.DefField("PassLimits").Value > 0 Then
                                    PassLimits = objArray.DefField("PassLimits").Value
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            Return PassLimits
        End Get
        Set(ByVal Value As Double)
            ' Maps the limit into the Air1/Air2 bands. For "L", 3 gives 1 and 5, and 0 gives 0 and
            ' 0. For other units, 30 gives 5 and 10. A negative value matches no band and leaves
            ' Air1/Air2 unchanged.
            m_dblPassLimits = Value
            If Me.ShippingUnits = "L" Then
                If m_dblPassLimits = 0 Then
                    Me.Air1 = 0
                    Me.Air2 = 0
                ElseIf m_dblPassLimits > 0 And m_dblPassLimits <= 0.5 Then
                    Me.Air1 = 0.5
                    Me.Air2 = 0.5
                ElseIf m_dblPassLimits > 0.5 And m_dblPassLimits <= 1 Then
                    Me.Air1 = 0.5
                    Me.Air2 = 1
                ElseIf m_dblPassLimits > 1 And m_dblPassLimits <= 5 Then
                    Me.Air1 = 1
                    Me.Air2 = 5
                ElseIf m_dblPassLimits > 5 And m_dblPassLimits <= 60 Then
                    Me.Air1 = 2.5
                    Me.Air2 = 10
                ElseIf m_dblPassLimits > 60 And m_dblPassLimits <= 220 Then
                    Me.Air1 = 5
                    Me.Air2 = 25
                ElseIf m_dblPassLimits > 220 Then
                    Me.Air1 = 99999
                    Me.Air2 = 99999
                End If
            Else
                If m_dblPassLimits >= 0 And m_dblPassLimits <= 5 Then
                    Me.Air1 = 0.5
                    Me.Air2 = 1
                ElseIf m_dblPassLimits > 5 And m_dblPassLimits <= 25 Then
                    Me.Air1 = 1
                    Me.Air2 = 2.5
                ElseIf m_dblPassLimits > 25 And m_dblPassLimits <= 200 Then
                    Me.Air1 = 5
                    Me.Air2 = 10
                ElseIf m_dblPassLimits > 200 Then
                    Me.Air1 = 99999
                    Me.Air2 = 99999
                End If
                ' Outside "L" units, UN3090 and UN3091 always get 99999 regardless of the band.
                If UNNum = "UN3090" Or UNNum = "UN3091" Then
                    Me.Air1 = 99999
                    Me.Air2 = 99999
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same package-level minimum as PassLimits. ModeID 304 or 305 reads UPSCargoLimits aliased as
    ''' CargoLimits, so the same field name is read afterwards.
    ''' </summary>
    Public Property CargoLimits() As Double
        Get
            Dim strSQL As String
            Dim objArray As Arrayset = Nothing
            Dim objArray2 As Arrayset = Nothing
            CargoLimits = m_dblCargoLimits
            If Shipment.RegType = RegulationType.CFR Then
                strSQL = "SELECT HazmatID FROM ShipChemical " & _
                         "WHERE ShipChemical.PackageID = " & PackageID & " " & _
                         "AND ShipChemical.ChemicalID <> " & ChemicalID
                If objCommonDB.OpenArraySet(strSQL, objArray2) Then
                    If Not objArray2.IsEmptySet Then
                        If Shipment.ModeID = 304 Or Shipment.ModeID = 305 Then
                            strSQL = "SELECT UPSCargoLimits AS CargoLimits FROM HazMat " & _
                                     "WHERE Hazmat.RegType = " & Shipment.RegType & " " & _
                                     "AND Hazmat.HazmatID = " & objArray2.DefField("HazMatID").Value
                        Else
                            strSQL = "SELECT CargoLimits FROM HazMat " & _
                                     "WHERE Hazmat.RegType = " & Shipment.RegType & " " & _
                                     "AND Hazmat.HazmatID = " & objArray2.DefField("HazMatID").Value
                        End If
                        If objHazCommonDB.OpenArraySet(strSQL, objArray) Then
                            If Not objArray.IsEmptySet Then
                                If objArray.DefField("CargoLimits").Value < m_dblCargoLimits And objArray.DefField("CargoLimits").Value > 0 Then
                                    CargoLimits = objArray.DefField("CargoLimits").Value
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            Return CargoLimits
        End Get
        Set(ByVal Value As Double)
            ' Band mapping for Cargo1/Cargo2. For example, "L" with 40 gives 5 and 10, and other
            ' units with 40 give 2.5 and 5. Negative values leave both unchanged.
            m_dblCargoLimits = Value
            If Me.ShippingUnits = "L" Then
                If m_dblCargoLimits >= 0 And m_dblCargoLimits <= 2.5 Then
                    Me.Cargo1 = 1
                    Me.Cargo2 = 1
                ElseIf m_dblCargoLimits > 2.5 And m_dblCargoLimits <= 30 Then
                    Me.Cargo1 = 2.5
                    Me.Cargo2 = 2.5
                ElseIf m_dblCargoLimits > 30 And m_dblCargoLimits <= 60 Then
                    Me.Cargo1 = 5
                    Me.Cargo2 = 10
                ElseIf m_dblCargoLimits > 60 And m_dblCargoLimits <= 220 Then
                    Me.Cargo1 = 5
                    Me.Cargo2 = 25
                ElseIf m_dblCargoLimits > 220 Then
                    Me.Cargo1 = 99999
                    Me.Cargo2 = 99999
                End If
            Else
                If m_dblCargoLimits >= 0 And m_dblCargoLimits <= 15 Then
                    Me.Cargo1 = 1
                    Me.Cargo2 = 2.5
                ElseIf m_dblCargoLimits > 15 And m_dblCargoLimits <= 50 Then
                    Me.Cargo1 = 2.5
                    Me.Cargo2 = 5
                ElseIf m_dblCargoLimits > 50 And m_dblCargoLimits <= 200 Then
                    Me.Cargo1 = 5
                    Me.Cargo2 = 10
                ElseIf m_dblCargoLimits > 200 Then
                    Me.Cargo1 = 99999
                    Me.Cargo2 = 99999
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clears every radioactive field before the lookup, so an unmatched ID leaves them empty and
    ''' the ID 0. RQLimit is zeroed only for class 7 but is replaced from the table whenever a row
    ''' matches.
    ''' </summary>
    Public Property RadioActiveID() As Long
        Get
            Return m_lngRadioActiveID
        End Get
        Set(ByVal Value As Long)
            Dim strSQL As String
            Dim objArray As Arrayset = Nothing
            m_lngRadioActiveID = 0
            RadioNuclide = ""
            RadioElement = ""
            RadioA1Value = 0
            RadioA2Value = 0
            If Me.ClassDOT = "7" Then
                Me.RQLimit = 0
            End If
            RadioTypeDesc = ""
            strSQL = "SELECT Nuclide, Element, T1Value, T2Value, RQLimit FROM RadioActive " & _
                     "WHERE RadioActiveID = " & Value
            If objHazCommonDB.OpenArraySet(strSQL, objArray) Then
                If Not objArray.IsEmptySet Then
                    m_lngRadioActiveID = Value
                    RadioNuclide = objArray.DefField("Nuclide").Value
                    RadioElement = objArray.DefField("Element").Value
                    RadioA1Value = objArray.DefField("T1Value").Value
                    RadioA2Value = objArray.DefField("T2Value").Value
                    RQLimit = objArray.DefField("RQLimit").Value
                    ' The description joins nuclide, element with AC(RadioAddElement), and
                    ' RadioDesc, separated by ", ".
                    RadioTypeDesc = RadioNuclide & ", " & RadioElement & AC(RadioAddElement) & ", " & RadioDesc
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Checks the packaging reference that applies: NonBulk for non-bulk, AirCargo for bulk,
    ''' otherwise Exceptions. The value is searched for inside the pipe list, so any substring of
    ''' it, such as "173.42", also matches. The two InStr positions are ORed bitwise, and any
    ''' nonzero result becomes True, e.g. positions 0 and 5 give 5.
    ''' </summary>
    Public ReadOnly Property RadioActiveExceptions() As Boolean
        Get
            Dim blnException As Boolean = False
            If ShipNonBulk Then
                If Len(Trim(NonBulk)) > 0 Then
                    blnException = InStr("173.421|173.422|173.424|173.426|173.428", NonBulk) Or _
                   InStr(Special, "A130")
                End If
            ElseIf ShipBulk Then
                If Len(Trim(AirCargo)) > 0 Then
                    blnException = InStr("173.421|173.422|173.424|173.426|173.428", AirCargo) Or _
                   InStr(Special, "A130")
                End If
            Else
                If Len(Trim(Exceptions)) > 0 Then
                    blnException = InStr("173.421|173.422|173.424|173.426|173.428", Exceptions) Or _
                   InStr(Special, "A130")
                End If
            End If
            Return blnException
        End Get
    End Property
    ''' <summary>
    ''' Members take the default values 0 to 6 in this order; RadioQtyCalc casts RadioType to them.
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
    ''' <summary>
    ''' Converts RadioQty to TBq. Example: 500 MBq gives 0.0005, and 2 Ci gives 0.074 (1 Ci is 0.037
    ''' TBq). A RadioType outside 0 to 6 gives 0.
    ''' </summary>
    Public ReadOnly Property RadioQtyCalc() As Double
        Get
            Dim dblRadioQty As Double = 0
            Select Case CType(RadioType, RadioTypeType)
                Case RadioTypeType.TBq
                    dblRadioQty = RadioQty
                Case RadioTypeType.GBq
                    dblRadioQty = RadioQty * 0.001
                Case RadioTypeType.MBq
                    dblRadioQty = RadioQty * 0.000001
                Case RadioTypeType.kBq
                    dblRadioQty = RadioQty * 0.000000001
                Case RadioTypeType.Bq
                    dblRadioQty = RadioQty * 0.000000000001
                Case RadioTypeType.Ci
                    dblRadioQty = RadioQty * 0.037
                Case RadioTypeType.mCi
                    dblRadioQty = RadioQty * 0.037 * 0.001
            End Select
            Return dblRadioQty
        End Get
    End Property
    ''' <summary>
    ''' The length check is needed because InStr returns a positive position for an empty search
    ''' string. Partial numbers that occur inside the list, such as "2908", also count.
    ''' </summary>
    Public Function IsRadioActive() As Boolean
        IsRadioActive = Len(Trim(UNNum)) > 0 And _
        InStr("UN2908|UN2909|UN2910|UN2911|UN2912|UN2913|UN2915|UN2916|UN2917|UN2919|UN2977|UN2978|UN3321|UN3322|UN3327|UN3328|UN3329|UN3331|UN3332|UN3333|UN3507", UNNum) > 0
    End Function
End Class
