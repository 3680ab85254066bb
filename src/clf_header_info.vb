''' <summary>
''' Plain data holder with public string fields for descriptive header values, an integer type code,
''' two integer frequency indices and a Boolean flag. It has no behaviour or validation, so whatever
''' fills it decides the contents, and any string left unset stays Nothing.
''' </summary>
Public Class clf_header_info

    Public datos_medicion As String
    Public modelo As String
    Public hdrManufacturer As String
    Public hdrDescription As String
    Public hdrColors As String
    Public hdrMounting As String
    Public hdrWebSite As String
    Public hdrMeasContact As String
    Public hdrMeasEmail As String
    Public hdrMeasDate As String
    Public hdrTextFileDate As String
    Public hdrBinFileDate As String
    Public hdrMeasNote As String
    Public hdrMeasEnv As String
    Public hdrLspType As Integer
    'MAS TARDE SON VARIOS
    Public hdrTypeInfo As String
    Public hdrSensitivityInfo As String
    Public hdrImpedanceInfo As String
    Public hdrTotMaxInInfo As String
    Public hdrAxialSpectrumInfo_19 As String
    ' AQUI SEGUIRIAN MAS SI SE DESEARAN

    Public indice_de_frecuencia_minima As Integer
    Public indice_de_frecuencia_maxima As Integer
    Public sensibilidad_autorizada As Boolean

End Class
