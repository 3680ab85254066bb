''' <summary>
''' Holds the data for one loudspeaker model: a spherical pattern indexed by frequency band and two
''' angle steps, a table of 31 band centre frequencies, and scalar ratings such as sensitivity,
''' impedance, price, weight, power and maximum SPL. The constructor fills the frequency table and
''' creates the wireframe and header objects, and the other members are plain get/set access over
''' the fields. get_indice_de_frecuencia turns a frequency in hertz into its slot in that table.
''' That slot is the first index getPatron takes into patron.
''' </summary>
Public Class Model
    Public Shared TIPO_RADIADOR_SPEAKER As Integer = 0
    Public Shared TIPO_RADIADOR_SUBBAJO As Integer = 1
    Public Shared CLUSTER_NO As Integer = 0
    Public Shared CLUSTER_2 As Integer = 1
    Public Shared CLUSTER_3 As Integer = 2
    Public Shared CLUSTER_SHDFA As Integer = 3
    Public Shared CLUSTER_SHDFA2 As Integer = 4
    Public Shared CLUSTER_SHDFA3 As Integer = 5

    Public clf_header As clf_header_info
    Dim name As String
    Dim nameOldDDT As String = "old"
    Public marca As String = "Jalmeto Sound Labs"

    ''' <summary>
    ''' VB bounds are inclusive, so this is 32×73×73. The first index matches the frecuencia slot (1
    ''' to 31), and the other two run from 0 to 72.
    ''' </summary>
    Public patron(31, 72, 72) As Double 'patron esférico
    Dim tipoRadiador As Integer = 0
    Public numeroDeListaEnDirect As Integer = 0
    Public tipoCluster As Integer = 0
    Public nombreModeloBaseDeCluster As String = ""
    Dim precio As Double = 1000.0
    ''' <summary>
    ''' Equals the highest filled slot of frecuencia and is the loop limit in
    ''' get_indice_de_frecuencia.
    ''' </summary>
    Dim numero_de_frecuencias As Integer = 31
    Public reduccion_frecuencia(31) As Double
    Public frecuencia(31) As Double
    Public forma As Wireframe
    Dim max_spl As Double = 130
    Dim pesoKg As Double = 30.0
    Dim powerRating As Double = 1000.0
    Dim urlInfo As String = "http://www.danleysoundlabs.example"
    Dim sensibilidad As Double = 1.0
    Dim impedancia As Double = 4.0

    Sub New(nombre As String)
        name = nombre
        forma = New Wireframe()
        clf_header = New clf_header_info

        ' Slot 0 stays at 0, and bands start at slot 1 so each index lines up with the first
        ' dimension of patron.
        frecuencia(1) = 19
        frecuencia(2) = 25
        frecuencia(3) = 31
        frecuencia(4) = 40
        frecuencia(5) = 50
        frecuencia(6) = 63
        frecuencia(7) = 80
        frecuencia(8) = 100
        frecuencia(9) = 125
        frecuencia(10) = 160
        frecuencia(11) = 200
        frecuencia(12) = 250
        frecuencia(13) = 315
        frecuencia(14) = 400
        frecuencia(15) = 500
        frecuencia(16) = 630
        frecuencia(17) = 800
        frecuencia(18) = 1000
        frecuencia(19) = 1250
        frecuencia(20) = 1600
        frecuencia(21) = 2000
        frecuencia(22) = 2500
        frecuencia(23) = 3150
        frecuencia(24) = 4000
        frecuencia(25) = 5000
        frecuencia(26) = 6300
        frecuencia(27) = 8000
        frecuencia(28) = 10000
        frecuencia(29) = 12500
        frecuencia(30) = 16000
        frecuencia(31) = 20000
    End Sub
    Sub setName(valor As String)
        name = valor
    End Sub

    Sub setSensibilidad(valor As Double)
        sensibilidad = valor
    End Sub
    Sub setImpedancia(valor As Double)
        impedancia = valor
    End Sub
    Function getSensibilidad()
        Return sensibilidad
    End Function

    Function getImpedancia()
        Return impedancia
    End Function

    Sub setTipoCluster(valor As Integer)
        tipoCluster = valor
    End Sub
    Sub setPrecio(valor As Double)
        precio = valor
    End Sub
    Function getPrecio()
        Return precio
    End Function

    Sub setUrlInfo(s As String)
        urlInfo = s
    End Sub
    Function getUrlInfo()
        Return urlInfo
    End Function

    Sub setTipoRadiador(i As Integer)
        ' Anything but 1 falls back to speaker, so 5 or -1 both store TIPO_RADIADOR_SPEAKER (0).
        If i = 0 Then
            tipoRadiador = TIPO_RADIADOR_SPEAKER
        ElseIf i = 1 Then
            tipoRadiador = TIPO_RADIADOR_SUBBAJO
        Else
            tipoRadiador = TIPO_RADIADOR_SPEAKER
        End If
    End Sub

    Sub setPowerRating(valor As Double)
        powerRating = valor
    End Sub

    Function getTipoRadiador()
        Return tipoRadiador
    End Function
    Function getPesoKg()
        Return pesoKg
    End Function

    Sub setPesoKg(valor As Double)
        pesoKg = valor
    End Sub
    Function get_indice_de_frecuencia(f As Double)
        ' Starting at 2 means a frequency not in the table yields the 25 Hz slot instead of
        ' failing. The match is exact on Double, so 1000 gives 18 but 1001 gives 2.
        Dim frequency_index As Integer = 2
        ' The whole table is scanned with no early exit, and the last matching slot wins. With the
        ' constructor's distinct values, at most one slot can match.
        For i As Integer = 1 To numero_de_frecuencias
            If frecuencia(i) = f Then
                frequency_index = i
            End If
        Next
        Return frequency_index
    End Function
    Sub setNameOLD_DDT(name_ As String)
        nameOldDDT = name_
    End Sub
    Function getNameOld_Ddt()
        Return nameOldDDT
    End Function

    Function getName()
        Return name
    End Function

    Function getWireframe()
        Return forma
    End Function
    Function getMaxSpl()
        Return max_spl
    End Function
    Function get_numero_de_frecuencias()
        Return numero_de_frecuencias
    End Function
    Function getTipoCluster()
        Return Me.tipoCluster
    End Function
    Function getPowerRating()
        Return powerRating
    End Function

    Function getPatron(i As Integer, j As Integer, k As Integer)
        ' There is no range check, so indices outside 0 to 31 or 0 to 72 raise
        ' IndexOutOfRangeException.
        Return patron(i, j, k)
    End Function

    Sub setMaxSpl(spl As Double)
        max_spl = spl
    End Sub


End Class
