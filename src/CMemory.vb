Imports System.IO

Public Class CMemory

#Region " Public Variables "

    ''' <summary>
    ''' The upper bound is inclusive, so this holds 65536 bytes covering addresses &amp;H0000 to
    ''' &amp;HFFFF.
    ''' </summary>
    Public m_byRAM(65535) As Byte
    Public m_bDisplayed As Boolean  ' Memory displayed
    Private m_bUpdated As Boolean
    Public Property Updated() As Boolean
        Get
            Return m_bUpdated
        End Get
        Set(ByVal value As Boolean)
            m_bUpdated = value
        End Set
    End Property
#End Region

    ' ###########################
    ' ###### Class Contructors ######
    ' ###########################
#Region " Constructors "

    Public Sub New()

        Dim nCount As Integer

        ' Reset memory
        For nCount = 0 To m_byRAM.Length - 1
            m_byRAM(nCount) = 0
        Next

        ' Nothing yet updated and nothing is beeing displayed
        m_bUpdated = False
        m_bDisplayed = False

    End Sub

#End Region

    '********************************************************************
    '
    'Name : GetBuffer()
    '
    Public Function GetBuffer() As Byte()

        ' Arrays are reference types, so callers get the live memory and their writes change it
        ' directly.
        Return m_byRAM

    End Function

    '********************************************************************
    '
    'Name : Clear()
    '
    Public Sub Clear()

        Dim nCount As Integer

        ' Reset memory
        For nCount = 0 To m_byRAM.Length - 1
            m_byRAM(nCount) = 0
        Next

        ' Unlike the constructor, clearing marks the memory as changed.
        m_bUpdated = True

    End Sub

    Public Function Copy(ByVal nStartAddress As Integer, ByVal nEndAddress As Integer, ByVal nDestAddress As Integer) As Integer

        ' Copy data to new location
        Dim nResult As Integer
        Dim nCount As Integer

        ' Both ends are inclusive; start &H1000 and end &H10FF copy 256 bytes.
        If nDestAddress > nStartAddress Then
            ' Copy from the top down so an overlapping source is read before it is overwritten
            For nCount = nEndAddress To nStartAddress Step -1
                m_byRAM(nDestAddress + nCount - nStartAddress) = m_byRAM(nCount)
            Next
        Else
            For nCount = nStartAddress To nEndAddress
                m_byRAM(nDestAddress) = m_byRAM(nCount)
                nDestAddress = nDestAddress + 1
            Next
        End If

        Updated = True
        Return nResult
    End Function

    Public Function SetOrClear(ByVal nStartAddress As Integer, ByVal nEndAddress As Integer, ByVal nValue As Integer) As Integer

        ' Starting from the StartAdress, set check each cell in memory and set to nValue 
        Dim nResult As Integer
        Dim nCount As Integer

        For nCount = nStartAddress To nEndAddress
            ' nValue must be 0 to 255, or the conversion to Byte throws OverflowException.
            m_byRAM(nCount) = nValue
        Next

        Updated = True
        Return nResult

    End Function

    ' ############################### 
    ' ###### Save Functions ######
    ' ###############################
    Public Function Save(ByVal nStartAddress As Integer, ByVal nEndAddress As Integer, ByVal bIncludeStartAddress As Boolean) As Integer

        ' Create a new file dialog and set props
        Dim sfDialog As New SaveFileDialog
        sfDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        sfDialog.Filter = "Binary files (*.bin)|*.bin|All Files (*.*)|*.*"

        'save only if 'OK' is pressed (ie if a valid file is selected)

        If sfDialog.ShowDialog = DialogResult.OK Then

            ' Get the file name
            Dim saveFile As String = sfDialog.FileName

            ' Create and open output file
            Dim fsOut As New FileStream(saveFile, FileMode.Create, FileAccess.Write)

            ' Create a data writer for the file
            Dim nosWriter As New BinaryWriter(fsOut)
            Dim bnRet As Boolean = True

            ' Try to write, catch exceptions
            Dim eEnd As System.IO.EndOfStreamException
            Dim nCount As Integer
            ' Only EndOfStreamException is caught here; other IO errors reach the caller.
            Try
                ' Include starting addess?
                If bIncludeStartAddress Then
                    ' Output low byte then high byte for startaddr
                    nosWriter.Write(CType(nStartAddress And &HFF, Byte))
                    ' The header is little-endian; &H1001 is written as &H01 then &H10. The start
                    ' must be below &H10000 or the conversion to Byte throws.
                    nosWriter.Write(CType(nStartAddress \ &H100, Byte))
                End If
                With nosWriter
                    ' Write memory
                    For nCount = nStartAddress To nEndAddress
                        .Write(CType(m_byRAM(nCount), Byte))
                    Next
                End With

            Catch eEnd

                bnRet = False
            Finally
                ' close stream writer
                nosWriter.Close()

                ' close file stream
                fsOut.Close()
            End Try

            Trace.WriteLine(nStartAddress.ToString)

            ' The memory now matches a saved file, so it no longer counts as changed.
            Updated = False

        End If

        ' The result is always 0, whether or not a file was written.
        Return 0

    End Function

    ' ###########################
    ' ###### Load Functions ######
    ' ###########################
    Public Function Load(ByVal nStartAddress As Integer) As Integer

        ' Create a new file dialog and set props
        Dim ofDialog As New OpenFileDialog
        ' Loading starts in the last used directory, while saving starts in My Documents.
        ofDialog.InitialDirectory = VIC20PrgGenFunctions.GetLastDirectory()
        ofDialog.Filter = "Binary files (*.bin)|*.bin|All Files (*.*)|*.*"

        'open only if 'OK' is pressed (ie if a valid file is selected)
        If ofDialog.ShowDialog = DialogResult.OK Then
            ' Get the file name
            Dim sFileName As String = ofDialog.FileName

            ' Check to see if the selected file exists.
            If My.Computer.FileSystem.FileExists(sFileName) Then

                ' Create and open input file
                Dim fsIn As New FileStream(sFileName, FileMode.Open, FileAccess.Read)

                ' Create a data reader for the file reading data
                Dim nisReader As New BinaryReader(fsIn)

                Dim bnRet As Boolean = True

                ' Try to read, catch exceptions
                Dim eEnd As System.IO.EndOfStreamException

                Try

                    ' Start address defined by the PRG
                    If nStartAddress = 0 Then
                        ' Low byte then high for startaddr
                        nStartAddress = nisReader.ReadByte()
                        ' Bytes &H01 and &H10 give &H1001.
                        nStartAddress = nStartAddress Or (nisReader.ReadByte() * &H100)
                    End If

                Catch eEnd

                    ' Oops, go here if end of file reached
                    bnRet = False
                End Try

                ' Read until end of data
                bnRet = True
                ' The loop ends at the end of memory, or when end of file raises
                ' EndOfStreamException.
                Try

                    ' Read memory
                    Do While bnRet AndAlso nStartAddress < m_byRAM.Length
                        m_byRAM(nStartAddress) = nisReader.ReadByte()
                        nStartAddress = nStartAddress + 1
                    Loop

                Catch eEnd

                    ' Oops, go here if end of file reached
                    bnRet = False
                End Try

                ' Close data reader
                nisReader.Close()

                ' Close file stream
                fsIn.Close()

                ' This traces the address one past the last byte loaded.
                Trace.WriteLine(nStartAddress.ToString)

                Updated = True
            Else

                ' Display a message box error if file does not exist
                MessageBox.Show("Can't find requested file.", My.Settings.cfgAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            'Tell everyone to update
            Updated = True

        End If

        ' The result is always 0, even when nothing was loaded.
        Return 0

    End Function

End Class
