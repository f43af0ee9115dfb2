''' <summary>
''' Reads and writes the byte stream of frmSalesOrdsNew.SignatureData: 32-bit integers in network
''' byte order and ASCII strings after their length.
''' </summary>
Public Class Network

    ''' <summary>
    ''' Reads the integer at offset and moves offset past it.
    ''' </summary>
    Public Shared Function GetInt32(ByVal bits As Byte(), ByRef offset As Integer) As Integer
        Dim value As Integer = Net.IPAddress.NetworkToHostOrder(BitConverter.ToInt32(bits, offset))
        offset += 4
        Return value
    End Function

    ''' <summary>
    ''' Reads count bytes at offset and moves offset past them.
    ''' </summary>
    Public Shared Function GetBytes(ByVal bits As Byte(), ByRef offset As Integer, ByVal count As Integer) As Byte()
        Dim bytes(count - 1) As Byte
        Array.Copy(bits, offset, bytes, 0, count)
        offset += count
        Return bytes
    End Function

    Public Shared Sub WriteInt32(ByVal stream As IO.Stream, ByVal value As Integer)
        stream.Write(BitConverter.GetBytes(Net.IPAddress.HostToNetworkOrder(value)), 0, 4)
    End Sub

    Public Shared Sub WriteString(ByVal stream As IO.Stream, ByVal value As String)
        WriteInt32(stream, value.Length)
        stream.Write(Text.Encoding.ASCII.GetBytes(value), 0, value.Length)
    End Sub
End Class
