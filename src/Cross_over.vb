Imports System.Math


<Serializable()>
Public Class Cross_over

    Public Shared TYPE_LINKWITZ_RILEY As Integer = 0
    Public Shared TYPE_BUTTERWORTH As Integer = 1

    Public Shared SLOPE_6dB_OCT As Integer = 0
    Public Shared SLOPE_12dB_OCT As Integer = 1
    Public Shared SLOPE_18dB_OCT As Integer = 2
    Public Shared SLOPE_24dB_OCT As Integer = 3

    Public Shared SPEAKER As Integer = 0 '=0 es radiador
    Public Shared SUBBAJO As Integer = 1


    ''' <summary>
    ''' Cutoff frequency in Hz; get_Attenuation converts it to rad/s.
    ''' </summary>
    Dim f_de_corte As Double
    Dim tipo_de_filtro As Integer
    ''' <summary>
    ''' Slope index 0–3, as produced by setOrden, not a dB value.
    ''' </summary>
    Dim orden As Integer


    ''' <summary>
    ''' The values are stored as given, with no conversion, so type and orden should already be
    ''' constants of this class.
    ''' </summary>
    Public Sub New(ByVal freq As Double, ByVal type As Integer, ByVal orden As Integer)

        Me.f_de_corte = freq
        Me.tipo_de_filtro = type
        Me.orden = orden

    End Sub

    Public Function getFreq_de_corte()
        Return f_de_corte
    End Function
    Public Sub setFreq_de_corte(ByVal freq As Double)
        Me.f_de_corte = freq
    End Sub

    Public Function getTipo()
        Return tipo_de_filtro
    End Function
    ''' <summary>
    ''' Values 3 and 8 become Butterworth, and 6 becomes Linkwitz-Riley. Any other value is stored
    ''' unchanged.
    ''' </summary>
    Public Sub setType(ByVal tipo_ As Integer)
        'El orden en combobox es Linkwitz Riley y lo pasa a Butterworth     
        Dim tipo As Integer = tipo_
        If tipo_ = 3 Then
            tipo = TYPE_BUTTERWORTH
        ElseIf tipo_ = 6 Then
            tipo = TYPE_LINKWITZ_RILEY

        ElseIf tipo_ = 8 Then
            tipo = TYPE_BUTTERWORTH

        End If
        tipo_de_filtro = tipo
    End Sub

    Public Function getOrden()
        Return orden
    End Function
    ''' <summary>
    ''' Converts 6/12/18/24 dB/oct into slope indices 0–3. Any other number is stored as is, so 1
    ''' stays 1.
    ''' </summary>
    Public Sub setOrden(ByVal orden_ As Integer)

        Dim orden As Integer = orden_
        If orden_ = 6 Then
            orden = SLOPE_6dB_OCT
        ElseIf orden_ = 12 Then
            orden = SLOPE_12dB_OCT
        ElseIf orden_ = 18 Then
            orden = SLOPE_18dB_OCT
        ElseIf orden_ = 24 Then
            orden = SLOPE_24dB_OCT

        End If
        Me.orden = orden
    End Sub

    ''' <summary>
    ''' Returns the gain in dB at f1. The result is a high-pass response when tipo_de_radiador is
    ''' SPEAKER and a low-pass response otherwise. An unrecognised filter type returns 0.
    ''' </summary>
    Function get_Attenuation(ByVal f1 As Double, ByVal tipo_de_radiador As Integer)
        'SPEAKER = radiador 

        Dim Attenuation As Double = 0
        ' The slope index 0–3 becomes filter order 1–4. It is decremented again before returning,
        ' so the stored value stays an index.
        orden += 1
        Dim w_de_corte As Double = Me.f_de_corte * 2 * PI
        Dim w1 As Double = f1 * 2 * PI

        If tipo_de_radiador = SPEAKER Then
            If Me.tipo_de_filtro = TYPE_BUTTERWORTH Then
                ' At f1 equal to the cutoff, this is 1/√2, which is about −3.01 dB.
                Attenuation = (w1 ^ orden) / (Math.Sqrt((w1 ^ (2 * orden)) + (w_de_corte ^ (2 * orden))))
                Attenuation = 20 * Math.Log10(Attenuation)

            ElseIf Me.tipo_de_filtro = TYPE_LINKWITZ_RILEY Then

                ' At the cutoff, this is 1/2, which is about −6.02 dB.
                Attenuation = (w1 ^ orden) / ((w1 ^ (orden)) + (w_de_corte ^ (orden)))
                Attenuation = 20 * Math.Log10(Attenuation)

            End If
        Else
            ' Here the numerator uses the cutoff, giving the low-pass mirror of the branch above.
            If Me.tipo_de_filtro = TYPE_BUTTERWORTH Then
                Attenuation = (w_de_corte ^ orden) / (Math.Sqrt((w1 ^ (2 * orden)) + (w_de_corte ^ (2 * orden))))
                Attenuation = 20 * Math.Log10(Attenuation)

            ElseIf Me.tipo_de_filtro = TYPE_LINKWITZ_RILEY Then
                Attenuation = (w_de_corte ^ orden) / ((w1 ^ (orden)) + (w_de_corte ^ orden))
                Attenuation = 20 * Math.Log10(Attenuation)

            End If
        End If

        orden -= 1


        Return Attenuation


    End Function

End Class
