''' <summary>
''' A page or global variable.
''' </summary>
Public Class clsVar
    Public Name As String
    Public Value As String
End Class
