Option Compare Text
Option Strict Off
Option Explicit On


Module VIC20PrgGenFunctions

    ''' <summary>
    ''' Returns True on every completed call. Examples, exponent byte first in hex: 1 gives 81 00 00
    ''' 00 00, 10 gives 84 20 00 00 00, 0.5 gives 80 00 00 00 00.
    ''' </summary>
    Public Function FloatToBytes(ByVal dValue As Double, ByRef byEX As Byte, ByRef byM1 As Byte, ByRef byM2 As Byte, ByRef byM3 As Byte, ByRef byM4 As Byte)
        'This function converts a float value into five bytes ready to be saved as binary
        'The float variable type  occupies seven bytes (space reserved but unknown contents) but
        'the values are stored as five bytes (four mantissa and one exponent), as these vary depending on the original
        'value the variables are passed into the function ByRef so that their values can be interrogated.

        Dim dInt As Double
        Dim dMantissa As Double
        Dim nPos As Integer
        Dim bPos As Boolean
        Dim szFloat As String
        Dim sz32Bit As String
        Dim lLong As Long
        Dim szLong As String

        'Firstly, separate the value into integer and fractional parts
        bPos = (dValue > 0)
        ' The sign is recorded in bPos first and comes back only as the top bit of byM1.
        dValue = CDbl(Math.Abs(dValue))
        dMantissa = dValue - Int(dValue)

        'Populate the  retrictured values
        If dValue >= 1 Then
            'original value maps onto negative powers of 2

            'get the integer value into a 32 bit binary value based value
            szFloat = LongToBinary(Int(dValue))
            ' LongToBinary always returns 64 characters, so nPos counts the leading zeros; 10
            ' leaves "1010" and an exponent of 132.
            nPos = InStr(szFloat, "1") - 1
            szFloat = Right(szFloat, szFloat.Length - nPos)

            'Form the exponent value plus 128 (offset as MSB of exponent byte holds the sign)
            byEX = CByte(129 + (szFloat.Length - 1))

            'The sign of the value is coded in the MSB of byM1: clear it for a positive value
            'and leave it set for a negative value
            If bPos = True Then
                szFloat = "0" & Right(szFloat, szFloat.Length - 1)
            End If

            'Form the fractional part of the value into a 32 bit value and add to the integer part
            dMantissa = dValue - Int(dValue)
            szFloat = szFloat & GetMantissaAsBinary(CDbl(dMantissa))

            'This leaves the MSB of the values to be manipulated in the mantissa part of the
            'decomposition, the odd-bits returned by the LongToBinary function have to be reinterpreted
            'to get the value into the four bytes correctly.

            'Ensure end up with a 32-bit value (if possible) as that the size of mantissa 
            'this will get around the permissible size of floats produced shown on the VIC20 screen
            For nPos = szFloat.Length To 32 'Complete the mantissa to 3+ bytes
                szFloat = szFloat & "0"
            Next
        Else
            ' Below 1 the exponent comes from the first set fraction bit: 0.5 gives nPos 1 and
            ' exponent 128, 0.1 gives nPos 4 and exponent 125.
            dMantissa = dValue
            szFloat = GetMantissaAsBinary(CDbl(dMantissa))

            'First non-zero bit will be the MSB so find this position
            nPos = InStr(szFloat, "1")

            'Find the decimal offset using the first MSB and convert to a postive power of 2
            If nPos = 0 Then
                byEX = 0
            Else
                byEX = CByte(129 - nPos)
            End If
            If nPos > 1 Then
                szFloat = New String("0", nPos - 1) & GetMantissaAsBinary(CDbl(dMantissa * 2 ^ (nPos - 1)))
            End If

            'Remove the leading zeroes and pad the end 
            szFloat = Right(szFloat, szFloat.Length - nPos + 1)
            For nPos = szFloat.Length To 32 'Fix the mantissa to 3+ bytes
                szFloat = szFloat & "0"
            Next

            'Deal with the sign
            If bPos = True Then
                szFloat = "0" & Right(szFloat, szFloat.Length - 1)
            End If
        End If

        'Deal with rounding errors
        If Mid(szFloat, 33, 1) = "1" Then
            'Round up
            szLong = Left(szFloat, 32)
            ' Bit 33 decides rounding: when set, the first 32 bits are taken as one value and 1 is
            ' added before splitting into bytes.
            lLong = BinaryToLong(szLong) + 1
            byM1 = CByte((lLong And &HFF000000) >> 24)
            byM2 = CByte((lLong And &HFF0000) >> 16)
            byM3 = CByte((lLong And &HFF00) >> 8)
            byM4 = CByte((lLong And &HFF))
        Else
            'Convert the mantissa into the byM1 to M4 values
            byM1 = CByte(BinaryToLong(Mid(szFloat, 1, 8)))
            byM2 = CByte(BinaryToLong(Mid(szFloat, 9, 8)))
            byM3 = CByte(BinaryToLong(Mid(szFloat, 17, 8)))
            byM4 = CByte(BinaryToLong(Mid(szFloat, 25, 8)))
        End If

        FloatToBytes = True

    End Function

    Private Function LongToBinary(ByVal long_value As Long, Optional ByVal separate_bytes As Boolean = True) As String
        ' Convert the long value into a hex string.
        Dim result_string As String
        ' The hex text has at most 16 digits, so after padding the result is always 64 binary
        ' digits, most significant first; 5 ends in "0101".
        result_string = long_value.ToString("X")

        ' Pad with zeros if needed.
        result_string = New String("0", 16 - result_string.Length) & result_string

        ' Display the result.
        Dim byte_string As String
        Dim row, col As Integer
        Dim value As Integer
        Dim bit_value As Integer
        byte_string = ""

        For row = 0 To 15
            ' Parse the next hex digit and display it.
            value = Integer.Parse(result_string.Substring(row, 1), _
                System.Globalization.NumberStyles.HexNumber)

            ' Display the binary equivalent.
            bit_value = 8
            Dim nibble_string As String = ""
            For col = 0 To 3
                If (value And bit_value) <> 0 Then
                    nibble_string &= "1"
                Else
                    nibble_string &= "0"
                End If

                bit_value \= 2
            Next col
            byte_string &= nibble_string
        Next row
        Return byte_string
    End Function

    Private Function BinaryToLong(ByVal binary_value As String) As Long
        ' Interpret the binary text as a long.
        binary_value = binary_value.Trim.ToUpper
        If binary_value.StartsWith("&B") Then _
            binary_value = binary_value.Substring(2)
        ' Spaces go before padding to 64 digits; more than 64 digits makes the pad count negative
        ' and throws. Any character other than "1" counts as 0.
        binary_value = binary_value.Replace(" ", "")

        ' Get a hex string for each group of 8 bits.
        binary_value = New String("0", 64 - binary_value.Length) & binary_value
        Dim row, col As Integer
        Dim result_string As String
        Dim value As Integer
        Dim bit_value As Integer
        result_string = ""
        ' Each group of four digits becomes one hex digit, rightmost weighing 1, so "0101" gives
        ' 5; the 16 hex digits are parsed as a Long, so a set 64th bit gives a negative result.
        For row = 0 To 15
            bit_value = 1
            value = 0
            For col = 3 To 0 Step -1
                If binary_value.Substring(row * 4 + col, 1).Equals("1") Then _
                    value += bit_value
                bit_value *= 2
            Next col
            result_string &= value.ToString("X")
        Next row

        ' Interpret the hex string as a long.
        Return Long.Parse(result_string, System.Globalization.NumberStyles.HexNumber)
    End Function

    Private Function GetMantissaAsBinary(ByVal dMantissa As Double) As String
        'Iteratively deconstruct the mantissa as a sum of negative powers of two and return in binary form

        Dim dPowVal As Double
        Dim dUnitFloat As Double
        Dim nCount As Integer
        Dim nPower As Integer
        Dim nNum As Integer
        Dim nPadLen As Integer
        Dim szBinary As String

        dUnitFloat = Math.Abs(dMantissa)
        nPower = 0
        dPowVal = 0
        nCount = 0
        szBinary = ""

        ' The loop stops once the remainder is exactly 0 or after 34 bits, so an input of 0 still
        ' returns "0".
        Do
            ' Rounding each doubling to 9 decimals keeps noise in the Double from producing
            ' endless bits; each step yields the next fraction bit, so 0.25 gives "01".
            dPowVal = Math.Round(dUnitFloat * 2, 9)
            If dPowVal >= 1 Then
                szBinary = szBinary & "1"
                dPowVal = dPowVal - 1
            Else
                szBinary = szBinary & "0"
            End If
            dUnitFloat = dPowVal
            nCount = nCount + 1
        Loop Until dPowVal = 0 Or nCount > 33

        GetMantissaAsBinary = szBinary

    End Function

    Function FormTempAutoDirectoryName(ByVal szTempDir As String, ByVal szAutoPrg As String)
        Dim szWork As String
        szWork = ""
        ' A backslash is added only when missing, so a folder with or without a trailing one gives
        ' the same path.
        If Not szTempDir.EndsWith("\") Then
            szWork = szTempDir & "\" & szAutoPrg
        Else
            szWork = szTempDir & szAutoPrg
        End If
        ' A path holding a space is wrapped in double quotes so it reads as one token when used in
        ' a command.
        If InStr(szWork, " ") Then
            szWork = """" & szWork & """"
        End If
        FormTempAutoDirectoryName = szWork
    End Function

    Public Sub SaveLastDirectory(ByVal szFilename As String)
        ' Only the folder part of the file name is kept, and Save writes the settings out
        ' immediately.
        My.Settings.cfgLastDirectory = System.IO.Path.GetDirectoryName(szFilename)
        My.Settings.Save()
    End Sub

    Public Function GetLastDirectory() As String
        Return My.Settings.cfgLastDirectory
    End Function

    Public Function StripQuotedString(ByVal szLine As String) As String
        Dim nIn As Integer
        Dim nOut As Integer
        Dim bBadString As Boolean

        bBadString = False

        'Flag the string as bad if the closing quote is missing
        nIn = InStr(szLine, """")
        ' Only the first quoted section is removed, quotes included: PRINT "HI";A gives PRINT ;A.
        If nIn > 0 Then
            nOut = InStr(nIn + 1, szLine, """")
            If nOut = 0 Then
                bBadString = True
            End If
        End If

        If nIn = 0 Then
            Return szLine
        ElseIf bBadString Then
            ' With no closing quote everything from the opening quote on is dropped.
            Return Left(szLine, nIn - 1)
        Else
            'Hopefully we now have the start and end quote of a string, remove it
            Return Left(szLine, nIn - 1) & Right(szLine, Len(szLine) - nOut)
        End If

    End Function

    Public Function GetFileSize(ByVal MyFilePath As String) As Long

        Dim MyFile As New System.IO.FileInfo(MyFilePath)
        Dim Fsize As Long

        ' FileInfo.Length throws when the file does not exist, so the caller gets an exception,
        ' not zero.
        Fsize = MyFile.Length
        Return Fsize

    End Function

End Module
