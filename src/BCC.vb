Public Class BCC
    ''' <summary>
    ''' Block check character: the XOR of the bytes from index first to last, e.g. 01 02 FF gives FC.
    ''' </summary>
    Function checksum(ByVal data() As Byte, ByVal first As Integer, ByVal last As Integer) As Byte
        Dim result As Byte = 0
        For i As Integer = first To last
            result = result Xor data(i)
        Next
        Return result
    End Function
End Class
