Public Class LRC
    Function Lrc(ByVal array As String(), ByVal i_start As Integer, ByVal n As Integer) As String
        Dim i As Integer = i_start
        Dim l As Long
        For i = i_start To n
            l += (("&H" + array(i)))
        Next
        ' Two's complement of the low byte of the sum as one byte of two hex digits, e.g. 01+02
        ' gives FD and 01+FF gives 00.
        Return ((((l And 255) Xor 255) + 1) And 255).ToString("X2")
    End Function
   
End Class
