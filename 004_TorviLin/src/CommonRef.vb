' Holds the program's shared constants: a Win32 HTML Help import with two of its command codes,
' and named zero-based column indexes for several row layouts (lookup table, field details,
' search, sort, default responses, multi-child, grids, grid sequence and UDF grid). Each region
' numbers one layout on its own, so the same number means different things in different regions.
' Code that reads a row through these names relies on each number matching the real column order.
' Some regions end with a MAX constant equal to their last index, which suits use as an inclusive
' array upper bound.
Partial Public Module CommonRef
    ''' <summary>
    ''' A Declare statement marshals String arguments as ANSI by default, which matches the
    ''' HtmlHelpA entry point named in the Alias. The handle, command and data travel as
    ''' native-sized values.
    ''' </summary>
    Declare Function HtmlHelp Lib "hhctrl.ocx" Alias "HtmlHelpA" (ByVal hwndCaller As IntPtr, ByVal pszFile As String, ByVal uCommand As Integer, ByVal dwData As IntPtr) As IntPtr

    ''' <summary>
    ''' Values passed as uCommand. For HH_HELP_CONTEXT the dwData argument carries the numeric
    ''' context ID to look up in the help file's map, rather than a pointer.
    ''' </summary>
    Public Const HH_DISPLAY_TOPIC As Integer = 0
    Public Const HH_HELP_CONTEXT As Integer = 15

#Region " Column definitions for the Lookup table."
    'the following definitions specify the column numbers for the fields on the lookup table.
    Public Const pSLABEL = 0, pCNAME = 1, pDESC = 2, pCSIZE = 3, pCHEIGHT = 4, pCMASK = 5, pCMASK_CHAR_TABLE = 6
    ''' <summary>
    ''' The lookup-table indexes run without gaps from 0 (pSLABEL) to 70 (pUDFTABSPERROW2), each
    ''' used once. Inserting a column in the middle means renumbering every later constant.
    ''' </summary>
    Public Const pCTYPE = 7, pCREQ = 8, pCDEFVAL = 9, pCPROP = 10, pCMAXCHARS = 11, pCUCASE = 12, pCINTDIGITS = 13
    Public Const pCDECDIGITS = 14, pCOL_ID = 15, pCCOMBO = 16, pENCRYPT = 17, pTOP = 18, pLEFT = 19, pTAB = 20
    Public Const pSEQNAME = 21, pSEQFIELDNAME = 22, pVISIBLE = 23, pENABLED = 24, pREFERENCE = 25, pLINK_TAB_LINKID = 26
    Public Const pLINK_COL_ID = 27, pLINK_DISP_COL_ID = 28, pLABELTEXT = 29, pDEFNULL = 30, pINCLTIME = 31, pDEFAULTFOCUS = 32
    Public Const pCONTAINER_COL_ID = 33, pCONTAINER_TAB = 34, pFONTNAME = 35, pFONTSIZE = 36, pFONTBOLD = 37, pFONTITALIC = 38
    Public Const pBUTTONTYPE = 39, pUDFTABS = 40, pUDFTABSPERROW = 41, pUDFCTYPE = 42, pTABINDEX = 43, pUSERTF = 44
    Public Const pCHECKTYPE = 45, pCIMAGE = 46, pTABSTOP = 47, pMULTILINE = 48, pLBLFONTNAME = 49, pLBLFONTSIZE = 50, pLBLFONTBOLD = 51
    Public Const pLBLFONTITALIC = 52, pDATESPINNER = 53, pDATEDROP = 54, pMEMOLABELLEFT = 55, pUSEAMPM = 56
    Public Const pSOUNDEX = 57, pSOUNDEXFIELDNAME = 58, pCUSTOMFORMAT = 59, pCOMBONOTREQ = 60, pURL = 61
    Public Const pLINETYPE = 62, pMINVALUE = 63, pMAXVALUE = 64, pRESIZEFIELD = 65, pALLOWDBLCLICK = 66
    Public Const pDISTANCEFROMBOTTOM = 67, pNOBORDER = 68, pUDFTABS2 = 69, pUDFTABSPERROW2 = 70
#End Region

#Region " Column definitions for the FieldDetails collection / table."
    'the following definitions specify the field numbers for the fields in the field details collection.
    Public Const pFIELDNAME = 0, pFIELDTYPE = 1, pFIELDREQ = 2, pFIELDDEFVAL = 3, pFIELDPROP = 4, pFIELDMAXCHARS = 5
    ''' <summary>
    ''' The field-details indexes run contiguously from 0 (pFIELDNAME) to 50 (pFIELDSIZE).
    ''' </summary>
    Public Const pFIELDMASK = 6, pFIELDUCASE = 7, pFIELDLABEL = 8, pFIELDCOMBO = 9, pFIELDCOL_ID = 10, pFIELDDESC = 11
    Public Const pFIELDENCRYPT = 12, pFIELDSEQNAME = 13, pFIELDSEQFIELDNAME = 14, pFIELDENABLED = 15, pFIELDREFERENCE = 16
    Public Const pFIELDTAB = 17, pFIELDVISIBLE = 18, pFIELDMASKAFTER = 19, pFIELDDEFNULL = 20, pFIELDMASK_CHAR_TABLE = 21
    Public Const pFIELDLINKTABLENAME = 22, pFIELDLINKCOLNAME = 23, pFIELDLINKDISPCOLNAME = 24, pFIELDLINKDEFWHERECLAUSE = 25
    Public Const pFIELDINCLTIME = 26, pFIELDMASK2 = 27, pFIELDCHECKTYPE = 28, pFIELDMEMOLABELLEFT = 29, pFIELDPROGENABLED = 30
    Public Const pFIELDSOUNDEX = 31, pFIELDSOUNDEXFIELDNAME = 32, pFIELDCOMBONOTREQ = 33, pFIELDURL = 34, pFIELDRESIZE = 35
    Public Const pFIELDDISTFROMBOT = 36, pFIELDDBLCLICK = 37, pFIELDCONTAINER_COL_ID = 38, pFIELDCONTAINER_TAB = 39
    Public Const pFIELDUDFCTYPE = 40, pFIELDTOP = 41, pFIELDLEFT = 42, pFIELDBUTTONTYPE = 43, pFIELDCONTROL = 44
    Public Const pFIELDLABELCONTROL = 45, pFIELDIMAGE = 46, pFIELDTABSROWS = 47, pFIELDTABSENABLED = 48, pFIELDTABSVISIBLE = 49, pFIELDSIZE = 50
    ''' <summary>
    ''' Equals the last field index, pFIELDSIZE. Used as an upper bound (for example Dim
    ''' a(pMAXFIELDS)), it yields 51 slots, indexes 0 through 50.
    ''' </summary>
    Public Const pMAXFIELDS = 50
#End Region

#Region " Column definitions for the Search collection / table."
    ''' <summary>
    ''' The search indexes run 0 to 29 with no gaps.
    ''' </summary>
    Public Const pSRCHFIELDNAME = 0, pSRCHTEXT = 1, pRANGETEXT = 2, pSRCHMASK = 3, pSRCHTYPE = 4, pSRCHFIELDTYPE = 5
    Public Const pSRCHSUMFIELD = 6, pSRCHCMASK = 7, pSRCHCMAXCHARS = 8, pSRCHCMASK_CHAR_TABLE = 9, pSRCHCUCASE = 10
    Public Const pSRCHSLABEL = 11, pSRCHTABLENAME = 12, pSRCHENCRYPT = 13, pSRCHINCLTIME = 14, pSRCHSORTSEARCH = 15
    Public Const pSRCHCHECKTYPE = 16, pSRCHSOUNDEX = 17, pSRCHSOUNDEXFIELDNAME = 18, pSRCHCUSTOMFORMAT = 19
    Public Const pSRCHORDER = 20, pSRCHCOL_ID = 21, pSRCHCCOMBO = 22, pSRCHREFERENCE = 23, pSRCHCONTROLSEARCH = 24
    Public Const pSRCHCONTROLRANGE = 25, pSRCHCONTROLCOMBO = 26, pSRCHLBLFIELD = 27, pSRCHLBLTO = 28, pSRCHDEFWHERECLAUSE = 29
    ''' <summary>
    ''' Same value as pSRCHDEFWHERECLAUSE, the last search column, so a 0-based row sized by it has
    ''' 30 entries.
    ''' </summary>
    Public Const pSRCHMAXCOLS = 29
#End Region

#Region " Column definitions for the SortBy collection / table."
    ''' <summary>
    ''' The sort layout has six columns, 0 to 5, and no MAX constant.
    ''' </summary>
    Public Const pSORTFIELDNAME = 0, pSORTORDER = 1, pSORTSLABEL = 2, pSORTCOL_ID = 3, pSORTGRID_REF = 4, pSORTSORTSEARCH = 5
#End Region

#Region " Column definitions for the DefResponses collection table."
    ''' <summary>
    ''' The default-responses indexes run 0 to 16 with no MAX constant, so any bound must be taken
    ''' from pJUSTBEFORELOCK.
    ''' </summary>
    Public Const pDEFAULTADD = 0, pDEFAULTREPLICATE = 1, pBUTTONCLICK = 2, pRECALCONLY = 3, pJUSTAFTERSAVE = 4, pJUSTBEFORESAVE = 5
    Public Const pFULLVALIDATION = 6, pCOLVALIDATION = 7, pJUSTBEFORECANCEL = 8, pJUSTBEFOREUNLOAD = 9, pSPINCHANGE = 10
    Public Const pEXTRABUTTONCLICK = 11, pBEFOREEDIT = 12, pSWGOTFOCUS = 13, pLOADAFTERINIT = 14, pFILLUDFGRID = 15, pJUSTBEFORELOCK = 16
#End Region

#Region " Column definitions for the MultiChild collection table."
    Public Const pMCHILDTAB_LINKID = 0, pMCHILDTABLENAME = 1, pMCHILDFROM = 2, pMGRIDWHERE = 3, pMGRIDORDERBY = 4
    Public Const pMGRIDCOLS = 5, pMPARENTFILTER = 6, pMSYSROWID = 7, pMSYSROWIDTYPE = 8, pMCOLUMNDEFS = 9, pMDEFWHERECLAUSE = 10
    ''' <summary>
    ''' pMMAXCOLS shares the value 15 with pMGRID_ID, the last multi-child column.
    ''' </summary>
    Public Const pMGRIDTAB = 11, pMCONTAINER_TAB = 12, pMGRIDFILLED = 13, pMUDFGRID = 14, pMGRID_ID = 15, pMMAXCOLS = 15
#End Region

#Region " Column definitions for the Grids collection table."
    Public Const pGRIDVIEWONLY = 0, pGRIDTAB = 1, pGRIDTOP = 2, pGRIDLEFT = 3, pGRIDNAME = 4, pGRIDHIDEADD = 5, pGRIDHIDEREPLICATE = 6
    Public Const pGRIDHIDEDELETE = 7, pGRIDHIDEPRINT = 8, pGRIDUDFGRID = 9, pGRIDRESIZEFIELD = 10, pGRIDDISTFROMBOT = 11, pGRIDVISIBLE = 12
    ''' <summary>
    ''' Names beginning with a capital P are still the same identifiers in any casing, because
    ''' Visual Basic is case-insensitive.
    ''' </summary>
    Public Const pGRIDCONTROL = 13, pGRIDNEWBUTTON = 14, PGRIDREPLICATEBUTTON = 15, PGRIDOPENBUTTON = 16, PGRIDDELETEBUTTON = 17, PGRIDPRINTBUTTON = 18
    ''' <summary>
    ''' pGRIDMAXCOLS repeats 22, the index of pGRIDEDIT, so grid rows span 0 to 22.
    ''' </summary>
    Public Const pGRIDTYPE = 19, pGRIDUDFTABS = 20, pGRIDUDFTABSPERROW = 21, pGRIDEDIT = 22, pGRIDMAXCOLS = 22
#End Region

#Region " Column definitions for the Grid_Sequence collection table."
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' pGSCHILD_TAB_LINKID (2) and pGSCHILDTAB_LINKID (10) differ only by an underscore but name
    ''' separate columns, so the exact spelling matters. Grid-sequence indexes run 0 to 24 with no
    ''' MAX constant.
    ''' </summary>
    Public Const pGSGRID_ID = 0, pGSGRID_NAME = 1, pGSCHILD_TAB_LINKID = 2, pGSGRIDTOP = 3, pGSGRIDLEFT = 4, pGSGRIDHEIGHT = 5, pGSGRIDWIDTH = 6
    Public Const pGSGRIDTAB = 7, pGSGRIDVIEWONLY = 8, pGSCHILDTABLENAME = 9, pGSCHILDTAB_LINKID = 10, pGSDEFWHERECLAUSE = 11
    Public Const pGSCONTAINER_COL_ID = 12, pGSCONTAINER_TAB = 13, pGSUDFCTYPE = 14
    Public Const pGSGRIDHIDEADD = 15, pGSGRIDHIDEREPLICATE = 16, pGSGRIDHIDEDELETE = 17, pGSGRIDHIDEPRINT = 18, PGSUDFGRID = 19
    Public Const pGSRESIZEFIELD = 20, pGSDISTFROMBOT = 21, pGSUDFTABS = 22, pGSUDFTABSPERROW = 23, pGSGRIDEDIT = 24
#Enable Warning IDE1006 ' Naming Styles
#End Region

#Region " Column definitions for the UDFGrid collection table."
#Disable Warning IDE1006 ' Naming Styles
    Public Const pUDFGRIDFIELDTYPE = 0, pUDFGRIDINCLTIME = 1, pUDFCHILD_COL_ID = 2, pUDFCOLUMN_REF = 3, pUDFFIELDMASK2 = 4
    ''' <summary>
    ''' pUDFGRIDMAXCOLS equals pUDFCCOMBO (9), giving UDF grid rows ten columns, 0 through 9.
    ''' </summary>
    Public Const pUDFCUSTOMFORMAT = 5, pUDFORDER = 6, pUDFCNAME = 7, pUDFALLOWEDIT = 8, pUDFCCOMBO = 9, pUDFGRIDMAXCOLS = 9
#Enable Warning IDE1006 ' Naming Styles
#End Region

End Module
