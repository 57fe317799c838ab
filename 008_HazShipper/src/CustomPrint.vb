Option Compare Text

Imports System.Runtime.InteropServices

Module CustomPrint
  ' the following structs and declarations are used to create and delete custom form windows in the print queue windows
  ' Structs:
  Public Structure FORM_INFO_1
    ' This allows you to add/remove custom forms in the print queue
    Public Flags As Integer ' Is always zero
    Public pName As String ' Allows the form name up to 31 characters.
    Public Size As SIZEL ' width and height of the form in microns. (1/1000 of a millimeter)
    Public ImageableArea As RECT ' top left and bottom  right in microns. (1/1000 of a millimeter)
  End Structure

  Public Structure RECT  ' used above
    Public Left As Integer
    Public Top As Integer
    Public Right As Integer
    Public Bottom As Integer
  End Structure

  Public Structure SIZEL  ' used above
    Public cx As Integer
    Public cy As Integer
  End Structure

  Public Structure PRINTER_INFO_2
    Public pServerName As Long
    Public pPrinterName As Long
    Public pShareName As Long
    Public pPortName As Long
    Public pDriverName As Long
    Public pComment As Long
    Public pLocation As Long
    Public pDevMode As Long
    Public pSepFile As Long
    Public pPrintProcessor As Long
    Public pDatatype As Long
    Public pParameters As Long
    Public pSecurityDescriptor As Long
    Public Attributes As Long
    Public Priority As Long
    Public DefaultPriority As Long
    Public StartTime As Long
    Public UntilTime As Long
    Public Status As Long
    Public cJobs As Long
    Public AveragePPM As Long
  End Structure

  Public Structure PRINTER_INFO_1
    Public Flags As Long
    Public pDescription As Long
    Public pName As Long
    Public pComment As Long
  End Structure

  ' API Declarations:
  Private Declare Function GetForm Lib "winspool.drv" _
        Alias "GetFormA" (ByVal hPrinter As IntPtr,
                          ByVal pFormName As String, ByVal Level As Integer,
                          ByRef pForm As Byte, ByVal cbBuf As Integer, ByRef pcbNeeded As Integer) _
      As Integer

  Private Declare Function AddForm Lib "winspool.drv" _
        Alias "AddFormA" (ByVal hPrinter As IntPtr, ByVal Level As Integer, ByRef pForm As FORM_INFO_1) _
      As Integer

  Public Declare Function OpenPrinter Lib "winspool.drv" _
        Alias "OpenPrinterA" (ByVal pPrinterName As String, ByRef phPrinter As IntPtr, ByRef pDefault As PRINTER_DEFAULTS) _
      As IntPtr

  Public Declare Auto Function ClosePrinter Lib "winspool.drv" _
       (ByVal hPrinter As IntPtr) As Long

  Public Structure PRINTER_DEFAULTS
    Public pDatatype As String
    Public pDevMode As IntPtr
    Public DesiredAccess As Integer
  End Structure
  Public Const PRINTER_ACCESS_ADMINISTER = 4
  '--------------------------------------------------------------
  Public Structure OSVERSIONINFO
    Public dwOSVersionInfoSize As Long
    Public dwMajorVersion As Long
    Public dwMinorVersion As Long
    Public dwBuildNumber As Long
    Public dwPlatformId As Long
    Public szCSDVersion As String

  End Structure

  ''' <summary>
  ''' For each carrier queue named below, this opens the queue, adds its form only if GetForm finds
  ''' none, then closes the handle. A queue that fails to open is skipped with no message.
  ''' </summary>
  Public Sub CreatePrintersAndForms()
    Dim dwNeeded As Long, bForm() As Byte, f1 As FORM_INFO_1
    Dim hPrinter As IntPtr, uPrinterDef As PRINTER_DEFAULTS
    Dim ret As IntPtr

    ' These are the all custom forms that the companies will use
    With uPrinterDef
      .pDatatype = Nothing
      .pDevMode = 0
      ' Adding a form needs administer rights on the printer handle, so the queue is opened with
      ' this access.
      .DesiredAccess = PRINTER_ACCESS_ADMINISTER
    End With

    '**************  UPS ***************************
    ret = OpenPrinter("UPS", hPrinter, uPrinterDef)
    ' A zero return means the queue could not be opened, so that carrier's form is never added.
    If ret <> 0 Then
      '' check if form already exists
      ret = CType(GetForm(hPrinter, "UPS", 1, 0, 0, dwNeeded), IntPtr)
      ' The first call only sizes the buffer. ReDim with dwNeeded gives dwNeeded + 1 bytes, since
      ' VB array bounds are inclusive.
      ReDim bForm(dwNeeded)
      ret = CType(GetForm(hPrinter, "UPS", 1, bForm(0), dwNeeded, dwNeeded), IntPtr)
      '' if length is zero it doesn't exist
      If ret = 0 Then
        ' f1 is reused for every carrier. Each block must set every field, or it keeps the
        ' previous carrier's value. Flags is never set, so it stays zero.
        With f1
          .pName = "UPS"
          .ImageableArea.Top = 0
          .ImageableArea.Left = 0
          ' The imageable area equals the full size, so the form has no margins. One inch is 25400
          ' microns, so 177800 is 7 inches.
          .ImageableArea.Right = 177800
          .ImageableArea.Bottom = 118618
          .Size.cx = 177800
          .Size.cy = 118618
        End With
        ' The AddForm result is not checked. A failed add is not reported, and the next run tries
        ' again because the form is still missing.
        ret = AddForm(hPrinter, 1, f1)
      End If
      ' Close runs whether or not a form was added, so each opened handle is released before the
      ' next queue is opened.
      ret = CType(ClosePrinter(hPrinter), IntPtr)
    End If
    '7 inches wide, 4 3/4 inches tall  ( 177800, 118618 microns )

    '********************** FedEx ***************************
    ret = OpenPrinter("FEDEX", hPrinter, uPrinterDef)
    If ret <> 0 Then
      '' check if form already exists
      ret = CType(GetForm(hPrinter, "FEDEX", 1, 0, 0, dwNeeded), IntPtr)
      ReDim bForm(dwNeeded)
      ret = CType(GetForm(hPrinter, "FEDEX", 1, bForm(0), dwNeeded, dwNeeded), IntPtr)
      '' if length is zero it doesn't exist
      If ret = 0 Then
        With f1
          .pName = "FEDEX"
          .ImageableArea.Top = 0
          .ImageableArea.Left = 0
          .ImageableArea.Right = 158800
          .ImageableArea.Bottom = 72418
          .Size.cx = 158800
          .Size.cy = 72418
        End With
        ret = AddForm(hPrinter, 1, f1)
      End If
      ret = CType(ClosePrinter(hPrinter), IntPtr)
    End If
    '6 1/4 inches wide, 2 7/8" tall  ( 158800, 72418  microns)

    '****************** FedExLarge ************************
    ret = OpenPrinter("FEDEXLARGE", hPrinter, uPrinterDef)
    If ret <> 0 Then
      '' check if form already exists
      ret = CType(GetForm(hPrinter, "FEDEXLARGE", 1, 0, 0, dwNeeded), IntPtr)
      ReDim bForm(dwNeeded)
      ret = CType(GetForm(hPrinter, "FEDEXLARGE", 1, bForm(0), dwNeeded, dwNeeded), IntPtr)
      '' if length is zero it doesn't exist
      If ret = 0 Then
        With f1
          .pName = "FEDEXLARGE"
          .ImageableArea.Top = 0
          .ImageableArea.Left = 0
          .ImageableArea.Right = 177800
          ' 107950 is exactly 4.25 × 25400, that is 4 1/4 inches.
          .ImageableArea.Bottom = 107950
          .Size.cx = 177800
          .Size.cy = 107950
        End With
        ret = AddForm(hPrinter, 1, f1)
      End If
      ret = CType(ClosePrinter(hPrinter), IntPtr)
    End If
    '7.0 inches wide, 4 1/4 inches tall  ( 177800, 107950 microns)

    '******************* FedEx USA AIr Bill **************************
    ret = OpenPrinter("FEDEXUSAAIRBILL", hPrinter, uPrinterDef)
    If ret <> 0 Then
      '' check if form already exists
      ret = CType(GetForm(hPrinter, "FEDEXUSAAIRBILL", 1, 0, 0, dwNeeded), IntPtr)
      ReDim bForm(dwNeeded)
      ret = CType(GetForm(hPrinter, "FEDEXUSAAIRBILL", 1, bForm(0), dwNeeded, dwNeeded), IntPtr)
      '' if length is zero it doesn't exist
      If ret = 0 Then
        With f1
          .pName = "FEDEXUSAAIRBILL"
          .ImageableArea.Top = 0
          .ImageableArea.Left = 0
          ' 215900 × 139700 microns is 8.5 × 5.5 inches, at 25400 microns per inch.
          .ImageableArea.Right = 215900
          .ImageableArea.Bottom = 139700
          .Size.cx = 215900
          .Size.cy = 139700
        End With
        ret = AddForm(hPrinter, 1, f1)
      End If
      ret = CType(ClosePrinter(hPrinter), IntPtr)
    End If

    '******************************************** AirBorne ******************************
    ret = OpenPrinter("AIRBORNE", hPrinter, uPrinterDef)
    If ret <> 0 Then
      '' check if form already exists
      ret = CType(GetForm(hPrinter, "AIRBORNE", 1, 0, 0, dwNeeded), IntPtr)
      ReDim bForm(dwNeeded)
      ret = CType(GetForm(hPrinter, "AIRBORNE", 1, bForm(0), dwNeeded, dwNeeded), IntPtr)
      '' if length is zero it doesn't exist
      If ret = 0 Then
        With f1
          .pName = "AIRBORNE"
          .ImageableArea.Top = 0
          ' This is the only form with a left offset: 5080 microns is 0.2 inch that is left
          ' unprintable.
          .ImageableArea.Left = 5080
          .ImageableArea.Right = 177800
          .ImageableArea.Bottom = 216100
          .Size.cx = 177800
          .Size.cy = 216100
        End With
        ret = AddForm(hPrinter, 1, f1)
      End If
      ret = CType(ClosePrinter(hPrinter), IntPtr)
    End If
  End Sub
End Module
