''' <summary>
''' Computes a 16-bit CRC with polynomial 1021 (hex), initial value zero and no final XOR over an
''' array of hex byte strings, and returns four uppercase hex digits, high byte first. CRC_CCITT
''' shifts a single 16-bit register, while GetCRC_CCITT runs the same steps with the register split
''' into a high and a low byte. Both therefore give the same result, e.g. "1021" for the single
''' input "01". The methods share no state.
''' </summary>
Public Class CrcCCITT
    Function CRC_CCITT(ByVal Data() As String) As String
        Dim crc As UShort
        crc = 0
        Dim i As Integer
        Dim j As Byte

        For i = 0 To Data.Length - 1
            j = 128
            ' Each element is parsed as hex and moved into the high byte, so the eight shifts
            ' below consume its bits from most significant down.
            Dim b As UShort = "&H" + Data(i)
            b <<= 8
            crc = crc Xor b
            Do While j <> 0
                If (crc And 32768) <> 0 Then
                    crc <<= 1
                    crc = crc Xor &H1021
                Else
                    crc <<= 1
                End If
                ' j goes 128, 64, … 1, 0, giving exactly eight shift steps per input byte.
                j = j \ 2
            Loop
        Next
        Dim Byte1 As String
        Dim Byte2 As String
        ' The padding keeps the result at four characters, e.g. crc 0A05 gives "0A05" rather than
        ' "A5".
        Byte1 = Hex(Fix(crc / 256))
        If Len(Byte1) = 1 Then Byte1 = "0" & Byte1
        Byte2 = Hex(crc Mod 256)
        If Len(Byte2) = 1 Then Byte2 = "0" & Byte2
        Return Byte1 & Byte2
    End Function
    Function GetCRC_CCITT(ByVal data As String()) As String
        Dim crcValue As Byte = 0
        Dim crcTemp As Byte = 0
        Dim crcLow As Byte = 0
        Dim crcHigh As Byte = 0
        Dim counter As Integer = 0
        Dim counter2 As Integer = 0

        crcValue = 0
        crcTemp = 0
        ' The polynomial 1021 is split into its high byte (10) and low byte (21).
        crcLow = &H21
        crcHigh = &H10
        For counter = 0 To data.Length - 1
            ' The input byte enters the high byte only, and a value over FF makes Convert.ToByte
            ' throw.
            crcTemp = Convert.ToByte(crcTemp Xor ("&H" + data(counter)))

            For counter2 = 0 To 7
                Dim fcs As Byte = crcTemp
                Dim fcs1 As Byte = crcValue

                ' crcTemp * 2 is an Integer, so it can exceed 255, and subtracting 256 drops the
                ' bit shifted out.
                If crcTemp * 2 > 255 Then
                    crcTemp = Convert.ToByte(crcTemp * 2 - 256)
                Else
                    crcTemp = Convert.ToByte(crcTemp * 2)
                End If

                If crcValue * 2 > 255 Then
                    crcValue = Convert.ToByte(crcValue * 2 - 256)
                Else
                    crcValue = Convert.ToByte(crcValue * 2)
                End If

                ' The old low byte's top bit carries into bit 0 of the high byte, so the pair
                ' shifts as one 16-bit word, and the old high byte's top bit decides whether the
                ' polynomial is applied.
                If (fcs1 And &H80) = &H80 Then
                    crcTemp = Convert.ToByte(crcTemp Or 1)
                End If
                If (fcs And &H80) = &H80 Then
                    crcTemp = Convert.ToByte(crcTemp Xor crcHigh)
                    crcValue = Convert.ToByte(crcValue Xor crcLow)
                End If
            Next
        Next
        Return crcTemp.ToString("X2") & crcValue.ToString("X2")
    End Function
End Class
