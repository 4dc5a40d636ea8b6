Imports System.IO

''' <summary>
''' One directory entry is 32 bytes: 1+1+2+2+2+4+4+16.
''' </summary>
Public Class CT64Record
	
	'----------------------------------
	'T64 Archive Structure
	'----------------------------------
	
	'Record Structure for Directory entries
	'-----------------------
	Public byAllocFlag As Byte '00 = unused (1 byte)
	Public byFileType As Byte ' 01 = normal tape file (1 byte)
	Public byStartAddress(2) As Byte ' load address (2 bytes)
	Public byEndAddress(2) As Byte ' end address + 1 (always 0000) (2 bytes)
	Public byReserved1(2) As Byte ' not used (2 bytes)
	Public byOffset(4) As Byte ' offset into T64 file data (4 bytes)
	Public byReserved2(4) As Byte ' not used (4 bytes)
	Public byFilename(16) As Byte ' Filename (16 chars)
	'******************************************************
	'** File - Description: ReadRecord
	'** Comments          :
	Public Function ReadRecord(ByVal oBinReader As BinaryReader) As Boolean
		Dim b As Integer

		'allocation flag
		byAllocFlag = oBinReader.ReadByte

		'file type
		byFileType = oBinReader.ReadByte

		'get start address
		For b = 0 To 1
			byStartAddress(b) = oBinReader.ReadByte
		Next 

		'get end address
		For b = 0 To 1
			byEndAddress(b) = oBinReader.ReadByte
		Next 

		'reserved
		For b = 0 To 1
			byReserved1(b) = oBinReader.ReadByte
		Next 

		'get offset
		For b = 0 To 3
			byOffset(b) = oBinReader.ReadByte
		Next 

		'reserved
		For b = 0 To 3
			byReserved2(b) = oBinReader.ReadByte
		Next 

		'get filename
		For b = 0 To 15
			byFilename(b) = oBinReader.ReadByte
		Next 

		ReadRecord = True
	End Function
	'******************************************************
	'******************************************************
	'** File - Description: GetRecordInfo
	'** Comments          :
	Public Function GetRecordInfo() As String
		Dim byValue As Integer
		Dim byValue2 As Integer
		Dim b As Integer
		Dim szName As String
		Dim szOut As String
		Dim szStartAddress As String
		Dim szEndAddress As String
		Dim szStartHex As Object
		Dim szEndHex As Object

		szOut = ""
		szName = ""
		' The name stops at the first zero byte.
		For b = 0 To 15
			If Not(byFilename(b) = 0) Then
				szName = szName & Chr(byFilename(b))
			Else
				Exit For
			End If
		Next 

		'get value
		byValue = byStartAddress(0)
		byValue2 = byStartAddress(1)

		'convert to int
		szStartAddress = byValue Or byValue2 << 8

		'convert to hex
		szStartHex = "$" & CByte(byValue2).ToString("X2") & CByte(byValue).ToString("X2")

		'get value
		byValue = byEndAddress(0)
		byValue2 = byEndAddress(1)

		'convert to int
		szEndAddress = byValue Or byValue2 << 8

		'convert to hex
		szEndHex = "$" & CByte(byValue2).ToString("X2") & CByte(byValue).ToString("X2")

		'create formatted string
		szOut = "!--------------------------------------------------" & vbCrLf & "!- T64 import record information" & vbCrLf & "!- File name     : " & szName & vbCrLf & "!- Start Address : " & szStartAddress & " (" & szStartHex & ")" & vbCrLf & "!- End Address   : " & szEndAddress & " (" & szEndHex & ")" & vbCrLf & "!--------------------------------------------------"

		GetRecordInfo = szOut
	End Function
	'******************************************************
End Class
