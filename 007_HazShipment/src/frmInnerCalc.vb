''' <summary>
''' Inner receptacle calculator: from the number of receptacles and the total quantity it gives the
''' quantity of each receptacle. TotalReceptacles stays 0 when the user cancels.
''' </summary>
Public Class frmInnerCalc
    Inherits System.Windows.Forms.Form

    Public Sys As CommonSystem.clsSystem
    Public ShippingUnits As String
    Public CurrentUnits As String
    Public InnerQty As Integer
    Public Qty As Double
    Public TotalReceptacles As Integer
    ''' <summary>The quantity of each receptacle.</summary>
    Public TotalVolume As Double

    Private WithEvents txtReceptacles As New NumericUpDown With {.Maximum = 999999, .Location = New Point(160, 12)}
    Private WithEvents txtTotal As New NumericUpDown With {.Maximum = 99999999, .DecimalPlaces = 3, .Location = New Point(160, 40)}
    Private WithEvents cmdOK As New Button With {.Text = "OK", .Location = New Point(160, 72), .DialogResult = DialogResult.OK}

    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Text = "Inner Receptacles"
        ClientSize = New Size(300, 106)
        ' CurrentUnits is read here, so the caller must set it before the form loads.
        Controls.AddRange(New Control() {New Label With {.Text = "Number of receptacles", .Location = New Point(8, 14), .AutoSize = True}, txtReceptacles,
                          New Label With {.Text = "Total quantity (" & CurrentUnits & ")", .Location = New Point(8, 42), .AutoSize = True}, txtTotal, cmdOK})
        AcceptButton = cmdOK
        ' Negative counts are clamped to 0, the lowest value the NumericUpDown accepts.
        txtReceptacles.Value = Math.Max(InnerQty, 0)
        ' The total is prefilled as count times per-receptacle quantity, e.g. InnerQty 4 and Qty
        ' 2.5 give 10.000.
        txtTotal.Value = CDec(Math.Max(InnerQty * Qty, 0))
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        ' A count of 0 leaves both outputs as they were and avoids dividing by zero.
        If txtReceptacles.Value > 0 Then
            TotalReceptacles = CInt(txtReceptacles.Value)
            ' The total is split evenly and rounded to three decimals, e.g. 10 / 3 gives 3.333.
            ' Exact midpoints round to even.
            TotalVolume = Math.Round(CDbl(txtTotal.Value) / TotalReceptacles, 3)
        End If
        Close()
    End Sub

End Class
