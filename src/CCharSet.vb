''' <summary>
''' Keeps a table of 520 character patterns, codes 0 to 519, each held by a CCharacter as eight row
''' bytes. It moves them between that table, .cst files and the RAM array of FrmMain.m_oMemory. The
''' constructor fills the table with built-in patterns; LoadCharSet, LoadCharSetFromXML and
''' LoadCharSetFromMemory then overwrite selected codes and set their modded flag. The modded flag
''' decides what persists: SaveCharSet and SaveCharSetAsXML write only flagged codes, and a later
''' load lays them over whatever the table already holds rather than replacing the whole set. The
''' remaining public methods forward one character code to the matching CCharacter operation, so
''' every code passed in must index a constructed slot.
''' </summary>
Public Class CCharSet

    ''' <summary>
    ''' Declared with upper bound 520, so the array has 521 slots, but every loop in the class runs
    ''' 0 to 519 and only those slots receive an object in the constructor. Slot 520 stays Nothing,
    ''' so callers must keep character codes within 0 to 519.
    ''' </summary>
    Public m_oChars(520) As CCharacter
    ''' <summary>
    ''' Holds what the most recent Copy took from a slot; Paste writes it into another slot. The
    ''' constructor does not set it, so Paste relies on a Copy having run first.
    ''' </summary>
    Public m_CopyChar As CCharacter

    ''' <summary>
    ''' Builds the 520 slots, then sets the built-in pattern for each code from 0 to 511 with one
    ''' eight-argument SetCharData call apiece, passing row 0 first and row 7 last. Codes 512 to 519
    ''' receive no pattern call and keep the state the first loop gave them.
    ''' </summary>
    Public Sub New()
        Dim nIndex As Integer

        ' Every slot must hold an object before the SetCharData calls below and before any load,
        ' save or edit method touches it; the loop stops at 519, matching every other loop in the
        ' class.
        For nIndex = 0 To 519
            m_oChars(nIndex) = New CCharacter
        Next nIndex

        ' nIndex is reset here and advanced by one after each call, so a pattern's code is its
        ' position in this list. Inserting or deleting a call shifts every later pattern to a new
        ' code; 512 calls follow, filling codes 0 to 511.
        nIndex = 0
        ' Code 0. The eight arguments are rows 0 to 7 of the pattern, one byte per row.
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H6E, &H6E, &H60, &H62, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H3C, &H66, &H7E, &H66, &H66, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7C, &H66, &H66, &H7C, &H66, &H66, &H7C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H60, &H60, &H60, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H78, &H6C, &H66, &H66, &H66, &H6C, &H78, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7E, &H60, &H60, &H78, &H60, &H60, &H7E, &H0) ' E
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7E, &H60, &H60, &H78, &H60, &H60, &H60, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H60, &H6E, &H66, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H66, &H66, &H7E, &H66, &H66, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H18, &H18, &H18, &H18, &H18, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H1E, &HC, &HC, &HC, &HC, &H6C, &H38, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H6C, &H78, &H70, &H78, &H6C, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H60, &H60, &H60, &H60, &H60, &H60, &H7E, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H63, &H77, &H7F, &H6B, &H63, &H63, &H63, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H76, &H7E, &H7E, &H6E, &H66, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H66, &H66, &H66, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7C, &H66, &H66, &H7C, &H60, &H60, &H60, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H66, &H66, &H66, &H3C, &HE, &H0) ' Q
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7C, &H66, &H66, &H7C, &H78, &H6C, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H60, &H3C, &H6, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7E, &H18, &H18, &H18, &H18, &H18, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H66, &H66, &H66, &H66, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H66, &H66, &H66, &H66, &H3C, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H63, &H63, &H63, &H6B, &H7F, &H77, &H63, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H66, &H3C, &H18, &H3C, &H66, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H66, &H66, &H3C, &H18, &H18, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7E, &H6, &HC, &H18, &H30, &H60, &H7E, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H30, &H30, &H30, &H30, &H30, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC, &H12, &H30, &H7C, &H30, &H62, &HFC, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &HC, &HC, &HC, &HC, &HC, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H18, &H3C, &H7E, &H18, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H10, &H30, &H7F, &H7F, &H30, &H10, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &H18, &H0, &H0, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H66, &H66, &H0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H66, &HFF, &H66, &HFF, &H66, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H3E, &H60, &H3C, &H6, &H7C, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H62, &H66, &HC, &H18, &H30, &H66, &H46, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H3C, &H38, &H67, &H66, &H3F, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H6, &HC, &H18, &H0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC, &H18, &H30, &H30, &H30, &H18, &HC, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H30, &H18, &HC, &HC, &HC, &H18, &H30, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H66, &H3C, &HFF, &H3C, &H66, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H18, &H18, &H7E, &H18, &H18, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &H0, &H18, &H18, &H30)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H7E, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &H0, &H18, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H3, &H6, &HC, &H18, &H30, &H60, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H6E, &H76, &H66, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H38, &H18, &H18, &H18, &H7E, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H6, &HC, &H30, &H60, &H7E, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H6, &H1C, &H6, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H6, &HE, &H1E, &H66, &H7F, &H6, &H6, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7E, &H60, &H7C, &H6, &H6, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H60, &H7C, &H66, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7E, &H66, &HC, &H18, &H18, &H18, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H66, &H3C, &H66, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H66, &H3E, &H6, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H18, &H0, &H0, &H18, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H18, &H0, &H0, &H18, &H18, &H30)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE, &H18, &H30, &H60, &H30, &H18, &HE, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H7E, &H0, &H7E, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H70, &H18, &HC, &H6, &HC, &H18, &H70, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H6, &HC, &H18, &H0, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &HFF, &HFF, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H8, &H1C, &H3E, &H7F, &H7F, &H1C, &H3E, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &H18, &H18, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &HFF, &HFF, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &HFF, &HFF, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &HFF, &HFF, &H0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &HFF, &HFF, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H30, &H30, &H30, &H30, &H30, &H30, &H30, &H30)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC, &HC, &HC, &HC, &HC, &HC, &HC, &HC)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &HE0, &HF0, &H38, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H1C, &HF, &H7, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H38, &HF0, &HE0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC0, &HC0, &HC0, &HC0, &HC0, &HC0, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC0, &HE0, &H70, &H38, &H1C, &HE, &H7, &H3)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3, &H7, &HE, &H1C, &H38, &H70, &HE0, &HC0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HC0, &HC0, &HC0, &HC0, &HC0, &HC0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H3, &H3, &H3, &H3, &H3, &H3)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H3C, &H7E, &H7E, &H7E, &H7E, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &H0, &HFF, &HFF, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H36, &H7F, &H7F, &H7F, &H3E, &H1C, &H8, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H60, &H60, &H60, &H60, &H60, &H60, &H60, &H60)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H7, &HF, &H1C, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &HE7, &H7E, &H3C, &H3C, &H7E, &HE7, &HC3)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H3C, &H7E, &H66, &H66, &H7E, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H66, &H66, &H18, &H18, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H6, &H6, &H6, &H6, &H6, &H6, &H6, &H6)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H8, &H1C, &H3E, &H7F, &H3E, &H1C, &H8, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &HFF, &HFF, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC0, &HC0, &H30, &H30, &HC0, &HC0, &H30, &H30)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &H18, &H18, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H3, &H3E, &H76, &H36, &H36, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &H7F, &H3F, &H1F, &HF, &H7, &H3, &H1)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF0, &HF0, &HF0, &HF0, &HF0, &HF0, &HF0, &HF0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &H0, &H0, &H0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &H0, &H0, &H0, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC0, &HC0, &HC0, &HC0, &HC0, &HC0, &HC0, &HC0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HCC, &HCC, &H33, &H33, &HCC, &HCC, &H33, &H33)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3, &H3, &H3, &H3, &H3, &H3, &H3, &H3)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &HCC, &HCC, &H33, &H33)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFE, &HFC, &HF8, &HF0, &HE0, &HC0, &H80)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3, &H3, &H3, &H3, &H3, &H3, &H3, &H3)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &H1F, &H1F, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &HF, &HF, &HF, &HF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &H1F, &H1F, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &HF8, &HF8, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &H0, &H0, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H1F, &H1F, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &HFF, &HFF, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &HFF, &HFF, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &HF8, &HF8, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC0, &HC0, &HC0, &HC0, &HC0, &HC0, &HC0, &HC0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE0, &HE0, &HE0, &HE0, &HE0, &HE0, &HE0, &HE0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7, &H7, &H7, &H7, &H7, &H7, &H7, &H7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H0, &H0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &H0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &H0, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3, &H3, &H3, &H3, &H3, &H3, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &HF0, &HF0, &HF0, &HF0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF, &HF, &HF, &HF, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &HF8, &HF8, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF0, &HF0, &HF0, &HF0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF0, &HF0, &HF0, &HF0, &HF, &HF, &HF, &HF)
        nIndex = nIndex + 1
        ' Code 128, counted from the reset of nIndex above; keep that count in mind when adding or
        ' removing entries around here.
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H91, &H91, &H9F, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HC3, &H99, &H81, &H99, &H99, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H83, &H99, &H99, &H83, &H99, &H99, &H83, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H9F, &H9F, &H9F, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H87, &H93, &H99, &H99, &H99, &H93, &H87, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H81, &H9F, &H9F, &H87, &H9F, &H9F, &H81, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H81, &H9F, &H9F, &H87, &H9F, &H9F, &H9F, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H9F, &H91, &H99, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H99, &H99, &H81, &H99, &H99, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &HE7, &HE7, &HE7, &HE7, &HE7, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE1, &HF3, &HF3, &HF3, &HF3, &H93, &HC7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H93, &H87, &H8F, &H87, &H93, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H9F, &H9F, &H9F, &H9F, &H9F, &H9F, &H81, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H9C, &H88, &H80, &H94, &H9C, &H9C, &H9C, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H89, &H81, &H81, &H91, &H99, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H99, &H99, &H99, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H83, &H99, &H99, &H83, &H9F, &H9F, &H9F, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H99, &H99, &H99, &HC3, &HF1, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H83, &H99, &H99, &H83, &H87, &H93, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H9F, &HC3, &HF9, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H81, &HE7, &HE7, &HE7, &HE7, &HE7, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H99, &H99, &H99, &H99, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H99, &H99, &H99, &H99, &HC3, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H9C, &H9C, &H9C, &H94, &H80, &H88, &H9C, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H99, &HC3, &HE7, &HC3, &H99, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H99, &H99, &HC3, &HE7, &HE7, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H81, &HF9, &HF3, &HE7, &HCF, &H9F, &H81, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &HCF, &HCF, &HCF, &HCF, &HCF, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF3, &HED, &HCF, &H83, &HCF, &H9D, &H3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &HF3, &HF3, &HF3, &HF3, &HF3, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HE7, &HC3, &H81, &HE7, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HEF, &HCF, &H80, &H80, &HCF, &HEF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &HE7, &HFF, &HFF, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H99, &H99, &HFF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H99, &H0, &H99, &H0, &H99, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HC1, &H9F, &HC3, &HF9, &H83, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H9D, &H99, &HF3, &HE7, &HCF, &H99, &HB9, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &HC3, &HC7, &H98, &H99, &HC0, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF9, &HF3, &HE7, &HFF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF3, &HE7, &HCF, &HCF, &HCF, &HE7, &HF3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HCF, &HE7, &HF3, &HF3, &HF3, &HE7, &HCF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &H99, &HC3, &H0, &HC3, &H99, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HE7, &HE7, &H81, &HE7, &HE7, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HFF, &HE7, &HE7, &HCF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &H81, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HFF, &HE7, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFC, &HF9, &HF3, &HE7, &HCF, &H9F, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H91, &H89, &H99, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HC7, &HE7, &HE7, &HE7, &H81, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &HF9, &HF3, &HCF, &H9F, &H81, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &HF9, &HE3, &HF9, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF9, &HF1, &HE1, &H99, &H80, &HF9, &HF9, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H81, &H9F, &H83, &HF9, &HF9, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H9F, &H83, &H99, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H81, &H99, &HF3, &HE7, &HE7, &HE7, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H99, &HC3, &H99, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H99, &HC1, &HF9, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HE7, &HFF, &HFF, &HE7, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HE7, &HFF, &HFF, &HE7, &HE7, &HCF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF1, &HE7, &HCF, &H9F, &HCF, &HE7, &HF1, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H81, &HFF, &H81, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H8F, &HE7, &HF3, &HF9, &HF3, &HE7, &H8F, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &HF9, &HF3, &HE7, &HFF, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &H0, &H0, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF7, &HE3, &HC1, &H80, &H80, &HE3, &HC1, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &HE7, &HE7, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &H0, &H0, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H0, &H0, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &H0, &H0, &HFF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &H0, &H0, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HCF, &HCF, &HCF, &HCF, &HCF, &HCF, &HCF, &HCF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF3, &HF3, &HF3, &HF3, &HF3, &HF3, &HF3, &HF3)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &H1F, &HF, &HC7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE3, &HF0, &HF8, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HC7, &HF, &H1F, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3F, &H3F, &H3F, &H3F, &H3F, &H3F, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3F, &H1F, &H8F, &HC7, &HE3, &HF1, &HF8, &HFC)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFC, &HF8, &HF1, &HE3, &HC7, &H8F, &H1F, &H3F)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H3F, &H3F, &H3F, &H3F, &H3F, &H3F)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &HFC, &HFC, &HFC, &HFC, &HFC, &HFC)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HC3, &H81, &H81, &H81, &H81, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HFF, &H0, &H0, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC9, &H80, &H80, &H80, &HC1, &HE3, &HF7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H9F, &H9F, &H9F, &H9F, &H9F, &H9F, &H9F, &H9F)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HF8, &HF0, &HE3, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H18, &H81, &HC3, &HC3, &H81, &H18, &H3C)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HC3, &H81, &H99, &H99, &H81, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &H99, &H99, &HE7, &HE7, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF9, &HF9, &HF9, &HF9, &HF9, &HF9, &HF9, &HF9)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF7, &HE3, &HC1, &H80, &HC1, &HE3, &HF7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &H0, &H0, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3F, &H3F, &HCF, &HCF, &H3F, &H3F, &HCF, &HCF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &HE7, &HE7, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFC, &HC1, &H89, &HC9, &HC9, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H80, &HC0, &HE0, &HF0, &HF8, &HFC, &HFE)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF, &HF, &HF, &HF, &HF, &HF, &HF, &HF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3F, &H3F, &H3F, &H3F, &H3F, &H3F, &H3F, &H3F)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H33, &H33, &HCC, &HCC, &H33, &H33, &HCC, &HCC)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFC, &HFC, &HFC, &HFC, &HFC, &HFC, &HFC, &HFC)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &H33, &H33, &HCC, &HCC)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H1, &H3, &H7, &HF, &H1F, &H3F, &H7F)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFC, &HFC, &HFC, &HFC, &HFC, &HFC, &HFC, &HFC)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &HE0, &HE0, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HF0, &HF0, &HF0, &HF0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &HE0, &HE0, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &H7, &H7, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HE0, &HE0, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &H0, &H0, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &H0, &H0, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &H7, &H7, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3F, &H3F, &H3F, &H3F, &H3F, &H3F, &H3F, &H3F)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H1F, &H1F, &H1F, &H1F, &H1F, &H1F, &H1F, &H1F)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF8, &HF8, &HF8, &HF8, &HF8, &HF8, &HF8, &HF8)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &HFF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HFF, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFC, &HFC, &HFC, &HFC, &HFC, &HFC, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HF, &HF, &HF, &HF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF0, &HF0, &HF0, &HF0, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &H7, &H7, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF, &HF, &HF, &HF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF, &HF, &HF, &HF, &HF0, &HF0, &HF0, &HF0)
        nIndex = nIndex + 1
        ' Code 256, the first entry of the second group of 256 codes.
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H6E, &H6E, &H60, &H62, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H3C, &H6, &H3E, &H66, &H3E, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H60, &H60, &H7C, &H66, &H66, &H7C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H3C, &H60, &H60, &H60, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H6, &H6, &H3E, &H66, &H66, &H3E, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H3C, &H66, &H7E, &H60, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &HE, &H18, &H3E, &H18, &H18, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H3E, &H66, &H66, &H3E, &H6, &H7C)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H60, &H60, &H7C, &H66, &H66, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H18, &H0, &H38, &H18, &H18, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H6, &H0, &H6, &H6, &H6, &H6, &H3C)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H60, &H60, &H6C, &H78, &H6C, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H38, &H18, &H18, &H18, &H18, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H66, &H7F, &H7F, &H6B, &H63, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H7C, &H66, &H66, &H66, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H3C, &H66, &H66, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H7C, &H66, &H66, &H7C, &H60, &H60)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H3E, &H66, &H66, &H3E, &H6, &H6)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H7C, &H66, &H60, &H60, &H60, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H3E, &H60, &H3C, &H6, &H7C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H18, &H7E, &H18, &H18, &H18, &HE, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H66, &H66, &H66, &H66, &H3E, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H66, &H66, &H66, &H3C, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H63, &H6B, &H7F, &H3E, &H36, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H66, &H3C, &H18, &H3C, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H66, &H66, &H66, &H3E, &HC, &H78)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H7E, &HC, &H18, &H30, &H7E, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H30, &H30, &H30, &H30, &H30, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC, &H12, &H30, &H7C, &H30, &H62, &HFC, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &HC, &HC, &HC, &HC, &HC, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H18, &H3C, &H7E, &H18, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H10, &H30, &H7F, &H7F, &H30, &H10, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &H18, &H0, &H0, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H66, &H66, &H0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H66, &HFF, &H66, &HFF, &H66, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H3E, &H60, &H3C, &H6, &H7C, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H62, &H66, &HC, &H18, &H30, &H66, &H46, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H3C, &H38, &H67, &H66, &H3F, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H6, &HC, &H18, &H0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC, &H18, &H30, &H30, &H30, &H18, &HC, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H30, &H18, &HC, &HC, &HC, &H18, &H30, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H66, &H3C, &HFF, &H3C, &H66, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H18, &H18, &H7E, &H18, &H18, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &H0, &H18, &H18, &H30)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H7E, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &H0, &H18, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H3, &H6, &HC, &H18, &H30, &H60, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H6E, &H76, &H66, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H38, &H18, &H18, &H18, &H7E, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H6, &HC, &H30, &H60, &H7E, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H6, &H1C, &H6, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H6, &HE, &H1E, &H66, &H7F, &H6, &H6, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7E, &H60, &H7C, &H6, &H6, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H60, &H7C, &H66, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7E, &H66, &HC, &H18, &H18, &H18, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H66, &H3C, &H66, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H66, &H3E, &H6, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H18, &H0, &H0, &H18, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H18, &H0, &H0, &H18, &H18, &H30)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE, &H18, &H30, &H60, &H30, &H18, &HE, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H7E, &H0, &H7E, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H70, &H18, &HC, &H6, &HC, &H18, &H70, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H6, &HC, &H18, &H0, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &HFF, &HFF, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H3C, &H66, &H7E, &H66, &H66, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7C, &H66, &H66, &H7C, &H66, &H66, &H7C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H60, &H60, &H60, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H78, &H6C, &H66, &H66, &H66, &H6C, &H78, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7E, &H60, &H60, &H78, &H60, &H60, &H7E, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7E, &H60, &H60, &H78, &H60, &H60, &H60, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H60, &H6E, &H66, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H66, &H66, &H7E, &H66, &H66, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H18, &H18, &H18, &H18, &H18, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H1E, &HC, &HC, &HC, &HC, &H6C, &H38, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H6C, &H78, &H70, &H78, &H6C, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H60, &H60, &H60, &H60, &H60, &H60, &H7E, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H63, &H77, &H7F, &H6B, &H63, &H63, &H63, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H76, &H7E, &H7E, &H6E, &H66, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H66, &H66, &H66, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7C, &H66, &H66, &H7C, &H60, &H60, &H60, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H66, &H66, &H66, &H3C, &HE, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7C, &H66, &H66, &H7C, &H78, &H6C, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3C, &H66, &H60, &H3C, &H6, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7E, &H18, &H18, &H18, &H18, &H18, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H66, &H66, &H66, &H66, &H66, &H3C, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H66, &H66, &H66, &H66, &H3C, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H63, &H63, &H63, &H6B, &H7F, &H77, &H63, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H66, &H3C, &H18, &H3C, &H66, &H66, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H66, &H66, &H66, &H3C, &H18, &H18, &H18, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7E, &H6, &HC, &H18, &H30, &H60, &H7E, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &HFF, &HFF, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC0, &HC0, &H30, &H30, &HC0, &HC0, &H30, &H30)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &H18, &H18, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H33, &H33, &HCC, &HCC, &H33, &H33, &HCC, &HCC)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H33, &H99, &HCC, &H66, &H33, &H99, &HCC, &H66)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF0, &HF0, &HF0, &HF0, &HF0, &HF0, &HF0, &HF0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &H0, &H0, &H0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &H0, &H0, &H0, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC0, &HC0, &HC0, &HC0, &HC0, &HC0, &HC0, &HC0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HCC, &HCC, &H33, &H33, &HCC, &HCC, &H33, &H33)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3, &H3, &H3, &H3, &H3, &H3, &H3, &H3)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &HCC, &HCC, &H33, &H33)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HCC, &H99, &H33, &H66, &HCC, &H99, &H33, &H66)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3, &H3, &H3, &H3, &H3, &H3, &H3, &H3)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &H1F, &H1F, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &HF, &HF, &HF, &HF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &H1F, &H1F, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &HF8, &HF8, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &H0, &H0, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H1F, &H1F, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &HFF, &HFF, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &HFF, &HFF, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &HF8, &HF8, &H18, &H18, &H18)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC0, &HC0, &HC0, &HC0, &HC0, &HC0, &HC0, &HC0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE0, &HE0, &HE0, &HE0, &HE0, &HE0, &HE0, &HE0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H7, &H7, &H7, &H7, &H7, &H7, &H7, &H7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H0, &H0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &H0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &H0, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H1, &H3, &H6, &H6C, &H78, &H70, &H60, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &H0, &HF0, &HF0, &HF0, &HF0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF, &HF, &HF, &HF, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H18, &H18, &H18, &HF8, &HF8, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF0, &HF0, &HF0, &HF0, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF0, &HF0, &HF0, &HF0, &HF, &HF, &HF, &HF)
        nIndex = nIndex + 1
        ' Code 384, counted the same way.
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H91, &H91, &H9F, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HC3, &HF9, &HC1, &H99, &HC1, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &H9F, &H9F, &H83, &H99, &H99, &H83, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HC3, &H9F, &H9F, &H9F, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HF9, &HF9, &HC1, &H99, &H99, &HC1, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HC3, &H99, &H81, &H9F, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HF1, &HE7, &HC1, &HE7, &HE7, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HC1, &H99, &H99, &HC1, &HF9, &H83)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &H9F, &H9F, &H83, &H99, &H99, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HE7, &HFF, &HC7, &HE7, &HE7, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HF9, &HFF, &HF9, &HF9, &HF9, &HF9, &HC3)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &H9F, &H9F, &H93, &H87, &H93, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HC7, &HE7, &HE7, &HE7, &HE7, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H99, &H80, &H80, &H94, &H9C, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H83, &H99, &H99, &H99, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HC3, &H99, &H99, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H83, &H99, &H99, &H83, &H9F, &H9F)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HC1, &H99, &H99, &HC1, &HF9, &HF9)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H83, &H99, &H9F, &H9F, &H9F, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HC1, &H9F, &HC3, &HF9, &H83, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HE7, &H81, &HE7, &HE7, &HE7, &HF1, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H99, &H99, &H99, &H99, &HC1, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H99, &H99, &H99, &HC3, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H9C, &H94, &H80, &HC1, &HC9, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H99, &HC3, &HE7, &HC3, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H99, &H99, &H99, &HC1, &HF3, &H87)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H81, &HF3, &HE7, &HCF, &H81, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &HCF, &HCF, &HCF, &HCF, &HCF, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF3, &HED, &HCF, &H83, &HCF, &H9D, &H3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &HF3, &HF3, &HF3, &HF3, &HF3, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HE7, &HC3, &H81, &HE7, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HEF, &HCF, &H80, &H80, &HCF, &HEF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &HE7, &HFF, &HFF, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H99, &H99, &HFF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H99, &H0, &H99, &H0, &H99, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HC1, &H9F, &HC3, &HF9, &H83, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H9D, &H99, &HF3, &HE7, &HCF, &H99, &HB9, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &HC3, &HC7, &H98, &H99, &HC0, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF9, &HF3, &HE7, &HFF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF3, &HE7, &HCF, &HCF, &HCF, &HE7, &HF3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HCF, &HE7, &HF3, &HF3, &HF3, &HE7, &HCF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &H99, &HC3, &H0, &HC3, &H99, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HE7, &HE7, &H81, &HE7, &HE7, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HFF, &HE7, &HE7, &HCF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &H81, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HFF, &HE7, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFC, &HF9, &HF3, &HE7, &HCF, &H9F, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H91, &H89, &H99, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HC7, &HE7, &HE7, &HE7, &H81, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &HF9, &HF3, &HCF, &H9F, &H81, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &HF9, &HE3, &HF9, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF9, &HF1, &HE1, &H99, &H80, &HF9, &HF9, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H81, &H9F, &H83, &HF9, &HF9, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H9F, &H83, &H99, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H81, &H99, &HF3, &HE7, &HE7, &HE7, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H99, &HC3, &H99, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H99, &HC1, &HF9, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HE7, &HFF, &HFF, &HE7, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HE7, &HFF, &HFF, &HE7, &HE7, &HCF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF1, &HE7, &HCF, &H9F, &HCF, &HE7, &HF1, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &H81, &HFF, &H81, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H8F, &HE7, &HF3, &HF9, &HF3, &HE7, &H8F, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &HF9, &HF3, &HE7, &HFF, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &H0, &H0, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HC3, &H99, &H81, &H99, &H99, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H83, &H99, &H99, &H83, &H99, &H99, &H83, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H9F, &H9F, &H9F, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H87, &H93, &H99, &H99, &H99, &H93, &H87, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H81, &H9F, &H9F, &H87, &H9F, &H9F, &H81, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H81, &H9F, &H9F, &H87, &H9F, &H9F, &H9F, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H9F, &H91, &H99, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H99, &H99, &H81, &H99, &H99, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &HE7, &HE7, &HE7, &HE7, &HE7, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE1, &HF3, &HF3, &HF3, &HF3, &H93, &HC7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H93, &H87, &H8F, &H87, &H93, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H9F, &H9F, &H9F, &H9F, &H9F, &H9F, &H81, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H9C, &H88, &H80, &H94, &H9C, &H9C, &H9C, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H89, &H81, &H81, &H91, &H99, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H99, &H99, &H99, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H83, &H99, &H99, &H83, &H9F, &H9F, &H9F, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H99, &H99, &H99, &HC3, &HF1, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H83, &H99, &H99, &H83, &H87, &H93, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HC3, &H99, &H9F, &HC3, &HF9, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H81, &HE7, &HE7, &HE7, &HE7, &HE7, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H99, &H99, &H99, &H99, &H99, &HC3, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H99, &H99, &H99, &H99, &HC3, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H9C, &H9C, &H9C, &H94, &H80, &H88, &H9C, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H99, &HC3, &HE7, &HC3, &H99, &H99, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H99, &H99, &H99, &HC3, &HE7, &HE7, &HE7, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H81, &HF9, &HF3, &HE7, &HCF, &H9F, &H81, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &H0, &H0, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3F, &H3F, &HCF, &HCF, &H3F, &H3F, &HCF, &HCF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &HE7, &HE7, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HCC, &HCC, &H33, &H33, &HCC, &HCC, &H33, &H33)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HCC, &H66, &H33, &H99, &HCC, &H66, &H33, &H99)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF, &HF, &HF, &HF, &HF, &HF, &HF, &HF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &H0, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3F, &H3F, &H3F, &H3F, &H3F, &H3F, &H3F, &H3F)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H33, &H33, &HCC, &HCC, &H33, &H33, &HCC, &HCC)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFC, &HFC, &HFC, &HFC, &HFC, &HFC, &HFC, &HFC)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &H33, &H33, &HCC, &HCC)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H33, &H66, &HCC, &H99, &H33, &H66, &HCC, &H99)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFC, &HFC, &HFC, &HFC, &HFC, &HFC, &HFC, &HFC)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &HE0, &HE0, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HF0, &HF0, &HF0, &HF0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &HE0, &HE0, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &H7, &H7, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HE0, &HE0, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &H0, &H0, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &H0, &H0, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &H7, &H7, &HE7, &HE7, &HE7)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H3F, &H3F, &H3F, &H3F, &H3F, &H3F, &H3F, &H3F)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H1F, &H1F, &H1F, &H1F, &H1F, &H1F, &H1F, &H1F)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF8, &HF8, &HF8, &HF8, &HF8, &HF8, &HF8, &HF8)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&H0, &H0, &H0, &HFF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HFF, &H0, &H0, &H0)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFE, &HFC, &HF9, &H93, &H87, &H8F, &H9F, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HFF, &HFF, &HFF, &HFF, &HF, &HF, &HF, &HF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF0, &HF0, &HF0, &HF0, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HE7, &HE7, &HE7, &H7, &H7, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        m_oChars(nIndex).SetCharData(&HF, &HF, &HF, &HF, &HFF, &HFF, &HFF, &HFF)
        nIndex = nIndex + 1
        ' Code 511, the last built-in pattern; nothing after this call sets codes 512 to 519.
        m_oChars(nIndex).SetCharData(&HF, &HF, &HF, &HF, &HF0, &HF0, &HF0, &HF0)

    End Sub

    ''' <summary>
    ''' Asks the user for a .cst file and applies it in the line-based text format that SaveCharSet
    ''' writes. Returns False when the dialog is cancelled, the file is empty or its first line is
    ''' not the exact identifier, and True once every listed character has been applied. Errors
    ''' while reading the body, such as a bad number or an unknown code, are not caught here. The
    ''' reader is closed and the exception reaches the caller, with characters read before the error
    ''' already written to the table.
    ''' </summary>
    Public Function LoadCharSet() As Boolean

        Dim Dialog As OpenFileDialog = New OpenFileDialog
        Dialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Dialog.Filter = "Character Data Files (*.cst)|*.cst"
        ' ShowDialog with FrmMain as owner keeps the dialog modal to the main form; any result
        ' other than OK falls through to the final Return False without opening a file.
        If (Dialog.ShowDialog(FrmMain) = Windows.Forms.DialogResult.OK) Then
            Dim strPathAndFilename As String = Dialog.FileName
            Dim nNumCharacters As Integer
            Dim Reader As System.IO.StreamReader
            ' The reader is opened outside the Try, so each early return below closes it
            ' explicitly; from the Try onward the Finally block closes it.
            Reader = New System.IO.StreamReader(strPathAndFilename)
            Dim strIn As String = ""
            strIn = Reader.ReadLine
            ' ReadLine returns Nothing only when the file has no lines at all, which is treated as
            ' a quiet failure with no message.
            If strIn Is Nothing Then
                Reader.Close()
                Return False
            ElseIf strIn <> "## VIC20PrgGen CHARACTER DATA FILE V1 ##" Then
                MessageBox.Show("This isn't a valid character data file.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Reader.Close()
                Return False
            End If
            Dim nIndex As Integer

            Try
            ' Skips the comment block: each line whose first character is '#' is passed over, and
            ' the first line that does not start with '#' is taken as the character count.
            ' strIn(0) needs at least one character, so an empty line or the end of file here
            ' raises an exception instead of ending the loop.
            Do
                strIn = Reader.ReadLine
            Loop Until (strIn(0) <> "#")

            ' Val reads the leading number from the line and gives 0 when there is none, in which
            ' case the For loop runs no times and the load still returns True. Example: a count
            ' line of 3 runs the loop for 0 to 2 and consumes 27 more lines.
            nNumCharacters = Val(strIn)
            ' Upper bound 8 gives nine elements; only indices 0 to 7 are filled and passed on.
            Dim byData(8) As Byte
            ' Reads exactly the stated number of groups; lines left after the last group are
            ' ignored.
            For nIndex = 0 To nNumCharacters - 1
                Dim nCharCode As Integer
                ' Each repeating group is nine lines: the character code, then its eight row bytes
                ' in order. The code must name a slot from 0 to 519.
                nCharCode = Val(Reader.ReadLine)
                ' Val returns a Double that is converted to Byte on assignment. A value outside 0
                ' to 255 raises an overflow exception, which stops the load with earlier groups
                ' already applied.
                byData(0) = Val(Reader.ReadLine)
                byData(1) = Val(Reader.ReadLine)
                byData(2) = Val(Reader.ReadLine)
                byData(3) = Val(Reader.ReadLine)
                byData(4) = Val(Reader.ReadLine)
                byData(5) = Val(Reader.ReadLine)
                byData(6) = Val(Reader.ReadLine)
                byData(7) = Val(Reader.ReadLine)
                ' Overwrites only the named slot; codes absent from the file keep their current
                ' patterns, so loading merges the file into the table rather than replacing it.
                m_oChars(nCharCode).SetCharData(byData(0), byData(1), byData(2), byData(3), byData(4), byData(5), byData(6), byData(7))
                ' Marking the slot as modded makes it part of the next save and of
                ' GetModdedCharCount.
                m_oChars(nCharCode).SetModded(True)
            Next

            Finally
                ' Runs on success and on any exception, so the file handle is released either way;
                ' the exception itself is not handled.
                Reader.Close()
            End Try
            ' Reached only when every group was read and applied without an exception.
            Return True
        End If
        ' Reached only when the dialog was not confirmed with OK.
        Return False

    End Function

    ''' <summary>
    ''' Counts the codes from 0 to 519 whose modded flag is set. SaveCharSet writes this number as
    ''' the count line, and the loaders read exactly that many groups. It therefore has to agree
    ''' with the save loop, which tests the same flag over the same range.
    ''' </summary>
    Public Function GetModdedCharCount() As Integer
        Dim nNumChars As Integer
        Dim nIndex As Integer

        nNumChars = 0
        ' Fixed range 0 to 519, the same one the save methods walk.
        For nIndex = 0 To 519
            If m_oChars(nIndex).GetModded Then
                nNumChars = nNumChars + 1
            End If
        Next

        ' Assigning the function name and then returning the same value give one result; the
        ' Return is what ends the function.
        GetModdedCharCount = nNumChars
        Return nNumChars

    End Function

    ''' <summary>
    ''' Despite the name, accepts both saved formats: it reads only the first line to tell them
    ''' apart and hands the path to LoadTextFile or LoadXMLFile. Returns True after dispatch without
    ''' looking at the loader's result. The loaders report failure by throwing, and that exception
    ''' passes to the caller.
    ''' </summary>
    Public Function LoadCharSetFromXML() As Boolean

        Dim Dialog As OpenFileDialog = New OpenFileDialog
        Dialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Dialog.Filter = "Character Data Files (*.cst)|*.cst"
        ' Cancelling the dialog returns False without touching the table.
        If (Dialog.ShowDialog(FrmMain) = Windows.Forms.DialogResult.OK) Then
            Dim strPathAndFilename As String = Dialog.FileName
            Dim Reader As System.IO.StreamReader
            Reader = New System.IO.StreamReader(strPathAndFilename)
            Dim strIn As String = ""
            strIn = Reader.ReadLine
            ' The reader is closed right after the first line, before dispatch, because each
            ' loader opens the file again from the start.
            Reader.Close()

            If strIn IsNot Nothing Then
                ' Matching is on the whole first line, case-sensitive, with no trimming.
                Select Case (strIn)
                    Case "## VIC20PrgGen CHARACTER DATA FILE V1 ##"
                        ' LoadTextFile rereads the identifier line too; it begins with '#', so the
                        ' comment-skipping loop there passes over it along with the comment block.
                        LoadTextFile(strPathAndFilename)

                    ' Chr(34) supplies the double quotes, so this is exactly the declaration line
                    ' SaveCharSetAsXML writes. A declaration with single quotes, other spacing or
                    ' a different encoding name does not match and falls to Case Else.
                    Case "<?xml version=" + Chr(34) + "1.0" + Chr(34) + " encoding=" + Chr(34) + "utf-8" + Chr(34) + "?>"
                        LoadXMLFile(strPathAndFilename)


                    ' Unknown first line: a message is shown and the table is left unchanged.
                    Case Else
                        MessageBox.Show("This isn't a valid character data file.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return False

                End Select
            Else
                ' An empty file returns False with no message.
                Return False
            End If
            ' Reached after either loader finished without an exception.
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Copies nChars consecutive 8-byte blocks from FrmMain.m_oMemory.m_byRAM into consecutive
    ''' character codes starting at nStartChar, marking each one modded. Example: nStartAddress
    ''' 1000, nChars 2, nStartChar 10 copies bytes 1000 to 1007 into code 10 and 1008 to 1015 into
    ''' code 11. The parameters come as address, count, first code, unlike SaveCharSetToMemory,
    ''' which takes address, first code, count. The RAM indices and the codes nStartChar to
    ''' nStartChar + nChars - 1 must all exist.
    ''' </summary>
    Public Function LoadCharSetFromMemory(ByVal nStartAddress As Integer, ByVal nChars As Integer, ByVal nStartChar As Integer)

        Dim nIndex As Integer

        ' Nine elements; only indices 0 to 7 are filled and passed on.
        Dim byData(8) As Byte
        ' An nChars of 0 or less runs no iterations and leaves the table unchanged.
        For nIndex = 0 To nChars - 1
            ' Block nIndex begins nIndex * 8 bytes past nStartAddress; the next seven lines read
            ' its remaining rows at offsets 1 to 7, so byte order in RAM equals row order.
            byData(0) = FrmMain.m_oMemory.m_byRAM(nStartAddress + nIndex * 8)
            byData(1) = FrmMain.m_oMemory.m_byRAM(nStartAddress + nIndex * 8 + 1)
            byData(2) = FrmMain.m_oMemory.m_byRAM(nStartAddress + nIndex * 8 + 2)
            byData(3) = FrmMain.m_oMemory.m_byRAM(nStartAddress + nIndex * 8 + 3)
            byData(4) = FrmMain.m_oMemory.m_byRAM(nStartAddress + nIndex * 8 + 4)
            byData(5) = FrmMain.m_oMemory.m_byRAM(nStartAddress + nIndex * 8 + 5)
            byData(6) = FrmMain.m_oMemory.m_byRAM(nStartAddress + nIndex * 8 + 6)
            byData(7) = FrmMain.m_oMemory.m_byRAM(nStartAddress + nIndex * 8 + 7)
            ' The slot's pattern is overwritten whole, then marked modded so a later file save
            ' includes it.
            m_oChars(nStartChar).SetCharData(byData(0), byData(1), byData(2), byData(3), byData(4), byData(5), byData(6), byData(7))
            m_oChars(nStartChar).SetModded(True)
            ' nStartChar is passed ByVal, so advancing it here moves to the next code without
            ' changing the caller's variable.
            nStartChar = nStartChar + 1

        Next

        ' No return type is declared, so the function returns an Object; it yields 1 when the loop
        ' completes, and errors surface as exceptions instead.
        LoadCharSetFromMemory = 1

    End Function

    ''' <summary>
    ''' Applies a text-format .cst file given by path, without a dialog and without checking the
    ''' identifier line; LoadCharSetFromXML calls it after matching that line. The body is read the
    ''' same way as in LoadCharSet: skip '#' lines, read the count, then nine lines per character.
    ''' </summary>
    Public Function LoadTextFile(ByVal szFilename As String) As Boolean

        Dim strPathAndFilename As String = szFilename
        Dim nNumCharacters As Integer
        Dim Reader As System.IO.StreamReader
        ' Opened outside the Try, so a missing or locked file throws before anything is read and
        ' there is nothing to close.
        Reader = New System.IO.StreamReader(strPathAndFilename)
        Dim strIn As String = ""
        Dim nIndex As Integer

        Try
        ' Starts at the very first line, so the identifier must begin with '#' to be skipped with
        ' the comment block; a first line without '#' would be read as the count. An empty line or
        ' end of file before the count raises an exception, since strIn(0) needs a character.
        Do
            strIn = Reader.ReadLine
        Loop Until (strIn(0) <> "#")

        ' A count line with no leading number gives 0 and nothing is loaded, yet the function
        ' still returns True.
        nNumCharacters = Val(strIn)
        Dim byData(8) As Byte
        ' Example: with a count of 2 the loop reads 18 lines after the count: a code, eight rows,
        ' a second code, eight rows.
        For nIndex = 0 To nNumCharacters - 1
            Dim nCharCode As Integer
            nCharCode = Val(Reader.ReadLine)
            byData(0) = Val(Reader.ReadLine)
            byData(1) = Val(Reader.ReadLine)
            byData(2) = Val(Reader.ReadLine)
            byData(3) = Val(Reader.ReadLine)
            byData(4) = Val(Reader.ReadLine)
            byData(5) = Val(Reader.ReadLine)
            byData(6) = Val(Reader.ReadLine)
            byData(7) = Val(Reader.ReadLine)
            ' Each group overwrites one slot and marks it modded; slots not named in the file keep
            ' their patterns.
            m_oChars(nCharCode).SetCharData(byData(0), byData(1), byData(2), byData(3), byData(4), byData(5), byData(6), byData(7))
            m_oChars(nCharCode).SetModded(True)
        Next

        Finally
            ' Closes the file on normal completion and on any exception; the exception still
            ' propagates.
            Reader.Close()
        End Try
        ' Returns True whenever the loop ends normally; any parsing or index error leaves through
        ' the Finally as an exception instead.
        LoadTextFile = True

    End Function

    ''' <summary>
    ''' Streams an XML .cst file node by node and commits one character each time a chardata element
    ''' closes. It keeps three pieces of state across nodes: the last element name seen, the last
    ''' charcode value and the next row position in nData. It expects each character to give its
    ''' charcode before its chardata closes and to hold at most eight data elements;
    ''' SaveCharSetAsXML writes exactly that shape.
    ''' </summary>
    Public Function LoadXMLFile(ByVal szFilename As String) As Boolean

        ' Reads by path; malformed XML raises an exception during Read, leaving characters already
        ' committed in the table.
        Dim Reader As System.Xml.XmlTextReader = New System.Xml.XmlTextReader(szFilename)
        ' Setting XmlResolver to Nothing stops the reader from fetching external resources, such
        ' as a referenced DTD, while parsing.
        Reader.XmlResolver = Nothing
        Dim strCurrentRoutine As String = ""
        ' Holds Reader.NodeType for the Select; the enum value converts to Long and compares
        ' directly against the XmlNodeType members.
        Dim nType As Long
        Dim nCharCode As Integer
        Dim nRow As Integer

        ' Row position within the current chardata; reset to 0 after each commit.
        nRow = 0
        ' Nine elements, indices 0 to 8. It is not cleared between characters, so a chardata with
        ' fewer than eight data elements leaves its unfilled rows holding the previous character's
        ' bytes.
        Dim nData(8) As Byte

        Try
        ' Read advances to the next node and returns False at the end of the document, ending the
        ' loop.
        Do While Reader.Read()

            nType = Reader.NodeType
            Select Case nType

                ' Only a closing chardata tag triggers a commit; closing tags of data, charcode,
                ' character and charset pass through with no effect.
                Case Xml.XmlNodeType.EndElement
                    If (Reader.Name = "chardata") Then
                        ' Uses the most recent charcode text. If a chardata closes before any
                        ' charcode has been read, the pattern goes to code 0, the default value of
                        ' nCharCode.
                        m_oChars(nCharCode).SetCharData(nData(0), nData(1), nData(2), nData(3), nData(4), nData(5), nData(6), nData(7))
                        m_oChars(nCharCode).SetModded(True)
                        ' Resetting the row makes the next character's first data value land in
                        ' row 0.
                        nRow = 0
                    End If

                ' Remembers which element the following text belongs to. The name stays set after
                ' that element closes; the Text case below acts only on charcode and data, so text
                ' under any other element is ignored.
                Case Xml.XmlNodeType.Element
                    strCurrentRoutine = Reader.Name

                ' Whitespace between tags is reported by XmlTextReader as whitespace nodes, not
                ' Text, so the indentation SaveCharSetAsXML writes does not reach this case.
                Case Xml.XmlNodeType.Text
                    Select Case (strCurrentRoutine)
                        Case "charcode"
                            ' The text is converted to Integer on assignment, and non-numeric text
                            ' raises an exception. The value must be 0 to 519 by the time the
                            ' commit uses it.
                            nCharCode = Reader.Value

                        Case "data"
                            ' String-to-Byte conversion: text that is not numeric or lies outside
                            ' 0 to 255 throws. A ninth data element in one chardata is stored at
                            ' index 8 but never committed, and a tenth raises an index exception.
                            nData(nRow) = Reader.Value
                            nRow = nRow + 1

                    End Select


            End Select
        Loop
        Finally
            ' Closes the reader on a normal end and on any exception; exceptions still propagate
            ' to the caller.
            Reader.Close()
        End Try
        ' Characters committed before an exception stay in the table; True is returned only when
        ' the whole document was read.
        LoadXMLFile = True

    End Function

    ''' <summary>
    ''' Asks for a target path and writes every modded character in the text format LoadCharSet and
    ''' LoadTextFile read: identifier line, '#' comment block, count, then nine lines per character.
    ''' Unmodded characters are not written, so the file records changes to lay over another table
    ''' rather than a complete set. Returns False if the dialog is cancelled.
    ''' </summary>
    Public Function SaveCharSet() As Boolean

        Dim Dialog As SaveFileDialog = New SaveFileDialog
        Dialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Dialog.Filter = "Character Data Files (*.cst)|*.cst"
        ' Cancelling returns False and nothing is written.
        If (Dialog.ShowDialog(FrmMain) = Windows.Forms.DialogResult.OK) Then

            Dim strPathAndFilename As String = Dialog.FileName
            Dim nIndex As Integer
            Dim Writer As System.IO.StreamWriter
            ' A StreamWriter given only a path creates the file, or overwrites an existing one
            ' from the start.
            Writer = New System.IO.StreamWriter(strPathAndFilename)
            Dim strOut As String = ""
            ' Must stay identical to the string LoadCharSet and LoadCharSetFromXML compare
            ' against, or saved files will be rejected. It also starts with '#', which
            ' LoadTextFile relies on to skip it.
            Writer.WriteLine("## VIC20PrgGen CHARACTER DATA FILE V1 ##")
            ' Each comment line begins with '#', which is how the loaders tell them from the count
            ' line; a line without a leading '#' added here would be read as the count.
            Writer.WriteLine("######################################")
            Writer.WriteLine("#                                    #")
            Writer.WriteLine("# There's no need to edit this file, #")
            Writer.WriteLine("# but if you really want to here's   #")
            Writer.WriteLine("# the file format:                   #")
            Writer.WriteLine("# File Identifier                    #")
            Writer.WriteLine("# Comment block                      #")
            Writer.WriteLine("# Number of characters in file       #")
            Writer.WriteLine("# <repeating group of>               #")
            Writer.WriteLine("# character code                     #")
            Writer.WriteLine("# 8 bytes of char data, one per line #")
            Writer.WriteLine("# <end repeating group>              #")
            Writer.WriteLine("#                                    #")
            Writer.WriteLine("######################################")
            ' The count comes from GetModdedCharCount, which tests the same flag over the same 0
            ' to 519 range as the loop below, so it matches the number of groups written. Example:
            ' if only codes 5 and 300 are modded, the file continues with 2, then 5 and its eight
            ' rows, then 300 and its eight rows.
            Writer.WriteLine(GetModdedCharCount())
            ' Walks codes in ascending order, so the file lists characters by increasing code.
            For nIndex = 0 To 519
                If m_oChars(nIndex).GetModded Then
                    ' Each group starts with the code as a decimal line; the loaders read it back
                    ' with Val.
                    Writer.WriteLine(nIndex)
                    ' Rows 0 to 7 are written in order as decimal numbers, one per line, and the
                    ' loaders read them back into byData(0) to byData(7) in the same order.
                    Writer.WriteLine(m_oChars(nIndex).GetCharData(0))
                    Writer.WriteLine(m_oChars(nIndex).GetCharData(1))
                    Writer.WriteLine(m_oChars(nIndex).GetCharData(2))
                    Writer.WriteLine(m_oChars(nIndex).GetCharData(3))
                    Writer.WriteLine(m_oChars(nIndex).GetCharData(4))
                    Writer.WriteLine(m_oChars(nIndex).GetCharData(5))
                    Writer.WriteLine(m_oChars(nIndex).GetCharData(6))
                    Writer.WriteLine(m_oChars(nIndex).GetCharData(7))
                End If
            Next

            ' Closing flushes buffered output to disk; the file is incomplete until this runs.
            Writer.Close()
            Return True
        End If
        Return False

    End Function

    ''' <summary>
    ''' Writes the modded characters as XML for LoadXMLFile. A charset root holds one character
    ''' element per modded code, each with a charcode element followed by a chardata element of
    ''' eight data elements in row order. As in SaveCharSet, only modded characters are written.
    ''' Returns False if the dialog is cancelled.
    ''' </summary>
    Public Function SaveCharSetAsXML() As Boolean

        Dim Dialog As SaveFileDialog = New SaveFileDialog
        Dialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Dialog.Filter = "Character Data Files (*.cst)|*.cst"
        If (Dialog.ShowDialog(FrmMain) = Windows.Forms.DialogResult.OK) Then
            Dim strPathAndFilename As String = Dialog.FileName
            Dim nIndex As Integer
            Dim nDataIndex As Integer
            Dim Writer As System.IO.StreamWriter
            ' Creates the file, or overwrites an existing one from the start.
            Writer = New System.IO.StreamWriter(strPathAndFilename)
            Dim strOut As String = ""
            ' This exact declaration text is what LoadCharSetFromXML matches on the first line to
            ' choose LoadXMLFile; changing quotes, spacing or the encoding name would stop saved
            ' files loading there.
            Writer.WriteLine("<?xml version=" + Chr(34) + "1.0" + Chr(34) + " encoding=" + Chr(34) + "utf-8" + Chr(34) + "?>")
            Writer.WriteLine("<charset>")

            ' Ascending code order, the same range and flag test as SaveCharSet.
            For nIndex = 0 To 519
                If m_oChars(nIndex).GetModded Then
                    ' Each character is written as charcode then chardata. LoadXMLFile commits on
                    ' the closing chardata tag using the last charcode seen, so this order must be
                    ' kept.
                    Writer.WriteLine("  <character>")
                    ' String.Format places the code inside the element. Codes and byte values are
                    ' plain decimal numbers, so nothing in the text needs escaping.
                    strOut = String.Format("    <charcode>{0}</charcode>", nIndex)
                    Writer.WriteLine(strOut)
                    Writer.WriteLine("    <chardata>")

                    ' Exactly eight data elements, rows 0 to 7, matching the eight slots
                    ' LoadXMLFile commits.
                    For nDataIndex = 0 To 7
                        strOut = String.Format("      <data>{0}</data>", m_oChars(nIndex).GetCharData(nDataIndex))
                        Writer.WriteLine(strOut)

                    Next
                    Writer.WriteLine("    </chardata>")
                    Writer.WriteLine("  </character>")

                End If
            Next

            ' Closes the root element so the document is well-formed for XmlTextReader.
            Writer.WriteLine("</charset>")

            ' Closing the writer flushes the buffered text to disk.
            Writer.Close()
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns row nRow of character nCharCode; both indices pass straight through, so callers keep
    ''' the code within 0 to 519.
    ''' </summary>
    Public Function GetCharData(ByVal nCharCode As Integer, ByVal nRow As Integer) As Byte
        Return m_oChars(nCharCode).GetCharData(nRow)
    End Function

    ''' <summary>
    ''' Changes one row of one character through the two-argument SetCharData on CCharacter, not the
    ''' eight-argument form the loaders use.
    ''' </summary>
    Public Sub SetCharData(ByVal nCharCode As Integer, ByVal nRow As Integer, ByVal byData As Byte)
        m_oChars(nCharCode).SetCharData(nRow, byData)
    End Sub

    ''' <summary>
    ''' Reports the flag that decides whether the save methods include this code.
    ''' </summary>
    Public Function GetCharModded(ByVal nCharCode As Integer) As Boolean
        Return m_oChars(nCharCode).GetModded
    End Function

    ''' <summary>
    ''' Returns the eight rows of one character as a comma-separated decimal list, optionally
    ''' followed by a remark naming the code.
    ''' </summary>
    Public Function GetCharDataAsString(ByVal nCharCode As Integer, ByVal bFormatOutput As Boolean, ByVal bAddREM As Boolean) As String
        Dim szCharData As String

        szCharData = ""
        If bFormatOutput Then
            ' The "000" format pads each value to three digits, giving fixed-width output.
            ' Example: rows starting 7, 120, 255 produce "007,120,255,...".
            szCharData = Format(m_oChars(nCharCode).GetCharData(0), "000") + "," + Format(m_oChars(nCharCode).GetCharData(1), "000") + "," + Format(m_oChars(nCharCode).GetCharData(2), "000") + "," + Format(m_oChars(nCharCode).GetCharData(3), "000") + "," + Format(m_oChars(nCharCode).GetCharData(4), "000") + "," + Format(m_oChars(nCharCode).GetCharData(5), "000") + "," + Format(m_oChars(nCharCode).GetCharData(6), "000") + "," + Format(m_oChars(nCharCode).GetCharData(7), "000")
        Else
            ' Unformatted output joins the plain decimal values, so the same rows give
            ' "7,120,255,..." and the width varies with the values.
            szCharData = m_oChars(nCharCode).GetCharData(0) & "," & m_oChars(nCharCode).GetCharData(1) & "," & m_oChars(nCharCode).GetCharData(2) & "," & m_oChars(nCharCode).GetCharData(3) & "," & m_oChars(nCharCode).GetCharData(4) & "," & m_oChars(nCharCode).GetCharData(5) & "," & m_oChars(nCharCode).GetCharData(6) & "," & m_oChars(nCharCode).GetCharData(7)
        End If
        If bAddREM Then
            ' ProgramMode 1 appends a colon and REM, so the remark follows as a separate statement
            ' on the same line; any other mode appends a semicolon-led suffix instead. Example:
            ' code 65 in mode 1 ends "... : REM CHARACTER 65".
            If FrmMain.ProgramMode = 1 Then
                szCharData = szCharData & " : REM CHARACTER " & nCharCode
            Else
                szCharData = szCharData & " ; CHARACTER " & nCharCode
            End If
        End If
        Return szCharData
    End Function

    ''' <summary>
    ''' Delegates to the slot's own ClearCharData; this method does not change the modded flag
    ''' itself.
    ''' </summary>
    Public Sub ClearCharData(ByVal nCharCode As Integer)
        m_oChars(nCharCode).ClearCharData()
    End Sub

    ''' <summary>
    ''' The shift and flip methods below each forward one character code to the same-named
    ''' CCharacter method. None of them sets the modded flag here, so whether an edit is included in
    ''' the next save depends on CCharacter.
    ''' </summary>
    Public Sub ShiftUp(ByVal nCharCode As Integer)
        m_oChars(nCharCode).ShiftUp()
    End Sub

    Public Sub ShiftDown(ByVal nCharCode As Integer)
        m_oChars(nCharCode).ShiftDown()
    End Sub

    Public Sub ShiftLeft(ByVal nCharCode As Integer)
        m_oChars(nCharCode).ShiftLeft()
    End Sub

    Public Sub ShiftRight(ByVal nCharCode As Integer)
        m_oChars(nCharCode).ShiftRight()
    End Sub

    Public Sub FlipUD(ByVal nCharCode As Integer)
        m_oChars(nCharCode).FlipUD()
    End Sub

    Public Sub FlipLR(ByVal nCharCode As Integer)
        m_oChars(nCharCode).FlipLR()

    End Sub
    ''' <summary>
    ''' Forwards the multicolour setting for one character to its CCharacter. The save methods write
    ''' only row bytes, so this setting is not stored in .cst files.
    ''' </summary>
    Public Sub SetMultiColour(ByVal nCharCode As Integer, ByVal bMulti As Boolean)
        m_oChars(nCharCode).SetMultiColour(bMulti)
    End Sub

    ''' <summary>
    ''' Stores what slot nCharCode holds in m_CopyChar for a later Paste; the source slot's modded
    ''' flag is left untouched.
    ''' </summary>
    Public Sub Copy(ByVal nCharCode As Integer)
        m_CopyChar = m_oChars(nCharCode)
    End Sub

    Public Sub Paste(ByVal nCharCode As Integer)
        ' Places m_CopyChar into the target slot, replacing what was there; Copy must have run
        ' first.
        m_oChars(nCharCode) = m_CopyChar
        ' Marks the pasted slot so the save methods include it.
        m_oChars(nCharCode).SetModded(True)
    End Sub

    ''' <summary>
    ''' Writes nChars characters, starting with code nStartChar, into FrmMain.m_oMemory.m_byRAM as
    ''' consecutive 8-byte blocks from nStartAddress, then flags the memory object as updated.
    ''' Example: nStartAddress 1000, nStartChar 3, nChars 2 writes code 3 to bytes 1000 to 1007 and
    ''' code 4 to bytes 1008 to 1015. The parameter order is address, first code, count, which
    ''' differs from LoadCharSetFromMemory.
    ''' </summary>
    Public Function SaveCharSetToMemory(ByVal nStartAddress As Integer, ByVal nStartChar As Integer, ByVal nChars As Integer)

        ' An nChars of 0 gives an end below the start, so the loop runs no times, yet the Updated
        ' flag is still set. Each character in the range is written whether or not it is modded.
        For nIndex = nStartChar To nStartChar + nChars - 1
            ' Row 0 goes to the block's first byte and row 7 to its last, the same layout
            ' LoadCharSetFromMemory reads back.
            FrmMain.m_oMemory.m_byRAM(nStartAddress) = m_oChars(nIndex).GetCharData(0)
            FrmMain.m_oMemory.m_byRAM(nStartAddress + 1) = m_oChars(nIndex).GetCharData(1)
            FrmMain.m_oMemory.m_byRAM(nStartAddress + 2) = m_oChars(nIndex).GetCharData(2)
            FrmMain.m_oMemory.m_byRAM(nStartAddress + 3) = m_oChars(nIndex).GetCharData(3)
            FrmMain.m_oMemory.m_byRAM(nStartAddress + 4) = m_oChars(nIndex).GetCharData(4)
            FrmMain.m_oMemory.m_byRAM(nStartAddress + 5) = m_oChars(nIndex).GetCharData(5)
            FrmMain.m_oMemory.m_byRAM(nStartAddress + 6) = m_oChars(nIndex).GetCharData(6)
            FrmMain.m_oMemory.m_byRAM(nStartAddress + 7) = m_oChars(nIndex).GetCharData(7)
            ' nStartAddress is ByVal, so moving it on by 8 per character leaves the caller's value
            ' unchanged.
            nStartAddress = nStartAddress + 8
        Next nIndex

        ' Set only after all bytes are written, recording on the memory object that its contents
        ' changed.
        FrmMain.m_oMemory.Updated = True

        ' No return type is declared, so the result is an Object holding 1.
        SaveCharSetToMemory = 1

    End Function
End Class
