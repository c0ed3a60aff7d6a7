Public Class myCrc16ModBus
    ''' <summary>
    ''' CRC-16/MODBUS: reflected polynomial 0xA001, start value FFFF. Element 0 is the high byte and
    ''' element 1 the low byte, so "123456789" gives {4B, 37}; Modbus sends element 1 first.
    ''' </summary>
    Function CRC16MODBUS(ByVal data() As Byte) As Byte()
        Dim crc As Integer = &HFFFF
        For Each b As Byte In data
            crc = crc Xor b
            For j As Integer = 0 To 7
                If (crc And 1) <> 0 Then
                    crc = (crc >> 1) Xor &HA001
                Else
                    crc = crc >> 1
                End If
            Next
        Next
        Return New Byte() {CByte(crc >> 8), CByte(crc And &HFF)}
    End Function
End Class
