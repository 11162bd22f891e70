''' <summary>
''' Holds a single integer code, kept by a sale in its forma property.
''' </summary>
Public Class Forma
    Public Property cod As Integer
End Class
