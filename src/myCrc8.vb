Public Class myCrc8
    ''' <summary>
    ''' CRC-8 with polynomial 0x07, start value 0, MSB first and no final XOR. "123456789" gives F4.
    ''' </summary>
    Function CRC8(ByVal data() As Byte) As Byte
        Dim crc As Byte = 0
        For Each b As Byte In data
            crc = crc Xor b
            For j As Integer = 0 To 7
                If (crc And &H80) <> 0 Then
                    crc = ((CInt(crc) << 1) Xor &H7) And &HFF
                Else
                    crc = (CInt(crc) << 1) And &HFF
                End If
            Next
        Next
        Return crc
    End Function
End Class
