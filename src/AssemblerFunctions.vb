Option Compare Text
Option Strict Off
Option Explicit On


Module AssemblerFunctions

    ''' <summary>
    ''' Directives are tried in the order byte, word, text, fltp and the first found wins; Option
    ''' Compare Text makes the search ignore case, and any substring matches. Returns
    ''' "##NODIRECTIVES##" when none is found.
    ''' </summary>
    Public Function ContainsDirective(ByVal szLine As String) As String
        Dim szWork As String

        szWork = szLine
        If InStr(szWork, "byte") > 0 Then
            ContainsDirective = ProcessDirective(szWork, "byte")
        ElseIf InStr(szWork, "word") > 0 Then
            ContainsDirective = ProcessDirective(szWork, "word")
        ElseIf InStr(szWork, "text") > 0 Then
            ContainsDirective = ProcessDirective(szWork, "text")
        ElseIf InStr(szWork, "fltp") > 0 Then
            ContainsDirective = ProcessDirective(szWork, "fltp")
        Else
            ContainsDirective = "##NODIRECTIVES##"
        End If

    End Function

    Public Function ProcessDirective(ByVal szLine As String, ByVal szDirective As String) As String

        Dim szWork As String

        szWork = szLine

        Try
            'Need to determine whether the directive starts with upper or lower then apply the same case to the returned directive
            'NOTE: The preceding tab is to work around the expected need for a label before the directive
            If (Asc(szLine.Chars(0)) >= &H41 And Asc(szLine.Chars(0)) <= &H5A) Then 'If the first character is a capital letter, assume the user's intention
                szDirective = szDirective.ToUpper
            End If
            ' Only occurrences followed by a space are replaced; matching ignores case but the
            ' inserted text takes szDirective's case, so "Byte 1,2" gets "BYTE" between tabs.
            szWork = Replace(szWork, szDirective & " ", vbTab & szDirective & vbTab, , , CompareMethod.Text)
            ProcessDirective = szWork
        Catch ex As Exception
            ' An empty line makes Chars(0) throw, so it comes back unchanged.
            ProcessDirective = szLine
        End Try

    End Function

End Module
