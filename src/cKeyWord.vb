Public Class cKeyWord
	Public m_szKeyword As String
	Public m_nToken As Integer


	'******************************************************
	'** Class  - Description: Class_Initialize
	'** Parameters: szKeyword   As String
	'** Parameters: nToken    As Integer
	'** Comments          :
	Public Sub New(ByVal szKeyword As String, ByVal nToken As Integer)
		m_szKeyword = szKeyword
		m_nToken = nToken
	End Sub
	'******************************************************
End Class
