' Nests a delegate type taking two string parameters inside this Windows Forms form class.
Partial Public Class sendAutoParity
    Inherits System.Windows.Forms.Form

    Public Delegate Sub MyDelegate(ByVal strInPutString As String, ByVal p1 As String)
End Class
