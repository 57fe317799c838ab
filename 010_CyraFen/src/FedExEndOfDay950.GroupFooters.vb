' Fills and sizes the report's group footers as each group is laid out. Format handlers set footer
' text and either let a footer grow or collapse it to zero height. BeforePrint handlers then
' stretch each footer's vertical lines to its final height. Only the Q-value footer reads the
' database, summing QValue for the current package.
Imports CommonSystem
Imports CommonDBLayer

Partial Public Class FedExEndOfDay950
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub grpFooter_QValue_Format(sender As Object, e As EventArgs) Handles grpFooter_QValue.Format
        Dim sql As String, oArr As Arrayset
        'Set Q-value
        Dim bHide As Boolean

        oArr = Nothing
        ' Sums QValue over every PrintPaperWork row whose PackageID matches the package in
        ' txtQPackageID.
        sql = "SELECT Sum(QValue) As SumOfQValue FROM PrintPaperWork WHERE PackageID = " & Utility.NC(txtQPackageID.Value)

        If Sys.objCommonDB.OpenArraySet(sql, oArr) Then
            ' If the query fails or returns no row, txtQValue keeps whatever text it already had.
            If Not oArr.IsEmptySet Then
                ' Adds 0.05 and caps at 1.0, otherwise rounds to one decimal: a sum of 0.42
                ' becomes 0.47, shown as 0.5, while 0.96 becomes 1.01 and shows "1.0".
                If Utility.NC(oArr.DefField("SumOfQValue").Value(-1)) + 0.05 > 1.0 Then
                    txtQValue.Text = "1.0"
                Else
                    txtQValue.Text = System.Math.Round(oArr.DefField("SumOfQValue").Value(-1) + 0.05, 1)
                End If
            End If
        End If

        ' Starts hidden, so the footer shows only for a registration type of 2 with no "OverPack
        ' Used" overpack type and a nonzero required value.
        bHide = True
        If Utility.NC(txtQRegType.Value) = 2 Then
            bHide = (Utility.CC(txtQOverPackType.Value) = "OverPack Used") Or Utility.NC(txtQRequired.Value) = 0

        End If

        If Not bHide Then
            Me.grpFooter_QValue.CanGrow = True
        Else
            Me.grpFooter_QValue.CanGrow = False
            Me.grpFooter_QValue.Height = 0.0F
        End If

    End Sub
    Private Sub grpFooter_OverPackID_BeforePrint(sender As Object, e As EventArgs) Handles grpFooter_OverPackID.BeforePrint
        ' Each line runs from the top of the footer to its final height, so the column rules reach
        ' the bottom even after the footer has grown.
        Line39.Y1 = 0 : Line39.Y2 = grpFooter_OverPackID.Height
        Line40.Y1 = 0 : Line40.Y2 = grpFooter_OverPackID.Height
        Line45.Y1 = 0 : Line45.Y2 = grpFooter_OverPackID.Height
        Line46.Y1 = 0 : Line46.Y2 = grpFooter_OverPackID.Height
        Line47.Y1 = 0 : Line47.Y2 = grpFooter_OverPackID.Height
        Line48.Y1 = 0 : Line48.Y2 = grpFooter_OverPackID.Height
        Line49.Y1 = 0 : Line49.Y2 = grpFooter_OverPackID.Height
        Line50.Y1 = 0 : Line50.Y2 = grpFooter_OverPackID.Height
        Line52.Y1 = 0 : Line52.Y2 = grpFooter_OverPackID.Height
        Line59.Y1 = 0 : Line59.Y2 = grpFooter_OverPackID.Height
    End Sub


    Private Sub grpFooter_OverPackID_Format(sender As Object, e As EventArgs) Handles grpFooter_OverPackID.Format
        Dim strOverPackType As String

        strOverPackType = "Overpack Used"
        '*** Add the x 1 2 ect...        
        If Utility.NC(txtNumOverPacks.Value) > 1 Then
            strOverPackType = strOverPackType & " x " & Utility.NC(txtNumOverPacks.Value)
        End If

        txtNumOverPacks.Text = strOverPackType

        ' The footer collapses unless the overpack ID value is above 1.
        If Utility.NC(txtOverPackID.Value) > 1 Then
            Me.grpFooter_OverPackID.CanGrow = True
        Else
            Me.grpFooter_OverPackID.CanGrow = False
            Me.grpFooter_OverPackID.Height = 0.0F
        End If
    End Sub

    Private Sub grpFooter_ShipmentID_Format(sender As Object, e As EventArgs) Handles grpFooter_ShipmentID.Format
        ' Resets the footer to the same thin height for every shipment.
        grpFooter_ShipmentID.Height = 0.02
    End Sub


    Private Sub grpFooter_PackageID_BeforePrint(sender As Object, e As EventArgs) Handles grpFooter_PackageID.BeforePrint
        Line60.Y1 = 0 : Line60.Y2 = grpFooter_PackageID.Height
        Line61.Y1 = 0 : Line61.Y2 = grpFooter_PackageID.Height
        Line62.Y1 = 0 : Line62.Y2 = grpFooter_PackageID.Height
        Line63.Y1 = 0 : Line63.Y2 = grpFooter_PackageID.Height
        Line64.Y1 = 0 : Line64.Y2 = grpFooter_PackageID.Height
        Line65.Y1 = 0 : Line65.Y2 = grpFooter_PackageID.Height
        Line66.Y1 = 0 : Line66.Y2 = grpFooter_PackageID.Height
        Line71.Y1 = 0 : Line71.Y2 = grpFooter_PackageID.Height
        Line73.Y1 = 0 : Line73.Y2 = grpFooter_PackageID.Height
        Line75.Y1 = 0 : Line75.Y2 = grpFooter_PackageID.Height
    End Sub


    Private Sub grpFooter_PackageID_Format(sender As Object, e As EventArgs) Handles grpFooter_PackageID.Format
        ' Carriage returns become spaces, so the overpack type prints on one line.
        txtOverPackType.Text = Replace(Utility.CC(txtOverPackType.Value), Chr(13), " ")

        ' The package footer shows only when the shipment count is above 1.
        If Utility.NC(txtShipmentCount.Value) > 1 Then
            Me.grpFooter_PackageID.CanGrow = True
        Else
            Me.grpFooter_PackageID.CanGrow = False
            Me.grpFooter_PackageID.Height = 0.0F
        End If

    End Sub

End Class
