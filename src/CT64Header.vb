Option Compare Text

Imports System.IO

''' <summary>
''' Holds the 64-byte archive header. VB array bounds are upper indexes, so each array has one spare
''' element beyond the bytes read.
''' </summary>
Public Class CT64Header
	
	'----------------------------------
	'T64 Archive Structure
	'----------------------------------
	
	'Header
	'-----------------------
	
	Public byDescription(32) As Byte 'Desription (32 chars) 0 - 31
	Public byVersion(2) As Byte 'BCD Version (2 bytes) 32 - 33
	Public byMaxFiles(2) As Object 'Max Files (2 bytes) 34 - 35
	Public byNumFiles(2) As Object 'Num Files (2 bytes) 36 - 37
	Public byReserved(2) As Object 'Reserved (2 bytes) 38 - 39
	Public byTitle(24) As Object 'Title (24 chars) 40 - 63
	'******************************************************
	'** File - Description: ReadHeader
	'** Comments          :
	Public Function ReadHeader(ByVal oBinReader As BinaryReader) As Boolean
		Dim b As Integer
		Dim nTotal As Integer
		Dim nUsed As Integer
		Dim szDescr As String

		'read descriptor
		For b = 0 To 31
			byDescription(b) = oBinReader.ReadByte
		Next 

		'read version
		For b = 0 To 1
			byVersion(b) = oBinReader.ReadByte
		Next 

		'max entries
		For b = 0 To 1
			byMaxFiles(b) = oBinReader.ReadByte
		Next 

		'total used entries
		For b = 0 To 1
			byNumFiles(b) = oBinReader.ReadByte
		Next 

		'reserved
		For b = 0 To 1
			byReserved(b) = oBinReader.ReadByte
		Next 

		'read title
		For b = 0 To 23
			byTitle(b) = oBinReader.ReadByte
		Next 

		'check if file is a T64 archive
		szDescr = ""
		' The descriptor text stops at the first zero byte.
		For b = 0 To 30
			If Not(byDescription(b) = 0) Then
				szDescr = szDescr & Chr(byDescription(b))
			Else
				Exit For
			End If
		Next 

		' Both "VIC20" and "tape" must appear in the descriptor, in any case, or the file is
		' rejected.
		If InStr(szDescr, "VIC20", CompareMethod.Text) = 0 Or InStr(szDescr, "tape", CompareMethod.Text) = 0 Then
			Trace.WriteLine("File is not a T64 archive")
			ReadHeader = False
			Exit Function
		End If

		' nUsed is built from bytes 36-37 and nTotal from bytes 34-35, low byte first.
		nUsed = byNumFiles(0) Or byNumFiles(1) << 8 'make value
		nTotal = byMaxFiles(0) Or byMaxFiles(1) << 8 'make value

		'check if contains data
		If nUsed = 0 Or nUsed > nTotal Then
			Trace.WriteLine("File is not a T64 archive")
			ReadHeader = False
			Exit Function
		End If

		ReadHeader = True
	End Function
	'******************************************************
	
	'Helper functions
	
	'******************************************************
	'** File - Description: GetMaxEntries
	'** Comments          :
	Public Function GetMaxEntries()
		' Returns the bytes 34-35 value, the same one shown as Max Files.
		GetMaxEntries = byMaxFiles(0) Or byMaxFiles(1) << 8
	End Function
	'******************************************************
	
	
	'******************************************************
	'** File - Description: GetUsedEntries
	'** Comments          :
	Public Function GetUsedEntries()
		GetUsedEntries = byNumFiles(0) Or byNumFiles(1) << 8
	End Function
	'******************************************************
	'******************************************************
	'** File - Description: GetHeaderInfo
	'** Comments          :
	'----------------------------
	'Debug help routine
	'----------------------------
	Public Function GetHeaderInfo(ByVal szFileName As String) As String
		Dim byValue As Integer
		Dim byValue2 As Integer
		Dim nUsed As Integer
		Dim nTotal As Integer
		Dim nVer As Object
		Dim szTotal As String
		Dim szUsed As String
		Dim szTitle As String
		Dim b As Integer
		Dim szDescr As String
		Dim szInfo As String
		Dim szHex As Object

		szInfo = ""

		szDescr = ""
		For b = 0 To 30
			If Not(byDescription(b) = 0) Then
				szDescr = szDescr & Chr(byDescription(b))
			Else
				Exit For
			End If
		Next 

		szTitle = ""
		For b = 0 To 23
			If Not byTitle(b) = 0 Then
				szTitle = szTitle & Chr(byTitle(b))
			Else
				Exit For
			End If
		Next 

		'get version
		byValue = byVersion(0)
		byValue2 = byVersion(1)


		'convert to int
		nVer = byValue Or byValue2 << 8

		'convert to hex
		szHex = "$" & CByte(byValue2).ToString("X2") & CByte(byValue).ToString("X2")

		byValue = byMaxFiles(0)
		byValue2 = byMaxFiles(1)

		'convert to int
		nTotal = byValue Or byValue2 << 8
		' The implicit conversion gives plain decimal text.
		szTotal = nTotal

		byValue = byNumFiles(0)
		byValue2 = byNumFiles(1)

		'convert to int
		nUsed = byValue Or byValue2 << 8
		szUsed = nUsed

		'create formatted string
		szInfo = "!--------------------------------------------------" & vbCrLf & "!- " & Format$(Now, "Long Date") & " " & Format$(Now, "Long Time") & vbCrLf & "!- T64 import header information for: " & vbCrLf & "!- " & szFileName & vbCrLf & "!- Title       : " & szTitle & vbCrLf & "!- Description : " & szDescr & vbCrLf & "!- Version     : " & nVer & " (" & szHex & ")" & vbCrLf & "!- Num Files   : " & szUsed & vbCrLf & "!- Max Files   : " & szTotal & vbCrLf & "!--------------------------------------------------"

		GetHeaderInfo = szInfo
	End Function
	'******************************************************
End Class
