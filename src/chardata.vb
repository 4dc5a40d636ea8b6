Option Compare Text
Public Class chardata
    Public bValid As Boolean        ' false if data couldn't be read from file correctly
    Public nCount As Byte           ' number of bytes in byData array
    ''' <summary>
    ''' byData(256) holds 257 bytes, indices 0 to 256. nCount, a Byte, reaches at most 255.
    ''' </summary>
    Public byData(256) As Byte      ' concatenated data from parsing each line of file

End Class
