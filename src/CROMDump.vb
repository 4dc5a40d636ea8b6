''' <summary>
''' The KERNAL jump table of the VIC-20 ROM, so the disassembler can show a routine's name in place
''' of its absolute address.
''' </summary>
Public Class CROMDump

    Private m_cRoutines As New Collection

    Public Sub New()
        For Each szEntry As String In ("FF8A RESTOR,FF8D VECTOR,FF90 SETMSG,FF93 SECOND,FF96 TKSA,FF99 MEMTOP,FF9C MEMBOT," &
                "FF9F SCNKEY,FFA2 SETTMO,FFA5 ACPTR,FFA8 CIOUT,FFAB UNTLK,FFAE UNLSN,FFB1 LISTEN,FFB4 TALK," &
                "FFB7 READST,FFBA SETLFS,FFBD SETNAM,FFC0 OPEN,FFC3 CLOSE,FFC6 CHKIN,FFC9 CHKOUT,FFCC CLRCHN," &
                "FFCF CHRIN,FFD2 CHROUT,FFD5 LOAD,FFD8 SAVE,FFDB SETTIM,FFDE RDTIM,FFE1 STOP,FFE4 GETIN," &
                "FFE7 CLALL,FFEA UDTIM,FFED SCREEN,FFF0 PLOT,FFF3 IOBASE").Split(","c)
            m_cRoutines.Add(New CROMRoutine(szEntry.Substring(0, 4), szEntry.Substring(5)))
        Next
    End Sub

    ''' <summary>
    ''' szAddress is four upper-case hex digits, high byte first; "-" when no routine starts there.
    ''' </summary>
    Public Function Find(ByVal szAddress As String) As String
        For Each oRoutine As CROMRoutine In m_cRoutines
            If oRoutine.m_szAddress = szAddress Then Return oRoutine.m_szName
        Next
        Return "-"
    End Function
End Class
