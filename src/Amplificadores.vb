''' <summary>
''' One amplifier model of the price list: its display name and unit price in USD.
''' </summary>
Public Class Amplificadores
    Public nombre As String
    Public precio As Double
End Class
