' Shared Win32 imports, numeric codes, enums and small record structures used across the program,
' with no executable logic of its own. The user32 imports let other code read and set scroll
' positions, post key messages and send edit-control messages. Integer constants and enums give
' fixed codes for addressing modes, error results, program types and text-case options. Several
' groups duplicate each other's values, so code can mix the plain constants with the matching enum
' members.
Option Strict Off
Option Explicit On


Module Constants

Declare Function SetScrollPos Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nBar As Integer, ByVal nPos As Integer, ByVal bRedraw As Boolean) As Integer
Declare Function GetScrollPos Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nBar As Integer) As Integer
Public Declare Function PostMessageA Lib "user32.dll" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Boolean
''' <summary>
''' SendMessageA passes lParam by value, so only a plain integer can be sent with it.
''' </summary>
Declare Function SendMessageA Lib "user32" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
''' <summary>
''' This aliases the same user32 entry point but passes lParam ByRef, so the call receives the
''' address of the integer. EM_SETTABSTOPS needs that, because its lParam must point at the tab-stop
''' array.
''' </summary>
Declare Function SendTabMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer

    'Progam Types

    Public Enum SnippetTypes
        snpSprites
        snpCharacters
        snpHiRes
        snpSound
        snpMisc
        snpMCode
        snpTerm
    End Enum

    Public Const gnTok64 = 0
    Public Const gnBasText = 1
    Public Const gnCustom = 2

    Public Const gnNoExpansion = 0
    Public Const gn3KExpansion = 1
    Public Const gn8KExpansion = 2
    Public Const gn16KExpansion = 3
    Public Const gn24KExpansion = 4
    Public Const gnUnknown = 5

    ''' <summary>
    ''' The three larger expansions all share &amp;H1201, which is 4609, so this base value alone
    ''' cannot tell them apart.
    ''' </summary>
    Public Const gnNoExpBase = &H1001 '4097
    Public Const gn3KExpBase = &H401 '1025
    Public Const gn8kExpBase = &H1201
    Public Const gn16kExpBase = &H1201
    Public Const gn24kExpBase = &H1201

    Public Const gnC64Prg = &H801 '2049

    Public Const gszUnexp As String = "Unexpanded"
    Public Const gsz3KExp As String = "3kExpansion"
    Public Const gsz8KExp As String = "8kExpansion"
    Public Const gsz16KExp As String = "16kExpansion"
    Public Const gsz24KExp As String = "24kExpansion"


    Public Const gnTypeNumeric = 0
    Public Const gnTypeString = 1

    'Procedure build
    Public Const gszPrgBASIC = "BASIC"
    Public Const gszPrgPBASIC = "PBASIC"
    Public Const gszPrgAssy = "ASSY"
    Public Const gszPrgLibrary = "LIB"

    Public Const gnProcParamNoParam = 0
    Public Const gnProcParamByte = 1
    Public Const gnProcParamWord = 2
    Public Const gnProcParamString = 3
    Public Const gnProcParamFloat = 4

    Public Const gnParamMethodUseVarBlock = 1
    Public Const gnParamMethodUseList = 2
    Public Const gnParamMethodNoParams = 3

    'Preamble declarations
    Public Const gnAddrModeImmediate = 0
    Public Const gnAddrModeZeroPage = 1
    Public Const gnAddrModeZeroPageX = 2
    Public Const gnAddrModeAbsolute = 3
    Public Const gnAddrModeAbsoluteX = 4
    Public Const gnAddrModeAbsoluteY = 5
    Public Const gnAddrModeIndirectX = 6
    Public Const gnAddrModeIndirectY = 7
    Public Const gnAddrModeAccumulator = 8
    Public Const gnAddrModeRelative = 9
    Public Const gnAddrModeImplied = 10
    Public Const gnAddrModeIndirect = 11
    Public Const gnAddrModeZeroPageY = 12
    Public Const gnOneByteOperand = 1
    Public Const gnTwoByteOperand = 2

    Public Const gnAssemblyPassOne = 1
    Public Const gnAssemblyPassTwo = 2
    Public Const gnAssemblyPassThree = 3

    'Error codes
    Public Const gnErrNoError = 0
    Public Const gnErrInvalidInstruction = -1
    Public Const gnErrInvalidAddrMode = -2
    Public Const gnErrIgnore = -3
    Public Const gnErrInvalidStartAddress = -4
    Public Const gnErrInvalidOperand = -5
    Public Const gnErrNoStartAddress = -6
    Public Const gnErrInvalidVarLabel = -7
    Public Const gnErrInvalidBranch = -8
    Public Const gnErrInvalidData = -9
    Public Const gnErrInvalidExpression = -10
    Public Const gnErrNoVarBlock = -11
    Public Const gnErrNoProcEndProc = -12
    Public Const gnErrNoProcedures = -13
    Public Const gnErrNoCreateLib = -14
    Public Const gnErrInvalidProcName = -15
    Public Const gnErrInvalidProcArgs = -16
    Public Const gnErrInvalidLibraryName = -17
    Public Const gnErrDuplicateProcName = -18
    ''' <summary>
    ''' The prefix changes here, but the numbering runs on from -18 without a gap or a repeat.
    ''' </summary>
    Public Const gnInvalidByteValue = -19
    Public Const gnInvalidWordValue = -20
    Public Const gnInvalidCharValue = -21
    Public Const gnInvalidFloatValue = -22
    Public Const gnIncBinFileNotFound = -23
    Public Const gnIncBinInvalidParams = -24
    Public Const gnIncBinFileTooLarge = -25
    Public Const gnTempFileNotFound = -26

    Public Const gnNumBaseDecimal = 0
    Public Const gnNumBaseHex = 1
    Public Const gnNumBaseOctal = 2
    Public Const gnNumBaseBinary = 3

    Public Const gszCreateLib As String = "CreateLibrary"
    Public Const gszStartProc As String = "StartProc"
    Public Const gszEndProc As String = "EndProc"
    Public Const gszVarBlock As String = "VarBlock"

    ''' <summary>
    ''' These are the same lowercase words that ContainsDirective searches for in a source line.
    ''' </summary>
    Public Const gszParamString As String = "string"
    Public Const gszParamByte As String = "byte"
    Public Const gszParamWord As String = "word"


    Public Const gszParamFloat As String = "float"
    Public Const gszDIncBin As String = "incbin"
    Public Const gszCondIF As String = "ifdef"
    Public Const gszCondElse As String = "else"
    Public Const gszCondEndif As String = "endif"
    Public Const gszSysCall As String = "using_SYS_call"

    Public Const gnProgTypeIsPrg = 1
    Public Const gnProgTypeIsT64 = 2
    Public Const gnProgTypeIsD64 = 3
    Public Const gnProgTypeUnknown = 4
    Public Const gnProgTypeC64 = 5


    Public Const gPrgModeBasic = 1
    Public Const gPrgModeAssembly = 2
    Public Const gPrgModeLibrary = 3
    Public Const gPrgModePBasic = 4

    ''' <summary>
    ''' SB_THUMBPOSITION goes in the low word of wParam with WM_HSCROLL or WM_VSCROLL, and the high
    ''' word carries the new position.
    ''' </summary>
    Public Const gSB_THUMBPOSITION = 4

    ''' <summary>
    ''' These values are the Win32 bar selectors for the nBar argument of GetScrollPos and
    ''' SetScrollPos: 0 is the horizontal bar and 1 is the vertical bar.
    ''' </summary>
    Public Const gSBS_HORZ = 0
    Public Const gSBS_VERT = 1
    Public Const gWM_VSCROLL = &H115
    Public Const gWM_HSCROLL = &H114
    Public Const ERROR_FILE_NOT_FOUND = 2
    Public Const ERROR_ACCESS_DENIED = 5

    Public Enum SPColours
        SPColourBlack = 0
        SPColourWhite = 1
        SPColourRed = 2
        SPColourCyan = 3
        SPColourPurple = 4
        SPColourGreen = 5
        SPColourBlue = 6
        SPColourYellow = 7
        SPColourOrange = 8
        SPColourBrown = 9
        SPColourOrangeRed = 10
        SPColourDarkGray = 11
        SPColourGray = 12
        SPColourLightGreen = 13
        SPColourLightBlue = 14
        SPColourLightGray = 15
    End Enum

    Public Const EM_GETFIRSTVISIBLELINE = &HCE
    Public Const EM_SETTABSTOPS = &HCB

    ''' <summary>
    ''' WM_CHAR with one of these key codes as wParam, posted through PostMessageA, delivers a
    ''' backspace, return or tab keystroke to a window.
    ''' </summary>
    Public Const WM_CHAR = &H102
    Public Const VK_BACKSPACE = &H8
    Public Const VK_RETURN = &HD
    Public Const VK_TAB = &H9

    Public Enum TidyCodeOpts
        tdyNoChange = 0
        tdyKeyToUpper
        tdyKeyAndTextToUpper
        tdyTextToUpper
        tdyKeyToLower
        tdyKeyAndTextToLower
        tdyTextToLower
    End Enum

