''' <summary>
''' Scales a 0–255 value to 0–1; for example, 51 gives 0.2.
''' </summary>
Public Class Convert
    Public Shared Function d_255(ByVal n As Double)
        Dim n_ As Double

        n_ = n / 255.0

        Return n_

    End Function
End Class
