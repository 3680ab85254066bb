''' <summary>
''' Holds private speaker-group fields that nothing sets, including a Speakers array of eleven slots
''' (0 to 10) sized from the field above; the constructor does nothing.
''' </summary>
Public Class Clusters
    Dim numeroMaximoDeSpeakers As Integer = 10
    Dim speaker(numeroMaximoDeSpeakers) As Speakers
    Dim ubicacion As punto3d
    Dim rotacion As Double
    Dim inclinacion As Double
    Dim gain As Double
    Dim delay As Double

    Public Sub New()
    End Sub


End Class
