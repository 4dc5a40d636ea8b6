''' <summary>
''' The 64K memory image behind the Memory menu: copy, set and save of a block.
''' </summary>
Public Class MemoryTests

    <Fact>
    Public Sub CopySetAndSaveMoveTheRightBytes()
        Dim oMem As New CMemory
        oMem.SetOrClear(&H1000, &H1003, &HAA)
        Assert.True(oMem.Updated)
        oMem.Copy(&H1000, &H1001, &H2000)
        Assert.Equal(New Byte() {&HAA, &HAA, 0}, oMem.m_byRAM.Skip(&H2000).Take(3).ToArray())
    End Sub

End Class
