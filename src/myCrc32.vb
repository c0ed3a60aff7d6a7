Public Class myCrc32
    ''' <summary>
    ''' CRC-32 with polynomial 0x04C11DB7, reflected (0xEDB88320), start value and final XOR FFFFFFFF.
    ''' "123456789" gives CBF43926.
    ''' </summary>
    Function crc32byt(ByVal data() As Byte) As UInteger
        Dim crc As UInteger = &HFFFFFFFFUI
        For Each b As Byte In data
            crc = crc Xor b
            For j As Integer = 0 To 7
                If (crc And 1UI) <> 0 Then
                    crc = (crc >> 1) Xor &HEDB88320UI
                Else
                    crc = crc >> 1
                End If
            Next
        Next
        Return crc Xor &HFFFFFFFFUI
    End Function
End Class
