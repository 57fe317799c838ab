' Lets the user choose which packages of a shipment go into one overpack. Loading lists the
' shipment's packages that are either not overpacked or already in OverPackID. Packages in this
' overpack start checked. OK first checks every chemical of each checked package against the other
' checked packages. In one transaction it then rebuilds the overpack's membership, deletes the
' shipment's overpacks that are now empty, and stores the overpack quantity. After that it reloads
' and re-saves the shipment and each checked package with its chemicals. The caller must set all
' public fields before showing the form.
Option Strict Off
Option Explicit On
Imports CommonSystem
Imports CommonDBLayer
Public Class frmSelectPackage
	Inherits System.Windows.Forms.Form
	
	Public Sys As clsSystem
	''' <summary>
	''' This is only used to filter the Hazmat lookup that labels each package.
	''' </summary>
	Public RegType As Long
	Public ShipmentID As Long
	''' <summary>
	''' This is the overpack being edited. Its packages are prechecked on load and released on OK
	''' before the checked packages are assigned again.
	''' </summary>
	Public OverPackID As Long
	''' <summary>
	''' This is written to each checked package's OverPackedID column.
	''' </summary>
	Public OuterPackID As Long
	Public NumOverPacks As Integer
	''' <summary>
	''' Single quotes are doubled before this is embedded in SQL.
	''' </summary>
	Public OverPackMarkings As String
	
	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
		Dim whatever As clsChemical
		
		Dim rs As Arrayset
		
		Dim sql As String
		
		Dim tempVal As Integer
		Dim tempVal1 As Integer
		Dim tempVal2 As Integer
		Dim PackageID As Long
		
		Dim item As ListViewItem
		Dim Shipment As clsShipment
		Dim Package As clsPackage
		
		' The compatibility check runs before the transaction opens, so a rejection leaves the
		' database untouched.
		If Not OK2ShipWithOtherPackages() Then
			Exit Sub
		End If
    
    Call Sys.objCommonDB.BeginTrans()
    
    'Create overpack for the package!
    sql = "UPDATE ShipPackage " & _
          "SET OverPackID = 0, " & _
           "OverPacked = 0, " & _
           "OverPackedID = 0, " & _
           "NumOverPacks = 0, " & _
           "OverPackMarkings = '' " & _
          "WHERE OverPackID = " & CStr(OverPackID)
    ' Every package now in this overpack is released first. Unchecked packages therefore drop out,
    ' and checked ones are put back by the loop below.
    Call Sys.objCommonDB.ExecuteSQL(sql)
    
    ' When nothing is checked this is -1, so the loop never runs and the overpack is left empty.
    ' The cleanup below then deletes it.
    tempVal = lstPackages.CheckedItems.Count - 1
    For tempVal1 = 0 To tempVal
      item = lstPackages.CheckedItems.Item(tempVal1)
      sql = "UPDATE ShipPackage " & _
            "SET OverPackID = " & OverPackID & ", " & _
             "OverPacked = 1, " & _
             "OverPackedID = " & CStr(OuterPackID) & ", " & _
             "NumOverPacks = " & CStr(NumOverPacks) & ", " & _
             "OverPackMarkings = '" & Replace(OverPackMarkings, "'", "''") & "' " & _
            "WHERE PackageID = " & item.Tag
      Call Sys.objCommonDB.ExecuteSQL(sql)
    Next tempVal1
    
    ' Delete overpacks that no longer hold any packages
    sql = "SELECT ShipOverPack.OverPackID, " & _
                 "Count(ShipPackage.PackageID) As CountOfPackages " & _
          "FROM ShipOverPack " & _
           "LEFT JOIN ShipPackage " & _
           "ON ShipPackage.OverPackID = ShipOverPack.OverPackID " & _
          "WHERE ShipOverPack.ShipmentID = " & CStr(ShipmentID) & " " & _
          "GROUP BY ShipOverPack.OverPackID"
    ' The LEFT JOIN keeps overpacks that have no packages. Count skips the NULL PackageID, so such
    ' an overpack reports 0 and is deleted. For example, if two packages were moved out of an
    ' overpack, its count drops to 0 and its ShipOverPack row goes.
    If Sys.objCommonDB.OpenArraySet(sql, rs) = True Then
      With rs
        If Not .IsEmptySet Then
          .MoveFirst()
          Do While Not .EOF
            If .Fields("CountOfPackages").Value = 0 Then
              sql = "DELETE FROM ShipOverPack WHERE OverPackID = " & .Fields("OverPackID").Value
              Call Sys.objCommonDB.ExecuteSQL(sql)
            End If
            .MoveNext()
          Loop
        End If
      End With
    End If
    
    
    ' The quantity comes from OverPackID alone and is written to every package in that overpack,
    ' including ones that were checked before.
    sql = "UPDATE ShipPackage " & _
          "SET OverPackQty = '" & HazShipperCommon.GetOverPackQty(Sys, OverPackID) & "' " & _
          "WHERE OverPackID = " & CStr(OverPackID)
    Call Sys.objCommonDB.ExecuteSQL(sql)
    
    Call Sys.objCommonDB.CommitTrans()
    rs = Nothing
    
    ' This starts after the commit. The shipment and each checked package and chemical are loaded
    ' and saved back, so their save logic runs with the committed overpack values.
    Shipment = New clsShipment
    Shipment.Sys = Sys
    Shipment.ShipmentID = ShipmentID
    Call Shipment.LoadShipment()
    
    tempVal2 = lstPackages.CheckedItems.Count - 1
    tempVal = lstPackages.CheckedItems.Count - 1
    For tempVal1 = 0 To tempVal
      item = lstPackages.CheckedItems.Item(tempVal1)
      PackageID = item.Tag
      
      Package = New clsPackage
      Package.Sys = Sys
      Package.Shipment = Shipment
      Package.PackageID = PackageID
      Call Package.LoadPackage()
      
      sql = "SELECT ChemicalID " & _
            "FROM ShipChemical " & _
            "WHERE PackageID = " & PackageID
      If Sys.objCommonDB.OpenArraySet(sql, rs) = True Then
        If Not rs.IsEmptySet Then
          With rs
            .MoveFirst()
            Do While Not .EOF
              whatever = New clsChemical
              whatever.Sys = Sys
              whatever.Shipment = Shipment
              whatever.Package = Package
              whatever.ChemicalID = .Fields("ChemicalID").Value
              Call whatever.LoadChemical()
              Call whatever.SaveChemical()
              
              .MoveNext()
            Loop
          End With
        End If
      End If
      ' A package is saved only after all of its chemicals are saved. The shipment is saved last,
      ' after every package.
      Call Package.SavePackage()
    Next tempVal1
    
    Call Shipment.SaveShipment()
    Me.Close()
  End Sub
	
	Private Function OK2ShipWithOtherPackages() As Boolean
		Dim item As ListViewItem
		Dim rs As Arrayset = Nothing
		
		Dim whatever As clsChemical
    Dim strMsg As String
		Dim Shipment As clsShipment
		Dim Package As clsPackage
		Dim sql As String
		
		Dim tempVal As Integer
		Dim tempVal1 As Integer
		Dim i As Integer
		Dim tempVal2 As Integer
		Dim PackageID As Long
		' The result defaults to True and becomes False only when a pairwise check fails.
		OK2ShipWithOtherPackages = True
		
    strMsg = ""
    Shipment = New clsShipment
    Shipment.Sys = Sys
    Shipment.ShipmentID = ShipmentID

    Call Shipment.LoadShipment()

    ' This is the bound for the inner loop over the same checked items. Each chemical is therefore
    ' compared against every other checked package. For example, with packages A and B checked,
    ' A's chemicals are checked against B and B's chemicals against A.
    tempVal = lstPackages.CheckedItems.Count - 1
    tempVal2 = lstPackages.CheckedItems.Count - 1
    For tempVal1 = 0 To tempVal2
      item = lstPackages.CheckedItems.Item(tempVal1)
      PackageID = item.Tag

      Package = New clsPackage
      Package.Sys = Sys
      Package.Shipment = Shipment
      Package.PackageID = PackageID
      Call Package.LoadPackage()

      sql = "SELECT ChemicalID " & _
            "FROM ShipChemical " & _
            "WHERE PackageID = " & CStr(PackageID)
      If Sys.objCommonDB.OpenArraySet(sql, rs) = True Then
        If Not rs.IsEmptySet() Then
          With rs
            .MoveFirst()
            Do While Not .EOF
              whatever = New clsChemical
              whatever.Sys = Sys
              whatever.Shipment = Shipment
              whatever.Package = Package
              whatever.ChemicalID = .Fields("ChemicalID").Value
              Call whatever.LoadChemical()

              For i = 0 To tempVal
                item = lstPackages.CheckedItems.Item(i)
                ' This skips the package the chemical belongs to. Because Option Strict is Off,
                ' the Object Tag can be compared directly with the Long.
                If item.Tag <> PackageID Then
                  ' The first failing pair shows strMsg as a critical message and returns False at
                  ' once, so later chemicals are not checked.
                  If HazShipperCommon.OK2ShipChemicalWithOtherChemicals(Sys, strMsg, Shipment, whatever, item.Tag, True) = False Then
                    Call MsgBox(strMsg, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Haz-Shipper")
                    OK2ShipWithOtherPackages = False
                    Exit Function
                  End If
                End If
              Next i

              .MoveNext()
            Loop
          End With
        End If
      End If
    Next tempVal1
    
    ' If every check passes but strMsg holds text, it is shown only as a warning and the result
    ' stays True.
    If Len(Trim(strMsg)) > 0 Then
      Call MsgBox(strMsg, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Haz-Shipper")
    End If

  End Function

  Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim sql As String
    Dim PackageRS, rs As Arrayset
    Dim nuItem As ListViewItem

    PackageRS = Nothing
    rs = Nothing

    ' The list is cleared first so it only ever shows the current query's packages.
    lstPackages.Items.Clear()
    ' The subquery picks the HazmatID of each package's lowest ChemicalID, so a label describes
    ' only that one chemical. The inner join lists only packages that have an OuterPackaging row
    ' matching on pack, RegType and CompanyID.
    sql = "SELECT ShipPackage.PackageID, " & _
                 "ShipPackage.OuterQty, " & _
                 "OuterPackaging.OuterPack, " & _
                 "ShipPackage.Weight, " & _
                 "ShipPackage.WeightType, " & _
                 "ShipPackage.OverPackID, " & _
                 "(SELECT TOP 1 ShipChemical.HazmatID " & _
                  "FROM ShipChemical " & _
                  "WHERE ShipChemical.PackageID = ShipPackage.PackageID " & _
                  "ORDER BY ShipChemical.ChemicalID) " & _
                 "AS HazmatID " & _
          "FROM ShipPackage " & _
           "INNER JOIN OuterPackaging " & _
             "ON ShipPackage.OuterPackID = OuterPackaging.OuterPackID " & _
             "AND ShipPackage.RegType = OuterPackaging.RegType " & _
             "AND ShipPackage.CompanyID = OuterPackaging.CompanyID " & _
          "WHERE ShipPackage.ShipmentID = " & _
           ShipmentID & " " & _
           "AND (ShipPackage.OverPacked = 0 " & _
             "OR ShipPackage.OverPackID = " & _
             OverPackID & ") " & _
          "ORDER BY OuterPackaging.OuterPack"

    If Sys.objCommonDB.OpenArraySet(sql, PackageRS) = True Then
      If Not PackageRS.IsEmptySet Then
        With PackageRS
          .MoveFirst()
          Do While Not .EOF
            nuItem = New ListViewItem
            nuItem.Text = .Fields("OuterQty").Value & " " & _
                          .Fields("OuterPack").Value & " " & _
                          .Fields("Weight").Value & " " & _
                          .Fields("WeightType").Value
            sql = "SELECT UNNum, " & _
                         "Material, " & _
                         "Class As ClassDOT, " & _
                         "PKGroup " & _
                  "FROM Hazmat " & _
                  "WHERE RegType = " & RegType & " " & _
                   "AND HazmatID = " & .Fields("HazmatID").Value
            ' Hazmat details come through objHazCommonDB rather than objCommonDB. When no row
            ' matches, the label keeps just quantity, packaging and weight.
            If Sys.objHazCommonDB.OpenArraySet(sql, rs) = True Then
              If Not rs.IsEmptySet() Then
                With nuItem
                  .Text = .Text & _
                          " (" & rs.Fields("UNNum").Value & _
                          Utility.AC(rs.Fields("Material").Value) & _
                          Utility.AC(rs.Fields("ClassDOT").Value) & _
                          Utility.AC(rs.Fields("PKGroup").Value) & _
                          ")"
                End With
              End If
            End If
            ' The PackageID kept here is what cmdOK_Click and OK2ShipWithOtherPackages read back
            ' from the checked items.
            nuItem.Tag = .Fields("PackageID").Value
            ' The item is prechecked only when the package already belongs to the overpack being
            ' edited.
            nuItem.Checked = (.Fields("OverPackID").Value = OverPackID)
            Call lstPackages.Items.Add(nuItem)
            .MoveNext()
          Loop
        End With
      End If
    End If

  End Sub
End Class
