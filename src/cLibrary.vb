' Keeps a named library of machine-code procedures, each with a call address and a list of
' parameter type codes. It saves that library to and loads it from an XML file in the configured
' library folder. It also rewrites BASIC lines that call those procedures into POKE statements
' followed by a SYS. Load or AddProcedure fills the shared procedure collection.
' ScanLineForProcedures then recognises a call in a line, and GetSysCommand uses the returned name
' to pick a parameter style from settings, delegating the POKE form to ValidParams and
' FormParamBlock. Option Compare Text makes every string = and every InStr here case-insensitive,
' including procedure names and XML element names.
Option Compare Text

Public Class cLibrary

	''' <summary>
	''' Library name; Save uses it as the XML file name, and Load overwrites it from the libname
	''' element.
	''' </summary>
	Private m_szName As String = ""
	''' <summary>
	''' Round-trips through the base_address element of the XML file.
	''' </summary>
	Private m_nStartAddress As Integer = 0
	''' <summary>
	''' First absolute address FormParamBlock pokes arguments into when the var-block variable
	''' setting is off; saved as param_address.
	''' </summary>
	Private m_nVarBlockAddress As Integer
	''' <summary>
	''' VB Collection of CProcedure; every lookup below is a linear scan by name.
	''' </summary>
	Private m_Procedures As New Collection

	Property VarBlockAddress() As Integer
		Get
			Return m_nVarBlockAddress
		End Get
		Set(ByVal Value As Integer)
			m_nVarBlockAddress = Value
		End Set
	End Property

	Property Name() As String
		Get
			Return m_szName
		End Get
		Set(ByVal Value As String)
			m_szName = Value
		End Set
	End Property

	Property StartAddress() As Integer
		Get
			Return m_nStartAddress
		End Get
		Set(ByVal Value As Integer)
			m_nStartAddress = Value
		End Set
	End Property

	''' <summary>
	''' Upserts by name: an entry with the same name only gets its address replaced and keeps its
	''' old parameter list; otherwise cProc itself is added. Returns True on every path.
	''' </summary>
	Public Function AddProcedure(ByVal cProc As CProcedure) As Boolean

		Dim oP As CProcedure
		Dim bFound As Boolean = False

		For Each oP In m_Procedures

			If oP.szProcName = cProc.szProcName Then
				oP.nAddress = cProc.nAddress
				bFound = True
				Exit For
			End If
		Next

		If bFound = False Then m_Procedures.Add(cProc)

		Return True

	End Function

	Public Sub RemoveProcedures()
		Exit Sub

	End Sub

	Public Function FindProcedure(ByVal szProcName As String) As Boolean

		Dim oP As CProcedure

		For Each oP In m_Procedures
			If oP.szProcName = szProcName Then Return True
		Next

		Return False

	End Function

	''' <summary>
	''' Writes cfgLibPath\&lt;name&gt;.xml, indented and without an XML declaration, in the layout
	''' Load reads: library holding libname, base_address, param_address, then one procedure element
	''' per entry with procname, start_address and a params list of type codes. Returns 0 on the
	''' only path shown.
	''' </summary>
	Public Function Save() As Integer

		Dim nIndex As Integer
		Dim wwSettings As New System.Xml.XmlWriterSettings() 'get new XML writer settings
		Dim szFilename As String = My.Settings.cfgLibPath & "\" & m_szName & ".xml"
		Dim oProcedure As CProcedure

		wwSettings.Indent = True
		wwSettings.OmitXmlDeclaration = True

		Dim newWebConfig As Xml.XmlWriter = System.Xml.XmlWriter.Create(szFilename, wwSettings)

		newWebConfig.WriteStartElement("library")

		newWebConfig.WriteStartElement("libname")
		newWebConfig.WriteString(m_szName)
		newWebConfig.WriteEndElement()

		newWebConfig.WriteStartElement("base_address")
		newWebConfig.WriteString(m_nStartAddress.ToString)
		newWebConfig.WriteEndElement()

		newWebConfig.WriteStartElement("param_address")
		newWebConfig.WriteString(m_nVarBlockAddress.ToString)
		newWebConfig.WriteEndElement()

		For Each oProcedure In m_Procedures

			newWebConfig.WriteStartElement("procedure")

			newWebConfig.WriteStartElement("procname")
			newWebConfig.WriteString(oProcedure.szProcName)
			newWebConfig.WriteEndElement()

			newWebConfig.WriteStartElement("start_address")
			newWebConfig.WriteString(oProcedure.nAddress.ToString)
			newWebConfig.WriteEndElement()

			newWebConfig.WriteStartElement("params")

			' nParams is 0-based, so this 1-to-nParamCount loop writes indices 0 to nParamCount-1;
			' a parameterless procedure still gets an empty params element.
			For nIndex = 1 To oProcedure.nParamCount
				newWebConfig.WriteStartElement("param")
				newWebConfig.WriteString(oProcedure.nParams(nIndex - 1).ToString)
				newWebConfig.WriteEndElement()
			Next nIndex

			' Closes params and then procedure, in reverse order of opening.
			newWebConfig.WriteEndElement()

			newWebConfig.WriteEndElement()

		Next

		newWebConfig.WriteEndElement()
		newWebConfig.Close()

		Return 0

	End Function

	''' <summary>
	''' Returns False and leaves all state untouched when the file is absent. Otherwise it replaces
	''' the name, both addresses and the procedure list with the file's contents and returns True.
	''' Elements are matched by name wherever they occur, not by nesting. Fields go into a working
	''' CProcedure that is committed when a procedure end tag is read.
	''' </summary>
	Public Function Load(ByVal szLibName As String) As Boolean

		Dim szFilename As String = My.Settings.cfgLibPath & "\" & szLibName & ".xml"
		Dim oLoadXml As System.Xml.XmlTextReader
		Dim nIndex As Integer
		Dim szNode As String
		Dim oProcedure As CProcedure

		If System.IO.File.Exists(szFilename) = False Then Return False

		oLoadXml = New Xml.XmlTextReader(szFilename)
		' With no resolver, external references in the file, such as a DTD, are not fetched.
		oLoadXml.XmlResolver = Nothing

		nIndex = 0
		szNode = ""

		' Cleared first so the collection reflects only this file, not earlier loads or
		' AddProcedure calls.
		m_Procedures.Clear()

		oProcedure = New CProcedure

		Do While (oLoadXml.Read())

			Select Case oLoadXml.NodeType

				Case Xml.XmlNodeType.EndElement

					If oLoadXml.Name = "procedure" Then
						m_Procedures.Add(oProcedure)
						oProcedure = New CProcedure
					End If

				Case Xml.XmlNodeType.Element

					' ReadString returns the element's text and leaves the reader on its end tag,
					' so the next Read moves past it.
					If oLoadXml.Name = "libname" Then m_szName = oLoadXml.ReadString

					If oLoadXml.Name = "procname" Then oProcedure.szProcName = oLoadXml.ReadString
					' String-to-Integer assignment uses implicit conversion, so non-numeric text
					' here throws InvalidCastException.
					If oLoadXml.Name = "base_address" Then m_nStartAddress = oLoadXml.ReadString
					If oLoadXml.Name = "param_address" Then m_nVarBlockAddress = oLoadXml.ReadString

					If oLoadXml.Name = "start_address" Then oProcedure.nAddress = oLoadXml.ReadString

					' Codes are appended in document order, the order Save wrote them; nParams has
					' indices 0 to 10, so a twelfth param element throws IndexOutOfRangeException.
					If oLoadXml.Name = "param" Then
						oProcedure.nParams(oProcedure.nParamCount) = oLoadXml.ReadString
						oProcedure.nParamCount += 1
					End If

			End Select

		Loop

		oLoadXml.Close()

		Return True

	End Function

	''' <summary>
	''' Returns the procedure name if the statement after the line number is exactly a known name,
	''' otherwise "". The first quoted section, anything from a rem or data not preceded by a
	''' letter on, and the argument list are cut off first. "10 myproc (1, 2)" becomes "myproc".
	''' </summary>
	Public Function ScanLineForProcedures(ByVal szLine As String) As String

		Dim szTmp As String = szLine
		Dim nLoc As Integer
		Dim nQouteOne As Integer
		Dim nQouteTwo As Integer
		Dim oProcedure As CProcedure
		Dim bFound As Boolean
		Dim nIndex As Integer
		Dim szSaveName As String
		Dim szNewName As String

		' Left keeps text up to and including the opening quote and Right keeps what follows the
		' closing quote, so a rem, data or ( inside that literal cannot trigger the cuts below.
		nQouteOne = InStr(szTmp, Chr(34), CompareMethod.Text)

		If nQouteOne > 0 Then nQouteTwo = InStr(nQouteOne + 1, szTmp, Chr(34), CompareMethod.Text)
		If nQouteOne > 0 Then szTmp = Left(szTmp, nQouteOne) & Right(szTmp, Len(szTmp) - nQouteTwo)

		nLoc = InStr(szTmp, Chr(114) & Chr(101) & Chr(109), CompareMethod.Text) 'rem
		' Cuts only when the keyword starts the text or follows a non-letter, so a name such as
		' premium, with rem after p, is left intact.
		If nLoc > 0 AndAlso (nLoc = 1 OrElse Not Char.IsLetter(szTmp(nLoc - 2))) Then szTmp = Left(szTmp, nLoc - 1)

		nLoc = InStr(szTmp, Chr(100) & Chr(97) & Chr(116) & Chr(97), CompareMethod.Text) 'data
		If nLoc > 0 AndAlso (nLoc = 1 OrElse Not Char.IsLetter(szTmp(nLoc - 2))) Then szTmp = Left(szTmp, nLoc - 1)

		nLoc = InStr(szTmp, Chr(40), CompareMethod.Text) '(
		If nLoc > 0 Then szTmp = Left(szTmp, nLoc - 1)

		' After the ( cut, "10 MYPROC " becomes "10MYPROC".
		szTmp = Replace(szTmp, Chr(32), "", 1, , CompareMethod.Text)	'Remove spaces

		bFound = False
		szSaveName = ""
		nIndex = 1

		' Mid past the end returns an empty string, which is not numeric, so the scan stops; for
		' 10MYPROC nIndex ends at 3 and Right keeps the last 6 characters, MYPROC.
		While IsNumeric(Mid(szTmp, nIndex, 1)) = True
			nIndex += 1
		End While

		szTmp = Right(szTmp, szTmp.Length - nIndex + 1)

		' The match is case-insensitive and the stored spelling is returned, so MYPROC yields
		' myproc when the library holds myproc.
		For Each oProcedure In m_Procedures
			If szTmp = oProcedure.szProcName Then
				szNewName = oProcedure.szProcName
				Return szNewName
			End If
		Next

		Return ""

	End Function

	''' <summary>
	''' Builds the replacement line in the style set by cfgParamMethod: 1 pokes arguments and then
	''' calls SYS, 2 appends the argument list to SYS, and 3 emits a bare SYS. Returns "" when no
	''' name matches, when the setting is another value, or when an argument check fails, which also
	''' sets bError. Every entry is visited, so if Load brought in duplicate names the last one
	''' wins.
	''' </summary>
	Public Function GetSysCommand(ByVal nLineNo As Integer, ByVal szProcName As String, ByVal szLine As String, ByRef bError As Boolean) As String
		Dim oProcedure As CProcedure
		Dim szParamLine As String = ""
		Dim szTmpLine As String = ""
		Dim bFound As Boolean
		Dim szTmp As String
		Dim nLoc As Integer
		
		nLoc = 0


		bError = False
		bFound = False

		For Each oProcedure In m_Procedures

			If oProcedure.szProcName = szProcName Then

				bFound = True

				Select Case My.Settings.cfgParamMethod

					Case 1

						' FormParamBlock can still set bError, for example for a byte over 255,
						' while returning the line it built.
						If ValidParams(oProcedure, szLine) = True Then

							szTmpLine = FormParamBlock(oProcedure, szLine, nLineNo, bError)
							szParamLine = szTmpLine

						Else
							bError = True
							Return ""

						End If

					Case 2

						' Everything after the first ( becomes the SYS tail: 20 myproc(1, 0x10)
						' with address 4096 gives 20 SYS 4096,1,16.
						If oProcedure.nParamCount > 0 Then
							nLoc = InStr(szLine, Chr(40), CompareMethod.Text) '(
							If nLoc = 0 Then
								bError = True
								Return ""
							End If
							szLine = Right(szLine, szLine.Length - nLoc)
							If szLine.EndsWith(Chr(41)) = True Then 
								szLine = Left(szLine, Len(szLine) - 1)
							End If
							szLine = Convert0xToValueList(szLine)
							szParamLine = String.Format("{0} SYS {1},{2}", nLineNo, oProcedure.nAddress, szLine)
						Else
							szParamLine = String.Format("{0} SYS {1}", nLineNo, oProcedure.nAddress)
						End If

					Case 3

						' The arguments in szLine are ignored entirely in this style.
						szParamLine = String.Format("{0} SYS {1}", nLineNo, oProcedure.nAddress)

				End Select

			End If

		Next

		If bFound = False Then Return ""

		Return szParamLine

	End Function

	''' <summary>
	''' Compares the argument count in the line with the procedure's declared count. No ( or an
	''' empty () counts as zero; otherwise the count is the number of comma-separated pieces, or one
	''' with no comma, so myproc(1,2,3) counts 3.
	''' </summary>
	Private Function ValidParams(ByVal oProcedure As CProcedure, ByVal szProcParams As String) As Boolean

		Dim nParamCount As Integer = 0
		Dim nIndex As Integer
		Dim szaParams() As String

		szProcParams = szProcParams.Replace(Chr(32), "")
		szProcParams = Trim(szProcParams)

		If InStr(szProcParams, Chr(40), CompareMethod.Text) = 0 Then
			nParamCount = 0
			GoTo HasParams
		End If

		If InStr(szProcParams, Chr(40) & Chr(41), CompareMethod.Text) > 0 Then
			nParamCount = 0
			GoTo HasParams
		End If

		If InStr(szProcParams, ",", CompareMethod.Text) > 0 Then
			' Splitting on a literal comma gives the same pieces as String.Split; upper bound plus
			' one is the piece count.
			Dim myRegex As New System.Text.RegularExpressions.Regex(",")
			szaParams = myRegex.Split(szProcParams)
			nParamCount = szaParams.GetUpperBound(0) + 1
		Else
			nParamCount = 1
		End If

HasParams:

		If nParamCount <> oProcedure.nParamCount Then Return False

		Return True

	End Function

	''' <summary>
	''' Splits on commas, trims each item, rewrites items starting with 0x or 0X as decimal, and
	''' rejoins them without spaces, so "1, 0x1F" becomes "1,31". Hex digits that don't parse make
	''' Convert.ToInt32 throw FormatException, which is not caught here.
	''' </summary>
	Private Function Convert0xToValueList(ByVal szParam As String) As String

		Dim nIndex As Integer
		Dim szReturn As String
		Dim szArray() As String
		Dim szTmp As String = ""
		Dim nTmp As Integer
		Dim szTmp2 As String
		Dim nValue As Integer

		szArray = szParam.Split(CChar(","))
		szReturn = ""

		szTmp = ""
		szParam = ""

		For nIndex = 0 To szArray.GetUpperBound(0)

			szTmp = Trim(szArray(nIndex))

			If szTmp.StartsWith("0x") = True Or (szTmp.StartsWith("0X") = True) Then
				szTmp2 = Trim(Right(szTmp, szTmp.Length - 2))
				nValue = Convert.ToInt32(szTmp2, 16)
				szTmp = nValue.ToString
			End If

			szReturn = szReturn & szTmp

			' Adds a comma between items only, never after the last one.
			If nIndex <> szArray.GetUpperBound(0) Then
				szReturn = szReturn & Chr(44)
			End If

		Next

		Return szReturn

	End Function

	''' <summary>
	''' Drops the first two characters of the trimmed text and parses the rest as hexadecimal, so
	''' 0xFF gives 255.
	''' </summary>
	Private Function Convert0xToValue(ByVal szParam As String) As String

		Dim szReturn As String

		szParam = Trim(szParam)
		szReturn = Trim(Right(szParam, szParam.Length - 2))
		Dim nValue As Integer = Convert.ToInt32(szReturn, 16)
		szReturn = nValue.ToString()

		Return szReturn

	End Function

	''' <summary>
	''' Produces one BASIC line, starting with its line number, that pokes each argument into memory
	''' and ends with : SYS address. Arguments are taken after the first (, with every ) removed,
	''' split on commas and encoded by the type code at the same index. Settings choose the
	''' addressing: a BASIC variable named by cfgVarBlockVar plus a running offset in
	''' nVarBlockVarIndex, or absolute addresses counting up from VarBlockAddress in nAddressOffset.
	''' </summary>
	Public Function FormParamBlock(ByVal oProcedure As CProcedure, ByVal szProcParams As String, ByVal nLineNo As Integer, ByRef bError As Boolean) As String

		Dim szaParams() As String
		Dim szParam As String
		Dim bIsNumeric As Boolean
		Dim nParamCount As Integer = 0
		Dim nLoc As Integer
		Dim nValue As Integer
		Dim nIndex As Integer
		Dim nVarBlockIndex As Integer = 0
		Dim szTmp As String
		Dim nAddress1 As Byte
		Dim nAddress2 As Byte
		Dim nAddress3 As Byte
		Dim nAddress4 As Byte
		Dim nAddress5 As Byte
		Dim bResult As Boolean
		Dim szReturn As String
		Dim nAddressOffset = m_nVarBlockAddress
		Dim szPrgTmp As String = ""
		Dim szVarBlockVar As String = My.Settings.cfgVarBlockVar
		Dim bUseVarBlockVar As Boolean = My.Settings.cfgUseVarBlockVar
		Dim nVarBlockVarIndex As Integer = 0
		Dim bAddTerminator As Boolean = My.Settings.cfgAddTerminator
		Dim szTermByte As String = My.Settings.cfgTermByte.ToString

		bError = False

		' Without declared parameters the text in szProcParams is not examined at all.
		If oProcedure.nParamCount = 0 Then
			szPrgTmp = String.Format("{0} SYS {1}", nLineNo, oProcedure.nAddress)
			Return szPrgTmp
		End If

		nLoc = InStr(szProcParams, "(", CompareMethod.Text)
		szProcParams = Right(szProcParams, szProcParams.Length - nLoc)
		szProcParams = Replace(szProcParams, ")", "", 1, , CompareMethod.Text)

		If InStr(szProcParams, ",", CompareMethod.Text) > 0 Then
			Dim myRegex As New System.Text.RegularExpressions.Regex(",")
			szaParams = myRegex.Split(szProcParams)
			nParamCount = szaParams.GetUpperBound(0) + 1
		Else
			If Len(szProcParams) = 0 Then
				nParamCount = 0
			Else
				nParamCount = 1
			End If
			szParam = szProcParams
		End If

		' The first argument adds POKE with no separator and later ones prepend a colon, so
		' statements come out colon-separated.
		szPrgTmp = String.Format("{0} ", nLineNo)

		For nIndex = 0 To nParamCount - 1

			' With one argument szParam was set before the loop; szaParams exists only when a
			' comma was found.
			If nParamCount > 1 Then szParam = szaParams(nIndex)

			' Codes 1 to 4 come from the procedure's nParams; any other code emits nothing and
			' leaves both offsets unchanged.
			Select Case oProcedure.nParams(nIndex)

				Case 1	'byte

					If IsNumeric(szParam) = True Then
						' A literal over 255 sets bError, but the loop goes on and both offsets
						' still advance below, so that POKE is simply missing from the line.
						If CInt(szParam) > 255 Then
							bError = True
						Else
							nValue = CInt(szParam)
							If bUseVarBlockVar = True Then
								If nIndex = 0 Then
									szPrgTmp = szPrgTmp & String.Format(" POKE {0},{1}", szVarBlockVar, nValue)
								Else
									szPrgTmp = szPrgTmp & String.Format(" : POKE {0}+{1},{2}", szVarBlockVar, nVarBlockVarIndex, nValue)
								End If
							Else
								If nIndex = 0 Then
									szPrgTmp = szPrgTmp & String.Format(" POKE {0},{1}", nAddressOffset, nValue)
								Else
									szPrgTmp = szPrgTmp & String.Format(" : POKE {0},{1}", nAddressOffset, nValue)
								End If
							End If
						End If
					Else
						' A non-numeric argument is emitted as written, as a BASIC expression or
						' variable, after any hex literal is converted to decimal; the prefix test
						' is case-insensitive.
						If InStr(szParam, Chr(48) & Chr(120), CompareMethod.Text) > 0 Then szParam = Convert0xToValue(szParam)
						If bUseVarBlockVar = True Then
							If nIndex = 0 Then
								szPrgTmp = szPrgTmp & String.Format(" POKE {0},{1}", szVarBlockVar, szParam)
							Else
								szPrgTmp = szPrgTmp & String.Format(" : POKE {0}+{1},{2}", szVarBlockVar, nVarBlockVarIndex, szParam)
							End If
						Else
							If nIndex = 0 Then
								szPrgTmp = szPrgTmp & String.Format(" POKE {0},{1}", nAddressOffset, szParam)
							Else
								szPrgTmp = szPrgTmp & String.Format(" : POKE {0},{1}", nAddressOffset, szParam)
							End If
						End If
					End If
					nVarBlockVarIndex += 1
					nAddressOffset = nAddressOffset + 1

				' Integers take two bytes, low then high: 1000 AND 255 = 232 and 1000 >> 8 = 3, so
				' with absolute addressing at 820 this emits POKE 820,232 : POKE 821,3.
				Case 2	'integer

					If IsNumeric(szParam) = True Then

						' An over-range value sets bError and skips the nVarBlockVarIndex step,
						' while nAddressOffset still moves by 2 below.
						If CInt(szParam) > 65535 Then
							bError = True
						Else
							nValue = CInt(szParam)
							If bUseVarBlockVar = True Then
								If nIndex = 0 Then
									szPrgTmp = szPrgTmp & String.Format(" POKE {0},{1} : POKE {2}+{3},{4}", szVarBlockVar, CInt(nValue And 255), szVarBlockVar, nVarBlockVarIndex + 1, nValue >> 8)
								Else
									szPrgTmp = szPrgTmp & String.Format(" : POKE {0}+{1},{2} : POKE {3}+{4},{5}", szVarBlockVar, nVarBlockVarIndex, CInt(nValue And 255), szVarBlockVar, nVarBlockVarIndex + 1, nValue >> 8)
								End If
							Else
								If nIndex = 0 Then
									szPrgTmp = szPrgTmp & String.Format(" POKE {0},{1} : POKE {2},{3}", nAddressOffset, CInt(nValue And 255), nAddressOffset + 1, nValue >> 8)
								Else
									szPrgTmp = szPrgTmp & String.Format(" : POKE {0},{1} : POKE {2},{3}", nAddressOffset, CInt(nValue And 255), nAddressOffset + 1, nValue >> 8)
								End If
							End If
							nVarBlockVarIndex += 2
						End If

					Else

						' A non-numeric integer is split by BASIC at run time into (expr AND 255)
						' for the low byte and (expr / 256) for the high byte.
						If InStr(szParam, Chr(48) & Chr(120), CompareMethod.Text) > 0 Then szParam = Convert0xToValue(szParam)

						If bUseVarBlockVar = True Then
							If nIndex = 0 Then
								szPrgTmp = szPrgTmp & String.Format(" POKE {0},({1} AND 255) : POKE {2}+{3},({4} / 256)", szVarBlockVar, szParam, szVarBlockVar, nVarBlockVarIndex + 1, szParam)
							Else
								szPrgTmp = szPrgTmp & String.Format(" : POKE {0}+{1},({2} AND 255) : POKE {3}+{4},({5} / 256)", szVarBlockVar, nVarBlockVarIndex, szParam, szVarBlockVar, nVarBlockVarIndex + 1, szParam)
							End If
						Else
							If nIndex = 0 Then
								' At index 0 nVarBlockVarIndex is still 0, so the second address
								' printed is nAddressOffset+1.
								szPrgTmp = szPrgTmp & String.Format(" POKE {0},({1} AND 255) : POKE {2}+{3},({4} / 256)", nAddressOffset, szParam, nAddressOffset, nVarBlockVarIndex + 1, szParam)
							Else
								szPrgTmp = szPrgTmp & String.Format(" : POKE {0},({1} AND 255) : POKE {2},({3} / 256)", nAddressOffset, szParam, nAddressOffset + 1, szParam)
							End If
						End If
						nVarBlockVarIndex += 2
					End If
					nAddressOffset = nAddressOffset + 2

				' Only the first argument may be a string; a later string shows an error box and
				' sets bError. Text containing $ is treated as a BASIC string variable and copied
				' one character at a time with a FOR PM loop. The terminator byte is poked after
				' the text only in var-block mode with cfgAddTerminator set.
				Case 3	'string

					If InStr(szParam, Chr(36), CompareMethod.Text) > 0 Then
						If bUseVarBlockVar = True Then
							If nIndex = 0 Then
								If bAddTerminator = True Then
									szPrgTmp = szPrgTmp & String.Format(" FOR PM=1 TO LEN({0}) : POKE {1}+PM-1,ASC(MID$({2},PM,1)):NEXT PM : POKE {3}+LEN({4}),{5} ", szParam, szVarBlockVar, szParam, szVarBlockVar, szParam, szTermByte)
								Else
									szPrgTmp = szPrgTmp & String.Format(" FOR PM=1 TO LEN({0}) : POKE {1}+PM-1,ASC(MID$({2},PM,1)):NEXT PM", szParam, szVarBlockVar, szParam)
								End If
							Else
								MessageBox.Show("You cannot pass more than one string using the varblock method.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
								bError = True
							End If
							nVarBlockVarIndex = nVarBlockVarIndex + szParam.Length
						Else
							If nIndex = 0 Then
								szPrgTmp = szPrgTmp & String.Format(" FOR PM=1 TO LEN({0}) : POKE {1}+PM-1,ASC(MID$({0},PM,1)):NEXT PM", szParam, nAddressOffset, szParam)
							Else
								MessageBox.Show("You cannot pass more than one string using the varblock method.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
								bError = True
							End If
						End If
						nAddressOffset = nAddressOffset + szParam.Length
					Else
						' Any other text is taken as a quoted literal: Mid drops its first and
						' last characters, so "HI" becomes HI, and the offsets advance by 2.
						szParam = Mid(szParam, 2, szParam.Length - 2)
						If bUseVarBlockVar = True Then
							If nIndex = 0 Then
								If bAddTerminator = True Then
									szPrgTmp = szPrgTmp & String.Format(" VB$ = ""{0}"" : FOR PM=1 TO LEN(VB$) : POKE {1}+PM-1,ASC(MID$(VB$,PM,1)):NEXT PM: POKE {2}+LEN(VB$),{3} ", szParam, szVarBlockVar, szVarBlockVar, szTermByte)
								Else
									szPrgTmp = szPrgTmp & String.Format(" VB$ = ""{0}"" : FOR PM=1 TO LEN(VB$) : POKE {1}+PM-1,ASC(MID$(VB$,PM,1)):NEXT PM", szParam, szVarBlockVar)
								End If
							Else
								MessageBox.Show("You cannot pass more than one string using the varblock method.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
								bError = True
							End If
							nVarBlockVarIndex = nVarBlockVarIndex + szParam.Length
						Else
							If nIndex = 0 Then
								szPrgTmp = szPrgTmp & String.Format(" VB$ = ""{0}"" : FOR PM=1 TO LEN(VB$) : POKE {1}+PM-1,ASC(MID$(VB$,PM,1)):NEXT PM", szParam, nAddressOffset)
							Else
								MessageBox.Show("You cannot pass more than one string using the varblock method.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
								bError = True
							End If
						End If
						nAddressOffset = nAddressOffset + szParam.Length
					End If

				' Floats take five bytes filled by FloatToBytes. A False result or an
				' InvalidCastException jumps to NextIndex, so the whole call returns "" without
				' setting bError, while a non-numeric argument sets bError instead.
				Case 4	'float

					If IsNumeric(szParam) = True Then

						Try
							bResult = FloatToBytes(CDbl(szParam), nAddress1, nAddress2, nAddress3, nAddress4, nAddress5)
						Catch e As System.InvalidCastException
							szReturn = ""
							GoTo NextIndex
						End Try

						If bResult = True Then

							' Var-block mode writes an explicit +0 to +4 offset for every byte,
							' even for the first argument.
							If bUseVarBlockVar = True Then
								If nIndex = 0 Then
									szPrgTmp = szPrgTmp & " POKE " & szVarBlockVar & "+" & nVarBlockVarIndex + 0 & "," & nAddress1
									szPrgTmp = szPrgTmp & " : POKE " & szVarBlockVar & "+" & nVarBlockVarIndex + 1 & "," & nAddress2
									szPrgTmp = szPrgTmp & " : POKE " & szVarBlockVar & "+" & nVarBlockVarIndex + 2 & "," & nAddress3
									szPrgTmp = szPrgTmp & " : POKE " & szVarBlockVar & "+" & nVarBlockVarIndex + 3 & "," & nAddress4
									szPrgTmp = szPrgTmp & " : POKE " & szVarBlockVar & "+" & nVarBlockVarIndex + 4 & "," & nAddress5
								Else
									szPrgTmp = szPrgTmp & " : POKE " & szVarBlockVar & "+" & nVarBlockVarIndex + 0 & "," & nAddress1
									szPrgTmp = szPrgTmp & " : POKE " & szVarBlockVar & "+" & nVarBlockVarIndex + 1 & "," & nAddress2
									szPrgTmp = szPrgTmp & " : POKE " & szVarBlockVar & "+" & nVarBlockVarIndex + 2 & "," & nAddress3
									szPrgTmp = szPrgTmp & " : POKE " & szVarBlockVar & "+" & nVarBlockVarIndex + 3 & "," & nAddress4
									szPrgTmp = szPrgTmp & " : POKE " & szVarBlockVar & "+" & nVarBlockVarIndex + 4 & "," & nAddress5
								End If
								' Each mode advances only its own counter here, unlike the byte
								' case, which advances both.
								nVarBlockVarIndex = nVarBlockVarIndex + 5
							Else
								If nIndex = 0 Then
									szPrgTmp = szPrgTmp & " POKE " & nAddressOffset & "," & nAddress1
									szPrgTmp = szPrgTmp & " : POKE " & (nAddressOffset + 1) & "," & nAddress2
									szPrgTmp = szPrgTmp & " : POKE " & (nAddressOffset + 2) & "," & nAddress3
									szPrgTmp = szPrgTmp & " : POKE " & (nAddressOffset + 3) & "," & nAddress4
									szPrgTmp = szPrgTmp & " : POKE " & (nAddressOffset + 4) & "," & nAddress5
								Else
									szPrgTmp = szPrgTmp & " : POKE " & nAddressOffset & "," & nAddress1
									szPrgTmp = szPrgTmp & " : POKE " & (nAddressOffset + 1) & "," & nAddress2
									szPrgTmp = szPrgTmp & " : POKE " & (nAddressOffset + 2) & "," & nAddress3
									szPrgTmp = szPrgTmp & " : POKE " & (nAddressOffset + 3) & "," & nAddress4
									szPrgTmp = szPrgTmp & " : POKE " & (nAddressOffset + 4) & "," & nAddress5
								End If
								nAddressOffset = nAddressOffset + 5
							End If
						Else
							szReturn = ""
							GoTo NextIndex
						End If

					Else
						bError = True
					End If

				Case Else

			End Select

		Next

		szPrgTmp = szPrgTmp & " : SYS " & oProcedure.nAddress

		' A line over 255 characters is rejected with bError set and an empty result.
		If szPrgTmp.Length > 255 Then
			bError = True
			Return ""
		End If

		Return szPrgTmp

' Reached only by the two float failure jumps; szReturn is "" on both.
NextIndex:

		Return szReturn

	End Function


End Class


''' <summary>
''' Record for one library entry: its name, its SYS address, and nParamCount type codes stored from
''' index 0, read by FormParamBlock as 1 byte, 2 integer, 3 string and 4 float.
''' </summary>
Public Class CProcedure
	Public szProcName As String
	Public nAddress As Integer
	Public nParamCount As Integer
	''' <summary>
	''' Declared with upper bound 10, so it holds 11 codes.
	''' </summary>
	Public nParams(10) As Integer
End Class

Public Class CByteData
	Public bValid As Boolean
	Public nCount As Byte
	''' <summary>
	''' Declared with upper bound 256, so it holds 257 bytes.
	''' </summary>
	Public byData(256) As Byte
End Class
