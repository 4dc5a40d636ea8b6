''' <summary>
''' Loads ready-made program source into the editor text box and writes token and string diagnostics
''' to the trace listeners. The text box is passed in once at construction and kept in m_txtProgram.
''' SelectTestProgram replaces the box's whole Text with the program chosen by a key string, but
''' first asks the user to confirm if the setting requires it and the box already holds text. Keys
''' starting with TEST load deliberately awkward input, while keys starting with SAMPLE load
''' complete example programs. After any load that is not cancelled, the method clears the
''' selection, resets the main form's caption and clears the main form's trace, so each call touches
''' that shared form state.
''' </summary>
Public Class CTestProgs
    ''' <summary>
    ''' The editor control whose Text every SelectTestProgram case overwrites. It is set only by the
    ''' constructor and is never replaced afterwards.
    ''' </summary>
    Private m_txtProgram As TextBox

    ''' <summary>
    ''' Keeps a reference to the caller's text box rather than a copy of its text, so later loads
    ''' show up in that same control.
    ''' </summary>
    Sub New(ByVal txtBox As TextBox)
        m_txtProgram = txtBox
    End Sub

    ''' <summary>
    ''' Writes one trace line for a token, made of its text, its validity flag and its length,
    ''' separated by single spaces. Only the final WriteLine ends the line, so the four earlier
    ''' Write calls build up that single line. For example, a valid five-character token PRINT would
    ''' appear as "PRINT True 5".
    ''' </summary>
    Public Sub DumpToken(ByVal oToken As CToken)

        Trace.Write(oToken.sToken)
        Trace.Write(" ")
        Trace.Write(oToken.m_bValidToken)
        Trace.Write(" ")
        Trace.WriteLine(oToken.m_nLength)

    End Sub

    ''' <summary>
    ''' Sends a string to the trace listeners as a whole line, with no prefix or formatting added.
    ''' </summary>
    Public Sub DumpString(ByVal sString As String)

        Trace.WriteLine(sString)
    End Sub


    ''' <summary>
    ''' Replaces the editor's contents with the program named by sProgram. It returns False only
    ''' when the user declines the confirmation prompt, and then nothing is changed. In every other
    ''' case it returns True. A key that matches no Case leaves the text as it was, but the
    ''' selection, caption and trace are still reset.
    ''' </summary>
    Function SelectTestProgram(ByVal sProgram As String) As Boolean


        ' The prompt is shown only when the confirm-load setting is on and the box holds something
        ' besides spaces. Trim removes only space characters, so a box holding just spaces loads
        ' without asking, while a box holding only line breaks still triggers the prompt.
        If (My.Settings.cfgConfirmLoad AndAlso Len(Trim(m_txtProgram.Text)) <> 0) Then

            ' The dialog caption comes from the same application-name setting that is written back
            ' to the main form's caption after a successful load.
            If (System.Windows.Forms.MessageBox.Show("Load this program? (Current program will be lost)", _
                My.Settings.cfgAppName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No) Then
                ' tidy up
                m_txtProgram.SelectionLength = 0
                ' Returning here skips the Select Case and the form and trace resets below, so a
                ' declined load leaves the form exactly as the user had it.
                Return False
            End If
        End If

        ' Each case opens with a plain "=" assignment that discards the old text, and then appends
        ' one line at a time with "+=". Every append re-sets the control's whole Text. Some
        ' programs end with a trailing line break and some do not.
        Select Case sProgram

            ' Mixes data items with a keyword inside a DATA list, a REM after a colon, a braced
            ' repeat code in an INPUT prompt, and a string full of punctuation. The tail of the
            ' second line is the same as the instruction line of the Jotto sample.
            Case "TESTinput"
                m_txtProgram.Text = "10 DATA 10,PRINT,30:REM TEST DATA" & vbCrLf
                m_txtProgram.Text += "120 INPUT ""{DOWN}WANT{5*RIGHT}INSTRUCTIONS"";Z$:IF ASC(Z$)=78 GOTO 250" & vbCrLf
                m_txtProgram.Text += "220 K$ = ""Q2W3ER5T6Y7UI9O0P@-*\^"""

            ' Each line prints the result of one relational operator. Between them the lines cover
            ' >, <, >=, <= and <>.
            Case "TESTequality"
                m_txtProgram.Text = "10 PRINT 4>5" & vbCrLf
                m_txtProgram.Text += "15 PRINT 1<2" & vbCrLf
                m_txtProgram.Text += "20 PRINT 5>=5" & vbCrLf
                m_txtProgram.Text += "30 PRINT 6<=8" & vbCrLf
                m_txtProgram.Text += "40 PRINT 8<>9" & vbCrLf
                m_txtProgram.Text += "50 END"

            ' Every line except the last two is malformed on purpose, to exercise syntax checks.
            Case "TESTsyntax"
                ' Has a leading space and no line number.
                m_txtProgram.Text = " PRINT 4>5" & vbCrLf
                ' The line number runs straight into the keyword with no space.
                m_txtProgram.Text += "150PRINT 1<2" & vbCrLf
                ' Has a negative line number.
                m_txtProgram.Text += "-100PRINT 5>=5" & vbCrLf
                ' Uses an unknown keyword.
                m_txtProgram.Text += "800 burt 232" & vbCrLf
                m_txtProgram.Text += "45 PRINT 8<>9""" & vbCrLf
                m_txtProgram.Text += "40 PRINT 8<>9" & vbCrLf
                m_txtProgram.Text += "50 END"
            ' Loads one line that holds two PRINT statements joined by a colon, with no trailing
            ' line break.
            Case "TESTdoubleprint"
                m_txtProgram.Text = "10 PRINT ""HELLO"" : PRINT ""WORLD""" & vbCrLf

            ' Mixes a string item with numbers, includes an empty item between two commas (",,"),
            ' and puts a REM between the DATA lines.
            Case "TESTdata"
                m_txtProgram.Text = "10 REM CHAR DATA TEST PROG" & vbCrLf
                m_txtProgram.Text += "20 REM FAIL AT NEXT LINE IF FROM START" & vbCrLf
                m_txtProgram.Text += "30 PRINT ""TEST""" & vbCrLf
                m_txtProgram.Text += "40 DATA string, 0,0,,0" & vbCrLf
                m_txtProgram.Text += "50 DATA 2345,333,0,0,1" & vbCrLf
                m_txtProgram.Text += "55 REM 1 CHAR" & vbCrLf
                m_txtProgram.Text += "60 DATA 255,255,255,255,255,255,255,255" & vbCrLf

            ' PRINTTAB has no space between the keyword and its argument, and the printed string
            ' holds braced codes.
            Case "TESTtab"
                m_txtProgram.Text = "10 PRINT ""{clear}""" & vbCrLf
                m_txtProgram.Text += "40 PRINTTAB(160)""{white}I AM THE DANCING MOUSE!{ltblue}""" & vbCrLf

            ' Covers the branch forms that carry a line number: GOTO with no space, GOSUB, THEN
            ' followed by a bare number, THEN GOSUB, THEN GOTO, and an ON ... GOSUB list. Every
            ' target line exists, so the numbers can be followed.
            Case "TESTrenumber"
                m_txtProgram.Text = "10 GOTO100:REM ON TEST" & vbCrLf
                m_txtProgram.Text += "15 GOSUB 1000:REM TEST" & vbCrLf
                m_txtProgram.Text += "20 IF A=30 THEN 1000:REM TEST" & vbCrLf
                m_txtProgram.Text += "30 IF A=30 THEN GOSUB1000:REM TEST" & vbCrLf
                m_txtProgram.Text += "35 IF A=30 THEN GOTO 1000:REM TEST" & vbCrLf
                m_txtProgram.Text += "50 PRINT ""ON 200 GOSUB 50 THEN 200""" & vbCrLf
                m_txtProgram.Text += "100 END" & vbCrLf
                m_txtProgram.Text += "110 REM ON A GOSUB 200,300,400,500,600" & vbCrLf
                ' An ON GOSUB list with five targets. Each target is a RETURN line whose REM
                ' repeats its own number, which makes it easy to check whether the targets move
                ' together with their lines.
                m_txtProgram.Text += "115 ON A GOSUB 200,300,400,500,600" & vbCrLf
                m_txtProgram.Text += "200 RETURN : REM 200" & vbCrLf
                m_txtProgram.Text += "300 RETURN : REM 300" & vbCrLf
                m_txtProgram.Text += "400 RETURN : REM 400" & vbCrLf
                m_txtProgram.Text += "500 RETURN : REM 500" & vbCrLf
                m_txtProgram.Text += "600 RETURN : REM 600" & vbCrLf
                m_txtProgram.Text += "1000 RETURN:REM TEST"

            ' Uses braced screen codes in several forms: well formed, missing the opening brace,
            ' missing the closing brace, an unknown name, and four variants of the name*count
            ' repeat syntax.
            Case "TESTscreencodes"
                m_txtProgram.Text = "1 REM SCREEN CODES TEST" & vbCrLf
                m_txtProgram.Text += "10 PRINT""{home}""" & vbCrLf
                m_txtProgram.Text += "20 PRINT""home}""" & vbCrLf
                m_txtProgram.Text += "30 PRINT""{home""" & vbCrLf
                m_txtProgram.Text += "40 PRINT""{home}""" & vbCrLf
                m_txtProgram.Text += "50 PRINT""{fred}""" & vbCrLf
                ' The repeat forms vary the order of name and count and leave each part empty in
                ' turn: name*2, name*, 2* and 2*name.
                m_txtProgram.Text += "60 PRINT""{yellow*2}""" & vbCrLf
                m_txtProgram.Text += "70 PRINT""{yellow*}""" & vbCrLf
                m_txtProgram.Text += "80 PRINT""{2*}""" & vbCrLf
                m_txtProgram.Text += "90 PRINT""{2*yellow}"""

            ' Uses the same body as TESTscreencodes, but the line numbers repeat and go backwards
            ' (60 then 50, then 60 and 50 again). This makes it an input for line-order checks.
            Case "TESTlinesequence"
                m_txtProgram.Text = "1 REM SCREEN CODES TEST" & vbCrLf
                m_txtProgram.Text += "10 PRINT""{home}""" & vbCrLf
                m_txtProgram.Text += "20 PRINT""home}""" & vbCrLf
                m_txtProgram.Text += "30 PRINT""{home""" & vbCrLf
                m_txtProgram.Text += "60 PRINT""{home}""" & vbCrLf
                m_txtProgram.Text += "50 PRINT""{fred}""" & vbCrLf
                m_txtProgram.Text += "60 PRINT""{yellow*2}""" & vbCrLf
                m_txtProgram.Text += "50 PRINT""{yellow*}""" & vbCrLf
                m_txtProgram.Text += "80 PRINT""{2*}""" & vbCrLf
                m_txtProgram.Text += "90 PRINT""{2*yellow}"""

            ' Repeats the renumber program with messier formatting: no space after the line
            ' number, two blank lines, lower-case keywords, lower-case text inside strings, and a
            ' lower-case REM after a colon.
            Case "TESTtidycode"
                m_txtProgram.Text = "10GOTO100:REM ON TEST" & vbCrLf
                m_txtProgram.Text += "15GOSUB 1000:REM TEST" & vbCrLf
                ' These appends add empty lines, because each one contributes only the line break.
                m_txtProgram.Text += "" & vbCrLf
                m_txtProgram.Text += "" & vbCrLf
                m_txtProgram.Text += "35 IF A=30 THEN GOTO 1000:REM TEST" & vbCrLf
                m_txtProgram.Text += "50 PRINT ""on 200 gosub 50 THEN 200""" & vbCrLf
                m_txtProgram.Text += "60 print ""ON 200 GOSUB 50 THEN 200"" : rem test" & vbCrLf
                m_txtProgram.Text += "100 end" & vbCrLf
                m_txtProgram.Text += "110 REM ON A GOSUB 200,300,400,500,600" & vbCrLf
                m_txtProgram.Text += "115 ON A GOSUB 200,300,400,500,600" & vbCrLf
                m_txtProgram.Text += "200 return : REM 200" & vbCrLf
                m_txtProgram.Text += "300 RETURN : REM 300" & vbCrLf
                m_txtProgram.Text += "400 return : rem 400" & vbCrLf
                m_txtProgram.Text += "500 RETURN : REM 500" & vbCrLf
                m_txtProgram.Text += "600 RETURN : REM 600" & vbCrLf
                m_txtProgram.Text += "1000 RETURN:REM TEST"

            ' Assembler source rather than BASIC. Semicolons start comments, "*=" sets the load
            ' address, and labels sit in the first column.
            Case "SAMPLEHelloWorld"
                m_txtProgram.Text = "; Hello from VIC20PrgGen" & vbCrLf
                m_txtProgram.Text += "; For an UNEXPANDED VIC 20" & vbCrLf
                m_txtProgram.Text += vbCrLf
                m_txtProgram.Text += "*=$1400 " & vbCrLf
                m_txtProgram.Text += vbCrLf
                m_txtProgram.Text += "start   LDX #$0" & vbCrLf
                ' The loop indexes the text bytes by X, stops at the zero byte that ends the text,
                ' and stores each byte at the given address plus X. For example, the third
                ' character (X=2) goes to $1E02. Keeping the zero byte under the text is what ends
                ' the loop.
                m_txtProgram.Text += "cycle   LDA hworld,X" & vbCrLf
                m_txtProgram.Text += "        CMP #0" & vbCrLf
                m_txtProgram.Text += "        BEQ exit" & vbCrLf
                m_txtProgram.Text += "        STA $1E00,X" & vbCrLf
                m_txtProgram.Text += "        INX" & vbCrLf
                m_txtProgram.Text += "        JMP cycle" & vbCrLf
                m_txtProgram.Text += "exit    RTS" & vbCrLf
                m_txtProgram.Text += vbCrLf
                m_txtProgram.Text += "hworld  text 'HELLO WORLD!'" & vbCrLf
                m_txtProgram.Text += "        byte 0" & vbCrLf


            Case "SAMPLEBouncingBall"
                m_txtProgram.Text = "10  REM BOUNCING BALL" & vbCrLf
                m_txtProgram.Text += "20  PRINT ""{clear}""" & vbCrLf
                m_txtProgram.Text += "25  FOR X=1 to 10: PRINT ""{down}"": NEXT" & vbCrLf
                m_txtProgram.Text += "30  FOR BL=1 to 22" & vbCrLf
                m_txtProgram.Text += "40  PRINT"" o{left}"";" & vbCrLf
                m_txtProgram.Text += "50  FOR TM=1 TO 5" & vbCrLf
                m_txtProgram.Text += "60  NEXT TM" & vbCrLf
                m_txtProgram.Text += "70  NEXT BL" & vbCrLf
                m_txtProgram.Text += "75  REM MOVE BALL RIGHT TO LEFT" & vbCrLf
                m_txtProgram.Text += "80  FOR BL=22 TO 1 STEP -1" & vbCrLf
                ' Going leftwards, the printed text blanks the current cell and moves the cursor
                ' back two cells before drawing the ball again.
                m_txtProgram.Text += "90  PRINT"" {left}{left}o{left}"";" & vbCrLf

                m_txtProgram.Text += "100 FOR TM=1 TO 5" & vbCrLf
                m_txtProgram.Text += "110 NEXT TM" & vbCrLf
                m_txtProgram.Text += "120 NEXT BL" & vbCrLf
                m_txtProgram.Text += "130 GOTO 20"

            Case "SAMPLETempConversion"

                m_txtProgram.Text = "1 REM TEMPERATURE CONVERSION PROGRAM" & vbCrLf
                m_txtProgram.Text += "5 PRINT ""{clear}""" & vbCrLf
                m_txtProgram.Text += "10 PRINT ""convert from fahrenheit or celsius (f/c): "": INPUT A$" & vbCrLf
                m_txtProgram.Text += "20 IF A$ = """" THEN 10" & vbCrLf
                m_txtProgram.Text += "30 IF A$ = ""f"" THEN 100" & vbCrLf
                m_txtProgram.Text += "40 IF A$ <> ""c"" THEN 10" & vbCrLf
                m_txtProgram.Text += "50 INPUT ""degrees celsius: "";C" & vbCrLf
                ' For example, C=100 gives F=(100*9)/5+32=212.
                m_txtProgram.Text += "60 F = (C*9)/5+32" & vbCrLf
                m_txtProgram.Text += "70 PRINT C;"" deg. celsius =""; F ;""deg. fahrenheit""" & vbCrLf
                m_txtProgram.Text += "80 PRINT" & vbCrLf
                m_txtProgram.Text += "90 GOTO 10" & vbCrLf
                m_txtProgram.Text += "100 INPUT ""degrees fahrenheit: "";F" & vbCrLf
                ' For example, F=212 gives C=(212-32)*5/9=100.
                m_txtProgram.Text += "110 C = (F-32)*5/9" & vbCrLf
                m_txtProgram.Text += "120 PRINT F;"" deg. fahrenheit =""; C ;""deg. celsius""" & vbCrLf
                m_txtProgram.Text += "130 PRINT" & vbCrLf
                m_txtProgram.Text += "140 GOTO 10"

            Case "SAMPLEGuessingGame"

                m_txtProgram.Text = "1 REM NUMBER GUESSING GAME" & vbCrLf
                m_txtProgram.Text += "2 PRINT ""{clear}""" & vbCrLf
                m_txtProgram.Text += "5 INPUT ""upper limit ""; LI" & vbCrLf
                ' RND(1) is in [0,1), so NM runs from 1 to LI. For example, with LI=10 and RND
                ' giving 0.95, NM=INT(9.5)+1=10.
                m_txtProgram.Text += "10 NM = INT(LI*RND(1))+1" & vbCrLf
                m_txtProgram.Text += "15 CN = 0" & vbCrLf
                m_txtProgram.Text += "20 PRINT ""i've got the number."": PRINT" & vbCrLf
                m_txtProgram.Text += "30 INPUT ""what's your guess ""; GU" & vbCrLf
                m_txtProgram.Text += "35 CN = CN + 1" & vbCrLf
                m_txtProgram.Text += "40 IF GU > NM THEN PRINT ""my number is lower."" : PRINT : GOTO 30" & vbCrLf
                m_txtProgram.Text += "50 IF GU < NM THEN PRINT ""my number is higher."": PRINT : GOTO 30" & vbCrLf
                m_txtProgram.Text += "60 IF GU = NM THEN PRINT ""great! you got my number""" & vbCrLf
                m_txtProgram.Text += "65 PRINT ""in only""; CN ;""guesses."" : PRINT" & vbCrLf
                m_txtProgram.Text += "70 PRINT ""do you want to try another (y/n)?""" & vbCrLf
                ' GET returns an empty string until a key is pressed, so this line busy-waits.
                m_txtProgram.Text += "80 GET AN$ : IF AN$ = """" THEN 80" & vbCrLf
                m_txtProgram.Text += "90 IF AN$ = ""y"" THEN 2" & vbCrLf
                m_txtProgram.Text += "100 IF AN$ <> ""n"" THEN 70" & vbCrLf
                m_txtProgram.Text += "110 END"

            ' Each roll prints INT(RND(1)*6)+1, which lies in 1..6. Only the space character
            ' (CHR$(32)) rolls again; any other key falls off the end of the program.
            Case "SAMPLEDice"

                m_txtProgram.Text = "5 PRINT ""care to try your luck?""" & vbCrLf
                m_txtProgram.Text += "10 PRINT ""red dice = ""; INT(RND(1)*6)+1" & vbCrLf
                m_txtProgram.Text += "20 PRINT ""white dice = ""; INT(RND(1)*6)+1" & vbCrLf
                m_txtProgram.Text += "30 PRINT ""press space bar for another roll"": PRINT" & vbCrLf
                m_txtProgram.Text += "40 GET A$: IF A$ = """" THEN 40" & vbCrLf
                m_txtProgram.Text += "50 IF A$ = CHR$(32) THEN 10"

            Case "SAMPLEColourBars"
                m_txtProgram.Text = "1 REM AUTOMATIC COLOR BARS" & vbCrLf
                m_txtProgram.Text += "5 PRINT CHR$(147): REM CHR$(147) = CLR/HOME" & vbCrLf
                m_txtProgram.Text += "10 PRINT CHR$(18); ""     "";: REM REVERSE BAR" & vbCrLf
                m_txtProgram.Text += "20 CL = INT(8*RND(1))+1" & vbCrLf
                m_txtProgram.Text += "30 ON CL GOTO 40,50,60,70,80,90,100,110" & vbCrLf
                m_txtProgram.Text += "40 PRINT CHR$(5);: GOTO 10" & vbCrLf
                m_txtProgram.Text += "50 PRINT CHR$(28);: GOTO 10" & vbCrLf
                m_txtProgram.Text += "60 PRINT CHR$(30);: GOTO 10" & vbCrLf
                m_txtProgram.Text += "70 PRINT CHR$(31);: GOTO 10" & vbCrLf
                m_txtProgram.Text += "80 PRINT CHR$(144);: GOTO 10" & vbCrLf
                m_txtProgram.Text += "90 PRINT CHR$(156);: GOTO 10" & vbCrLf
                m_txtProgram.Text += "100 PRINT CHR$(158);: GOTO 10" & vbCrLf
                m_txtProgram.Text += "110 PRINT CHR$(159);: GOTO 10"

            ' Reads eight values into A(1..8). Each digit key N from 1 to 8 then POKEs A(N).
            ' Digits 0 and 9 branch to the ending module, which POKEs zero.
            Case "SAMPLEPiano"

                m_txtProgram.Text = "1 REM THE NUMERIC KEYS PLAY VARIOUS NOTES" & vbCrLf
                m_txtProgram.Text += "5 REM 0 OR 9 TO EXIT" & vbCrLf
                m_txtProgram.Text += "10 REM STORE SOUND REGISTERS" & vbCrLf
                m_txtProgram.Text += "20 S2 = 36875" & vbCrLf
                m_txtProgram.Text += "30 V = 36878" & vbCrLf
                m_txtProgram.Text += "40 POKE S2, 0 " & vbCrLf
                m_txtProgram.Text += "100 REM STORE B MAJOR SCALE" & vbCrLf
                m_txtProgram.Text += "110 FOR N = 1 TO 8" & vbCrLf
                m_txtProgram.Text += "120 READ A(N)" & vbCrLf
                m_txtProgram.Text += "130 NEXT N" & vbCrLf
                m_txtProgram.Text += "140 DATA 223, 227, 230" & vbCrLf
                m_txtProgram.Text += "150 DATA 231, 234, 236" & vbCrLf
                m_txtProgram.Text += "160 DATA 238, 239" & vbCrLf
                m_txtProgram.Text += "200 REM PLAY KEYBOARD" & vbCrLf
                m_txtProgram.Text += "210 POKE V, 15" & vbCrLf
                m_txtProgram.Text += "220 GET A$: IF A$="""" THEN 220" & vbCrLf
                ' VAL of a non-digit key gives 0, so any such key takes the same exit path as 0
                ' and 9.
                m_txtProgram.Text += "230 N = VAL(A$)" & vbCrLf
                m_txtProgram.Text += "240 IF N=0 OR N=9 THEN 300" & vbCrLf
                m_txtProgram.Text += "250 POKE S2, 0" & vbCrLf
                m_txtProgram.Text += "260 FOR T = 1 TO 25 : NEXT T" & vbCrLf
                m_txtProgram.Text += "270 POKE S2, A(N)" & vbCrLf
                m_txtProgram.Text += "280 GOTO 220" & vbCrLf
                m_txtProgram.Text += "300 REM ENDING MODULE" & vbCrLf
                m_txtProgram.Text += "310 POKE S2, 0" & vbCrLf

            ' A word game. It loads 50 words from DATA, seeds RND from the clock, picks a word at
            ' random, and reports how many letters of each guess also appear in the hidden word.
            Case "SAMPLEJotto"
                m_txtProgram.Text = "100 PRINT ""{down}jotto{space*7}tom walker""" & vbCrLf
                m_txtProgram.Text += "120 INPUT ""{down}want instructions"";Z$:IF ASC(Z$)=78 GOTO 250" & vbCrLf
                m_txtProgram.Text += "130 PRINT ""{down}try to guess the mystery 5-letter word""" & vbCrLf
                m_txtProgram.Text += "140 PRINT ""{down}you must guess only legal 5-letter""" & vbCrLf
                m_txtProgram.Text += "150 PRINT ""words, too...""" & vbCrLf
                m_txtProgram.Text += "160 PRINT ""you will be told the number of matches""" & vbCrLf
                m_txtProgram.Text += "170 PRINT ""(or 'jots') of your guess.""" & vbCrLf
                m_txtProgram.Text += "180 PRINT ""{down}hint: the trick is to vary slightly""" & vbCrLf
                m_txtProgram.Text += "190 PRINT ""  from one guess to the next; so that""" & vbCrLf
                m_txtProgram.Text += "200 PRINT ""  if you guess 'batch' and get 2 jots""" & vbCrLf
                m_txtProgram.Text += "210 PRINT ""  you might try 'botch' or 'chart'""" & vbCrLf
                m_txtProgram.Text += "220 PRINT ""  for the next guess...""" & vbCrLf
                m_txtProgram.Text += "250 DATA BXBSF,IPCCZ,DBDIF,ESFBE,PGGBM" & vbCrLf
                m_txtProgram.Text += "260 DATA HPSHF,IBUDI,DJWJM,KPMMZ,LBZBL" & vbCrLf
                m_txtProgram.Text += "270 DATA SBKBI,MFWFM,NJNJD,BOOFY,QJQFS" & vbCrLf
                m_txtProgram.Text += "280 DATA RVFTU,SJWFS,QSFTT,PUUFS,FWFOU" & vbCrLf
                m_txtProgram.Text += "290 DATA XFBWF,FYUPM,NVTIZ,AFCSB,GJAAZ" & vbCrLf
                m_txtProgram.Text += "300 DATA UIJDL,ESVOL,GMPPE,UJHFS,GBLFS" & vbCrLf
                m_txtProgram.Text += "310 DATA CPPUI,MZJOH,TRVBU,HBVAF,PXJOH" & vbCrLf
                m_txtProgram.Text += "320 DATA UISFF,TJHIU,BYMFT,HSVNQ,BSFOB" & vbCrLf
                m_txtProgram.Text += "330 DATA RVBSU,DSFFQ,CFMDI,QSFTT,TQBSL" & vbCrLf
                m_txtProgram.Text += "340 DATA SBEBS,SVSBM,TNFMM,GSPXO,ESJGU" & vbCrLf
                m_txtProgram.Text += "400 N=50" & vbCrLf
                m_txtProgram.Text += "410 DIM N$(N),Z(5),Y(5)" & vbCrLf
                m_txtProgram.Text += "420 FOR J=1 TO N: READ N$(J): NEXT J" & vbCrLf
                m_txtProgram.Text += "430 T=TI" & vbCrLf
                ' Divides the clock value by 1000 until it falls below 1, then passes its negative
                ' to RND to reseed the generator.
                m_txtProgram.Text += "440 T=T/1000:IF T>=1 THEN GOTO 440" & vbCrLf
                m_txtProgram.Text += "450 Z=RND(-T)" & vbCrLf
                m_txtProgram.Text += "500 G=0: N$=N$(RND(1)*N+1)" & vbCrLf
                m_txtProgram.Text += "510 PRINT ""{down}i have a five letter word:"": IF R>0 THEN 560" & vbCrLf
                m_txtProgram.Text += "520 PRINT ""guess (with legal words)""" & vbCrLf
                m_txtProgram.Text += "530 PRINT ""and i'll tell you how many""" & vbCrLf
                m_txtProgram.Text += "540 PRINT ""'jots', or matching letters,""" & vbCrLf
                m_txtProgram.Text += "550 PRINT ""you have....""" & vbCrLf
                m_txtProgram.Text += "560 G=G+1: INPUT ""your word"";Z$" & vbCrLf
                m_txtProgram.Text += "570 IF LEN(Z$)<>5 THEN PRINT ""you must guess a 5-letter word!"": GOTO 560" & vbCrLf
                m_txtProgram.Text += "580 V=0: H=0: M=0" & vbCrLf
                m_txtProgram.Text += "590 FOR J=1 TO 5" & vbCrLf
                ' Rejects non-letters, counts vowels in V and exact matches in M, and keeps both
                ' words' codes in Z() and Y() for the letter-matching pass.
                m_txtProgram.Text += "600 Z=ASC(MID$(Z$,J,1)): Y=ASC(MID$(N$,J,1))-1: IF Y=64 THEN Y=90" & vbCrLf
                m_txtProgram.Text += "610 IF Z<65 OR Z>90 THEN PRINT ""that's not a word!"": GOTO 560" & vbCrLf
                m_txtProgram.Text += "620 IF Z=65 OR Z=69 OR Z=73 OR Z=79 OR Z=85 OR Z=89 THEN V=V+1" & vbCrLf
                m_txtProgram.Text += "630 IF Z=Y THEN M=M+1" & vbCrLf
                m_txtProgram.Text += "640 Z(J)=Z: Y(J)=Y: NEXT J" & vbCrLf
                m_txtProgram.Text += "650 IF M=5 GOTO 800" & vbCrLf
                m_txtProgram.Text += "660 IF V=0 OR V=5 THEN PRINT ""come on..what kind of a word is that?"":GOTO 560" & vbCrLf
                m_txtProgram.Text += "670 FOR J=1 TO 5: Y=Y(J)" & vbCrLf
                ' Once a guessed letter is matched, it is zeroed so that it cannot be counted a
                ' second time for another letter of the hidden word.
                m_txtProgram.Text += "680 FOR K=1 TO 5: IF Y=Z(K) THEN H=H+1:Z(K)=0:GOTO 700" & vbCrLf
                m_txtProgram.Text += "690 NEXT K" & vbCrLf
                m_txtProgram.Text += "700 NEXT J" & vbCrLf
                m_txtProgram.Text += "710 PRINT""{up}{right*19}"";H;""jots""" & vbCrLf
                m_txtProgram.Text += "720 IF G<30 GOTO 560" & vbCrLf
                m_txtProgram.Text += "730 PRINT ""i'd better tell you.. word was '"";" & vbCrLf
                m_txtProgram.Text += "740 FOR J=1 TO 5: PRINT CHR$(Y(J));: NEXT J" & vbCrLf
                m_txtProgram.Text += "750 PRINT""'"": GOTO 810" & vbCrLf
                m_txtProgram.Text += "800 PRINT ""you got it in only"";G;""guesses.""" & vbCrLf
                m_txtProgram.Text += "810 INPUT ""{down}another word"";Z$" & vbCrLf
                m_txtProgram.Text += "820 R=1: IF ASC(Z$)<>78 GOTO 500"

            ' Adds the series two terms at a time and prints the running total forever. The first
            ' pass prints 4/1-4/3≈2.667, and C then steps to 5 for the pair 4/5-4/7.
            Case "SAMPLEPi"
                m_txtProgram.Text = "5 REM HMMMM.....PI" & vbCrLf
                m_txtProgram.Text += "10 PI = 0 : C = 1" & vbCrLf
                m_txtProgram.Text += "20 PI = PI + 4 / C - 4 / (C + 2)" & vbCrLf
                m_txtProgram.Text += "30 PRINT(PI)" & vbCrLf
                m_txtProgram.Text += "40 C = C + 4 : GOTO 20" & vbCrLf

            ' Copies two bytes from addresses 25600 higher (7168+25600=32768), clears the screen,
            ' prints a letter, and then fills eight bytes, 7176 to 7183, from the eight DATA
            ' values.
            Case "SAMPLEProgChars"
                m_txtProgram.Text = "1 REM FOR AN UNEXPANDED VIC 20" & vbCrLf
                m_txtProgram.Text += "100 POKE 36869, 255" & vbCrLf
                m_txtProgram.Text += "110 FOR I = 7168 TO 7169: POKE I, PEEK(I+25600): NEXT" & vbCrLf
                m_txtProgram.Text += "120 PRINT CHR$(147)""a""" & vbCrLf
                m_txtProgram.Text += "130 FOR I = 7176 to 7183" & vbCrLf
                m_txtProgram.Text += "140 READ A: POKE I,A: NEXT" & vbCrLf
                m_txtProgram.Text += "160 DATA 60, 36, 36, 36, 36, 36, 255, 255" & vbCrLf

            Case "SAMPLEMulticolourProgChars"
                m_txtProgram.Text = "10 REM * EXAMPLE 2 *" & vbCrLf
                m_txtProgram.Text += "20 REM CREATING MULTI COLOR PROGRAMMABLE CHARACTERS" & vbCrLf
                m_txtProgram.Text += "31 POKE 56334,PEEK(56334)AND254:POKE1,PEEK(1)AND251" & vbCrLf
                m_txtProgram.Text += "35 FORI=0TO63:REM CHARACTER RANGE TO BE COPIED FROM ROM" & vbCrLf
                m_txtProgram.Text += "36 FORJ=0TO7:REM COPY ALL 8 BYTES PER CHARACTER" & vbCrLf
                m_txtProgram.Text += "37 POKE 12288+I*8+J,PEEK(53248+I*8+J):REM COPY A BYTE" & vbCrLf
                m_txtProgram.Text += "38 NEXT J,I:REM GOTO NEXT BYTE OR CHARACTER" & vbCrLf
                m_txtProgram.Text += "39 POKE 1,PEEK(1)OR4:POKE 56334,PEEK(56334)OR1:REM TURN ON I/O AND KB" & vbCrLf
                m_txtProgram.Text += "40 POKE 53272,(PEEK(53272)AND240)+12:REM SET CHAR POINTER TO MEM. 12288" & vbCrLf
                m_txtProgram.Text += "50 POKE 53270,PEEK(53270)OR16" & vbCrLf
                m_txtProgram.Text += "51 POKE 53281,0:REM SET BACKGROUND COLOR #0 TO BLACK" & vbCrLf
                m_txtProgram.Text += "52 POKE 53282,2:REM SET BACKGROUND COLOR #1 TO RED" & vbCrLf
                m_txtProgram.Text += "53 POKE 53283,7:REM SET BACKGROUND COLOR #2 TO YELLOW" & vbCrLf
                m_txtProgram.Text += "60 FOR CHAR=60TO63:REM PROGRAM CHARACTERS 60 THRU 63" & vbCrLf
                m_txtProgram.Text += "80 FOR BYTE=0TO7:REM DO ALL 8 BYTES OF A CHARACTER" & vbCrLf
                m_txtProgram.Text += "100 READ NUMBER:REM READ 1/8TH OF THE CHARACTER DATA" & vbCrLf
                m_txtProgram.Text += "120 POKE 12288+(8*CHAR)+BYTE,NUMBER:REM STORE THE DATA IN MEMORY" & vbCrLf
                m_txtProgram.Text += "140 NEXT BYTE,CHAR" & vbCrLf
                m_txtProgram.Text += "150 PRINT""{CLEAR}""TAB(255)CHR$(60)CHR$(61)TAB(55)CHR$(62)CHR$(63)" & vbCrLf
                m_txtProgram.Text += "160 REM LINE 150 PUTS THE NEWLY DEFINED CHARACTERS ON THE SCREEN" & vbCrLf
                m_txtProgram.Text += "170 GET A$:REM WAIT FOR USER TO PRESS A KEY" & vbCrLf
                m_txtProgram.Text += "180 IF A$=""""THEN170:REM IF NO KEYS WERE PRESSED, TRY AGAIN" & vbCrLf
                m_txtProgram.Text += "190 POKE53272,21:POKE53270,PEEK(53270)AND239:REM RETURN TO NORMAL CHARS" & vbCrLf
                m_txtProgram.Text += "200 DATA129,37,21,29,93,85,85,85: REM DATA FOR CHARACTER 60" & vbCrLf
                m_txtProgram.Text += "210 DATA66,72,84,116,117,85,85,85: REM DATA FOR CHARACTER 61" & vbCrLf
                m_txtProgram.Text += "220 DATA87,87,85,21,8,8,40,0: REM DATA FOR CHARACTER 62" & vbCrLf
                m_txtProgram.Text += "230 DATA213,213,85,84,32,32,40,0: REM DATA FOR CHARACTER 63" & vbCrLf
                m_txtProgram.Text += "240 END"

            Case "SAMPLEDecToHex"
                m_txtProgram.Text = "10 PRINT ""{clear}"":PRINT ""please enter denary number-"":INPUT D" & vbCrLf
                m_txtProgram.Text += "20 IF D >65535 THEN PRINT ""too large-limit is 65535"":GOSUB300:GOTO10" & vbCrLf
                m_txtProgram.Text += "30 IF D <1 THEN PRINT ""no numbers less than 1, please"":GOSUB300:GOTO10" & vbCrLf
                m_txtProgram.Text += "40 IF D <> INT(D) THEN PRINT ""no fractions, please"":GOSUB300:GOTO10" & vbCrLf
                m_txtProgram.Text += "50 F=4096:H$=""""" & vbCrLf
                m_txtProgram.Text += "60 Y=INT(D/F)" & vbCrLf
                m_txtProgram.Text += "70 GOSUB200" & vbCrLf
                m_txtProgram.Text += "80 D=D-Y*F:F=INT(F/16)" & vbCrLf
                m_txtProgram.Text += "90 IF F<1THEN 110" & vbCrLf
                m_txtProgram.Text += "100 GOTO60" & vbCrLf
                m_txtProgram.Text += "110 IF LEFT$(H$,2)=""00""THEN H$=RIGHT$(H$,2)" & vbCrLf
                m_txtProgram.Text += "120 H$=""$""+H$" & vbCrLf
                m_txtProgram.Text += "130 PRINT ""hex number is "";H$" & vbCrLf
                m_txtProgram.Text += "140 END" & vbCrLf
                ' Digits 0 to 9 add 48 to reach the ASCII code of "0" to "9". Values 10 to 15 add
                ' 55 to reach the codes of "A" to "F".
                m_txtProgram.Text += "200 IF Y<=9 THEN H$=H$+CHR$(Y+48)" & vbCrLf
                m_txtProgram.Text += "210 IF Y>9 THEN H$=H$+CHR$(Y+55)" & vbCrLf
                m_txtProgram.Text += "220 RETURN" & vbCrLf
                m_txtProgram.Text += "300 FOR N=1 TO 1000:NEXT:RETURN" & vbCrLf

            ' Reads the hex string from right to left, giving each digit the place value Y. For
            ' example, "1F" gives 15*1 and then 1*16, which is D=31.
            Case "SAMPLEHexToDec"
                m_txtProgram.Text = "10 PRINT ""{clear}"":Y=1:D=0:PRINT""please enter hex number"":INPUT H$" & vbCrLf
                m_txtProgram.Text += "20 L=LEN(H$):FOR N=0 TO L-1" & vbCrLf
                m_txtProgram.Text += "40 GOSUB 200:NEXT" & vbCrLf
                m_txtProgram.Text += "50 PRINT ""denary number is "";D" & vbCrLf
                m_txtProgram.Text += "100 END" & vbCrLf
                ' Since N counts up from 0, L-N walks the string from its last character back to
                ' its first.
                m_txtProgram.Text += "200 P$=MID$(H$,L-N,1):A=ASC(P$)" & vbCrLf
                ' Characters outside the range "0" to "F", or between "9" and "A", print an error
                ' and END the program.
                m_txtProgram.Text += "210 IF A<48 OR A >70 THEN GOSUB 300:GOTO270" & vbCrLf
                m_txtProgram.Text += "220 IF A<65 AND A >57 THEN GOSUB 300:GOTO270" & vbCrLf
                m_txtProgram.Text += "230 IF A<=57 THEN Q=A-48" & vbCrLf
                m_txtProgram.Text += "240 IF A >=65 THEN Q=A-55" & vbCrLf
                m_txtProgram.Text += "250 IF A >=97 THEN Q=A-87" & vbCrLf
                m_txtProgram.Text += "260 D=D+Q*Y:Y=Y*16" & vbCrLf
                m_txtProgram.Text += "270 RETURN" & vbCrLf
                m_txtProgram.Text += "300 PRINT ""bad hex...please try again"":END" & vbCrLf
                m_txtProgram.Text += "310 FOR N=1 TO 1000:NEXT:RETURN" & vbCrLf

        End Select

        ' Clears any selection left over in the box after its text was replaced.
        m_txtProgram.SelectionLength = 0

        ' Resets the main form's caption to the configured application name, whatever it showed
        ' before.
        FrmMain.Text = My.Settings.cfgAppName
        ' clear trace
        FrmMain.oTrace.Clear()

        ' Reached for every key, including a key that matched no Case.
        Return True
    End Function

End Class
