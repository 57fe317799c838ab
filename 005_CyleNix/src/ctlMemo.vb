' A user control that wraps a RichTextBox (rtfMemo) and re-raises its click, key, mouse, focus and
' text-change events as its own events, each tagged with UniqueID so a host handling several
' instances can tell them apart. When UseRTF is True a toolbar (barMain) is shown above the box.
' Its buttons and combos go through SetFont or set the alignment on the selection. RefreshBar then
' copies the selection's font and alignment back into the toolbar, and it also runs after key-up
' and mouse-up. Printing runs PrintMemo, which shows a print dialog and then lays out the plain
' text page by page in PrintPage, using a static counter to carry the position between pages.
Option Explicit On

Imports System.Drawing.Printing

Public Class ctlMemo

    ''' <summary>
    ''' Raised for text edits and also for every font, size, style or alignment change made from the
    ''' toolbar.
    ''' </summary>
    Public Event Change(ByVal UniqueID As Object)
    Public Event Click(ByVal UniqueID As Object)
    Public Event DblClick(ByVal UniqueID As Object)
    Public Event GotFocus(ByVal UniqueID As Object)
    ''' <summary>
    ''' The caller's KeyEventArgs object itself is forwarded, so a handler that sets Handled or
    ''' SuppressKeyPress on it affects the inner box's key handling.
    ''' </summary>
    Public Event KeyDown(ByVal UniqueID As Object, ByRef e As KeyEventArgs)
    Public Event KeyPress(ByVal UniqueID As Object, ByRef KeyAscii As Integer)
    Public Event KeyUp(ByVal UniqueID As Object, ByVal KeyCode As Integer, ByVal Shift As Integer)
    Public Event MouseDown(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    Public Event MouseMove(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)
    Public Event MouseUp(ByVal UniqueID As Object, ByVal Button As Integer, ByVal x As Single, ByVal y As Single)

    ''' <summary>
    ''' Sent as the first argument of every event. The control never assigns it, so the host must
    ''' set it.
    ''' </summary>
    Public UniqueID As Object

    Private m_blnFocusSelect As Boolean
    Private m_blnUseRTF As Boolean
    Private StringToPrint As String
    ''' <summary>
    ''' One ToolTip per control instance. ToolTipText reads and writes its text for rtfMemo only.
    ''' </summary>
    Private m_ctlToolTip As New ToolTip

    Public Sub LoadFile(ByVal v_strFileName As String, Optional ByVal v_intFileType As RichTextBoxStreamType = RichTextBoxStreamType.RichText)

        rtfMemo.LoadFile(v_strFileName, v_intFileType)

    End Sub

    ''' <summary>
    ''' Shared by the toolbar print button and SelPrint. If the dialog returns anything other than
    ''' OK, nothing is printed.
    ''' </summary>
    Private Sub PrintMemo()

        Dim result As DialogResult = Me.PrintDialog1.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then

            PrintDocument1.Print()

        End If

    End Sub

    ''' <summary>
    ''' Called once per page by PrintDocument1. It prints rtfMemo.Text as plain text in 14pt
    ''' Verdana, so all RTF formatting is dropped.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Static, so the offset survives from one page to the next within a job. It is reset to 0
        ' after the last page, so the next job starts again from the first character.
        Static CharsPrintedPreviously As Integer

        Dim fntPrint As New Font("Verdana", 14)

        Dim linesFilled, charsFitted As Integer
        Dim linesPerPage As Integer
        Dim pgSettings As PageSettings
        Dim intTop, intLeft, intWidth, intHeight As Integer
        Dim printingrectangle As RectangleF
        Dim strFormat As StringFormat
        Dim temp As Integer

        pgSettings = PrintDocument1.DefaultPageSettings
        ' The printable area is the paper size minus the margins, in PageSettings units. For
        ' example, 850x1100 paper with 100 on every side gives width 650 and height 900.
        intHeight = pgSettings.PaperSize.Height - pgSettings.Margins.Top - pgSettings.Margins.Bottom
        intWidth = pgSettings.PaperSize.Width - pgSettings.Margins.Left - pgSettings.Margins.Right
        intLeft = pgSettings.Margins.Left
        intTop = pgSettings.Margins.Top
        pgSettings = Nothing

        ' In landscape the computed width and height are swapped so the layout rectangle follows
        ' the rotated page.
        If PrintDocument1.DefaultPageSettings.Landscape Then

            temp = intHeight
            intHeight = intWidth
            intWidth = temp

        End If

        linesPerPage = CInt(intHeight / fntPrint.Height)

        printingrectangle = New RectangleF(intLeft, intTop, intWidth, intHeight)
        ' LineLimit keeps partial lines from being drawn, so the next page begins exactly at the
        ' first line that did not fit.
        strFormat = New StringFormat(StringFormatFlags.LineLimit)

        ' MeasureString uses the same text, font, size and format as DrawString, so charsFitted
        ' equals what was just drawn. Mid is 1-based, hence the +1. For example, with a
        ' 1500-character text where 1200 characters fit, the next page starts at Mid(text, 1201).
        e.Graphics.MeasureString(Mid(rtfMemo.Text, CharsPrintedPreviously + 1), fntPrint, New SizeF(intWidth, intHeight), strFormat, charsFitted, linesFilled)
        e.Graphics.DrawString(Mid(rtfMemo.Text, CharsPrintedPreviously + 1), fntPrint, Brushes.Black, printingrectangle, strFormat)

        CharsPrintedPreviously += charsFitted

        ' Another page is requested while unprinted characters remain. With the example above,
        ' 1200 < 1500 sets HasMorePages.
        If CharsPrintedPreviously < rtfMemo.Text.Length Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            CharsPrintedPreviously = 0
        End If

        fntPrint.Dispose()


    End Sub

    Public Sub SaveFile(ByVal v_strFileName As String, Optional ByVal v_intFlags As RichTextBoxStreamType = RichTextBoxStreamType.RichText)

        rtfMemo.SaveFile(v_strFileName, v_intFlags)

    End Sub

    ''' <summary>
    ''' The handle argument is ignored. This runs the same dialog-driven print as the toolbar
    ''' button.
    ''' </summary>
    Public Sub SelPrint(ByVal v_lngHDC As Long)

        PrintMemo()

    End Sub

    Private Sub cboFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFont.SelectedIndexChanged

        ' A blank or whitespace-only font name is skipped, so neither SetFont nor Change runs.
        If Trim$(cboFont.Text) <> "" Then

            SetFont()

            RaiseEvent Change(UniqueID)

        End If

    End Sub

    Private Sub cboFontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFontSize.SelectedIndexChanged

        ' Val returns 0 for non-numeric text such as "abc", so such text, zero and negative sizes
        ' are all ignored.
        If Val(cboFontSize.Text) > 0 Then

            SetFont()

            RaiseEvent Change(UniqueID)

        End If

    End Sub

    ''' <summary>
    ''' SetFont reads the Checked state of all three style buttons, so the applied style follows
    ''' whatever state this click left behind.
    ''' </summary>
    Private Sub cmdBold_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBold.Click

        SetFont()

        RaiseEvent Change(UniqueID)

    End Sub

    Private Sub cmdItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItalic.Click

        SetFont()

        RaiseEvent Change(UniqueID)

    End Sub

    Private Sub cmdUnderline_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUnderline.Click

        SetFont()

        RaiseEvent Change(UniqueID)

    End Sub

    ''' <summary>
    ''' Combines the three style toggles, the chosen font name and the chosen size into one Font and
    ''' applies it to the current selection. It then calls RefreshBar so the toolbar shows the
    ''' result.
    ''' </summary>
    Private Sub SetFont()

        Dim fntStyle As FontStyle
        Dim fntUnit As GraphicsUnit = GraphicsUnit.Point

        fntStyle = New FontStyle

        If cmdBold.Checked Then

            ' Plain assignment is used here because the style starts as Regular (0). Italic and
            ' Underline are then OR-ed onto it.
            fntStyle = FontStyle.Bold

        End If

        If cmdItalic.Checked Then

            fntStyle = fntStyle Or FontStyle.Italic

        End If

        If cmdUnderline.Checked Then

            fntStyle = fntStyle Or FontStyle.Underline

        End If

        ' SelectionFont is Nothing when the selection mixes several fonts. In that case the unit
        ' stays at Point.
        If Not IsNothing(rtfMemo.SelectionFont) Then

            fntUnit = rtfMemo.SelectionFont.Unit

        End If

        ' Nothing is applied unless both a name and a positive size are present. Val accepts
        ' fractional sizes, so "10.5" becomes 10.5.
        If Len(Trim$(cboFont.Text)) > 0 AndAlso Val(cboFontSize.Text) > 0 Then

            rtfMemo.SelectionFont = (New Font(cboFont.Text, CSng(Val(cboFontSize.Text)), fntStyle, fntUnit))

        End If

        RefreshBar()

    End Sub

    Private Sub cmdLeftAlign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLeftAlign.Click

        ' Alignment has no Checked-driven logic. RefreshBar afterwards checks only the button that
        ' matches the selection.
        rtfMemo.SelectionAlignment = HorizontalAlignment.Left
        RefreshBar()
        RaiseEvent Change(UniqueID)

    End Sub

    Private Sub cmdCenterAlign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCenterAlign.Click

        rtfMemo.SelectionAlignment = HorizontalAlignment.Center
        RefreshBar()
        RaiseEvent Change(UniqueID)

    End Sub

    Private Sub cmdRightAlign_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRightAlign.Click

        rtfMemo.SelectionAlignment = HorizontalAlignment.Right
        RefreshBar()
        RaiseEvent Change(UniqueID)

    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        PrintMemo()

    End Sub

    ''' <summary>
    ''' The whole refresh is skipped when SelectionFont is Nothing, for example over a mixed-font
    ''' selection, so the toolbar keeps its previous state.
    ''' </summary>
    Private Sub RefreshBar()

        If Not IsNothing(rtfMemo.SelectionFont) Then

            cmdBold.Checked = rtfMemo.SelectionFont.Bold
            cmdItalic.Checked = rtfMemo.SelectionFont.Italic
            cmdUnderline.Checked = rtfMemo.SelectionFont.Underline

            ' CheckOnClick would leave several align buttons checked. Refreshing after each
            ' alignment click leaves only the current one checked. Mono's RichTextBox throws reading the
            ' alignment once the text wraps: the align buttons then keep their last state.
            Try
                cmdLeftAlign.Checked = (rtfMemo.SelectionAlignment = HorizontalAlignment.Left)
                cmdCenterAlign.Checked = (rtfMemo.SelectionAlignment = HorizontalAlignment.Center)
                cmdRightAlign.Checked = (rtfMemo.SelectionAlignment = HorizontalAlignment.Right)
            Catch ex As NullReferenceException
            End Try

            cboFont.Text = rtfMemo.SelectionFont.Name
            ' The size is written as text. For example, a 10pt font shows "10" and a 10.5pt font
            ' shows "10.5" in the current culture's format.
            cboFontSize.Text = CStr(rtfMemo.SelectionFont.Size)

        End If

    End Sub

    ''' <summary>
    ''' Resets both combos each time UseRTF is set to True. Clearing first keeps the lists from
    ''' growing with duplicates. The size list is fixed, the font list holds every installed font
    ''' family name, and the defaults are 10 and Microsoft Sans Serif.
    ''' </summary>
    Private Sub InitializeBar()

        Dim intTargetFont As Integer
        Dim colFonts As System.Drawing.Text.InstalledFontCollection

        With cboFontSize

            .Items.Clear()
            .Items.Add("8")
            .Items.Add("9")
            .Items.Add("10")
            .Items.Add("11")
            .Items.Add("12")
            .Items.Add("14")
            .Items.Add("16")
            .Items.Add("18")
            .Items.Add("20")
            .Items.Add("22")
            .Items.Add("24")
            .Items.Add("26")
            .Items.Add("28")
            .Items.Add("36")
            .Items.Add("48")
            .Items.Add("72")

        End With

        cboFontSize.Text = "10"
        cboFont.Text = "Microsoft Sans Serif"

        colFonts = New System.Drawing.Text.InstalledFontCollection

        cboFont.Items.Clear()

        For intTargetFont = 0 To colFonts.Families.Length - 1

            cboFont.Items.Add(colFonts.Families(intTargetFont).Name)

        Next intTargetFont

        ' Gives the box a 10pt Microsoft Sans Serif base font while keeping its current style, so
        ' the text starts out matching the combo defaults set above.
        rtfMemo.Font = New Font("Microsoft Sans Serif", 10, rtfMemo.Font.Style, GraphicsUnit.Point)

    End Sub

    Private Sub rtfMemo_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rtfMemo.TextChanged

        RaiseEvent Change(UniqueID)

    End Sub

    Private Sub rtfMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtfMemo.Click

        RaiseEvent Click(UniqueID)

    End Sub

    Private Sub rtfMemo_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles rtfMemo.DoubleClick

        RaiseEvent DblClick(UniqueID)

    End Sub

    Private Sub rtfMemo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtfMemo.GotFocus

        ' With FocusSelect True, entering the box selects all of its text before GotFocus is
        ' raised.
        If FocusSelect Then

            rtfMemo.SelectAll()

        End If

        RaiseEvent GotFocus(UniqueID)

    End Sub

    Private Sub rtfMemo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles rtfMemo.KeyDown

        RaiseEvent KeyDown(UniqueID, e)

    End Sub

    Private Sub rtfMemo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles rtfMemo.KeyPress

        ' The typed character is passed on as its character code, for example 65 for "A".
        RaiseEvent KeyPress(UniqueID, Asc(e.KeyChar))

    End Sub

    Private Sub rtfMemo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtfMemo.KeyUp

        ' Refreshing on key-up keeps the toolbar in step with the caret after typing or moving
        ' with the arrow keys.
        RefreshBar()

        ' CInt of a Boolean in Visual Basic gives -1 for True, so Shift is -1 while Shift is held
        ' and 0 otherwise.
        RaiseEvent KeyUp(UniqueID, CInt(e.KeyCode), CInt(e.Shift))

    End Sub

    Private Sub rtfMemo_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles rtfMemo.MouseDown

        ' Button carries the raw MouseButtons flag value. For example, the left button gives
        ' 1048576, not 1.
        RaiseEvent MouseDown(UniqueID, CInt(e.Button), e.X, e.Y)

    End Sub

    Private Sub rtfMemo_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rtfMemo.MouseMove

        RaiseEvent MouseMove(UniqueID, CInt(e.Button), e.X, e.Y)

    End Sub

    Private Sub rtfMemo_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rtfMemo.MouseUp

        ' Refreshing on mouse-up lets the toolbar reflect a selection just made with the mouse.
        RefreshBar()
        RaiseEvent MouseUp(UniqueID, CInt(e.Button), e.X, e.Y)

    End Sub

    ''' <summary>
    ''' Defaults are assigned through the public properties, so their side effects run here. The
    ''' Font setter calls RefreshBar, MaxLength 0 becomes no limit, and UseRTF False hides the
    ''' toolbar and lays out the box.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim fntStyleDefault As New Font("MicroSoft Sans Serif", 8, FontStyle.Regular, GraphicsUnit.Point)

        BackColor = SystemColors.Window
        Enabled = True
        Font = fntStyleDefault
        FocusSelect = False
        Locked = False
        MaxLength = 0
        ScrollBars = RichTextBoxScrollBars.None
        Text = ""
        ToolTipText = ""
        UseRTF = False

    End Sub

    Public Property BackColor() As System.Drawing.Color
        Get

            Return rtfMemo.BackColor

        End Get
        Set(ByVal Value As Drawing.Color)

            rtfMemo.BackColor = Value

        End Set
    End Property

    Public Property Font() As Font
        Get

            Font = rtfMemo.Font

        End Get
        Set(ByVal Value As Font)

            ' RefreshBar follows, so a new base font shows in the toolbar whenever SelectionFont
            ' is not Nothing.
            rtfMemo.Font = Value

            RefreshBar()

        End Set
    End Property

    Private Sub ctlMemo_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize

        ResizeMemo()

    End Sub

    ''' <summary>
    ''' The box starts below the toolbar only in RTF mode. For example, with a 25-pixel bar and a
    ''' 200-pixel control, rtfMemo is placed at y=25 with height 175. If the control is not taller
    ''' than that offset, nothing is moved.
    ''' </summary>
    Private Sub ResizeMemo()

        If Me.Height > IIf(UseRTF, barMain.Height, 0) Then

            rtfMemo.SetBounds(0, CInt(IIf(UseRTF, barMain.Height, 0)), Me.Width, CInt(Me.Height - IIf(UseRTF, barMain.Height, 0)))

            barMain.SetBounds(0, 0, Me.Width, barMain.Height)

        End If

    End Sub

    Public Property FocusSelect() As Boolean

        Get
            FocusSelect = m_blnFocusSelect
        End Get

        Set(ByVal Value As Boolean)
            m_blnFocusSelect = Value
        End Set

    End Property

    Public Property Locked() As Boolean

        Get
            Locked = rtfMemo.ReadOnly
        End Get

        Set(ByVal Value As Boolean)
            rtfMemo.ReadOnly = Value
        End Set

    End Property

    ''' <summary>
    ''' Declared Long but stored through CInt, so a value above Integer.MaxValue raises an
    ''' OverflowException.
    ''' </summary>
    Public Property MaxLength() As Long

        Get
            MaxLength = rtfMemo.MaxLength
        End Get

        Set(ByVal Value As Long)

            ' Zero is treated as no limit and stored as Integer.MaxValue, so the getter then
            ' returns Integer.MaxValue rather than 0.
            If Value = 0 Then

                rtfMemo.MaxLength = Integer.MaxValue

            Else

                rtfMemo.MaxLength = CInt(Value)

            End If

        End Set
    End Property

    Public Property ScrollBars() As Windows.Forms.RichTextBoxScrollBars
        Get
            ScrollBars = rtfMemo.ScrollBars
        End Get
        Set(ByVal Value As RichTextBoxScrollBars)
            rtfMemo.ScrollBars = Value
        End Set
    End Property

    Public Property ToolTipText() As String

        Get
            Dim ctlToolTip As ToolTip = m_ctlToolTip

            ToolTipText = ctlToolTip.GetToolTip(rtfMemo)

        End Get

        Set(ByVal Value As String)

            Dim ctlToolTip As ToolTip = m_ctlToolTip

            ctlToolTip.SetToolTip(rtfMemo, Value)

        End Set

    End Property

    ''' <summary>
    ''' In RTF mode the getter returns the RTF markup and the setter chooses by the first character.
    ''' For example, "{\rtf1 ...}" is loaded as RTF while "hello" is set as plain text. Outside RTF
    ''' mode only plain text is read and written.
    ''' </summary>
    Public Overloads Property Text() As String

        Get
            If UseRTF Then

                Text = rtfMemo.Rtf

            Else

                Text = rtfMemo.Text

            End If

        End Get

        Set(ByVal Value As String)

            If UseRTF Then

                If Strings.Left(Value, 1) = "{" Then

                    rtfMemo.Rtf = Value

                Else

                    rtfMemo.Text = Value

                End If

                ' In RTF mode the toolbar is refreshed after new content is loaded.
                RefreshBar()

            Else

                rtfMemo.Text = Value

            End If

        End Set

    End Property

    Public Property SelStart() As Long

        Get
            SelStart = rtfMemo.SelectionStart
        End Get
        Set(ByVal Value As Long)
            ' The Long value goes through CInt, so values above Integer.MaxValue raise an
            ' OverflowException.
            rtfMemo.SelectionStart = CInt(Value)
        End Set
    End Property

    Public Property ContextMenuStrip() As ContextMenuStrip
        Get
            ContextMenuStrip = rtfMemo.ContextMenuStrip
        End Get
        Set(ByVal Value As ContextMenuStrip)
            rtfMemo.ContextMenuStrip = Value
        End Set
    End Property

    Public Property SelLength() As Integer
        Get
            SelLength = rtfMemo.SelectionLength
        End Get
        Set(ByVal Value As Integer)
            rtfMemo.SelectionLength = Value
        End Set
    End Property

    Public Property SelText() As String
        Get
            SelText = rtfMemo.SelectedText
        End Get
        Set(ByVal Value As String)
            rtfMemo.SelectedText = Value
        End Set
    End Property

    Public Property Enabled() As Boolean
        Get
            Return rtfMemo.Enabled
        End Get
        Set(ByVal Value As Boolean)
            rtfMemo.Enabled = Value
        End Set
    End Property

    Public Property UseRTF() As Boolean

        Get
            UseRTF = m_blnUseRTF
        End Get

        Set(ByVal Value As Boolean)
            ' The toolbar visibility follows the flag. Turning it on also resets the font and size
            ' lists, and ResizeMemo then adds or removes the top offset for the toolbar.
            m_blnUseRTF = Value
            barMain.Visible = m_blnUseRTF
            barMain.Visible = m_blnUseRTF

            If m_blnUseRTF Then

                InitializeBar()

            End If

            ResizeMemo()

        End Set

    End Property

End Class
