Public Class frmError
    Public Errors As String
    Public MyIcon As System.Drawing.Icon
    Public Title As String
    ''' <summary>
    ''' This holds the character offset into txtError.Text where the next page starts, not a page
    ''' count.
    ''' </summary>
    Dim PageNo As Integer

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Errors = ""
    End Sub

    Private Sub frmError_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.Icon = MyIcon
        Me.Text = Title
        ' Len treats Nothing as zero, so a null or empty Errors leaves the text box unchanged.
        If Len(Errors) > 0 Then txtError.Text = Errors
    End Sub

    Private Sub frmError_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        txtError.SetBounds(0, 0, Me.ClientSize.Width, Me.Height - cmdExit.Height - 53)
        Dim dummy As Long
        ' This centres both buttons with a 26-pixel gap. For a width of 423 and 114-wide buttons,
        ' 211-57-57-13 gives 84, so Print lands at 224.
        dummy = (Me.Width \ 2) - (cmdExit.Width \ 2) - (cmdPrint.Width \ 2) - 13
        cmdExit.SetBounds(dummy, txtError.Top + txtError.Height + 13, cmdExit.Width, cmdExit.Height)
        cmdPrint.SetBounds(dummy + cmdExit.Width + 26, txtError.Top + txtError.Height + 13, cmdPrint.Width, cmdPrint.Height)

    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim printfont As New Font("Verdana", 14)         ' create font to print
        Dim charsThatFit As Integer                      ' size of printfont that fits in page
        Dim linesThatFit As Integer                      ' about of lines of text that fit in page
        Dim layoutRect As RectangleF                     ' printing area

        ' get the current object representing the printer
        With PrintDocument1.DefaultPageSettings

            ' get height and width of page in hundredths of an inch
            Dim height As Integer = _
            .PaperSize.Height - .Margins.Top - .Margins.Bottom
            Dim width As Integer = _
                .PaperSize.Width - .Margins.Left - .Margins.Right
            ' get left and top margins as intergers
            Dim left As Integer = .Margins.Left, top As Integer = .Margins.Top

            ' are we printing landscape? if so, swap heights and widths
            If PrintDocument1.DefaultPageSettings.Landscape Then
                ' Swap width and height so the printable area follows the rotated page.
                Dim temp As Integer = height : height = width
                width = temp
            End If

            ' get total number and size of lines that will fit on the screen
            linesThatFit = CInt(height / printfont.Height)
            layoutRect = New RectangleF(CSng(left), CSng(top), CSng(width), CSng(height))
            ' create string format object that contains cut off text
            Dim stringFmt As New StringFormat(StringFormatFlags.LineLimit)

            ' determine height, length, and width of text remaining
            Dim dummy As Integer
            ' Mid is one-based, hence the +1. With LineLimit, charsThatFit counts only whole lines
            ' that fit.
            e.Graphics.MeasureString(Mid(txtError.Text, PageNo + 1), printfont, New SizeF(width, height), stringFmt, charsThatFit, dummy)
            ' print the text
            e.Graphics.DrawString(Mid(txtError.Text, PageNo + 1), printfont, Brushes.Black, layoutRect, stringFmt)


            ' figure out whether additional pages should be printed

            PageNo += charsThatFit
            If PageNo < txtError.Text.Length Then
                ' This makes PrintPage fire again for the next page.
                e.HasMorePages = True
            Else
                e.HasMorePages = False
                ' Reset so the next Print starts again from the first character.
                PageNo = 0
            End If
            stringFmt.Dispose()
            printfont.Dispose()
        End With
    End Sub
End Class
