Imports CommonDBLayer

''' <summary>
''' Filter properties of one condition: the condition (FieldOperation), the value (FieldValue: typed,
''' picked from the field's lookup when CCombo is "Y", a date, or today plus a number of days, months or
''' years when CurrDatePlus), the link to the next condition (FieldOperator) and the group marks. Set the
''' members, call Init, set FieldOperation, FieldOperator and FieldValue, show it; OK2Save tells the
''' caller to take them back.
''' </summary>
Public Class frmFilterFields
    Inherits System.Windows.Forms.Form

    Public TableNumber As Long
    Public Col_ID As Long
    ''' <summary>
    ''' "Y" makes Init build a lookup for TableNumber and Col_ID as the value control, whatever
    ''' FieldType is.
    ''' </summary>
    Public CCombo As String = ""
    Public objSWCommonDB As clsCommonDBLayer
    Public objRefCommonDB As clsCommonDBLayer
    ''' <summary>
    ''' MaxRows, WildChar and Flags are used only as arguments to SetupLookup when the lookup is
    ''' built.
    ''' </summary>
    Public MaxRows As Long
    Public WildChar As String = "%"
    Public Flags As String = ""
    Public intDBType As Integer
    Public CrystalReportsFormatted As Boolean
    Public FieldName As String = ""
    Public FieldType As String = ""
    Public CheckType As String = "N"
    ''' <summary>
    ''' When True, FieldValue holds a whole number of DateType units to add to today rather than a
    ''' fixed value.
    ''' </summary>
    Public CurrDatePlus As Boolean
    ''' <summary>
    ''' "D", "M" or "Y", matching the Days, Months and Years entries by position.
    ''' </summary>
    Public DateType As String = ""
    Public BeginGroup As Boolean
    Public EndGroup As Boolean
    Public FieldOperation As String = ""
    Public FieldOperator As String = ""
    ''' <summary>
    ''' Declared as Object because its type follows the value control: a Long offset, a Date,
    ''' "Y"/"N", the lookup's value or text.
    ''' </summary>
    Public FieldValue As Object = ""
    Public OK2Save As Boolean

    Private cboOperation As New ComboBox
    ''' <summary>
    ''' Created by Init and added to the form; Load calls Init only when the caller has not already
    ''' done so.
    ''' </summary>
    Private ctlValue As Control
    Private chkDatePlus As New CheckBox
    Private txtDatePlus As New NumericUpDown
    Private cboDateType As New ComboBox
    Private cboOperator As New ComboBox
    Private chkBeginGroup As New CheckBox
    Private chkEndGroup As New CheckBox
    Private WithEvents cmdOK As New Button
    Private WithEvents cmdCancel As New Button

    Public Sub New()
        ClientSize = New Size(360, 220)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(New Label With {.Text = "Condition:", .Bounds = New Rectangle(8, 12, 90, 20)})
        Controls.Add(New Label With {.Text = "Value:", .Bounds = New Rectangle(8, 40, 90, 20)})
        Controls.Add(New Label With {.Text = "Link:", .Bounds = New Rectangle(8, 124, 90, 20)})
        cboOperation.SetBounds(102, 10, 120, 20)
        cboOperation.DropDownStyle = ComboBoxStyle.DropDownList
        chkDatePlus.SetBounds(102, 68, 90, 20)
        chkDatePlus.Text = "Today +"
        txtDatePlus.SetBounds(196, 68, 60, 20)
        ' The range -9999..9999 lets the offset be negative as well as positive.
        txtDatePlus.Minimum = -9999
        txtDatePlus.Maximum = 9999
        cboDateType.SetBounds(262, 68, 90, 20)
        cboDateType.DropDownStyle = ComboBoxStyle.DropDownList
        cboDateType.Items.AddRange(New Object() {"Days", "Months", "Years"})
        cboOperator.SetBounds(102, 122, 80, 20)
        cboOperator.DropDownStyle = ComboBoxStyle.DropDownList
        ' The blank entry means no link to a following condition.
        cboOperator.Items.AddRange(New Object() {"", "AND", "OR"})
        chkBeginGroup.SetBounds(102, 150, 110, 20)
        chkBeginGroup.Text = "Begin Group ("
        chkEndGroup.SetBounds(216, 150, 110, 20)
        chkEndGroup.Text = "End Group )"
        cmdOK.SetBounds(196, 186, 75, 26)
        cmdOK.Text = "OK"
        cmdCancel.SetBounds(277, 186, 75, 26)
        cmdCancel.Text = "Cancel"
        Controls.AddRange(New Control() {cboOperation, chkDatePlus, txtDatePlus, cboDateType, cboOperator, chkBeginGroup, chkEndGroup, cmdOK, cmdCancel})
        AcceptButton = cmdOK
        CancelButton = cmdCancel
    End Sub

    ''' <summary>
    ''' Builds the value control for the field: its lookup, a date box, a check box or a text box.
    ''' </summary>
    Public Sub Init()
        Dim lkpValue As IxvaRio.ctlLookup

        cboOperation.Items.Clear()
        cboOperation.Items.AddRange(New Object() {"=", "<>", ">", ">=", "<", "<="})
        ' "Like" is offered only for C and M fields, so list positions differ by field type, which
        ' is why Load selects the operation by text, not by index.
        If FieldType = "C" Or FieldType = "M" Then cboOperation.Items.Add("Like")
        cboOperation.Items.AddRange(New Object() {"Is Null", "Is Not Null"})

        ' CCombo is checked first, so a date or flag field with a lookup gets the lookup rather
        ' than a date picker or check box.
        If CCombo = "Y" Then
            lkpValue = New IxvaRio.ctlLookup
            lkpValue.AllowEdit = False
            SetupLookup(objRefCommonDB, objSWCommonDB, intDBType, lkpValue, TableNumber, Col_ID, FieldType, MaxRows, WildChar, Flags)
            ctlValue = lkpValue
        ElseIf FieldType = "D" Then
            ctlValue = New DateTimePicker With {.Format = DateTimePickerFormat.Short}
        ElseIf FieldType = "B" Then
            ctlValue = New CheckBox With {.Text = "Checked"}
        Else
            ctlValue = New TextBox
        End If
        ctlValue.SetBounds(102, 38, 250, 21)
        Controls.Add(ctlValue)
        ' The Today + controls appear for every date field, even one whose value control is a
        ' lookup.
        chkDatePlus.Visible = (FieldType = "D")
        txtDatePlus.Visible = (FieldType = "D")
        cboDateType.Visible = (FieldType = "D")
    End Sub

    Private Sub frmFilterFields_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OK2Save = False
        Text = "Filter Properties - " & FieldName
        If IsNothing(ctlValue) Then Init()
        ' An empty or unknown operation falls back to index 0, "="; the link likewise falls back
        ' to the blank entry.
        cboOperation.SelectedIndex = Math.Max(cboOperation.FindStringExact(CC(FieldOperation)), 0)
        cboOperator.SelectedIndex = Math.Max(cboOperator.FindStringExact(CC(FieldOperator)), 0)
        chkBeginGroup.Checked = BeginGroup
        chkEndGroup.Checked = EndGroup
        chkDatePlus.Checked = CurrDatePlus
        ' "M" gives InStr 2 and index 1 (Months); an unknown or empty DateType falls to Days.
        cboDateType.SelectedIndex = Math.Max(InStr("DMY", IIf(Len(DateType) = 1, DateType, "D")) - 1, 0)
        If CurrDatePlus Then
            ' In date-plus mode FieldValue is the offset, not a date, so it goes to the number box
            ' and the value control keeps its default.
            txtDatePlus.Value = NC(FieldValue)
        ElseIf TypeOf ctlValue Is DateTimePicker Then
            ' A value that is not a date leaves the picker on its default, the current date.
            If IsDate(FieldValue) Then CType(ctlValue, DateTimePicker).Value = CDate(FieldValue)
        ElseIf TypeOf ctlValue Is CheckBox Then
            ' The pipes make the match whole-word: "true" becomes "|TRUE|" and is found, while ""
            ' gives "||" and "R" gives "|R|", neither of which is found, so both leave the box
            ' unchecked.
            CType(ctlValue, CheckBox).Checked = InStr("|Y|TRUE|1|-1|", "|" & UCase(CC(FieldValue)) & "|") > 0
        ElseIf TypeOf ctlValue Is IxvaRio.ctlLookup Then
            CType(ctlValue, IxvaRio.ctlLookup).Value = CC(FieldValue)
        Else
            ctlValue.Text = CC(FieldValue)
        End If
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        FieldOperation = CStr(cboOperation.SelectedItem)
        FieldOperator = CStr(cboOperator.SelectedItem)
        BeginGroup = chkBeginGroup.Checked
        EndGroup = chkEndGroup.Checked
        ' The Today + check box counts only for date fields; for any other field it is hidden and
        ' ignored.
        CurrDatePlus = (FieldType = "D" And chkDatePlus.Checked)
        ' Index 0, 1 and 2 give "D", "M" and "Y"; outside date-plus mode DateType is cleared.
        DateType = IIf(CurrDatePlus, Mid("DMY", cboDateType.SelectedIndex + 1, 1), "")
        If CurrDatePlus Then
            ' Stored as a Long taken from the box, for example -30.
            FieldValue = CLng(txtDatePlus.Value)
        ElseIf TypeOf ctlValue Is DateTimePicker Then
            ' .Date drops the time of day the picker carries.
            FieldValue = CType(ctlValue, DateTimePicker).Value.Date
        ElseIf TypeOf ctlValue Is CheckBox Then
            ' "Y" and "N" are the forms Load reads back as checked and unchecked.
            FieldValue = IIf(CType(ctlValue, CheckBox).Checked, "Y", "N")
        ElseIf TypeOf ctlValue Is IxvaRio.ctlLookup Then
            FieldValue = CType(ctlValue, IxvaRio.ctlLookup).Value
        Else
            FieldValue = ctlValue.Text
        End If
        OK2Save = True
        ' As in the other dialogs, the caller reads OK2Save rather than DialogResult.
        Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
End Class