End Module

Public Enum eADDR_MODE
    AM_IMMEDIATE = 0
    AM_ZERO_PAGE = 1
    AM_ZERO_PAGE_X = 2
    AM_ABSOLUTE = 3
    AM_ABSOLUTE_X = 4
    AM_ABSOLUTE_Y = 5
    AM_PRE_IND_X = 6
    AM_POST_IND_Y = 7
    AM_ACCUMULATOR = 8
    AM_RELATIVE = 9
    AM_IMPLIED = 10
    AM_INDIRECT = 11
    AM_ZERO_PAGE_Y = 12
End Enum

''' <summary>
''' The values are explicit and 3 is not used, so an integer 3 converted to this enum matches no
''' named member.
''' </summary>
Public Enum assyCaseOpts
    casNormal = 0
    casAllUp = 1
    casTxtUp = 2
    casAllLo = 4
    casTxtLo = 5
End Enum

''' <summary>
''' Because none is -1, the next member starts at 0. snpSprites through snpTerm therefore carry the
''' same values, 0 to 6, as the SnippetTypes members of the same names.
''' </summary>
Public Enum enumCodeType
    none = -1
    snpSprites
    snpCharacters
    snpHiRes
    snpSound
    snpMisc
    snpMCode
    snpTerm
End Enum

Public Structure tInst
    Public szInst As String
    Public nAddrMode As Integer
    Public nArgs As Integer
End Structure

Public Structure tConstant
    Public sConstant As String
    Public sValue As String
End Structure

Public Structure tPrgScreenCode
    Public nCode As Byte
    Public nCount As Integer
End Structure

''' <summary>
''' Both fields are Byte, so a track or sector number outside 0 to 255 cannot be stored here.
''' </summary>
Public Structure tTSRecord
    Public byTrack As Byte
    Public bySector As Byte
End Structure
