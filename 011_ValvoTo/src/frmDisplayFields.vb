Imports CommonDBLayer

''' <summary>
''' Display properties of one query column: title, width (twips), sort ("N" none, "A" ascending, "D"
''' descending), aggregate, format, and for file output the width in characters and the number format.
''' OK2Save tells the caller to take the Field* values back.
''' </summary>
Public Class frmDisplayFields
    Inherits System.Windows.Forms.Form

    Public objRefCommonDB As clsCommonDBLayer
    Public FieldName As String = ""
    Public FieldTitle As String = ""
    ''' <summary>
    ''' Column width in twips, shown in txtSize and clamped there to 0..99999.
    ''' </summary>
    Public FieldSize As Long
    ''' <summary>
    ''' One letter, "N", "A" or "D", whose position in "NAD" is the sort combo's index.
    ''' </summary>
    Public FieldSort As String = "N"
    Public FieldType As String = ""
    Public FieldFormat As String = ""
    Public FieldAgg As String = ""
    Public FieldNumChars As Integer
    Public FmtDecDigits As Integer
    Public FmtIntDigits As Integer
    Public LeadingZeros As Boolean
    ''' <summary>
    ''' Reset in Load and set only by OK, so closing the form any other way leaves it False.
    ''' </summary>
    Public OK2Save As Boolean

    Private txtTitle As New TextBox
    Private txtSize As New NumericUpDown
    Private cboSort As New ComboBox
    Private cboAgg As New ComboBox
    Private txtFormat As New TextBox
    Private txtNumChars As New NumericUpDown
    Private txtIntDigits As New NumericUpDown
    Private txtDecDigits As New NumericUpDown
    Private chkLeadingZeros As New CheckBox
    Private WithEvents cmdOK As New Button
    Private WithEvents cmdCancel As New Button

    Public Sub New()
        ' The two arrays pair by index, one label per control, so they must keep the same length
        ' and order; control i sits at y = 10 + 28 * i.
        Dim arrLabels() As String = {"Title:", "Width (twips):", "Sort:", "Total:", "Format:", "File Width (chars):", "Integer Digits:", "Decimal Digits:"}
        Dim arrControls() As Control = {txtTitle, txtSize, cboSort, cboAgg, txtFormat, txtNumChars, txtIntDigits, txtDecDigits}
        Dim i As Integer

        ClientSize = New Size(330, 300)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        For i = 0 To UBound(arrLabels)
            Controls.Add(New Label With {.Text = arrLabels(i), .Bounds = New Rectangle(8, 12 + i * 28, 120, 20)})
            arrControls(i).SetBounds(132, 10 + i * 28, 190, 20)
            Controls.Add(arrControls(i))
        Next i
        txtSize.Maximum = 99999
        txtNumChars.Maximum = 255
        txtIntDigits.Maximum = 20
        txtDecDigits.Maximum = 10
        cboSort.DropDownStyle = ComboBoxStyle.DropDownList
        cboSort.Items.AddRange(New Object() {"None", "Ascending", "Descending"})
        cboAgg.DropDownStyle = ComboBoxStyle.DropDownList
        cboAgg.Items.AddRange(New Object() {"", "Sum", "Avg", "Min", "Max", "Count"})
        ' 234 = 10 + 8 * 28, the row just after the last of the eight paired controls.
        chkLeadingZeros.SetBounds(132, 234, 190, 20)
        chkLeadingZeros.Text = "Leading Zeros"
        cmdOK.SetBounds(166, 266, 75, 26)
        cmdOK.Text = "OK"
        cmdCancel.SetBounds(247, 266, 75, 26)
        cmdCancel.Text = "Cancel"
        Controls.AddRange(New Control() {chkLeadingZeros, cmdOK, cmdCancel})
        AcceptButton = cmdOK
        CancelButton = cmdCancel
    End Sub

    Private Sub frmDisplayFields_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OK2Save = False
        Text = "Display Properties - " & FieldName
        txtTitle.Text = FieldTitle
        ' Out-of-range values are clamped rather than rejected: a FieldSize of 120000 shows as
        ' 99999 and -5 as 0, and pressing OK then stores the clamped value.
        txtSize.Value = Math.Min(Math.Max(FieldSize, 0), txtSize.Maximum)
        ' A one-letter FieldSort maps by its position in "NAD": "D" gives InStr 3 and index 2
        ' (Descending), while an unknown letter gives 0 and falls to None; empty or longer values
        ' are read as "N".
        cboSort.SelectedIndex = Math.Max(InStr("NAD", IIf(Len(FieldSort) = 1, FieldSort, "N")) - 1, 0)
        ' FindStringExact returns -1 for an aggregate not in the list, which then selects the
        ' blank first entry.
        cboAgg.SelectedIndex = Math.Max(cboAgg.FindStringExact(FieldAgg), 0)
        txtFormat.Text = FieldFormat
        txtNumChars.Value = Math.Min(Math.Max(FieldNumChars, 0), txtNumChars.Maximum)
        txtIntDigits.Value = Math.Min(Math.Max(FmtIntDigits, 0), txtIntDigits.Maximum)
        txtDecDigits.Value = Math.Min(Math.Max(FmtDecDigits, 0), txtDecDigits.Maximum)
        chkLeadingZeros.Checked = LeadingZeros
        ' Number formats apply to numeric columns only.
        txtIntDigits.Enabled = (FieldType = "N")
        txtDecDigits.Enabled = (FieldType = "N")
        ' Disabled boxes keep their loaded values, and OK writes these back as they are.
        chkLeadingZeros.Enabled = (FieldType = "N")
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' The title is trimmed and cut to 50 characters.
        FieldTitle = Strings.Left(Trim(txtTitle.Text), 50)
        FieldSize = txtSize.Value
        ' Reverses the Load mapping: index 0, 1 and 2 give "N", "A" and "D".
        FieldSort = Mid("NAD", cboSort.SelectedIndex + 1, 1)
        ' The blank first entry yields "".
        FieldAgg = CStr(cboAgg.SelectedItem)
        FieldFormat = txtFormat.Text
        ' NumericUpDown values are Decimal and are narrowed implicitly to the Integer fields; with
        ' the default of no decimal places they are whole numbers.
        FieldNumChars = txtNumChars.Value
        FmtIntDigits = txtIntDigits.Value
        FmtDecDigits = txtDecDigits.Value
        LeadingZeros = chkLeadingZeros.Checked
        OK2Save = True
        ' Closes without setting DialogResult; the caller reads OK2Save instead.
        Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
End Class
