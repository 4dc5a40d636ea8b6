''' <summary>
''' Pairs a label name with an integer address and a Resolved flag; name and address are fixed by
''' the constructor, while the flag can be changed later.
''' </summary>
Public Class cLabel

    Private m_szLabel As String
    Private m_nAddress As Integer
    Private m_bResolved As Boolean

    Public Overloads Property Resolved() As Boolean
        Get
            Return m_bResolved
        End Get
        Set(Value As Boolean)
            m_bResolved = Value
        End Set
    End Property

    ReadOnly Property GetLabel() As String
        Get
            Return m_szLabel
        End Get
    End Property

    ReadOnly Property GetAddress() As Integer
        Get
            Return m_nAddress
        End Get
    End Property

    Public Sub New(ByVal szLabel As String, ByVal nAddress As Integer)

        m_szLabel = szLabel
        m_nAddress = nAddress

        ' Every new label starts unresolved, whatever address it was given.
        m_bResolved = False

    End Sub

End Class
