' Handles the layout events of an ActiveReports section report: one detail section and four group
' footers. Each BeforePrint handler stretches its section's vertical rule lines from the top edge
' to the section's current height, so column borders stay joined when a section grows. The Format
' handlers decide whether a footer is shown; to hide one, they turn off CanGrow and set its Height
' to 0. ActiveReports raises Format before BeforePrint for a section, so the lines are sized to
' whatever height Format left, including 0. The Q value footer also reads a summed value from the
' PrintPaperWork table through Sys.objCommonDB.
Imports CommonSystem
Imports CommonDBLayer

Partial Public Class UPSEndOfDay
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Gives each column rule in Section7 a start at the top edge and an end at the bottom edge, so
    ''' every rule spans the full section.
    ''' </summary>
    Private Sub Section7_BeforePrint(sender As Object, e As EventArgs) Handles Section7.BeforePrint

        Line17.Y1 = 0
        Line2Section7.Y1 = 0
        Line6Section7.Y1 = 0
        Line7Section7.Y1 = 0
        Line9Section7.Y1 = 0
        Line10Section7.Y1 = 0
        Line11Section7.Y1 = 0
        Line12Section7.Y1 = 0
        Line13Section7.Y1 = 0
        Line14Section7.Y1 = 0
        Line15Section7.Y1 = 0
        Line16Section7.Y1 = 0
        Line3Section7.Y1 = 0
        Line18.Y1 = 0
        Line54.Y1 = 0
        Line55.Y1 = 0
        Line77.Y1 = 0

        ' Height is read here, after Format has run, so it includes any growth from multi-line
        ' text in the section.
        Line17.Y2 = Section7.Height
        Line2Section7.Y2 = Section7.Height
        Line6Section7.Y2 = Section7.Height
        Line7Section7.Y2 = Section7.Height
        Line9Section7.Y2 = Section7.Height
        Line10Section7.Y2 = Section7.Height
        Line11Section7.Y2 = Section7.Height
        Line12Section7.Y2 = Section7.Height
        Line13Section7.Y2 = Section7.Height
        Line14Section7.Y2 = Section7.Height
        Line15Section7.Y2 = Section7.Height
        Line16Section7.Y2 = Section7.Height
        Line3Section7.Y2 = Section7.Height
        Line18.Y2 = Section7.Height
        Line54.Y2 = Section7.Height
        Line55.Y2 = Section7.Height
        Line77.Y2 = Section7.Height

    End Sub

    ''' <summary>
    ''' Sizes the Q value footer's rules the same way; when Format has collapsed the footer to 0,
    ''' every line becomes zero-length.
    ''' </summary>
    Private Sub grpFooter_QValue_BeforePrint(sender As Object, e As EventArgs) Handles grpFooter_QValue.BeforePrint
        Line24.Y1 = 0
        Line24.Y2 = grpFooter_QValue.Height
        Line25.Y1 = 0
        Line25.Y2 = grpFooter_QValue.Height
        Line27.Y1 = 0
        Line27.Y2 = grpFooter_QValue.Height
        Line28.Y1 = 0
        Line28.Y2 = grpFooter_QValue.Height
        Line29.Y1 = 0
        Line29.Y2 = grpFooter_QValue.Height
        Line30.Y1 = 0
        Line30.Y2 = grpFooter_QValue.Height
        Line31.Y1 = 0
        Line31.Y2 = grpFooter_QValue.Height
        Line32.Y1 = 0
        Line32.Y2 = grpFooter_QValue.Height
        Line33.Y1 = 0
        Line33.Y2 = grpFooter_QValue.Height
        Line34.Y1 = 0
        Line34.Y2 = grpFooter_QValue.Height
        Line35.Y1 = 0
        Line35.Y2 = grpFooter_QValue.Height
        Line36.Y1 = 0
        Line36.Y2 = grpFooter_QValue.Height
        Line37.Y1 = 0
        Line37.Y2 = grpFooter_QValue.Height
        Line51.Y1 = 0
        Line51.Y2 = grpFooter_QValue.Height
        Line56.Y1 = 0
        Line56.Y2 = grpFooter_QValue.Height
        Line57.Y1 = 0
        Line57.Y2 = grpFooter_QValue.Height
        Line79.Y1 = 0
        Line79.Y2 = grpFooter_QValue.Height
    End Sub

    Private Sub grpFooter_QValue_Format(sender As Object, e As EventArgs) Handles grpFooter_QValue.Format
        Dim strSQL As String
        Dim aryQPrint As ArraySet = Nothing
        Dim booHideQValue As Boolean

        ' Sums QValue over all PrintPaperWork rows for the current package, with the package ID
        ' put into the SQL text after NC converts it to a number.
        strSQL = "SELECT Sum(QValue) As SumOfQValue FROM PrintPaperWork WHERE PackageID = " & NC(txtQPackageID.Value)

        ' If the query fails or returns no rows, txtQValue keeps whatever text it already had.
        If Sys.objCommonDB.OpenArraySet(strSQL, aryQPrint) Then

            If Not aryQPrint.IsEmptySet Then

                ' Adds 0.05 before checking and caps the result at 1.0. For example, a sum of 0.96
                ' gives 1.01, which prints "1.0"; a sum of 0.42 gives 0.47, which rounds to 0.5.
                If NC(aryQPrint.DefField("SumOfQValue").Value) + 0.05 > 1 Then

                    Me.txtQValue.Text = "1.0"

                Else

                    ' The rounded Double is converted implicitly to String when it is assigned to
                    ' Text.
                    Me.txtQValue.Text = Math.Round(NC(aryQPrint.DefField("SumOfQValue").Value) + 0.05, 1)

                End If

            End If

        End If

        ' The footer starts as hidden; only a registration type of 2 can make it visible.
        booHideQValue = True

        If NC(Me.txtQRegType.Value) = 2 Then

            ' For type 2, the footer stays hidden if the overpack text equals "OverPack Used"
            ' exactly or if txtQRequired is 0; otherwise it is shown.
            booHideQValue = ((CC(Me.txtQOverPackType.Value) = "OverPack Used") Or (NC(Me.txtQRequired.Value) = 0))

        End If

        If Not booHideQValue Then

            Me.grpFooter_QValue.CanGrow = True

        Else

            ' Setting Height to 0 with CanGrow off stops the footer from taking any space on the
            ' page.
            Me.grpFooter_QValue.CanGrow = False
            Me.grpFooter_QValue.Height = 0

        End If

    End Sub

    ''' <summary>
    ''' Stretches the overpack footer's rules to the footer's height after Format has run.
    ''' </summary>
    Private Sub grpFooter_OverPackID_BeforePrint(sender As Object, e As EventArgs) Handles grpFooter_OverPackID.BeforePrint

        Line38.Y1 = 0
        Line38.Y2 = grpFooter_OverPackID.Height
        Line39.Y1 = 0
        Line39.Y2 = grpFooter_OverPackID.Height
        Line40.Y1 = 0
        Line40.Y2 = grpFooter_OverPackID.Height
        Line41.Y1 = 0
        Line41.Y2 = grpFooter_OverPackID.Height
        Line42.Y1 = 0
        Line42.Y2 = grpFooter_OverPackID.Height
        Line43.Y1 = 0
        Line43.Y2 = grpFooter_OverPackID.Height
        Line44.Y1 = 0
        Line44.Y2 = grpFooter_OverPackID.Height
        Line45.Y1 = 0
        Line45.Y2 = grpFooter_OverPackID.Height
        Line46.Y1 = 0
        Line46.Y2 = grpFooter_OverPackID.Height
        Line47.Y1 = 0
        Line47.Y2 = grpFooter_OverPackID.Height
        Line48.Y1 = 0
        Line48.Y2 = grpFooter_OverPackID.Height
        Line49.Y1 = 0
        Line49.Y2 = grpFooter_OverPackID.Height
        Line50.Y1 = 0
        Line50.Y2 = grpFooter_OverPackID.Height
        Line52.Y1 = 0
        Line52.Y2 = grpFooter_OverPackID.Height
        Line58.Y1 = 0
        Line58.Y2 = grpFooter_OverPackID.Height
        Line59.Y1 = 0
        Line59.Y2 = grpFooter_OverPackID.Height
        Line80.Y1 = 0
        Line80.Y2 = grpFooter_OverPackID.Height
    End Sub

    Private Sub grpFooter_OverPackID_Format(sender As Object, e As EventArgs) Handles grpFooter_OverPackID.Format

        Dim strNumOverPacks As String

        strNumOverPacks = "Overpack Used"

        ' A count above 1 adds a multiplier; for example, 3 gives "Overpack Used x 3", while 0 or
        ' 1 leaves the plain label.
        If NC(Me.txtNumOverPacks.Value) > 1 Then

            strNumOverPacks = strNumOverPacks & " x " & NC(Me.txtNumOverPacks.Value)

        End If

        ' Replaces the field's displayed text with the label; its Value, which gave the count, is
        ' left unchanged.
        Me.txtNumOverPacks.Text = strNumOverPacks

        ' The overpack footer is shown only when txtOverPackID is greater than 1; otherwise it is
        ' collapsed to zero height.
        If NC(txtOverPackID.Value) > 1 Then

            Me.grpFooter_OverPackID.CanGrow = True

        Else

            Me.grpFooter_OverPackID.CanGrow = False
            Me.grpFooter_OverPackID.Height = 0

        End If

    End Sub

    Private Sub grpFooter_ShipmentID_Format(sender As Object, e As EventArgs) Handles grpFooter_ShipmentID.Format

        ' Forces a fixed thin height each time this footer is formatted, whatever its content is.
        Me.grpFooter_ShipmentID.Height = 0.02

    End Sub

    ''' <summary>
    ''' Stretches the package footer's rules to the footer's height after Format has run.
    ''' </summary>
    Private Sub grpFooter_PackageID_BeforePrint(sender As Object, e As EventArgs) Handles grpFooter_PackageID.BeforePrint
        Line60.Y1 = 0
        Line60.Y2 = grpFooter_PackageID.Height
        Line61.Y1 = 0
        Line61.Y2 = grpFooter_PackageID.Height
        Line62.Y1 = 0
        Line62.Y2 = grpFooter_PackageID.Height
        Line63.Y1 = 0
        Line63.Y2 = grpFooter_PackageID.Height
        Line64.Y1 = 0
        Line64.Y2 = grpFooter_PackageID.Height
        Line65.Y1 = 0
        Line65.Y2 = grpFooter_PackageID.Height
        Line66.Y1 = 0
        Line66.Y2 = grpFooter_PackageID.Height
        Line67.Y1 = 0
        Line67.Y2 = grpFooter_PackageID.Height
        Line68.Y1 = 0
        Line68.Y2 = grpFooter_PackageID.Height
        Line69.Y1 = 0
        Line69.Y2 = grpFooter_PackageID.Height
        Line70.Y1 = 0
        Line70.Y2 = grpFooter_PackageID.Height
        Line71.Y1 = 0
        Line71.Y2 = grpFooter_PackageID.Height
        Line72.Y1 = 0
        Line72.Y2 = grpFooter_PackageID.Height
        Line73.Y1 = 0
        Line73.Y2 = grpFooter_PackageID.Height
        Line74.Y1 = 0
        Line74.Y2 = grpFooter_PackageID.Height
        Line75.Y1 = 0
        Line75.Y2 = grpFooter_PackageID.Height
        Line78.Y1 = 0
        Line78.Y2 = grpFooter_PackageID.Height
    End Sub

    Private Sub grpFooter_PackageID_Format(sender As Object, e As EventArgs) Handles grpFooter_PackageID.Format

        ' Turns carriage returns in the overpack type into spaces, so the text prints on one line;
        ' line feeds are left as they are.
        Me.txtOverPackType.Text = Replace(CC(Me.txtOverPackType.Value), vbCr, " ")

        ' The package footer appears only when the shipment count is above 1; a count of 0 or 1
        ' collapses it.
        If NC(Me.txtShipmentCount.Value) > 1 Then

            Me.grpFooter_PackageID.CanGrow = True

        Else

            Me.grpFooter_PackageID.CanGrow = False
            Me.grpFooter_PackageID.Height = 0

        End If

    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format


    End Sub

End Class
