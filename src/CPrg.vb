' Holds one program: bytes appended from index zero, their count and its start address. Clear
' resets only the count.
Option Compare Text
Option Explicit On

Public Class cPrg

    Public m_byBuffer(65535) As Byte
    Public m_nSize As Integer
    Public m_nStartAddress As Integer

    Public Sub New(ByVal nStartAddress As Integer)
        m_nStartAddress = nStartAddress : m_nSize = 0
    End Sub

    Public Sub AddByte(ByVal byByte As Byte)
        m_byBuffer(m_nSize) = byByte
        m_nSize = m_nSize + 1
    End Sub

    Public Sub Clear()
        m_nSize = 0
    End Sub

End Class
