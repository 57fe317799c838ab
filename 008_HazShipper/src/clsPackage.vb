' Keeps one hazmat shipment package in step with the ShipPackage table and with the ShipOverPack
' rows that packages share. LoadPackage reads one row by PackageID. SavePackage works out the
' QRequired flag, the overpack text and the kilogram gross weight, then writes the overpack, the
' package, the outer-pack links of its chemicals and shipment, and an audit row. Setting
' OuterPackID or OverPackedID queries OuterPackaging, so Sys and Shipment must be assigned before
' any of these run. GetUPSBuild joins the package's label texts into one comma-separated string,
' which the SavePackage update path stores. Because of Option Compare Text, = and <> between
' strings in this class ignore case.
Option Compare Text

Imports CommonSystem
Imports CommonDBLayer


Public Class clsPackage
   ''' <summary>
   ''' Supplies the database connections (objCommonDB, objHazCommonDB), the security context
   ''' (CompanyID, UserID, Flags) and DBType; every query in the class goes through it.
   ''' </summary>
   Public Sys As clsSystem
   ''' <summary>
   ''' Parent shipment. Its RegType, ModeNum, ModeID, ShipDate and template/importing flags decide
   ''' which rules SavePackage and GetUPSBuild apply, and the OuterPackaging lookups filter on its
   ''' RegType.
   ''' </summary>
   Public Shipment As clsShipment
   ''' <summary>
   ''' Read only when SavePackage looks for an existing overpack for a new package; the INSERT and
   ''' UPDATE statements use Shipment.ShipmentID instead.
   ''' </summary>
   Public ShipmentID As Long
   ''' <summary>
   ''' Key of the ShipPackage row. 0 means the package is not stored yet; SavePackage then inserts
   ''' it and fills this from the new identity.
   ''' </summary>
   Private m_lngPackageID As Long
   ''' <summary>
   ''' Changed only by the OuterPackID setter, which stores a value only when OuterPackaging has a
   ''' matching row for the company and Shipment.RegType.
   ''' </summary>
   Private m_lngOuterPackID As Long
   Public Description As String
   ''' <summary>
   ''' GetUPSBuild adds this text to the label string when neither 173 flag is set and the mode is
   ''' not 6 or 7.
   ''' </summary>
   Public DOTE8249 As String
   Public DOTESPEC As Boolean
   Public Excepted As Boolean
   Public FormType As String
   Public GrossWeight As Double
   Public MaxPackWeight As Double
   ''' <summary>
   ''' LoadPackage raises any stored value below 2 to 1. The value is also written to the shared
   ''' ShipOverPack row.
   ''' </summary>
   Public NumOverPacks As Integer = 1
   Public OverPacked As Boolean
   Public OverPackMarkings As String
   ''' <summary>
   ''' Above 1, SavePackage pluralises OuterPapers and appends " x n" to OverPackType; 0 together
   ''' with the FASTNOTOC security flag appends a blank " x _____" instead.
   ''' </summary>
   Public OuterQty As Integer = 1
   Public OuterpackType As String = ""
   ''' <summary>
   ''' OuterPackaging ID of the overpack container, as held in ShipOverPack.OuterPackID. OverPackID
   ''' is different: it is the ShipOverPack row key. Changed only by the OverPackedID setter.
   ''' </summary>
   Private m_lngOverPackedID As Long
   ''' <summary>
   ''' Key of the ShipOverPack row shared by every package in one overpack; 0 means none.
   ''' SavePackage creates, replaces or deletes that row and sets this to match.
   ''' </summary>
   Public OverPackID As Long
   ''' <summary>
   ''' Rebuilt on every save from OuterPapers and OuterQty (for example "All packed in One Drum x
   ''' 3"), so the value loaded from the database is overwritten.
   ''' </summary>
   Public OverPackType As String
   Public QFactor As Double
   ''' <summary>
   ''' Loaded from the database, but SavePackage writes its own computed result to the QRequired
   ''' column, not this field.
   ''' </summary>
   Public QRequired As Boolean = False
   Public Ship17313 As Boolean = False
   Public Ship1734 As Boolean = False
   Public VRated As Boolean
   Public Weight As Double
   Public NetWeight As Double
   Public ShowGrossWeight As Boolean = False
   Public WeightType As String
   Public NetWeightType As String
   Public UNSpecBox As Boolean = False

   ' Not a DB field
   Public OuterPack As String
   ''' <summary>
   ''' The OuterPackID setter fills this from OuterPackaging. SavePackage may pluralise it and then
   ''' stores it in the BoxType column.
   ''' </summary>
   Public OuterPapers As String
   Public OuterType As String
   ''' <summary>
   ''' OuterPapers text of the overpack container, refreshed by the OverPackedID setter.
   ''' </summary>
   Public OverPackedPapers As String
   Public UPSApproved As Boolean
   ''' <summary>
   ''' When True, GetUPSBuild leaves out the paper-label and radioactive-label texts.
   ''' </summary>
   Public LabelsExempt As Boolean


   ''' <summary>
   ''' Copies one ShipPackage row into the fields. For an overpacked package it then reads the
   ''' overpack container's outer packaging from ShipOverPack. Does nothing when PackageID is 0 or
   ''' less.
   ''' </summary>
   Public Sub LoadPackage()
      Dim strSQL As String
      Dim xasDef As Arrayset
      Dim xasPack As Arrayset

      xasDef = Nothing
      xasPack = Nothing

      If PackageID > 0 Then
         strSQL = "SELECT * FROM ShipPackage WHERE PackageID = " & CStr(PackageID)
         If Sys.objCommonDB.OpenArraySet(strSQL, xasDef) Then
            With xasDef
               DOTE8249 = .DefField("DOTE8249").Value
               ' The column name differs from the field name here and for Ship1732 below;
               ' SavePackage writes to the same columns, so the pairs must stay matched.
               Excepted = (.DefField("Expected").Value <> 0)
               ' Clamps to at least 1: a stored 0 becomes 1, a stored 3 stays 3.
               NumOverPacks = IIf(.DefField("NumOverPacks").Value > 1, .DefField("NumOverPacks").Value, 1)
               OuterQty = .DefField("OuterQty").Value
               ' Goes through the property setter, which reads OuterPackaging and refreshes
               ' Description, OuterPapers, LabelsExempt and the other packaging fields. The ID is
               ' kept only if that row exists.
               OuterPackID = .DefField("OuterPackID").Value
               OverPacked = (.DefField("OverPacked").Value <> 0)
               OverPackType = .DefField("OverPackType").Value
               OverPackID = .DefField("OverPackID").Value
               OverPackMarkings = .DefField("OverPackMarkings").Value
               QFactor = .DefField("QFactor").Value
               QRequired = (.DefField("QRequired").Value <> 0)
               Ship17313 = (.DefField("Ship17313").Value <> 0)
               Ship1734 = (.DefField("Ship1732").Value <> 0)
               Weight = .DefField("Weight").Value
               NetWeight = .DefField("NetWeight").Value
               WeightType = .DefField("WeightType").Value
               NetWeightType = .DefField("NetWeightType").Value
               GrossWeight = .DefField("GrossWeight").Value
               ShowGrossWeight = .DefField("ShowGrossWeight").Value
            End With
         End If

         ' If the overpack row is missing or the query fails, the package is treated as not
         ' overpacked and all three overpack values are cleared, so SavePackage will do no
         ' overpack work for it.
         If OverPacked Then
            strSQL = "SELECT OuterPackID FROM ShipOverPack WHERE OverPackID = " & OverPackID
            If Sys.objCommonDB.OpenArraySet(strSQL, xasPack) Then
               If Not xasPack.IsEmptySet Then
                  ' The setter also loads OverPackedPapers from OuterPackaging.
                  OverPackedID = xasPack.DefField("OuterPackID").Value
               Else
                  OverPacked = False
                  OverPackID = 0
                  OverPackedID = 0
               End If
            Else
               OverPacked = False
               OverPackID = 0
               OverPackedID = 0
            End If
         End If
      End If

   End Sub


   ''' <summary>
   ''' Saves in a fixed order: edit check, rules from the chemicals, overpack text and weight,
   ''' ShipOverPack row, ShipPackage row, chemical and shipment links, sibling overpack links, audit
   ''' row, shared overpack counts. The ShipPackage row is written before the links because a new
   ''' package gets its PackageID only from the insert.
   ''' </summary>
   Public Sub SavePackage()
      Dim strSQL As String
      Dim strSQL1 As String
      Dim strSQL2 As String
      Dim strSQL3 As String
      Dim strSQL4 As String
      Dim strSQL5 As String
      Dim strSQL6 As String

      Dim strUPSBuild As String
      Dim xasPack As Arrayset
      Dim xasTemp As Arrayset
      Dim xasLTDQTY As Arrayset
      Dim blnOK, bln17313 As Boolean
      Dim strSelectClass As String
      Dim strSelectUNNum As String
      Dim strSelectPKGroup As String
      Dim blnAllowQRequired As Boolean
      Dim blnGrossWeightLTDQTY As Boolean
      Dim bln1845 As Boolean
      Dim intNumRecs As Integer

      xasPack = Nothing
      xasTemp = Nothing
      xasLTDQTY = Nothing

      blnGrossWeightLTDQTY = False
      bln17313 = False

      ' Returns without writing anything only when the ship date is not editable and the shipment
      ' is neither a template nor being imported.
      If Not ScreenWizardCode.IsEditable(Sys, Shipment.ShipDate) And Not Shipment.Template And Not Shipment.Importing Then

         Exit Sub

      End If

      blnAllowQRequired = False

      ' Regulation type 2: QRequired is allowed only when the non-UN1845 chemicals mix different
      ' UN number or packing group pairs and more than one of them counts.
      If Shipment.RegType = 2 Then

         blnOK = True
         bln1845 = False

         strSelectClass = "SELECT UNNum, PkGroup, Class, LTDQTY, HazmatID FROM ShipChemical WHERE ShipChemical.PackageID = " & PackageID
         If Sys.objCommonDB.OpenArraySet(strSelectClass, xasPack) Then
            If Not xasPack.IsEmptySet Then
               ' The first row is the reference that every other row's UN number and packing group
               ' is compared with.
               strSelectUNNum = xasPack.DefField("UNNum").Value
               strSelectPKGroup = xasPack.DefField("PKGroup").Value
               xasPack.MoveFirst()
               Do Until xasPack.EOF
                  ' A UN1845 row never clears blnOK by itself.
                  If (strSelectUNNum <> xasPack.DefField("UNNum").Value Or strSelectPKGroup <> xasPack.DefField("PKGroup").Value) And xasPack.DefField("UNNum").Value <> "UN1845" Then

                     blnOK = False

                  End If
                  If (xasPack.DefField("UNNum").Value = "UN1845") Then
                     bln1845 = True

                     ' A UN1845 row is neither counted nor checked for the gross-weight rule.
                     ' The loop goes on with the next row.
                     xasPack.MoveNext()
                     Continue Do
                  End If

                  ' Rows in class 2 or 9 that are marked LTD QTY, other than UN2037, are left out
                  ' of the count; every other non-UN1845 row adds one.
                  If Not ((Left(xasPack.DefField("Class").Value, 1) = "2" Or Left(xasPack.DefField("Class").Value, 1) = "9") And xasPack.DefField("LTDQTY").Value = "LTD QTY" And xasPack.DefField("UNNum").Value <> "UN2037") Then
                     intNumRecs = intNumRecs + 1
                  End If

                  If xasPack.ArrayCount > 0 Then
                     If xasPack.DefField("LTDQTY").Value = "LTD QTY" Then

                        ' Whether the gross-weight line is needed for a limited-quantity row is
                        ' read from the row's HazMat entry, through the separate hazmat database
                        ' connection.
                        strSelectClass = "SELECT UseGrossWeightLTDQTY FROM HazMat WHERE RegType = " & Shipment.RegType & " AND HazMatID = " & xasPack.DefField("HazmatID").Value

                        If Sys.objHazCommonDB.OpenArraySet(strSelectClass, xasLTDQTY) Then
                           If xasLTDQTY.DefField("UseGrossWeightLTDQTY").Value <> 0 Then
                              blnGrossWeightLTDQTY = True

                           End If

                        End If

                     End If
                  End If
                  xasPack.MoveNext()

               Loop

            End If

         End If

         ' Example: UN1993 PG II and UN1263 PG III, both outside classes 2 and 9, give blnOK False
         ' and intNumRecs 2, so QRequired is saved as 1. If one of them were class 2 LTD QTY, the
         ' count would be 1 and QRequired would stay 0.
         blnAllowQRequired = Not blnOK
         If blnAllowQRequired Then
            If intNumRecs <= 1 Then
               blnAllowQRequired = False

            End If

         End If

      ElseIf Shipment.RegType = 1 Then

         ' Regulation type 1: the gross-weight line is needed when any chemical is LTD QTY, is not
         ' UN3316, has class exactly 9 or a class starting with 2, and the shipment mode is 2, 3
         ' or 7.
         strSelectClass = "SELECT UNNum, PkGroup, Class, LTDQTY, HazmatID FROM ShipChemical WHERE ShipChemical.PackageID = " & PackageID
         If Sys.objCommonDB.OpenArraySet(strSelectClass, xasPack) Then
            If Not xasPack.IsEmptySet Then
               xasPack.MoveFirst()

               Do Until xasPack.EOF
                  If (xasPack.ArrayCount > 0 AndAlso xasPack.DefField("LTDQTY").Value = "LTD QTY") And xasPack.DefField("UNNum").Value <> "UN3316" And (xasPack.DefField("Class").Value = "9" Or Left(xasPack.DefField("Class").Value, 1) = "2") And (Shipment.ModeNum = 2 Or Shipment.ModeNum = 3 Or Shipment.ModeNum = 7) Then
                     blnGrossWeightLTDQTY = True

                  End If

                  xasPack.MoveNext()

               Loop

            End If

         End If

      End If

      ' A package being added to a mode 6 shipment joins the overpack the shipment already has, if
      ' there is one; the OverPackedID setter then loads that container's papers.
      If OverPackID = 0 And PackageID = 0 And ShipmentID > 0 Then
         ' Fix for 4165
         If Shipment.ModeNum = 6 Then
            strSQL = "SELECT OverPackID, OuterPackID FROM ShipOverPack WHERE ShipmentID = " & ShipmentID
            If Sys.objCommonDB.OpenArraySet(strSQL, xasTemp) Then
               If Not xasTemp.IsEmptySet Then
                  If xasTemp.DefField("OverPackID").Value > 0 Then
                     OverPackID = xasTemp.DefField("OverPackID").Value
                     OverPackedID = xasTemp.DefField("OuterPackID").Value
                     OverPacked = True
                  End If
               End If
            End If
         End If
      End If


      ' Pluralises the packaging name when OuterQty is above 1: "Drum" becomes "Drums" and "BOX"
      ' becomes "BOXES". The suffix is upper case when the last character's code is 90 or less,
      ' which covers upper-case letters.
      If Len(Trim(OuterPapers)) > 0 Then
         If OuterQty > 1 And Right(UCase(OuterPapers), 1) <> "S" Then
            If Right(UCase(OuterPapers), 3) = "BOX" Then
               OuterPapers = OuterPapers & IIf(Asc(Right(OuterPapers, 1)) <= 90, "ES", "es")
            Else
               OuterPapers = OuterPapers & IIf(Asc(Right(OuterPapers, 1)) <= 90, "S", "s")
            End If
         End If

      End If

      ' Turns the name back to singular for the overpack text: a trailing "BOXES" loses "ES", and
      ' any other trailing S is dropped, whatever OuterQty is.
      OverPackType = "All packed in One " & OuterPapers
      If Right(UCase(OuterPapers), 5) = "BOXES" Then
         OverPackType = "All packed in One " & Left(OuterPapers, Len(OuterPapers) - 2)
      ElseIf Right(UCase(OuterPapers), 1) = "S" Then
         OverPackType = "All packed in One " & Left(OuterPapers, Len(OuterPapers) - 1)
      End If

      ' With "Drums" and OuterQty 3 this gives "All packed in One Drum x 3". The FASTNOTOC flag
      ' with OuterQty 0 leaves a blank to fill in by hand.
      If Sys.objSecurity.Flags = "FASTNOTOC" And OuterQty = 0 Then
         OverPackType = OverPackType & " x _____"

      ElseIf OuterQty > 1 Then
         OverPackType = OverPackType & " x " & OuterQty

      End If
      ' GrossWeight is rebuilt from Weight on every save. Only lbs input is converted to
      ' kilograms; other weight types are copied unchanged. Example: 10 lbs gives 10 × 0.4536 =
      ' 4.536.
      GrossWeight = Weight

      If LCase(WeightType) = "lbs" Then
         GrossWeight = Weight * IIf(LCase(WeightType) = "lbs", 0.4536, 0)
         GrossWeight = Round(GrossWeight, 3)
      End If

      ' Continuing the example, OverPackType gains a second line, "Total Gross Weight: 4.536 kg
      ' G".
      If blnGrossWeightLTDQTY Then
         ' This uses GrossWeight as just computed from Weight for this save.
         OverPackType = OverPackType & vbCrLf & "Total Gross Weight: " & Round(GrossWeight, 3) & " kg G"

      End If

      ' Overpack row upkeep. A new row is inserted when there is none. For an existing row whose
      ' container changed, the old row is deleted if this package is its only member and a new row
      ' is inserted. Otherwise only the count and markings are updated.
      If OverPacked Then
         If OverPackID = 0 Then
            strSQL = "INSERT INTO ShipOverPack (RegType, CompanyID, ShipmentID, OuterPackID, NumOverPacks, OverPackMarkings) VALUES (" & Shipment.RegType & ", '" & ApConv(Sys.objSecurity.CompanyID) & "', " & Shipment.ShipmentID & ", " & OverPackedID & ", " & NumOverPacks & ", '" & SQLText(OverPackMarkings) & "')"
            ' On SQL Server the insert and the identity select run as one batch, with NOCOUNT set
            ' so that the identity is the batch's result. Other databases run the insert first and
            ' then query @@IDENTITY separately.
            If Sys.DBType = clsSystem.DBTypeType.SQLServer Then
               strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
            Else
               Sys.objCommonDB.ExecuteSQL(strSQL)
               strSQL = "SELECT @@IDENTITY As RowID"
            End If

            If Sys.objCommonDB.OpenArraySet(strSQL, xasTemp) Then
               If Not xasTemp.IsEmptySet Then
                  OverPackID = xasTemp.DefField("RowID").Value
               End If
            End If
         Else
            ' The inner join counts the ShipPackage rows that point at this overpack, including
            ' this package's saved row. If no rows point at it, the result is empty and nothing
            ' changes.
            strSQL = "SELECT ShipOverPack.OuterPackID, Count(ShipPackage.PackageID) As CountOfPackages FROM ShipOverPack INNER JOIN ShipPackage ON ShipPackage.OverPackID = ShipOverPack.OverPackID WHERE ShipOverPack.OverPackID = " & OverPackID & " GROUP BY ShipOverPack.OuterPackID"
            If Sys.objCommonDB.OpenArraySet(strSQL, xasTemp) Then

               If Not xasTemp.IsEmptySet Then
                  If xasTemp.DefField("OuterPackID").Value <> OverPackedID Then
                     If xasTemp.DefField("CountOfPackages").Value <= 1 Then
                        strSQL = "DELETE FROM ShipOverPack WHERE OverPackID = " & OverPackID
                        Sys.objCommonDB.ExecuteSQL(strSQL)
                     End If
                     strSQL = "INSERT INTO ShipOverPack (RegType, CompanyID, ShipmentID, OuterPackID, NumOverPacks, OverPackMarkings) VALUES (" & Shipment.RegType & ", '" & ApConv(Sys.objSecurity.CompanyID) & "', " & Shipment.ShipmentID & ", " & OverPackedID & ", " & NumOverPacks & ", '" & SQLText(OverPackMarkings) & "')"
                     If Sys.DBType = clsSystem.DBTypeType.SQLServer Then
                        strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
                     Else
                        Sys.objCommonDB.ExecuteSQL(strSQL)
                        strSQL = "SELECT @@IDENTITY As RowID"
                     End If
                     If Sys.objCommonDB.OpenArraySet(strSQL, xasTemp) Then
                        If Not xasTemp.IsEmptySet Then
                           OverPackID = xasTemp.DefField("RowID").Value
                        End If
                     End If
                  Else
                     strSQL = "UPDATE ShipOverPack SET NumOverPacks = " & NumOverPacks & ", OverPackMarkings = '" & SQLText(OverPackMarkings) & "' WHERE RegType = " & Shipment.RegType & " AND CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND OverPackID = " & OverPackID
                     Sys.objCommonDB.ExecuteSQL(strSQL)
                  End If
               End If
            End If
            xasTemp = Nothing
         End If
      ElseIf OverPackID > 0 Then
         ' The package has left its overpack. The ShipOverPack row is deleted when at most one
         ' package uses it, and the package's link is cleared either way.
         strSQL = "SELECT Count(ShipPackage.PackageID) As CountOfPackages FROM ShipOverPack INNER JOIN ShipPackage ON ShipPackage.OverPackID = ShipOverPack.OverPackID WHERE ShipOverPack.OverPackID = " & OverPackID & " GROUP BY ShipOverPack.OuterPackID"
         If Sys.objCommonDB.OpenArraySet(strSQL, xasTemp) Then
            If Not xasTemp.IsEmptySet Then
               If xasTemp.DefField("CountOfPackages").Value <= 1 Then
                  strSQL = "DELETE FROM ShipOverPack WHERE OverPackID = " & OverPackID
                  Sys.objCommonDB.ExecuteSQL(strSQL)
               End If
            End If
         End If
         OverPackID = 0
      End If

      ' A new package is inserted and gets its PackageID from the identity; an existing one is
      ' updated in place. Only the update path stores the GetUPSBuild text.
      If PackageID = 0 Then
         ' The QRequired column gets the computed blnAllowQRequired, and BoxType gets the possibly
         ' pluralised OuterPapers.
         strSQL = "INSERT INTO ShipPackage (CompanyID, ShipmentID, OuterQty, OuterPackID, Weight, NetWeight, RegType, GrossWeight, QRequired, OverPacked, OverPackID, OverPackedID, OverPackType, Ship17313, Ship1732, Expected, Boxtype, WeightType, NetWeightType, NumOverPacks, OverPackMarkings, ShowGrossWeight) VALUES ('" & ApConv(Sys.objSecurity.CompanyID) & "', " & Shipment.ShipmentID & ", " & OuterQty & ", " & OuterPackID & ", " & NCSQL(Weight) & ", " & NCSQL(NetWeight) & ", " & Shipment.RegType & ", " & NCSQL(GrossWeight) & ", " & IIf(blnAllowQRequired, 1, 0) & ", " & IIf(OverPacked, 1, 0) & ", " & OverPackID & ", " & OverPackedID & ", '" & SQLText(OverPackType) & "', " & IIf(Ship17313, 1, 0) & ", " & IIf(Ship1734, 1, 0) & ", " & IIf(Excepted, 1, 0) & ", '" & SQLText(OuterPapers) & "', '" & SQLText(WeightType) & "', '" & SQLText(NetWeightType) & "', " & NumOverPacks & ", '" & SQLText(OverPackMarkings) & "', " & IIf(ShowGrossWeight, 1, 0) & ")"
         If Sys.DBType = clsSystem.DBTypeType.SQLServer Then
            strSQL = "SET NOCOUNT ON " & strSQL & " SELECT @@IDENTITY As RowID"
         Else
            Sys.objCommonDB.ExecuteSQL(strSQL)
            strSQL = "SELECT @@IDENTITY As RowID"
         End If

         If Sys.objCommonDB.OpenArraySet(strSQL, xasPack) Then
            If Not xasPack.IsEmptySet Then
               PackageID = xasPack.DefField("RowID").Value
            End If
         End If
      Else
         strUPSBuild = GetUPSBuild()
         strSQL = "UPDATE ShipPackage SET OuterQty = " & OuterQty & ", OuterPackID = " & OuterPackID & ", Weight = " & NCSQL(Weight) & ", "
         strSQL1 = "NetWeight = " & NCSQL(NetWeight) & ", RegType = " & Shipment.RegType & ", OverPackID = " & OverPackID & ", "
         strSQL2 = "GrossWeight = " & NCSQL(GrossWeight) & ", UPSBuild = '" & SQLText(strUPSBuild) & "', QRequired = " & IIf(blnAllowQRequired, 1, 0) & ", "
         strSQL3 = "OverPacked = " & IIf(OverPacked, 1, 0) & ", OverPackedID = " & OverPackedID & ", OverPackType = '" & SQLText(OverPackType) & "', "
         strSQL4 = "Ship17313 = " & IIf(Ship17313, 1, 0) & ", Ship1732 = " & IIf(Ship1734, 1, 0) & ", Expected = " & IIf(Excepted, 1, 0) & ", "
         strSQL5 = "BoxType = '" & SQLText(OuterPapers) & "', WeightType = '" & SQLText(WeightType) & "', NetWeightType = '" & SQLText(NetWeightType) & "', NumOverPacks = " & NumOverPacks & ", "
         strSQL6 = "OverPackMarkings = '" & SQLText(OverPackMarkings) & "', ShowGrossWeight = " & IIf(ShowGrossWeight, 1, 0) & " "
         strSQL = strSQL & strSQL1 & strSQL2 & strSQL3 & strSQL4 & strSQL5 & strSQL6 & "WHERE PackageID = " & PackageID

         Sys.objCommonDB.ExecuteSQL(strSQL)
      End If

      ' Runs after the insert, so PackageID is the real key. Every chemical of the package, and
      ' the shipment's LastOuterPackID, take the current outer packaging.
      strSQL = "UPDATE ShipChemical SET OuterPackID = " & OuterPackID & " WHERE PackageID = " & PackageID
      Sys.objCommonDB.ExecuteSQL(strSQL)

      strSQL = "UPDATE Shipments SET LastOuterPackID = " & OuterPackID & " WHERE ShipmentID = " & Shipment.ShipmentID
      Sys.objCommonDB.ExecuteSQL(strSQL)

      If OverPacked Then
         ' In modes 6, 7 and 8, and for ModeID 304 or 305, every other package of the shipment is
         ' moved into this package's overpack with the same count and markings.
         If Shipment.ModeNum = 6 Or Shipment.ModeNum = 7 Or Shipment.ModeNum = 8 Or Shipment.ModeID = 304 Or Shipment.ModeID = 305 Then
            strSQL = "SELECT PackageID FROM ShipPackage WHERE ShipmentID = " & Shipment.ShipmentID & " AND PackageID <> " & PackageID
            If Sys.objCommonDB.OpenArraySet(strSQL, xasPack) Then
               If xasPack.ArrayCount >= 0 Then
                  xasPack.MoveFirst()
                  Do Until xasPack.EOF

                     ' OverPackQty comes from GetOverPackQty for the current OverPackID and is
                     ' called once per package.
                     strSQL = "UPDATE ShipPackage SET OverPackID = " & OverPackID & ", OverPacked = 1, OverPackedID = " & OverPackedID & ", " & "NumOverPacks = " & NumOverPacks & ", OverPackMarkings = '" & SQLText(OverPackMarkings) & "', OverPackQty = '" & GetOverPackQty(Sys, OverPackID) & "' " & "WHERE PackageID = " & xasPack.DefField("PackageID").Value
                     Sys.objCommonDB.ExecuteSQL(strSQL)

                     xasPack.MoveNext()

                  Loop

               End If

            End If

         End If

      End If
      ' Writes a snapshot of the values just saved, with the current time and user, to the audit
      ' table on every save that passed the edit check.
      strSQL = "INSERT INTO ShipPackage_audit (PackageID, ACTIVITYDATE_audit, USERCODE_audit, CompanyID, ShipmentID, OuterQty, OuterPackID, Weight, NetWeight, RegType, GrossWeight, QRequired, OverPacked, OverPackID, OverPackedID, OverPackType, Ship17313, Ship1732, Expected, Boxtype, WeightType, NetWeightType, NumOverPacks, OverPackMarkings, ShowGrossWeight) VALUES (" & PackageID & ", " & SQLDate(Sys.DBType, Now(), Now()) & ", '" & SQLText(Sys.objSecurity.UserID) & "', '" & ApConv(Sys.objSecurity.CompanyID) & "', " & Shipment.ShipmentID & ", " & OuterQty & ", " & OuterPackID & ", " & NCSQL(Weight) & ", " & NCSQL(NetWeight) & ", " & Shipment.RegType & ", " & NCSQL(GrossWeight) & ", " & IIf(blnAllowQRequired, 1, 0) & ", " & IIf(OverPacked, 1, 0) & ", " & OverPackID & ", " & OverPackedID & ", '" & SQLText(OverPackType) & "', " & IIf(Ship17313, 1, 0) & ", " & IIf(Ship1734, 1, 0) & ", " & IIf(Excepted, 1, 0) & ", '" & SQLText(OuterPapers) & "', '" & SQLText(WeightType) & "', '" & SQLText(NetWeightType) & "', " & NumOverPacks & ", '" & SQLText(OverPackMarkings) & "', " & IIf(ShowGrossWeight, 1, 0) & ")"
      Sys.objCommonDB.ExecuteSQL(strSQL)

      If OverPacked Then
         ' Brings every package sharing the overpack, for this company and regulation type, up to
         ' the same count, markings and OverPackQty.
         strSQL = "UPDATE ShipPackage SET NumOverPacks = " & NumOverPacks & ", OverPackMarkings = '" & SQLText(OverPackMarkings) & "', OverPackQty = '" & GetOverPackQty(Sys, OverPackID) & "' WHERE RegType = " & Shipment.RegType & " AND CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND OverPackID = " & OverPackID
         Sys.objCommonDB.ExecuteSQL(strSQL)

      End If

   End Sub


   'New Rule added sending Proper Shipping name to UPS Field for Limited lty and RQ Substance change Proper Name
   Public Function GetUPSBuild() As String
      ' Builds a comma-separated list of label texts. A text is skipped if the list already
      ' contains it anywhere, even inside a longer text. Order: the 173.13 or 173.4 statement,
      ' paper labels 1 to 4 (all rows for label 1 before label 2, and so on), radioactive labels,
      ' limited-quantity marks and DOTE8249, consumer descriptions, explosive IDs.
      Dim strSQL As String
      Dim xasTemp As Arrayset
      Dim strPaperLabel As String

      xasTemp = Nothing

      strPaperLabel = ""

      ' Only for regulation type 1 in mode 8; the 173.13 statement wins when both flags are set.
      ' Each statement ends with ", " like every other part, so the final trim works.
      If Shipment.RegType = 1 And Shipment.ModeNum = 8 Then
         If Ship17313 Then
            strPaperLabel = "This Package conforms to 49 CFR 173.13, "
         ElseIf Ship1734 Then
            strPaperLabel = "This Package conforms to 49 CFR 173.4 for domestic highway or rail transport only, "
         End If

      End If

      strSQL = "SELECT Class, UPSPaperLabel1, UPSPaperLabel2, UPSPaperLabel3, UPSPaperLabel4, LTDQTY, ConsumerDesc, ExplosiveID, RadioLabelType FROM ShipChemical WHERE PackageID = " & CStr(PackageID)

      If Sys.objCommonDB.OpenArraySet(strSQL, xasTemp) Then
         With xasTemp
            If Not .IsEmptySet Then
               If Not LabelsExempt Then
                  ' Paper Label 1
                  .MoveFirst()
                  ' Each loop rewinds to the first row because the loop before it left the set at
                  ' EOF.
                  Do Until .EOF
                     If Len(Trim(.DefField("UPSPaperLabel1").Value)) > 0 And InStr(strPaperLabel, .DefField("UPSPaperLabel1").Value) = 0 Then
                        strPaperLabel = strPaperLabel & IIf(Len(Trim(.DefField("UPSPaperLabel1").Value)) > 0, .DefField("UPSPaperLabel1").Value & ", ", "")
                     End If
                     .MoveNext()
                  Loop

                  ' Paper Label 2
                  .MoveFirst()
                  Do Until .EOF
                     If Len(Trim(.DefField("UPSPaperLabel2").Value)) > 0 And InStr(strPaperLabel, .DefField("UPSPaperLabel2").Value) = 0 Then
                        strPaperLabel = strPaperLabel & IIf(Len(Trim(.DefField("UPSPaperLabel2").Value)) > 0, .DefField("UPSPaperLabel2").Value & ", ", "")
                     End If
                     .MoveNext()
                  Loop

                  ' Paper Label 3
                  .MoveFirst()
                  Do Until .EOF
                     If Len(Trim(.DefField("UPSPaperLabel3").Value)) > 0 And InStr(strPaperLabel, .DefField("UPSPaperLabel3").Value) = 0 Then
                        strPaperLabel = strPaperLabel & IIf(Len(Trim(.DefField("UPSPaperLabel3").Value)) > 0, .DefField("UPSPaperLabel3").Value & ", ", "")
                     End If
                     .MoveNext()
                  Loop

                  ' Paper Label 4
                  .MoveFirst()
                  Do Until .EOF
                     If Len(Trim(.DefField("UPSPaperLabel4").Value)) > 0 And InStr(strPaperLabel, .DefField("UPSPaperLabel4").Value) = 0 Then
                        strPaperLabel = strPaperLabel & IIf(Len(Trim(.DefField("UPSPaperLabel4").Value)) > 0, .DefField("UPSPaperLabel4").Value & ", ", "")
                     End If
                     .MoveNext()
                  Loop

                  ' Radio label
                  .MoveFirst()
                  Do Until .EOF
                     ' Only class 7 rows contribute a radioactive label type.
                     If .DefField("Class").Value = "7" And Len(Trim(.DefField("RadioLabelType").Value)) > 0 And InStr(strPaperLabel, .DefField("RadioLabelType").Value) = 0 Then
                        strPaperLabel = strPaperLabel & IIf(Len(Trim(.DefField("RadioLabelType").Value)) > 0, .DefField("RadioLabelType").Value & ", ", "")
                     End If
                     .MoveNext()
                  Loop
               End If
               ' Packages flagged 173.13 or 173.4 get no limited-quantity mark, no DOTE8249 text
               ' and no consumer description.
               If Not Ship17313 And Not Ship1734 Then
                  If Not Shipment.ModeNum = 6 And Not Shipment.ModeNum = 7 Then

                     ' Ltd qty
                     .MoveFirst()
                     Do Until .EOF
                        ' Example: rows with UPSPaperLabel1 "Flammable Liquid" and LTDQTY "LTD
                        ' QTY" give "Flammable Liquid, LTD QTY, " at this point; a second LTD QTY
                        ' row adds nothing.
                        If Len(Trim(.DefField("LTDQTY").Value)) > 0 And (Shipment.CompanyLTDQTY Or Shipment.ModeNum <> 6) And _
                              InStr(strPaperLabel, .DefField("LTDQTY").Value) = 0 Then
                           strPaperLabel = strPaperLabel & IIf(Len(Trim(.DefField("LTDQTY").Value)) > 0, .DefField("LTDQTY").Value & ", ", "")
                        End If
                        .MoveNext()
                     Loop
                     If Len(Trim(DOTE8249)) > 0 And InStr(strPaperLabel, DOTE8249) = 0 Then
                        strPaperLabel = strPaperLabel & IIf(Len(Trim(DOTE8249)) > 0, DOTE8249 & ", ", "")
                     End If
                  End If

                  ' Consumer Desc
                  .MoveFirst()
                  Do Until .EOF
                     If Len(Trim(.DefField("ConsumerDesc").Value)) > 0 And InStr(strPaperLabel, .DefField("ConsumerDesc").Value) = 0 Then
                        strPaperLabel = strPaperLabel & IIf(Len(Trim(.DefField("ConsumerDesc").Value)) > 0, .DefField("ConsumerDesc").Value & ", ", "")
                     End If
                     .MoveNext()
                  Loop
               End If

               ' Explosive ID
               If Not Shipment.ModeNum = 6 And Not Shipment.ModeNum = 7 Then
                  ' Explosive IDs are added regardless of the 173 flags and the label exemption,
                  ' but not in modes 6 and 7.
                  .MoveFirst()
                  Do Until .EOF
                     If Len(Trim(.DefField("ExplosiveID").Value)) > 0 And InStr(strPaperLabel, .DefField("ExplosiveID").Value) = 0 Then
                        strPaperLabel = strPaperLabel & IIf(Len(Trim(.DefField("ExplosiveID").Value)) > 0, .DefField("ExplosiveID").Value & ", ", "")
                     End If
                     .MoveNext()
                  Loop
               End If
            End If
         End With
      End If
      ' Removes the trailing ", " left by the last part, so "Flammable Liquid, LTD QTY, " becomes
      ' "Flammable Liquid, LTD QTY". An empty list stays empty.
      If Len(Trim(strPaperLabel)) > 0 Then
         strPaperLabel = Left(strPaperLabel, Len(strPaperLabel) - 2)
      End If

      GetUPSBuild = strPaperLabel

   End Function


   ''' <summary>
   ''' Doubles each single quote so the text can sit inside a single-quoted SQL literal: it's
   ''' becomes it''s. Numeric values in this class are concatenated without it.
   ''' </summary>
   Private Function SQLText(ByVal Value As String) As String
      SQLText = Replace(Value, "'", "''")
   End Function


   ''' <summary>
   ''' Plain wrapper over m_lngPackageID; unlike the two ID properties below, setting it runs no
   ''' query.
   ''' </summary>
   Public Property PackageID() As Long
      Get
         PackageID = m_lngPackageID

      End Get
      Set(ByVal Value As Long)
         m_lngPackageID = Value

      End Set
   End Property

   Public Property OuterPackID() As Long
      Get
         OuterPackID = m_lngOuterPackID

      End Get
      Set(ByVal Value As Long)
         ' Looks up the packaging for this company and Shipment.RegType. The ID and the packaging
         ' fields are replaced only when a row is found. If the row is missing or the query fails,
         ' the previous ID and fields remain, so reading the property back can return an older
         ' value than the one assigned.
         Dim strSQL As String
         Dim xasTemp As Arrayset

         xasTemp = Nothing

         strSQL = "SELECT * FROM OuterPackaging WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND RegType = " & Shipment.RegType & " AND OuterPackID = " & Value
         If Sys.objCommonDB.OpenArraySet(strSQL, xasTemp) Then
            With xasTemp
               If Not .IsEmptySet Then
                  m_lngOuterPackID = Value
                  Description = .DefField("Description").Value
                  LabelsExempt = (.DefField("LabelsExempt").Value <> 0)
                  FormType = .DefField("FormType").Value
                  OuterPack = .DefField("OuterPack").Value
                  OuterPapers = .DefField("OuterPapers").Value
                  OuterType = .DefField("CFRCode").Value
                  OuterpackType = .DefField("OuterpackType").Value
                  UPSApproved = (.DefField("UPSApproved").Value <> 0)
                  VRated = (.DefField("VRated").Value <> 0)
                  ' MaxPackWeight comes from the OuterPackaging column named weight.
                  MaxPackWeight = .DefField("weight").Value
                  DOTESPEC = (.DefField("DOTESPEC").Value <> 0)
                  UNSpecBox = (.DefField("UNSpecBox").Value <> 0)
               End If
            End With
         End If

      End Set
   End Property


   Public Property OverPackedID() As Long
      Get
         OverPackedID = m_lngOverPackedID

      End Get
      Set(ByVal Value As Long)
         ' Same rule as OuterPackID: the ID and OverPackedPapers change only when a matching
         ' OuterPackaging row exists.
         Dim strSQL As String
         Dim xasTemp As Arrayset

         xasTemp = Nothing

         strSQL = "SELECT OuterPapers FROM OuterPackaging WHERE CompanyID = '" & ApConv(Sys.objSecurity.CompanyID) & "' AND RegType = " & Shipment.RegType & " AND OuterPackID = " & Value
         If Sys.objCommonDB.OpenArraySet(strSQL, xasTemp) Then
            With xasTemp
               If Not .IsEmptySet Then
                  m_lngOverPackedID = Value
                  OverPackedPapers = .DefField("OuterPapers").Value

               End If
            End With
         End If
      End Set
   End Property

End Class
