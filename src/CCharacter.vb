Public Class CCharacter
    Private m_bModded As Boolean = False
    Private m_bMultiColour As Boolean
    ''' <summary>
    ''' This holds indices 0 to 8. The other members only use rows 0 to 7.
    ''' </summary>
    Private m_byData(8) As Byte

    Public Sub New()
        Dim nIndex As Integer
        For nIndex = 0 To 8
            m_byData(nIndex) = 0
        Next nIndex
        m_bMultiColour = False
    End Sub

    Public Sub SetCharData(byData0 As Byte, byData1 As Byte, byData2 As Byte, byData3 As Byte, byData4 As Byte, byData5 As Byte, byData6 As Byte, byData7 As Byte)
        m_byData(0) = byData0
        m_byData(1) = byData1
        m_byData(2) = byData2
        m_byData(3) = byData3
        m_byData(4) = byData4
        m_byData(5) = byData5
        m_byData(6) = byData6
        m_byData(7) = byData7
    End Sub

    Public Sub ClearCharData()
        m_byData(0) = &H0
        m_byData(1) = &H0
        m_byData(2) = &H0
        m_byData(3) = &H0
        m_byData(4) = &H0
        m_byData(5) = &H0
        m_byData(6) = &H0
        m_byData(7) = &H0
    End Sub

    ''' <summary>
    ''' This is the only data setter that sets m_bModded. The bulk setter, clear, shifts and flips
    ''' leave the flag as it is. A row outside 0 to 8 throws IndexOutOfRangeException.
    ''' </summary>
    Public Sub SetCharData(nRow As Integer, byData As Byte)
        m_byData(nRow) = byData
        m_bModded = True
    End Sub

    Public Function GetCharData(nRow As Integer) As Byte
        Return (m_byData(nRow))
    End Function

    Public Function GetModded() As Boolean
        Return (m_bModded)
    End Function

    Public Sub SetModded(bModded As Boolean)
        m_bModded = bModded
    End Sub

    Public Function GetMultiColour() As Boolean
        Return (m_bMultiColour)
    End Function

    ''' <summary>
    ''' This flag changes no stored bits. It only controls how the shift and flip methods group
    ''' bits.
    ''' </summary>
    Public Sub SetMultiColour(bMultiColour As Boolean)
        m_bMultiColour = bMultiColour
    End Sub

    'This just shifts the array around
    Public Sub ShiftUp()
        Dim byTemp As Integer
        byTemp = m_byData(0)
        m_byData(0) = m_byData(1)
        m_byData(1) = m_byData(2)
        m_byData(2) = m_byData(3)
        m_byData(3) = m_byData(4)
        m_byData(4) = m_byData(5)
        m_byData(5) = m_byData(6)
        m_byData(6) = m_byData(7)
        m_byData(7) = byTemp
    End Sub

    'This just shifts the array around
    Public Sub ShiftDown()
        Dim byTemp As Integer
        ' Row 7 wraps to row 0.
        byTemp = m_byData(7)
        m_byData(7) = m_byData(6)
        m_byData(6) = m_byData(5)
        m_byData(5) = m_byData(4)
        m_byData(4) = m_byData(3)
        m_byData(3) = m_byData(2)
        m_byData(2) = m_byData(1)
        m_byData(1) = m_byData(0)
        m_byData(0) = byTemp
    End Sub

    Public Sub ShiftLeft()
        Dim bSB1 As Boolean
        Dim bSB2 As Boolean
        Dim nByte As Integer
        Dim nIndex As Integer
        ' In multicolour mode bits move two at a time, so a pixel pair is never split across two
        ' pixels. Both modes rotate rather than discard, so bits pushed out on one side come back
        ' on the other.
        If (m_bMultiColour) Then
            For nIndex = 0 To 7
                nByte = m_byData(nIndex)
                bSB1 = (nByte And &H40) <> 0 'Get state of first bit to be shifted out
                bSB2 = (nByte And &H80) <> 0 'Get state of first bit to be shifted out
                'Now move the rest of bits up by 4
                nByte = Int(nByte * 4)
                If (bSB1) Then
                    nByte = nByte Or 1 'If the state of the bit removed is true in the 2
                End If
                If (bSB2) Then
                    nByte = nByte Or 2 'version, then set the current bit to true
                    'if the state of the bit removed is false, then leave it alone (the logic
                    '         for the non-2 version covers the state being false!)
                End If
                ' Without this mask the value can exceed 255, and storing it in a Byte throws
                ' OverflowException. For example &HC1 times 4 is &H304, the OR gives &H307, and
                ' the mask leaves &H07, so bits 7 and 6 wrap into bits 1 and 0.
                nByte = nByte And &HFF
                m_byData(nIndex) = nByte
            Next nIndex
        Else
            For nIndex = 0 To 7
                'Get the character data
                nByte = m_byData(nIndex)
                'Bit 7 is the one to move around
                If (nByte And &H80) <> 0 Then 'Get state of first bit to be shifted out
                    'Move them up
                    'The int bit discards the ones moved outside of range. Now set bit 0 to reflect state of bit moved out 
                    nByte = Int(nByte * 2) Or 1
                    'If this bit was false, then after the shift the last bit should be false too.
                Else
                    nByte = Int(nByte * 2)
                End If
                ' The shift can set bit 8, and a value above 255 would throw on the Byte store.
                ' For example &H81 becomes &H103 and is masked to &H03.
                nByte = nByte And &HFF
                m_byData(nIndex) = nByte
            Next nIndex
        End If
    End Sub

    'Shift 7 bits right by 1 effectivley
    'If the bit being wiped out is a one then the bit moved in must be set 1
    'If the bit being wiped out is a zero then the bit moved in must be a zero
    Public Sub ShiftRight()
        Dim bSB1 As Boolean
        Dim bSB2 As Boolean
        Dim nByte As Integer
        Dim nIndex As Integer
        If (m_bMultiColour) Then
            For nIndex = 0 To 7
                nByte = m_byData(nIndex)
                bSB1 = (nByte And &H1) <> 0 'Get state of first bit to be shifted out
                bSB2 = (nByte And &H2) <> 0 'Get state of first bit to be shifted out
                'Now move the rest of bits up by 4
                nByte = Int(nByte / 4)
                If (bSB1) Then
                    nByte = nByte Or 64 'If the state of the bit removed is true in the 2
                End If
                If (bSB2) Then
                    nByte = nByte Or 128 'version, then set the current bit to true
                    'if the state of the bit removed is false, then leave it alone (the logic
                    '         for the non-2 version covers the state being false!)
                End If
                m_byData(nIndex) = nByte
            Next nIndex
        Else
            For nIndex = 0 To 7
                'Get the character data
                nByte = m_byData(nIndex)
                'Bit 1 is the one to move around
                If (nByte And &H1) <> 0 Then 'Get state of first bit to be shifted out
                    'Move them up
                    'The int bit discards the ones moved outside of range. Now set bit 0 to reflect state of bit moved out 
                    nByte = Int(nByte / 2) Or 128
                    'If this bit was false, then after the shift the last bit should be false too.
                Else
                    nByte = Int(nByte / 2)
                End If
                m_byData(nIndex) = nByte
            Next nIndex
        End If
    End Sub

    Public Sub FlipUD()
        Dim nIndex As Integer
        Dim nNewArr(7) As Integer
        ' The copy goes through a temporary array because swapping in place from the top down
        ' would overwrite rows before they are read.
        For nIndex = 0 To 7
            nNewArr(nIndex) = m_byData(7 - nIndex)
        Next nIndex
        'Copy array back now
        For nIndex = 0 To 7
            m_byData(nIndex) = nNewArr(nIndex)
        Next
    End Sub

    Public Sub FlipLR()
        Dim byNewData As Integer = 0
        Dim nRow As Integer
        Dim byTemp As Integer
        Dim nBitIndex As Integer
        Dim nMap() As Integer = {6, 7, 4, 5, 2, 3, 0, 1}
        'map all the bits about the centre line
        If (m_bMultiColour) Then
            ' This reverses the order of the four 2-bit pairs but keeps the bit order inside each
            ' pair, so each wide pixel keeps its colour code. For example &H1B (00 01 10 11)
            ' becomes &HE4 (11 10 01 00).
            For nRow = 0 To 7
                byTemp = m_byData(nRow)
                byNewData = 0
                If ((byTemp And &H40) = &H40) Then
                    byNewData = byNewData Or &H1
                End If
                If ((byTemp And &H80) = &H80) Then
                    byNewData = byNewData Or &H2
                End If
                If ((byTemp And &H10) = &H10) Then
                    byNewData = byNewData Or &H4
                End If
                If ((byTemp And &H20) = &H20) Then
                    byNewData = byNewData Or &H8
                End If
                If ((byTemp And &H4) = &H4) Then
                    byNewData = byNewData Or &H10
                End If
                If ((byTemp And &H8) = &H8) Then
                    byNewData = byNewData Or &H20
                End If
                If ((byTemp And &H1) = &H1) Then
                    byNewData = byNewData Or &H40
                End If
                If ((byTemp And &H2) = &H2) Then
                    byNewData = byNewData Or &H80
                End If
                m_byData(nRow) = byNewData
            Next nRow
        Else
            ' This mirrors each bit n to bit 7 minus n, so &H01 becomes &H80. The sum never goes
            ' above 255.
            For nRow = 0 To 7
                byTemp = m_byData(nRow)
                byNewData = 0
                For nBitIndex = 7 To 0 Step -1
                    If ((byTemp And 2 ^ nBitIndex) = 2 ^ nBitIndex) Then
                        byNewData = byNewData + 2 ^ (7 - nBitIndex)
                    End If
                Next nBitIndex
                m_byData(nRow) = byNewData
            Next nRow
        End If
    End Sub

End Class
