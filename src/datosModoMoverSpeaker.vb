''' <summary>
''' Shared state while dragging a speaker: its index and the mouse-down and speaker positions.
''' </summary>
Public Class datosModoMoverSpeaker
    Public Shared n As Integer

    Public Shared ubicacionMouseDown As New punto3d

    Public Shared ubicacionSpeaker As New punto3d

    Public Shared x, y As Double

End Class
