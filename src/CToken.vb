''' <summary>
''' Holds one token's text, hash text, number and start and end positions, with flags that the
''' constructor clears to False.
''' </summary>
Public Class CToken
	Public sToken As String
	Public sHashToken As String
	Public nToken As Integer
	Public m_nStart As Integer
	Public m_nEnd As Integer
	Public m_nLength As Integer
	Public m_bValidToken As Boolean
	Public m_bQuoteString As Boolean
	Public m_bHasSpaceAfter As Boolean

	'******************************************************
	'** Class  - Description: Class_Initialize
	'** Parameters: nStart    As Integer
	'** Parameters: nEnd      As Integer
	'** Comments          :
	Public Sub New(ByVal nStart As Integer, ByVal nEnd As Integer)
		m_nStart = nStart
		m_nEnd = nEnd
		' The strings, nToken, m_nLength and m_bHasSpaceAfter are never set here, so they keep
		' their Visual Basic defaults of Nothing, 0 and False.
		m_bValidToken = False
		m_bQuoteString = False
	End Sub
	'******************************************************
End Class
