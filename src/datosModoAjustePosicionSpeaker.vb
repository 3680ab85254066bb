''' <summary>
''' Shared index of the speaker being positioned, starting at 1.
''' </summary>
Public Class datosModoAjustePosicionSpeaker

    Public Shared nDeSpeakerActual As Integer = 1

End Class
