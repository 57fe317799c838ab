' A dialog for editing one entry: title, description, reference parent link, begin-group flag,
' shortcut and sort order. The caller sets objRefCommonDB, intTab_LinkID and intShortCut before
' showing it. Form_Load fills both drop-down lists from those values and preselects the caller's
' choices. OK copies the controls back into the public fields and closes only when title and
' description are both non-blank. The caller then checks bolButtonClicked before using the fields.
Option Strict Off
Option Explicit On

Imports CommonDBLayer

Public Class frmText

    ''' <summary>
    ''' Reset to False on every load and set True only by an OK that passes validation, so False
    ''' means the dialog was cancelled or simply closed.
    ''' </summary>
    Public bolButtonClicked As Boolean
    Public strTitle As String
    Public strDescript As String
    ''' <summary>
    ''' Serves as both input and output: it preselects the reference list on load, and OK overwrites
    ''' it only when that list was loaded.
    ''' </summary>
    Public intTab_LinkID As Integer
    Public intBeginGroup As Integer
    ''' <summary>
    ''' Shortcut code from the fixed list, where 0 means NONE; it is read on load to preselect and
    ''' written on OK.
    ''' </summary>
    Public intShortCut As Integer
    Public intSortOrder As Integer
    Public objCommonDB As clsCommonDBLayer
    Public objRefCommonDB As clsCommonDBLayer
    ''' <summary>
    ''' Holds the result of the reference query and decides whether OK reads cboRefParent at all.
    ''' </summary>
    Private bolRefLoaded As Boolean

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        ' Fields are written before validation, so a rejected OK still changes them; callers must
        ' rely on them only when bolButtonClicked is True.
        strTitle = Trim(txtTitle.Text)
        strDescript = Trim(txtDescript.Text)
        If bolRefLoaded Then intTab_LinkID = NC(cboRefParent.Value)
        ' Stored as the integer 1 or 0, not as a Boolean.
        intBeginGroup = IIf(chkBeginGroup.Checked, 1, 0)
        intShortCut = NC(cboShortcut.Value)
        intSortOrder = intOrder.Value

        ' The title is checked first, so with both boxes empty only the title message appears. The
        ' dialog stays open and focus moves to the box to fix.
        If Len(strTitle) > 0 Then
            If Len(strDescript) > 0 Then
                bolButtonClicked = True
                Me.Close()
            Else
                MsgBox("Please enter a description!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
                txtDescript.Focus()
            End If
        Else
            MsgBox("Please enter a title!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
            txtTitle.Focus()
        End If

    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strSQL As String

        ' Receives the query rows as a two-dimensional array indexed (row, column).
        Dim dataarray As Object = Nothing

        ' Cleared here so a value left over from an earlier showing of the form cannot count as
        ' OK.
        bolButtonClicked = False

        Dim intCounter As Integer
        Dim intUpper As Integer

        'GET LIST OF TABLES

        strSQL = "SELECT Tab_LinkID, User_Reference " & _
                 "FROM RefParent " & _
                 "ORDER BY User_Reference"

        ' If the query fails, the reference list stays empty and OK keeps the caller's link ID;
        ' the shortcut list is still filled and preselected.
        bolRefLoaded = objRefCommonDB.OpenSQL(strSQL, dataarray, Nothing, False)
        ' Discards anything the failed call may have left in the array, so no partial list is
        ' shown.
        If Not bolRefLoaded Then dataarray = Nothing

        If IsNothing(dataarray) = False Then

            With cboRefParent
                .Cols = 2
                .ColDelim = "|"
                .ColWidth(0) = 500
                .ColWidth(1) = 2500
                .ListBoxWidth = 3000

                .Clear()

                ' Gives the last row index, so three rows yield 2 and the loop runs over rows 0 to
                ' 2.
                intUpper = UBound(dataarray, 1)
                For intCounter = 0 To intUpper
                    ' Each item is "id|reference" and is split into two columns by ColDelim.
                    .AddItem(NC(dataarray(intCounter, 0)) & "|" & CC(dataarray(intCounter, 1)))
                Next

                .ValueCol = 0
                ' Column 0 is the value column, so setting Value selects the row whose id matches
                ' intTab_LinkID.
                .Value = intTab_LinkID

            End With

        End If

        ' This list is built whether or not the reference query succeeded.
        With cboShortcut

            .Cols = 2
            .ColDelim = "|"
            .ColWidth(0) = 500
            .ColWidth(1) = 2500
            .ListBoxWidth = 3000

            .Clear()

            ' Codes run from 0 to 79, and the code in column 0 is what gets stored in intShortCut.
            .AddItem("0 | NONE")
            .AddItem("1 | Ctrl-A")
            .AddItem("2 | Ctrl-B")
            .AddItem("3 | Ctrl-C")
            .AddItem("4 | Ctrl-D")
            .AddItem("5 | Ctrl-E")
            .AddItem("6 | Ctrl-F")
            .AddItem("7 | Ctrl-G")
            .AddItem("8 | Ctrl-H")
            .AddItem("9 | Ctrl-I")
            .AddItem("10 | Ctrl-J")
            .AddItem("11 | Ctrl-K")
            .AddItem("12 | Ctrl-L")
            .AddItem("13 | Ctrl-M")
            .AddItem("14 | Ctrl-N")
            .AddItem("15 | Ctrl-O")
            .AddItem("16 | Ctrl-P")
            .AddItem("17 | Ctrl-Q")
            .AddItem("18 | Ctrl-R")
            .AddItem("19 | Ctrl-S")
            .AddItem("20 | Ctrl-T")
            .AddItem("21 | Ctrl-U")
            .AddItem("22 | Ctrl-V")
            .AddItem("23 | Ctrl-W")
            .AddItem("24 | Ctrl-X")
            .AddItem("25 | Ctrl-Y")
            .AddItem("26 | Ctrl-Z")
            .AddItem("27 | F1")
            .AddItem("28 | F2")
            .AddItem("29 | F3")
            .AddItem("30 | F4")
            .AddItem("31 | F5")
            .AddItem("32 | F6")
            .AddItem("33 | F7")
            .AddItem("34 | F8")
            .AddItem("35 | F9")
            .AddItem("36 | F10")
            .AddItem("37 | F11")
            .AddItem("38 | F12")
            .AddItem("39 | Ctrl-F1")
            .AddItem("40 | Ctrl-F2")
            .AddItem("41 | Ctrl-F3")
            .AddItem("42 | Ctrl-F4")
            .AddItem("43 | Ctrl-F5")
            .AddItem("44 | Ctrl-F6")
            .AddItem("45 | Ctrl-F7")
            .AddItem("46 | Ctrl-F8")
            .AddItem("47 | Ctrl-F9")
            .AddItem("48 | Ctrl-F10")
            .AddItem("49 | Ctrl-F11")
            .AddItem("50 | Ctrl-F12")
            .AddItem("51 | Shift-F1")
            .AddItem("52 | Shift-F2")
            .AddItem("53 | Shift-F3")
            .AddItem("54 | Shift-F4")
            .AddItem("55 | Shift-F5")
            .AddItem("56 | Shift-F6")
            .AddItem("57 | Shift-F7")
            .AddItem("58 | Shift-F8")
            .AddItem("59 | Shift-F9")
            .AddItem("60 | Shift-F10")
            .AddItem("61 | Shift-F11")
            .AddItem("62 | Shift-F12")
            .AddItem("63 | Ctrl-Shift-F1")
            .AddItem("64 | Ctrl-Shift-F2")
            .AddItem("65 | Ctrl-Shift-F3")
            .AddItem("66 | Ctrl-Shift-F4")
            .AddItem("67 | Ctrl-Shift-F5")
            .AddItem("68 | Ctrl-Shift-F6")
            .AddItem("69 | Ctrl-Shift-F7")
            .AddItem("70 | Ctrl-Shift-F8")
            .AddItem("71 | Ctrl-Shift-F9")
            .AddItem("72 | Ctrl-Shift-F10")
            .AddItem("73 | Ctrl-Shift-F11")
            .AddItem("74 | Ctrl-Shift-F12")
            .AddItem("75 | Ctrl-Ins")
            .AddItem("76 | Shift-Ins")
            .AddItem("77 | Del")
            .AddItem("78 | Shift-Del")
            .AddItem("79 | Alt-Bksp")

            ' Preselects the row whose code matches intShortCut, so 0 shows NONE.
            .ValueCol = 0
            .Value = intShortCut

        End With

    End Sub

End Class
