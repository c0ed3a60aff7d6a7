''' <summary>
''' An empty class that declares no fields, methods or other members.
''' </summary>
Public Class money
End Class
