Imports CommonDBLayer

''' <summary>
''' A shipment package record. Assigning OuterPackID or OverPackedID queries the database, so Sys
''' and Shipment must be set before either is used.
''' </summary>
Public Class clsPackage

    'Classes:
    Public Sys As CommonSystem.clsSystem
    Public Shipment As clsShipment

    'Properties:
    Public ShipmentID As Long
    Private m_lngPackageID As Long                  'ID of clsPackage object (also to be used for chemicals)
    Private m_lngOuterPackID As Long                'ID for this Outer Pack for this Package record
    Public Description As String                    'Description of outer packaging
    Public DOTE8249 As String                       'Which sections of DOTE 8249 are used?
    Public DOTESPEC As Boolean                      'Will this use a DOT Specification Outer Pack?
    Public Excepted As Boolean                      'Does this require an Expecte paper?
    Public FormType As String                       '"49 CFR", "BBBB", "FORM PK.-1", etc.
    Public GrossWeight As Double                    'The Gross weight of the outer package(s)
    Public MaxPackWeight As Double                  'Maximum gross weight of package in kg.
    Public NumOverPacks As Integer                  'Number of Overpacks to be used
    Public OverPacked As Boolean                    'Is this package in another package for shipment
    Public OverPackMarkings As String               'Alternative Markings in case of overpacking.
    Public OuterQty As Integer                      'Number of Outer packages (numbered multiplier)
    Public OuterpackType As String = ""             'Should be synch'd with OuterpackType in OuterPackaging table
    Private m_lngOverPackedID As Long               'If Overpacked is True, what is the record ID of the Overpack package?
    Public OverPackID As Long                       'ID for Overpack record.
    Public OverPackType As String                   'Paper for overpacking (needed because a new record iscreated for overpacking)
    Public QFactor As Double                        'This factor MUST be accounted for in any "Total Quantity" items.
    Public QRequired As Boolean = False             'Is Q Factor computation required (name is abbreviation of "Is the Q Factor used in a Total Weight")
    Public Ship17313 As Boolean                              'Check to see if this shipment conforms to 49 CFR 173.13
    Public Ship1734 As Boolean                               'Check to see if this shipment conforms to 49 CFR 173.4 for DOMESTIC USE ONLY.
    Public VRated As Boolean                        'Should V-Rating be considered.
    Public Weight As Double                         'Weight IN KILOGRAMS
    Public NetWeight As Double                      'Net Weight IN KILOGRAMS
    Public ShowGrossWeight As Boolean               'Should the vGrossWeight column on the revers be custom typed
    Public WeightType As String                     'Weight Type (KG or LBS)
    Public NetWeightType As String                  'Net Weight Type (KG or LBS)
    Public UNSpecBox As Boolean = False             'Is this a specific type of box (worst case)

    'Version 2015-05: Begins to show where values are recorded
    Public OuterPack As String                      '"BOX", "Jerrican", "Drum, FIBER", etc.
    ''' <summary>
    ''' This value is overwritten whenever OuterPackID is set, and SavePackage may pluralize it
    ''' before storing it as BoxType.
    ''' </summary>
    Public OuterPapers As String                    'The text of the outer pack (must be PLURALIZED!)
    Public OuterType As String                      '"4G/Y1233", "Drum, Can, other 99991234", etc.
    Public OverPackedPapers As String               'Not sure if this is needed any more, but I'll leave it for now.
    Public UPSApproved As Boolean                   'If this is true, this packaging makes use of the UPSPaperLabel fields in ShipChemical.

    Public LabelsExempt As Boolean                  'Does this package get excepted labels by regulation?

    ''' <summary>
    ''' Loads the package row for an existing package; nothing is loaded while PackageID is 0. Sys
    ''' and Shipment must be set first, because the OuterPackID and OverPackedID setters query by
    ''' Shipment.RegType.
    ''' </summary>
    Public Sub LoadPackage()
        Dim strSQL As String, rs As Arrayset, rs2 As Arrayset = Nothing, rs3 As Arrayset = Nothing

        rs2 = Nothing
        rs3 = Nothing

        'Open ShipPackage record to populate fields
        'Only do this if this is an Edit
        If PackageID > 0 Then
            strSQL = "SELECT * FROM ShipPackage WHERE PackageID = " & PackageID
            If Sys.objCommonDB.OpenArraySet(strSQL, rs2) Then
                With rs2
                    DOTE8249 = CStr(.DefField("DOTE8249").Value(-1))
                    ' The Excepted property is stored in the Expected column, and every statement
                    ' in this class uses that column name.
                    Excepted = (.DefField("Expected").Value(-1) <> 0)
                    ' The overpack count is never below 1. A stored 0 or 1 loads as 1, and a
                    ' stored 3 loads as 3.
                    NumOverPacks = Microsoft.VisualBasic.IIf(.DefField("NumOverPacks").Value(-1) > 1, .DefField("NumOverPacks").Value(-1), 1)
                    OuterQty = CInt(.DefField("OuterQty").Value(-1))
                    ' Assigning OuterPackID runs the setter's lookup. That lookup fills
                    ' OuterPapers, which SavePackage later pluralizes and writes as BoxType.
                    OuterPackID = CLng(.DefField("OuterPackID").Value(-1))
                    OverPacked = (.DefField("OverPacked").Value(-1) <> 0)
                    OverPackType = CStr(.DefField("OverPackType").Value(-1))
                    OverPackID = CLng(.DefField("OverPackID").Value(-1))
                    OverPackMarkings = CStr(.DefField("OverPackMarkings").Value(-1))
                    QFactor = CDbl(.DefField("QFactor").Value(-1))
                    QRequired = (.DefField("QRequired").Value(-1) <> 0)
                    Ship17313 = (.DefField("Ship17313").Value(-1) <> 0)
                    ' The Ship1734 property is stored in the Ship1732 column. Keep this column
                    ' name in step across the SELECT, INSERT, UPDATE and audit statements.
                    Ship1734 = (.DefField("Ship1732").Value(-1) <> 0)
                    Weight = CDbl(.DefField("Weight").Value(-1))
                    NetWeight = CDbl(.DefField("NetWeight").Value(-1))
                    WeightType = CStr(.DefField("WeightType").Value(-1))
                    NetWeightType = CStr(.DefField("NetWeightType").Value(-1))
                    GrossWeight = CDbl(.DefField("GrossWeight").Value(-1))
                    ShowGrossWeight = CBool(.DefField("ShowGrossWeight").Value(-1))
                End With
                rs2 = Nothing
            End If

            ' An OverPacked flag whose ShipOverPack row is missing, or whose query fails, is reset
            ' so the package loads as not overpacked.
            If OverPacked Then
                strSQL = "SELECT OuterPackID FROM ShipOverPack WHERE OverPackID = " & OverPackID
                If Sys.objCommonDB.OpenArraySet(strSQL, rs3) Then
                    If Not rs3.IsEmptySet Then
                        'OverPacked with OverPack record: Remember, you'll need to also RE-establish the OuterPackID for the Overpacking record
                        'Get back, find the OuterPackID on the overpack record that relates to this record's OverPackID
                        OverPackedID = CLng(rs3.DefField("OuterPackID").Value(-1))
                    Else
                        'OverPacked with no OverPack record (Orphaned just in case)
                        OverPacked = False
                        OverPackID = 0
                        OverPackedID = 0
                    End If
                Else
                    'OverPacked with no OverPack record (Orphaned again)
                    OverPacked = False
                    OverPackID = 0
                    OverPackedID = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the package and keeps its overpack row, its chemicals, the shipment's last outer pack
    ''' and the audit trail in step. The whole save is skipped when the shipment date is locked.
    ''' </summary>
    Public Sub SavePackage()
        Dim strSQL As String, rs As Arrayset = Nothing, rs2 As Arrayset = Nothing, rs3 As Arrayset

        Dim ExceptionDisplay As Boolean         'Is a Packaging Exception allowed
        Dim OverPackRecordExists As Boolean     'Is there an Overpack Record?
        Dim IsBlkPl As Boolean
        Dim IsQRequired As Boolean              'Is Q Factor computation required for this package
        Dim LTDQTY As Boolean = False
        Dim UNNum As String, PkGroup As String

        rs3 = Nothing
        OverPackRecordExists = False
        Dim NonExceptedCount As Integer = 0     'Number of chemicals that are not excepted from Q Factor computation

        'If Module level changes are locked AND the record is older than a year, forbid changes unless in ADMIN mode.
        If Not IsEditable(Sys, Shipment.ShipDate) And Not Shipment.Template And Not Shipment.Importing Then
        Else

            ' This point is reached only when the shipment date is editable, or the shipment is a
            ' template or is being imported. In every other case SavePackage writes nothing at
            ' all.
            IsQRequired = False

            'Step 0.5: Vet the package for exception status.
            'Any obstruction to exception printing downgrades the whole set to NOT Exception
            If Shipment.RegType = 2 Then

                'Does the Package type fit the criteria for a Non-regulated?
                ExceptionDisplay = True
                IsBlkPl = False

                'UNNum = "UN1845" Then Obstructing else No Obstruction
                'PkGroup = "" Then No Obstruction else Obstructing

                'Chemical Comparison block
                strSQL = "SELECT UNNum, PkGroup, Class, LTDQTY, HazmatID FROM ShipChemical WHERE ShipChemical.PackageID = " & PackageID
                If Sys.objCommonDB.OpenArraySet(strSQL, rs) Then
                    If Not rs.IsEmptySet Then

                        ' The first chemical's UNNum and PkGroup are the reference values. The
                        ' first row matches itself, so it never clears ExceptionDisplay.
                        UNNum = CStr(rs.DefField("UNNum").Value(-1))
                        PkGroup = CStr(rs.DefField("PKGroup").Value(-1))

                        rs.MoveFirst()

                        Do While Not rs.EOF
                            'UN1845 BYPASS FROM PACKAGE GROUP
                            If (UNNum <> rs.DefField("UNNum").Value(-1) Or PkGroup <> rs.DefField("PKGroup").Value(-1)) And rs.DefField("UNNum").Value(-1) <> "UN1845" Then
                                ExceptionDisplay = False
                            End If

                            If rs.DefField("UNNum").Value(-1) = "UN1845" Then
                                IsBlkPl = True
                                ' A UN1845 row is not counted in NonExceptedCount and not checked
                                ' for LTD QTY. The loop goes on with the next row.
                                rs.MoveNext()
                                Continue Do
                            End If

                            ' A chemical is excepted only if its class starts with 2 or 9, it is
                            ' LTD QTY, and it is not UN2037. Every other chemical adds one to
                            ' NonExceptedCount.
                            If (Left(rs.DefField("Class").Value(-1), 1) = "2" Or Left(rs.DefField("Class").Value(-1), 1) = "9") And rs.DefField("LTDQTY").Value(-1) = "LTD QTY" And rs.DefField("UNNum").Value(-1) <> "UN2037" Then
                            Else
                                NonExceptedCount = NonExceptedCount + 1
                            End If

                            If rs.ArrayCount > 0 Then
                                If rs.DefField("LTDQTY").Value(-1) = "LTD QTY" Then
                                    'AND INCLUDE THE LTDQTY
                                    strSQL = "SELECT UseGrossWeightLTDQTY FROM HazMat WHERE RegType = " & Shipment.RegType & " AND HazMatID = " & rs.DefField("HazmatID").Value(-1)

                                    ' This reads the HazMat table through objHazCommonDB, not
                                    ' objCommonDB. LTDQTY becomes True if any LTD QTY chemical's
                                    ' HazMat row has UseGrossWeightLTDQTY set.
                                    If Sys.objHazCommonDB.OpenArraySet(strSQL, rs3) Then
                                        If rs3.DefField("UseGrossWeightLTDQTY").Value(-1) <> 0 Then
                                            LTDQTY = True

                                        End If
                                    End If
                                End If
                            End If

                            rs.MoveNext()
                        Loop

                    End If


                End If

                ' The Q factor is required only when exception display failed and more than one
                ' chemical is non-excepted. Example: two non-excepted chemicals with different UN
                ' numbers give 1, but only one non-excepted chemical gives 0.
                IsQRequired = Not ExceptionDisplay

                If IsQRequired Then
                    'Begin comparison.
                    If NonExceptedCount <= 1 Then
                        IsQRequired = False
                    End If
                End If

            ElseIf Shipment.RegType = 1 Then

                strSQL = "SELECT UNNum, PkGroup, Class, LTDQTY, HazmatID FROM ShipChemical WHERE ShipChemical.PackageID = " & PackageID

                If Sys.objCommonDB.OpenArraySet(strSQL, rs) Then
                    If Not rs.IsEmptySet Then

                        rs.MoveFirst()

                        Do Until rs.EOF

                            'Chemical is LTD QTY and not UN3316, of Class 9 or 2, shipped by Air Transport?
                            If (rs.ArrayCount > 0 AndAlso rs.DefField("LTDQTY").Value(-1) = "LTD QTY") And rs.DefField("UNNum").Value(-1) <> "UN3316" _
                                And (rs.DefField("Class").Value(-1) = "9" Or Left(rs.DefField("Class").Value(-1), 1) = "2") _
                                And (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7) Then
                                LTDQTY = True
                            End If

                            rs.MoveNext()
                        Loop
                    End If
                End If

            End If

            'Step 1: Create OverPack record if needed
            If OverPackID = 0 And PackageID = 0 And ShipmentID > 0 Then
                If Shipment.ModeNum = 6 Then
                    'Shippers Shortcut - All Saved records into one Overpack Record
                    strSQL = "SELECT OverPackID, OuterPackID FROM ShipOverPack WHERE ShipmentID = " & ShipmentID
                    If Sys.objCommonDB.OpenArraySet(strSQL, rs2) Then
                        If Not rs2.IsEmptySet Then
                            'One record only?
                            If rs2.DefField("OverPackID").Value(-1) > 0 Then
                                OverPackID = rs2.DefField("OverPackID").Value(-1)
                                OverPackedID = rs2.DefField("OuterPackID").Value(-1)
                                OverPacked = True
                            End If
                        End If
                    End If
                End If
            End If

            'Step 1.5 - Fix Pl. to Plural (2021-07)
            If Len(Trim(OuterPapers)) > 0 Then
                ' Pluralizing happens only when OuterQty is above 1 and the text does not already
                ' end in S. The case of the added suffix follows the last character: "Box" becomes
                ' "Boxes" and "DRUM" becomes "DRUMS".
                If OuterQty > 1 And (Right(UCase(OuterPapers), 1) <> "S") Then
                    If Right(UCase(OuterPapers), 3) = "BOX" Then
                        OuterPapers = OuterPapers & Microsoft.VisualBasic.IIf(Asc(Right(OuterPapers, 1)) <= 90, "ES", "es")
                    Else
                        OuterPapers = OuterPapers & Microsoft.VisualBasic.IIf(Asc(Right(OuterPapers, 1)) <= 90, "S", "s")
                    End If
                End If
            End If

            'Step 2: Create OverPack paper
            OverPackType = "All packed in One " & OuterPapers
            ' The plural ending is stripped to name the single outer container. "BOXES" gives "All
            ' packed in One BOX" and "DRUMS" gives "All packed in One DRUM".
            If Right(UCase(OuterPapers), 5) = "BOXES" Then
                OverPackType = "All packed in One " & Left(OuterPapers, Len(OuterPapers) - 2)
            ElseIf Right(UCase(OuterPapers), 1) = "S" Then
                OverPackType = "All packed in One " & Left(OuterPapers, Len(OuterPapers) - 1)
            End If
            ' With the FASTNOTOC flag and OuterQty 0, a blank " x _____" is printed for hand
            ' entry. With OuterQty 3 the text becomes " x 3", and with OuterQty 1 nothing is
            ' added.
            If Sys.objSecurity.Flags = "FASTNOTOC" And OuterQty = 0 Then
                OverPackType = OverPackType & " x _____"
            ElseIf OuterQty > 1 Then
                OverPackType = OverPackType & " x " & OuterQty
            End If
            ' GrossWeight always follows Weight and is held in kilograms. An "lbs" WeightType (any
            ' case) is multiplied by 0.4536 and rounded to 3 places, so 10 lbs gives 4.536 kg; any
            ' other WeightType copies Weight unchanged.
            GrossWeight = Weight
            If LCase(WeightType) = "lbs" Then
                GrossWeight = Weight * Microsoft.VisualBasic.IIf(LCase(WeightType) = "lbs", 0.4536, 0)
                GrossWeight = Round(GrossWeight, 3)

            End If

            ' GrossWeight here holds the value just computed from Weight for this save.
            If LTDQTY Then OverPackType = OverPackType & vbNewLine & "Total Gross Weight: " & Round(GrossWeight, 3) & " kg G"

            Dim strUPSBuild As String, strSQL1 As String, strSQL2 As String, strSQL3 As String, strSQL4 As String, strSQL5 As String, strSQL6 As String, strSQL7 As String, strSQL8 As String
            'Now write information to ShipPackage (a record should already have been created)
            If OverPacked Then
                If OverPackID = 0 Then
                    'No Overpack record?  Create one. 
                    strSQL = "INSERT INTO ShipOverPack (RegType, CompanyID, ShipmentID, OuterPackID, NumOverPacks, OverPackMarkings) VALUES (" &
                        Shipment.RegType & ", '" & ApConv(Sys.objSecurity.CompanyID) & "', " & Shipment.ShipmentID & ", " & OverPackedID &
                        ", " & NumOverPacks & ", '" & ApConv(OverPackMarkings) & "')"
                    ' With DBType 2, SET NOCOUNT ON suppresses the row-count result, so the
                    ' identity comes back in the same batch as the INSERT. In the other branch,
                    ' the separate SELECT @@IDENTITY must run on the same connection as the INSERT
                    ' to return its ID.
                    If Sys.DBType = 2 Then
                        strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                    Else
                        Sys.objCommonDB.ExecuteSQL(strSQL)
                        strSQL = "SELECT @@IDENTITY As RowID"
                    End If

                    ' If the identity cannot be read, OverPackID stays 0 and the package is saved
                    ' without an overpack link.
                    If Sys.objCommonDB.OpenArraySet(strSQL, rs2) Then
                        If Not rs2.IsEmptySet Then
                            OverPackID = rs2.DefField("RowID").Value(-1)
                        End If
                    End If
                Else
                    'Overpack record exists.  Is this a NEW ShipOverPack record or the UPDATING of a current record?
                    strSQL = "SELECT ShipOverPack.OuterPackID, Count(ShipPackage.PackageID) As CountOfPackages " &
                        "FROM ShipOverPack INNER JOIN ShipPackage ON ShipPackage.OverPackID = ShipOverPack.OverPackID " &
                        "WHERE ShipOverPack.OverPackID = " & OverPackID & " GROUP BY ShipOverPack.OuterPackID"
                    If Sys.objCommonDB.OpenArraySet(strSQL, rs2) Then
                        If Not rs2.IsEmptySet Then
                            If rs2.DefField("OuterPackID").Value(-1) <> OverPackedID Then
                                'OverPackedID has changed.  MUST change current OverPack record if only one item, else create a new record.
                                If rs2.DefField("CountOfPackages").Value(-1) <= 1 Then
                                    'Delete the OLD overpack record in favor of a new one.
                                    strSQL = "DELETE FROM ShipOverPack WHERE OverPackID = " & OverPackID
                                    Sys.objCommonDB.ExecuteSQL(strSQL)
                                End If
                                'In any case, create a NEW overpack record with the proper OuterPackID
                                strSQL = "INSERT INTO ShipOverPack (RegType, CompanyID, ShipmentID, OuterPackID, NumOverPacks, OverPackMarkings) VALUES (" &
                                    Shipment.RegType & ", '" & ApConv(Sys.objSecurity.CompanyID) & "', " & Shipment.ShipmentID & ", " & OverPackedID & ", " & NumOverPacks & ", '" & ApConv(OverPackMarkings) & "')"
                                If Sys.DBType = 2 Then
                                    strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                                Else
                                    Sys.objCommonDB.ExecuteSQL(strSQL)
                                    strSQL = "SELECT @@IDENTITY As RowID"
                                End If

                                If Sys.objCommonDB.OpenArraySet(strSQL, rs2) Then
                                    If Not rs2.IsEmptySet Then
                                        OverPackID = rs2.DefField("RowID").Value(-1)
                                    End If
                                End If
                            Else
                                'This is an update of the current record
                                strSQL = "UPDATE ShipOverPack SET NumOverPacks = " & NumOverPacks & ", OverPackMarkings = '" & ApConv(OverPackMarkings) & "' WHERE RegType = " &
                                    Shipment.RegType & " AND CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND OverPackID = " &
                                    OverPackID
                                Sys.objCommonDB.ExecuteSQL(strSQL)
                            End If
                        End If
                    End If
                    rs2 = Nothing
                End If
            Else
                If OverPackID > 0 Then 'Has an OverPackID been allocated
                    'Was  but now isn't   OR  Does Not anticipate Overpacking but previously did: OverPackID record is no longer needed; update Shipments with proper NumOverPacks
                    'Check to see if this IS an Overpack record.
                    strSQL = "SELECT Count(ShipPackage.PackageID) As CountOfPackages " &
                        "FROM ShipOverPack INNER JOIN ShipPackage ON ShipPackage.OverPackID = ShipOverPack.OverPackID " &
                        "WHERE ShipOverPack.OverPackID = " & OverPackID & " GROUP BY ShipOverPack.OuterPackID"
                    If Sys.objCommonDB.OpenArraySet(strSQL, rs2) Then
                        If Not rs2.IsEmptySet Then
                            'One Package only?  
                            If rs2.DefField("CountOfPackages").Value(-1) <= 1 Then
                                strSQL = "DELETE FROM ShipOverPack WHERE OverPackID = " & OverPackID
                                Sys.objCommonDB.ExecuteSQL(strSQL)
                            End If
                        End If
                    End If
                    ' OverPackID is cleared whether or not the overpack row was deleted, so this
                    ' package no longer links to any overpack.
                    OverPackID = 0
                End If
            End If

            'Start creating the Package record
            If PackageID = 0 Then
                strSQL = "INSERT INTO ShipPackage (CompanyID, ShipmentID, OuterQty, OuterPackID, Weight, NetWeight, RegType, GrossWeight, " &
                    "QRequired, OverPacked, OverPackID, OverPackedID, OverPackType, Ship17313, Ship1732, Expected, Boxtype, WeightType, NetWeightType, NumOverPacks, " &
                    "OverPackMarkings, ShowGrossWeight) " &
                    "VALUES ('" & ApConv(Sys.objSecurity.CompanyID) & "', " & Shipment.ShipmentID & ", " & OuterQty & ", " & OuterPackID & ", " & NCSQL(Weight) & ", " &
                    NCSQL(NetWeight) & ", " & Shipment.RegType & ", " & NCSQL(GrossWeight) & ", " &
                    Microsoft.VisualBasic.IIf(IsQRequired, 1, 0) & ", " & Microsoft.VisualBasic.IIf(OverPacked, 1, 0) & ", " & OverPackID & ", " & OverPackedID & ", '" & ApConv(OverPackType) & "', " &
                    Microsoft.VisualBasic.IIf(Ship17313, 1, 0) & ", " & Microsoft.VisualBasic.IIf(Ship1734, 1, 0) & ", " &
                    Microsoft.VisualBasic.IIf(Excepted, 1, 0) & ", '" & ApConv(OuterPapers) & "', '" & ApConv(WeightType) & "', '" & ApConv(NetWeightType) & "', " &
                    NumOverPacks & ", '" & ApConv(OverPackMarkings) & "', " &
                    Microsoft.VisualBasic.IIf(ShowGrossWeight, 1, 0) & ")"


                If Sys.DBType = 2 Then
                    strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                Else
                    Sys.objCommonDB.ExecuteSQL(strSQL)
                    strSQL = "SELECT @@IDENTITY As RowID"
                End If
                If Sys.objCommonDB.OpenArraySet(strSQL, rs) Then
                    If Not rs.IsEmptySet Then
                        ' If the identity cannot be read, PackageID stays 0. The ShipChemical and
                        ' audit statements below then use PackageID 0.
                        PackageID = rs.DefField("RowID").Value(-1)
                    End If
                End If
            Else
                'Update
                'We want to set the UPSBuild field as appropriately as possible in order to not lose this information.
                strUPSBuild = GetUPSBuild()


                strSQL1 = "UPDATE ShipPackage SET OuterQty = " & OuterQty & ", OuterPackID = " & OuterPackID & ", Weight = " & NCSQL(Weight) & ", "
                strSQL2 = "NetWeight = " & NCSQL(NetWeight) & ", RegType = " & Shipment.RegType & ", OverPackID = " & OverPackID & ", "
                strSQL3 = "GrossWeight = " & NCSQL(GrossWeight) & ", UPSBuild = '" & ApConv(strUPSBuild) & "', QRequired = " & Microsoft.VisualBasic.IIf(IsQRequired, 1, 0) & ", "
                strSQL4 = "OverPacked = " & Microsoft.VisualBasic.IIf(OverPacked, 1, 0) & ", OverPackedID = " & OverPackedID & ", OverPackType = '" & ApConv(OverPackType) & "', "
                strSQL5 = "Ship17313 = " & Microsoft.VisualBasic.IIf(Ship17313, 1, 0) & ", Ship1732 = " & Microsoft.VisualBasic.IIf(Ship1734, 1, 0) & ", Expected = " & Microsoft.VisualBasic.IIf(Excepted, 1, 0) & ", "
                strSQL6 = "BoxType = '" & ApConv(OuterPapers) & "', WeightType = '" & ApConv(WeightType) & "', NetWeightType = '" & ApConv(NetWeightType) & "', NumOverPacks = " & NumOverPacks & ", "
                strSQL7 = "OverPackMarkings = '" & ApConv(OverPackMarkings) & "', ShowGrossWeight = " & Microsoft.VisualBasic.IIf(ShowGrossWeight, 1, 0) & " "
                strSQL8 = "WHERE PackageID = " & PackageID
                strSQL1 = strSQL1 & strSQL2 & strSQL3 & strSQL4 & strSQL5 & strSQL6 & strSQL7 & strSQL8

                Sys.objCommonDB.ExecuteSQL(strSQL1)

            End If

            'Now write ShipChemical IDs
            strSQL = "UPDATE ShipChemical SET OuterPackID = " & OuterPackID & " WHERE PackageID = " & PackageID
            Sys.objCommonDB.ExecuteSQL(strSQL)

            'Now update Shipments record.
            strSQL = "UPDATE Shipments SET LastOuterPackID = " & OuterPackID & " WHERE ShipmentID = " & Shipment.ShipmentID
            Sys.objCommonDB.ExecuteSQL(strSQL)

            'If ModeNum is 6, 7 or 8, or ModeID is 304 or 305, then make sure all records point to the same OverPackID (ALL THE SAME ONE)
            If OverPacked Then
                ' In these modes every other package of the shipment is forced onto this package's
                ' overpack, outer pack, count and markings.
                If Shipment.ModeNum = 6 Or Shipment.ModeNum = 7 Or Shipment.ModeNum = 8 _
                    Or Shipment.ModeID = 304 _
                    Or Shipment.ModeID = 305 Then
                    'Set ALL records with this ID of ID <> PackID Yikes.
                    'Does this mean we have a whole set of records to replace?
                    strSQL = "SELECT PackageID FROM ShipPackage WHERE ShipmentID = " & Shipment.ShipmentID & " AND PackageID <> " & PackageID
                    If Sys.objCommonDB.OpenArraySet(strSQL, rs) Then
                        If rs.ArrayCount >= 0 Then
                            rs.MoveFirst()
                            Do Until rs.EOF
                                strSQL = "UPDATE ShipPackage SET OverPackID = " & OverPackID & ", OverPacked = 1, OverPackedID = " & OverPackedID & ", " &
                                    "NumOverPacks = " & NumOverPacks & ", OverPackMarkings = '" & ApConv(OverPackMarkings) & "', OverPackQty = '" & GetOverPackQty(Sys, OverPackID) & "' " &
                                    "WHERE PackageID = " & rs.DefField("PackageID").Value(-1)
                                Sys.objCommonDB.ExecuteSQL(strSQL)
                                rs.MoveNext()
                            Loop
                        End If
                    End If
                End If

            End If


            'AUDIT ShipPackage
            strSQL = "INSERT INTO ShipPackage_audit (PackageID, ACTIVITYDATE_audit, USERCODE_audit, CompanyID, ShipmentID, OuterQty, OuterPackID, Weight, NetWeight, RegType, GrossWeight, " &
                    "QRequired, OverPacked, OverPackID, OverPackedID, OverPackType, Ship17313, Ship1732, Expected, Boxtype, WeightType, NetWeightType, NumOverPacks, " &
                    "OverPackMarkings, ShowGrossWeight) " &
                    "VALUES (" & PackageID & ", " & SQLDate(Sys.DBType, Now, Now) & ", '" & Sys.objSecurity.UserID & "', '" & ApConv(Sys.objSecurity.CompanyID) & "', " &
                    Shipment.ShipmentID & ", " & OuterQty & ", " & OuterPackID & ", " & NCSQL(Weight) & ", " & NCSQL(NetWeight) & ", " & Shipment.RegType & ", " & NCSQL(GrossWeight) & ", " &
                    Microsoft.VisualBasic.IIf(IsQRequired, 1, 0) & ", " & Microsoft.VisualBasic.IIf(OverPacked, 1, 0) & ", " & OverPackID & ", " & OverPackedID & ", '" & ApConv(OverPackType) & "', " &
                    Microsoft.VisualBasic.IIf(Ship17313, 1, 0) & ", " & Microsoft.VisualBasic.IIf(Ship1734, 1, 0) & ", " &
                    Microsoft.VisualBasic.IIf(Excepted, 1, 0) & ", '" & ApConv(OuterPapers) & "', '" & ApConv(WeightType) & "', '" & ApConv(NetWeightType) & "', " &
                    NumOverPacks & ", '" & ApConv(OverPackMarkings) & "', " &
                    Microsoft.VisualBasic.IIf(ShowGrossWeight, 1, 0) & ")"
            Sys.objCommonDB.ExecuteSQL(strSQL)

            ' This runs last so that the overpack quantity reflects every package now linked. It
            ' refreshes all packages sharing this OverPackID for the same RegType and company,
            ' this one included.
            If OverPacked Then
                strSQL = "UPDATE ShipPackage SET NumOverPacks = " & NumOverPacks & ", OverPackMarkings = '" & ApConv(OverPackMarkings) & "', " &
                    "OverPackQty = '" & GetOverPackQty(Sys, OverPackID) & "' " &
                    "WHERE RegType = " & Shipment.RegType & " AND CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND OverPackID = " & OverPackID
                Sys.objCommonDB.ExecuteSQL(strSQL)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds the comma-separated marking and label text for the package, in this order: the 173.13
    ''' or 173.4 statement, paper labels 1 to 4, radio label types, LTD QTY and DOTE8249, consumer
    ''' description, then explosive IDs.
    ''' </summary>
    Public Function GetUPSBuild() As String
        'Convert the package paperwork  into a string containing the most pertinent information
        Dim strSQL As String, rsChem As Arrayset = Nothing
        Dim strParts As String = ""

        ' The 173.13 statement wins when both flags are set. Either statement is used only for
        ' RegType 1 in mode 8.
        If Shipment.RegType = 1 And Shipment.ModeNum = 8 Then
            If Ship17313 Then
                strParts = "This Package conforms to 49 CFR 173.13, "
            ElseIf Ship1734 Then
                strParts = "This Package conforms to 49 CFR 173.4 for domestic highway or rail transport only, "
            End If
        End If

        'Are we Exempting labels?  Filter out peculiar things that might be on a chemical line... 5(d) stuff.
        strSQL = "SELECT Class, UPSPaperLabel1, UPSPaperLabel2, UPSPaperLabel3, UPSPaperLabel4, LTDQTY, ConsumerDesc, ExplosiveID, RadioLabelType " &
            "FROM ShipChemical WHERE PackageID = " & PackageID
        If Sys.objCommonDB.OpenArraySet(strSQL, rsChem) Then
            With rsChem
                If Not .IsEmptySet Then
                    If Not LabelsExempt Then
                        'Send to strParts all labels unless they have already been placed?
                        .MoveFirst()
                        Do Until .EOF
                            ' Each label column is gathered over all chemicals before the next
                            ' column is read. Blank values are skipped, and so is any value
                            ' already contained in the text, because InStr matches substrings.
                            If Len(Trim(CStr(.DefField("UPSPaperLabel1").Value(-1)))) > 0 And InStr(strParts, CStr(.DefField("UPSPaperLabel1").Value(-1))) = 0 Then strParts = strParts & Microsoft.VisualBasic.IIf(Len(Trim(CStr(.DefField("UPSPaperLabel1").Value(-1)))) > 0, .DefField("UPSPaperLabel1").Value(-1) & ", ", "")
                            .MoveNext()
                        Loop
                        .MoveFirst()
                        Do Until .EOF
                            If Len(Trim(CStr(.DefField("UPSPaperLabel2").Value(-1)))) > 0 And InStr(strParts, CStr(.DefField("UPSPaperLabel2").Value(-1))) = 0 Then strParts = strParts & Microsoft.VisualBasic.IIf(Len(Trim(CStr(.DefField("UPSPaperLabel2").Value(-1)))) > 0, .DefField("UPSPaperLabel2").Value(-1) & ", ", "")
                            .MoveNext()
                        Loop
                        .MoveFirst()
                        Do Until .EOF
                            If Len(Trim(CStr(.DefField("UPSPaperLabel3").Value(-1)))) > 0 And InStr(strParts, CStr(.DefField("UPSPaperLabel3").Value(-1))) = 0 Then strParts = strParts & Microsoft.VisualBasic.IIf(Len(Trim(CStr(.DefField("UPSPaperLabel3").Value(-1)))) > 0, .DefField("UPSPaperLabel3").Value(-1) & ", ", "")
                            .MoveNext()
                        Loop
                        .MoveFirst()
                        Do Until .EOF
                            If Len(Trim(CStr(.DefField("UPSPaperLabel4").Value(-1)))) > 0 And InStr(strParts, CStr(.DefField("UPSPaperLabel4").Value(-1))) = 0 Then strParts = strParts & Microsoft.VisualBasic.IIf(Len(Trim(CStr(.DefField("UPSPaperLabel4").Value(-1)))) > 0, .DefField("UPSPaperLabel4").Value(-1) & ", ", "")
                            .MoveNext()
                        Loop

                        .MoveFirst()
                        Do Until .EOF
                            If .DefField("Class").Value(-1) = "7" And Len(Trim(CStr(.DefField("RadioLabelType").Value(-1)))) > 0 And InStr(strParts, CStr(.DefField("RadioLabelType").Value(-1))) = 0 Then strParts = strParts & Microsoft.VisualBasic.IIf(Len(Trim(CStr(.DefField("RadioLabelType").Value(-1)))) > 0, .DefField("RadioLabelType").Value(-1) & ", ", "")
                            .MoveNext()
                        Loop
                    End If

                    ' Packages shipped under 173.13 or 173.4 get no LTD QTY, DOTE8249 or consumer
                    ' description text.
                    If Not Ship17313 And Not Ship1734 Then
                        If Shipment.ModeNum <> 6 And Shipment.ModeNum <> 7 Then
                            'LTDQTY. Include at the beginning.  17313 MAY not ship LTD QTY chemicals.
                            .MoveFirst()
                            Do Until .EOF
                                If Len(Trim(CStr(.DefField("LTDQTY").Value(-1)))) > 0 And (Shipment.CompanyLTDQTY Or Shipment.ModeNum <> 6) And InStr(strParts, CStr(.DefField("LTDQTY").Value(-1))) = 0 Then strParts = strParts & Microsoft.VisualBasic.IIf(Len(Trim(CStr(.DefField("LTDQTY").Value(-1)))) > 0, .DefField("LTDQTY").Value(-1) & ", ", "")
                                .MoveNext()
                            Loop

                            If Len(Trim(DOTE8249)) > 0 And InStr(strParts, DOTE8249) = 0 Then strParts = strParts & Microsoft.VisualBasic.IIf(Len(Trim(DOTE8249)) > 0, DOTE8249 & ", ", "")
                        End If

                        '--------------------------------------------------------------------------------------------
                        'CONSUMER DESCRIPTION. 
                        .MoveFirst()
                        Do Until .EOF
                            If Len(Trim(CStr(.DefField("ConsumerDesc").Value(-1)))) > 0 And InStr(strParts, CStr(.DefField("ConsumerDesc").Value(-1))) = 0 Then strParts = strParts & Microsoft.VisualBasic.IIf(Len(Trim(CStr(.DefField("ConsumerDesc").Value(-1)))) > 0, .DefField("ConsumerDesc").Value(-1) & ", ", "")
                            .MoveNext()
                        Loop
                    End If

                    ' Explosive IDs are added for every mode except 6 and 7, whether or not the
                    ' 173 flags are set.
                    If Shipment.ModeNum <> 6 And Shipment.ModeNum <> 7 Then
                        .MoveFirst()
                        Do Until .EOF
                            If Len(Trim(CStr(.DefField("ExplosiveID").Value(-1)))) > 0 And InStr(strParts, CStr(.DefField("ExplosiveID").Value(-1))) = 0 Then strParts = strParts & Microsoft.VisualBasic.IIf(Len(Trim(CStr(.DefField("ExplosiveID").Value(-1)))) > 0, .DefField("ExplosiveID").Value(-1) & ", ", "")
                            .MoveNext()
                        Loop
                    End If
                End If
            End With
        End If

        ' Every part is appended with a trailing ", ", so removing two characters drops exactly
        ' the last separator. "LTD QTY, " becomes "LTD QTY".
        If Len(Trim(strParts)) > 0 Then strParts = Left(strParts, Len(strParts) - 2)

        Return strParts
    End Function

    ''' <summary>
    ''' A new package starts with one outer package and one overpack, and with both 173 flags off.
    ''' </summary>
    Public Sub New()
        OuterQty = 1
        Ship17313 = False
        Ship1734 = False
        NumOverPacks = 1
        ShowGrossWeight = False
    End Sub

    Public Property PackageID() As Long
        Get
            PackageID = m_lngPackageID
        End Get
        Set(ByVal Value As Long)
            m_lngPackageID = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting this ID queries OuterPackaging and reloads Description, OuterPapers, OuterType,
    ''' LabelsExempt and the other outer-pack fields. Sys and Shipment must be assigned first
    ''' because the query uses Shipment.RegType. If no row matches, the old ID and old fields all
    ''' stay.
    ''' </summary>
    Public Property OuterPackID() As Long
        Get
            OuterPackID = m_lngOuterPackID
        End Get
        Set(ByVal Value As Long)
            Dim strSQL As String, rs As Arrayset = Nothing

            strSQL = "SELECT * FROM OuterPackaging WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND RegType = " & _
                Shipment.RegType & " AND OuterPackID = " & Value
            If Sys.objCommonDB.OpenArraySet(strSQL, rs) Then
                With rs
                    If Not .IsEmptySet Then
                        m_lngOuterPackID = Value

                        Description = CStr(.DefField("Description").Value(-1))
                        LabelsExempt = (.DefField("LabelsExempt").Value(-1) <> 0)
                        FormType = CStr(.DefField("FormType").Value(-1))
                        OuterPack = CStr(.DefField("OuterPack").Value(-1))
                        OuterPapers = CStr(.DefField("OuterPapers").Value(-1))
                        OuterType = CStr(.DefField("CFRCode").Value(-1))
                        OuterpackType = CStr(.DefField("OuterpackType").Value(-1))
                        UPSApproved = (.DefField("UPSApproved").Value(-1) <> 0)
                        VRated = (.DefField("VRated").Value(-1) <> 0)
                        MaxPackWeight = CDbl(.DefField("weight").Value(-1))
                        DOTESPEC = (.DefField("DOTESPEC").Value(-1) <> 0)
                        UNSpecBox = (.DefField("UNSpecBox").Value(-1) <> 0)
                    End If
                End With
                rs = Nothing
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter stores Value only when OuterPackaging has a matching row for this company and
    ''' RegType. Otherwise the previous ID is kept, so assigning an unknown ID, or 0, leaves
    ''' OverPackedID unchanged.
    ''' </summary>
    Public Property OverPackedID() As Long
        Get
            OverPackedID = m_lngOverPackedID
        End Get
        Set(ByVal Value As Long)
            Dim strSQL As String, rs As Arrayset = Nothing

            strSQL = "SELECT OuterPapers FROM OuterPackaging WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND RegType = " & Shipment.RegType & " AND OuterPackID = " & Value
            If Sys.objCommonDB.OpenArraySet(strSQL, rs) Then
                With rs
                    If Not .IsEmptySet Then
                        m_lngOverPackedID = Value

                        OverPackedPapers = CStr(.DefField("OuterPapers").Value(-1))
                    End If
                End With
                rs = Nothing
            End If
        End Set
    End Property

End Class
