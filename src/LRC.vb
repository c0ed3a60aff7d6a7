Public Class LRC
    Function Lcr(ByVal array As String(), ByVal i_start As Integer, ByVal n As Integer) As String
        Dim i As Integer = i_start
        Dim l As Long
        For i = i_start To n
            l += (("&H" + array(i)))
        Next
        ' Two's complement of the low byte of the sum, e.g. 01+02 gives FD.
        Return Hex(((l And 255) Xor 255) + 1)
    End Function
   
End Class
