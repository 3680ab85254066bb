' Adds one speaker model to the shared table, sets its ratings, loads its data from a text
' resource, then patches one pattern band and the face count.
Imports System.Math
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Drawing2D
Imports System.Net.Sockets
Imports System.Security.Cryptography
Partial Public Class Models
    ' Global numero_de_modelos_speaker
    Private Shared Sub sbh10()
        Dim modelNo As Integer, i As Integer, j As Integer
        Dim ptr As Model
        Dim wir As Wireframe
        ' Incrementing first gives the new model the next free slot.
        numero_de_modelos_speaker += 1
        modelNo = numero_de_modelos_speaker
        speakerModel(modelNo) = New Model("SBH10")

        speakerModel(modelNo).setPesoKg(factorLibrasKg * 100.0)
        speakerModel(modelNo).setPowerRating(1300.0)
        speakerModel(modelNo).setMaxSpl(136.8)
        ' Net SPL is 136.8 + 2 = 138.8.
        speakerModel(modelNo).setMaxSpl(speakerModel(modelNo).getMaxSpl + 2)
        ptr = speakerModel(modelNo)
        wir = speakerModel(modelNo).forma
        Dim reader As New IO.StringReader(My.Resources._14f23_Jalmeto_Sound_Labs_SBH10_v2_0_CF2)
        lee_txt_y_cargalo_a_modelo_caja_numero(reader, modelNo)
        reader.Close()
        ' Runs after loading, so the 5000 Hz pattern overwrites the 3150 Hz band from the file.
        For i = 0 To 36
            For j = 0 To 72
                ptr.patron(get_numero_de_frecuencia_iso(3150.0), i, j) = ptr.patron(get_numero_de_frecuencia_iso(5000.0), i, j)
            Next
        Next
        wir.numero_de_caras = 7
    End Sub
    ' End Global numero_de_modelos_speaker
End Class
