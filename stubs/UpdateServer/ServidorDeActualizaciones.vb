' Stand-in for the update and usage-report servers that Config.revisaVersion and
' Rastrillo.enviarDatos call: it serves a version file (version_win.txt) and a news file
' (news.txt) and records every report POSTed to it. Loopback only.
Imports System.Net

Public Class ServidorDeActualizaciones

    Private escucha As New HttpListener
    Private reportes As New List(Of String)
    Public version As String
    Public novedades As String

    Public Sub New(ByVal puerto As Integer, ByVal version As String, ByVal novedades As String)
        Me.version = version
        Me.novedades = novedades
        escucha.Prefixes.Add("http://127.0.0.1:" & puerto & "/")
    End Sub

    Public Sub iniciar()
        escucha.Start()
        Dim hilo As New Threading.Thread(AddressOf atender)
        hilo.IsBackground = True
        hilo.Start()
    End Sub

    Public Sub detener()
        escucha.Close()
    End Sub

    Public Function reportesRecibidos() As String()
        SyncLock reportes
            Return reportes.ToArray()
        End SyncLock
    End Function

    Private Sub atender()
        While escucha.IsListening
            Dim contexto As HttpListenerContext
            Try
                contexto = escucha.GetContext()
            Catch ex As Exception
                Return
            End Try
            Dim ruta As String = contexto.Request.Url.AbsolutePath
            Dim texto As String = Nothing
            If contexto.Request.HttpMethod = "POST" Then
                Dim lector As New IO.StreamReader(contexto.Request.InputStream)
                texto = lector.ReadToEnd()
                SyncLock reportes
                    reportes.Add(texto)
                End SyncLock
                Console.WriteLine("report " & ruta & ": " & texto)
                texto = "OK"
            ElseIf ruta.EndsWith("/version_win.txt") Then
                texto = version
            ElseIf ruta.EndsWith("/news.txt") Then
                texto = novedades
            Else
                contexto.Response.StatusCode = 404
                texto = ""
            End If
            Dim bytes() As Byte = Text.Encoding.UTF8.GetBytes(texto)
            contexto.Response.ContentLength64 = bytes.Length
            contexto.Response.OutputStream.Write(bytes, 0, bytes.Length)
            contexto.Response.Close()
        End While
    End Sub
End Class
