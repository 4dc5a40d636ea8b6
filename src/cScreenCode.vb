Public Class cScreenCode
	Public m_szScreenCode As String
	Public m_byCode As Byte
	Public m_bmImage As Bitmap
	Public m_bShowInGrid As Boolean

	'******************************************************
	'** Class  - Description: Class_Initialize
	'** Parameters: szCode      As String
	'** Parameters: nCode       As Byte
	'** Parameters: bmBitmap    As Bitmap
	'** Parameters: bShowInGrid As Boolean
	'** Comments          :
	Public Sub New(ByVal szCode As String, ByVal nCode As Byte, Optional ByVal bmBitmap As Bitmap = Nothing, Optional ByVal bShowInGrid As Boolean = True)
		m_szScreenCode = szCode
		m_byCode = nCode
		m_bShowInGrid = bShowInGrid

		' With no bitmap passed, the image falls back to the cbmpet20 resource. Entries appear in
		' the grid unless bShowInGrid is False.
		If bmBitmap Is Nothing Then
			m_bmImage = My.Resources.cbmpet20
		Else
			m_bmImage = bmBitmap
		End If
	End Sub
	'******************************************************
End Class
