Imports System.Drawing.Printing
#Region " Import Statements "
Imports System.Runtime.InteropServices

#End Region

'*********************************************************************************************************************************************
'*
'* MODULE:      PrintSW
'*
'* PURPOSE:     These procedures allow you to print a copy of the form you are
'*              currently on, or of the whole screen.
'*
'*********************************************************************************************************************************************
Module PrintSW

#Region " Code for Print and Fax  "

    '* Code for Print and Fax

    Declare Function CreateDC Lib "gdi32.dll" (ByVal lpszDriver As String, ByVal lpszDevice As String, ByVal lpszOutput As String, ByVal lpInitData As IntPtr) As IntPtr
    ''' <summary>
    ''' Filled by GetFormImage or GetScreenImage just before pd.Print and read by pd_PrintPage; each
    ''' print replaces it.
    ''' </summary>
    Private formImage As Bitmap

    ''' <summary>
    ''' WithEvents lets the Handles clause on pd_PrintPage follow whatever document is assigned
    ''' here, including the new one made for each print.
    ''' </summary>
    Private WithEvents pd As PrintDocument

    Private Structure POINTAPI
        Public X As Long
        Public Y As Long
    End Structure

    ''' <summary>
    ''' One page only: HasMorePages is never set, so any part of the image beyond the page is cut.
    ''' The offset 100,100 is in hundredths of an inch by default, one inch from the page corner,
    ''' and does not use the margins set in PrintForm.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage
        ' Draw the captured image on the page.
        e.Graphics.DrawImage(formImage, 100, 100)
    End Sub

    Public Sub PrintForm(ByVal v_strTitle As String, ByRef r_frmParent As Form, ByVal v_blnPrintScreen As Boolean)
        ' ** Prints the form, or the whole screen when v_blnPrintScreen is True

        Dim dlgPgSetup As New PrintDialog

        ' Let user set defaults and set the printer to use
        dlgPgSetup.AllowCurrentPage = False
        dlgPgSetup.AllowPrintToFile = False
        dlgPgSetup.AllowSelection = False
        dlgPgSetup.AllowSomePages = False
        dlgPgSetup.PrintToFile = False
        dlgPgSetup.ShowHelp = False
        dlgPgSetup.ShowNetwork = False
        dlgPgSetup.PrinterSettings.Copies = 1
        dlgPgSetup.PrinterSettings.DefaultPageSettings.Landscape = False
        Dim paperSize1 As New PaperSize("Custom Paper size", 850, 1100)
        ' here is addition custom paper size
        dlgPgSetup.PrinterSettings.DefaultPageSettings.PaperSize = paperSize1
        dlgPgSetup.PrinterSettings.DefaultPageSettings.PaperSize.PaperName = "Letter"

        ' Anything but OK, such as Cancel, prints nothing.
        If dlgPgSetup.ShowDialog() <> DialogResult.OK Then
        Else
            pd = New System.Drawing.Printing.PrintDocument

            ' The DocumentName will be listed in the Print Manager when printing
            pd.DocumentName = v_strTitle

            ' set data on print dialog
            pd.PrinterSettings = dlgPgSetup.PrinterSettings
            ' Margins are in hundredths of an inch, so 40 gives 0.4 inch on each side.
            pd.DefaultPageSettings = dlgPgSetup.PrinterSettings.DefaultPageSettings
            ' set margins
            pd.DefaultPageSettings.Margins = New Printing.Margins(40, 40, 40, 40)

            ' clear screen: the window system reports the area the closed dialog uncovered some time
            ' later, so events are pumped for about a second before the capture copies the screen's
            ' pixels; otherwise the dialog, or grey, can appear in the image.
            Dim dtmClear As Date = Now.AddSeconds(1)
            Do While Now < dtmClear
                System.Windows.Forms.Application.DoEvents()
                System.Threading.Thread.Sleep(10)
            Loop

            If v_blnPrintScreen Then
                GetScreenImage(r_frmParent)
            Else
                GetFormImage(r_frmParent)
            End If

            ' start printing
            pd.Print()

        End If

    End Sub

    Private Sub GetFormImage(ByRef r_frmParent As Form)

        Dim X_Offset, Y_Offset As Integer
        Dim Width_Offset, Height_Offset As Integer
        Dim srcForm As Form = r_frmParent
        Dim formSize As System.Drawing.Size

        Dim frmImageGraphics As System.Drawing.Graphics
        Dim imgGraphics As System.Drawing.Graphics

        'get Graphics reference for the form
        frmImageGraphics = srcForm.CreateGraphics
        formSize = srcForm.Size
        'create new bitmap to hold form image
        formImage = New Bitmap(formSize.Width, formSize.Height, frmImageGraphics)

        'get Graphics reference for the bitmap
        imgGraphics = System.Drawing.Graphics.FromImage(formImage)

        ' Capture the form's image from the screen

        ' Get the size of the title bar  
        Width_Offset = srcForm.Width - srcForm.ClientRectangle.Width
        Height_Offset = srcForm.Height - srcForm.ClientRectangle.Height
        ' The side borders are taken as equal, so X_Offset is one side border and Y_Offset is the
        ' title bar plus top border, and the client area lands at (X_Offset, Y_Offset) in the
        ' bitmap. Example: width difference 16 and height difference 39 give X_Offset 8 and
        ' Y_Offset 31.
        X_Offset = Width_Offset \ 2
        Y_Offset = Height_Offset - X_Offset
        ' Copy the form's area of the screen into the bitmap
        imgGraphics.CopyFromScreen(srcForm.PointToScreen(New Point(-X_Offset, -Y_Offset)), Point.Empty, New Size(srcForm.ClientRectangle.Width + Width_Offset, srcForm.ClientRectangle.Height + Height_Offset))

    End Sub

    ''' <summary>
    ''' The bitmap is the primary screen's size and receives the whole screen from its top-left corner.
    ''' </summary>
    Private Sub GetScreenImage(ByRef r_frmParent As Form)
        formImage = New Bitmap(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, _
                 System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height)

        Dim FormGraphic As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(formImage)

        FormGraphic.CopyFromScreen(Point.Empty, Point.Empty, formImage.Size)

    End Sub

#End Region

End Module
