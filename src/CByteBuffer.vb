' Collects bytes from index zero in a fixed 65536-byte array and can spread several back-to-back
' programs out to their start addresses. Pad reads the stored bytes in order, puts &HEA filler in
' each gap between consecutive programs, and sets both size counters to the length of the
' resulting image.
Option Compare Text
Option Explicit On

Public Class cByteBuffer

    Public m_byBuffer(65535) As Byte
    Private m_nSize As Integer
    ''' <summary>
    ''' Set only by Pad and reset by Clear, so GetTotalSize stays 0 until Pad has laid out more than
    ''' one program.
    ''' </summary>
    Private m_nLastAddress As Integer

    Public Function GetSize() As Integer
        GetSize = m_nSize
    End Function

    Public Function GetTotalSize() As Integer
        GetTotalSize = m_nLastAddress
    End Function

    Public Sub AddByte(ByVal byByte As Byte)
        m_byBuffer(m_nSize) = byByte
        m_nSize = m_nSize + 1
    End Sub

    Public Function GetByte(ByVal nAddress As Integer)
        GetByte = m_byBuffer(nAddress)
    End Function

    Public Sub New()
        m_nSize = 0
        m_nLastAddress = 0
    End Sub

    Public Sub Clear()
        m_nSize = 0 : m_nLastAddress = 0
    End Sub

    ''' <summary>
    ''' The assignment shares the caller's array rather than copying it, and the size counter is
    ''' left unchanged.
    ''' </summary>
    Public Sub SetBuffer(ByVal byBuffer() As Byte)
        m_byBuffer = byBuffer
    End Sub

    Public Sub Pad(ByVal cStartAddress As Collection, ByVal cPrgLength As Collection)

        ' bunch of programs


        If cStartAddress.Count / 3 = 1 Then
            Exit Sub    ' just one prg that is already compiled into m_byBuffer
        End If

        Dim i As Integer
        Dim n As Integer
        Dim nSmalestStartAddress As Integer
        Dim nLargestStartAddress As Integer
        Dim nLength As Integer
        Dim j As Integer
        Dim nMem(65535) As Byte
        Dim nPos As Integer
        Dim nFillBytes As Integer
        Dim nHelp As Integer

        nSmalestStartAddress = 70000

        nLargestStartAddress = 0
        nLength = 0

        For Each nHelp In cStartAddress
            If nHelp > nLargestStartAddress Then
                nLargestStartAddress = nHelp
            End If
            If nHelp < nSmalestStartAddress Then
                nSmalestStartAddress = nHelp
            End If
        Next


        nLength = cPrgLength(cPrgLength.Count / 3)
        ' The image runs from the lowest to the highest start address plus the last program's
        ' length: starts 1000 and 1200 with a last length of 50 give 250 bytes.
        m_nSize = (nLargestStartAddress - nSmalestStartAddress) + nLength
        m_nLastAddress = m_nSize

        ReDim nMem(65535)
        nPos = 0
        For i = 1 To cStartAddress.Count / 3
            For n = 0 To cPrgLength(i) - 1
                ' Writing into nMem rather than in place matters, because inserted filler would
                ' otherwise overwrite source bytes that j has not read yet; j starts at 0 as an
                ' uninitialised Integer.
                nMem(nPos) = m_byBuffer(j)
                nPos = nPos + 1
                j = j + 1
            Next n
            If i < cStartAddress.Count / 3 Then
                ' Gap between this program's end and the next start: 1200 - 1000 - 100 = 100
                ' filler bytes in the example above.
                nFillBytes = (cStartAddress(i + 1) - cStartAddress(i)) - cPrgLength(i)
                For n = 0 To nFillBytes - 1
                    nMem(nPos + n) = &HEA
                Next n
                nPos = nPos + nFillBytes
            End If
        Next i
        'copy assembled prg to m_byBuffer
        For n = 0 To m_nSize - 1
            m_byBuffer(n) = nMem(n)
        Next n

    End Sub

End Class
