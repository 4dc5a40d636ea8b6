' Holds one named assembler variable and its value text, both fixed at construction, plus a
' resolved flag that starts False and can be changed later through the Resolved property.
Option Explicit On

Public Class cAsmVar

    Private m_szVarName As String
    Private m_szValue As String
    Private m_bResolved As Boolean

    Public Property Resolved() As Boolean
        Get
            Resolved = m_bResolved
        End Get
        Set(ByVal Value As Boolean)
            m_bResolved = Value
        End Set
    End Property

    Public ReadOnly Property GetVarname() As String
        Get
            GetVarname = m_szVarName
        End Get
    End Property

    Public ReadOnly Property GetValue() As String
        Get
            GetValue = m_szValue
        End Get
    End Property

    Public Sub New(ByVal szVarName As String, ByVal szValue As String)
        m_szVarName = szVarName
        m_szValue = szValue
        m_bResolved = False
    End Sub

End Class
