''' <summary>
''' Holds one instruction table entry: a mnemonic with its opcode byte, its length in bytes and its
''' addressing mode, all set once by the constructor and afterwards only readable.
''' </summary>
Public Class cInstruction

    Private m_szMnemonic As String
    Private m_byAddrMode As Byte
    Private m_byOpCode As Byte
    Private m_byNumBytes As Byte

    ReadOnly Property GetMnemonic() As String
        Get
            Return m_szMnemonic
        End Get
    End Property

    ReadOnly Property GetAddrMode() As Byte
        Get
            Return m_byAddrMode
        End Get
    End Property

    ReadOnly Property GetOpCode() As Byte
        Get
            Return m_byOpCode
        End Get
    End Property

    ReadOnly Property GetNumBytes() As Byte
        Get
            Return m_byNumBytes
        End Get
    End Property

    Public Sub New(ByVal szInst As String, ByVal byOpCode As Byte, _
    ByVal byNumBytes As Byte, ByVal nAddrMode As Integer)

        m_szMnemonic = szInst
        ' The mode arrives as an Integer, so CByte raises an OverflowException when it lies
        ' outside 0 to 255.
        m_byAddrMode = CByte(nAddrMode)
        m_byOpCode = byOpCode
        m_byNumBytes = byNumBytes

    End Sub

End Class
