''' <summary>
''' The BASIC V2 dialect used by CVIC20Prg: the keyword tokens, the screen-code names written as
''' {name} in the source, and the user's constants from the settings.
''' </summary>
Public Class CVIC20Basic

    Public m_cKeywords As New Collection
    Public m_cScreenCodes As New Collection
    Public m_cConstants As New Collection

    ' CBM ROM order: entry i is token &H80 + i. The tokeniser takes the first match, and this order
    ' already puts INPUT# before INPUT and PRINT# before PRINT.
    Private Shared ReadOnly m_szKeywords As String() = {
        "END", "FOR", "NEXT", "DATA", "INPUT#", "INPUT", "DIM", "READ", "LET", "GOTO", "RUN", "IF",
        "RESTORE", "GOSUB", "RETURN", "REM", "STOP", "ON", "WAIT", "LOAD", "SAVE", "VERIFY", "DEF",
        "POKE", "PRINT#", "PRINT", "CONT", "LIST", "CLR", "CMD", "SYS", "OPEN", "CLOSE", "GET", "NEW",
        "TAB(", "TO", "FN", "SPC(", "THEN", "NOT", "STEP", "+", "-", "*", "/", "^", "AND", "OR", ">",
        "=", "<", "SGN", "INT", "ABS", "USR", "FRE", "POS", "SQR", "RND", "LOG", "EXP", "COS", "SIN",
        "TAN", "ATN", "PEEK", "LEN", "STR$", "VAL", "ASC", "CHR$", "LEFT$", "RIGHT$", "MID$", "GO"}

    ' PETSCII control codes and their names; codes without a name are written as {nnn}.
    Private Shared ReadOnly m_szCodeNames As String() = {
        "{white}", "{lock}", "{unlock}", "{return}", "{lower}", "{down}", "{rvson}", "{home}", "{del}",
        "{red}", "{right}", "{green}", "{blue}", "{orange}", "{f1}", "{f3}", "{f5}", "{f7}", "{f2}",
        "{f4}", "{f6}", "{f8}", "{sreturn}", "{upper}", "{black}", "{up}", "{rvsoff}", "{clear}",
        "{inst}", "{brown}", "{ltred}", "{grey1}", "{grey2}", "{ltgreen}", "{ltblue}", "{grey3}",
        "{purple}", "{left}", "{yellow}", "{cyan}", "{space}"}
    Private Shared ReadOnly m_byCodes As Byte() = {
        5, 8, 9, 13, 14, 17, 18, 19, 20,
        28, 29, 30, 31, 129, 133, 134, 135, 136, 137,
        138, 139, 140, 141, 142, 144, 145, 146, 147,
        148, 149, 150, 151, 152, 153, 154, 155,
        156, 157, 158, 159, 32}

    Public Sub New()

        For i As Integer = 0 To m_szKeywords.Length - 1
            m_cKeywords.Add(New cKeyWord(m_szKeywords(i), &H80 + i))
        Next

        LoadScreenCodes()

        For i As Integer = 0 To My.Settings.cfgCstNames.Count - 1
            Dim xCst As tConstant
            xCst.sConstant = My.Settings.cfgCstNames(i)
            xCst.sValue = My.Settings.cfgCstValues(i)
            m_cConstants.Add(xCst)
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds m_cScreenCodes from the built-in names. Each cfgScreenCodes entry (a code, "$hex" or
    ''' decimal as for cfgCodeBase) takes the braced name in the same row of cfgScreenCodeStrings.
    ''' </summary>
    Public Sub LoadScreenCodes()

        m_cScreenCodes = New Collection
        For i As Integer = 0 To m_szCodeNames.Length - 1
            m_cScreenCodes.Add(New cScreenCode(m_szCodeNames(i), m_byCodes(i), GetImage(m_byCodes(i))))
        Next
        m_cScreenCodes.Add(New cScreenCode("{*}", 42, GetImage(42), False))

        For i As Integer = 0 To My.Settings.cfgScreenCodes.Count - 1
            Dim szCode As String = My.Settings.cfgScreenCodes(i)
            Dim byCode As Byte
            If szCode.StartsWith("$") Then
                byCode = CByte(Convert.ToInt32(szCode.Substring(1), 16))
            Else
                byCode = CByte(szCode)
            End If
            Dim oCode As cScreenCode = FindCode(byCode)
            If oCode Is Nothing Then
                m_cScreenCodes.Add(New cScreenCode(My.Settings.cfgScreenCodeStrings(i), byCode, GetImage(byCode)))
            Else
                oCode.m_szScreenCode = My.Settings.cfgScreenCodeStrings(i)
            End If
        Next

    End Sub

    ''' <summary>
    ''' The text the import writes for one byte, chosen so that TokeniseLine turns it back into the
    ''' same byte: 65..90 give a..z, 193..218 give A..Z, and bytes that are not plain characters give
    ''' {name} or {nnn}. The flag is always passed False and changes nothing.
    ''' </summary>
    Public Function GetScreenCodeString(ByVal byCode As Byte, ByVal bFlag As Boolean) As String

        Select Case byCode
            Case 32 To 64, 91, 93, 94
                Return ChrW(byCode)
            Case 65 To 90
                Return ChrW(byCode + 32)
            Case 193 To 218
                Return ChrW(byCode - 128)
        End Select

        Dim oCode As cScreenCode = FindCode(byCode)
        If oCode Is Nothing Then Return "{" & byCode.ToString & "}"
        Return oCode.m_szScreenCode

    End Function

    ''' <summary>
    ''' The keyword for a token byte, or "" outside &amp;H80..&amp;HCB.
    ''' </summary>
    Public Function GetTokenString(ByVal byToken As Byte) As String

        If byToken < &H80 Or byToken - &H80 >= m_szKeywords.Length Then Return ""
        Return m_szKeywords(byToken - &H80)

    End Function

    ''' <summary>
    ''' The code for a name given without braces ("clear" gives 147), or -1 if unknown.
    ''' </summary>
    Public Function ValidScreenCode(ByVal szName As String) As Integer

        Return GetScreenCode("{" & szName & "}")

    End Function

    ''' <summary>
    ''' The code for a braced name, in any case ("{CLEAR}" gives 147), or -1 if unknown.
    ''' </summary>
    Public Function GetScreenCode(ByVal szToken As String) As Integer

        For Each oCode As cScreenCode In m_cScreenCodes
            If String.Compare(oCode.m_szScreenCode, szToken, True) = 0 Then Return oCode.m_byCode
        Next
        Return -1

    End Function

    Private Function FindCode(ByVal byCode As Byte) As cScreenCode

        For Each oCode As cScreenCode In m_cScreenCodes
            If oCode.m_byCode = byCode Then Return oCode
        Next
        Return Nothing

    End Function

    ''' <summary>
    ''' The cbmpetXX resource for a code (XX in lower-case hex, with suffix "", u, ur or r), or
    ''' Nothing so that cScreenCode uses its default image.
    ''' </summary>
    Private Function GetImage(ByVal byCode As Byte) As Bitmap

        For Each szSuffix As String In {"", "u", "ur", "r"}
            Dim oImage As Object = My.Resources.ResourceManager.GetObject("cbmpet" & byCode.ToString("x2") & szSuffix)
            If oImage IsNot Nothing Then Return CType(oImage, Bitmap)
        Next
        Return Nothing

    End Function

End Class
