' Runs the stand-in update/report server on 127.0.0.1 until the process is ended.
' Usage: UpdateServer.exe PORT "VERSION LINE" [NEWS FILE]
Module Programa
    Sub Main(ByVal args As String())
        Dim novedades As String = ""
        If args.Length > 2 Then
            novedades = IO.File.ReadAllText(args(2))
        End If
        Dim servidor As New ServidorDeActualizaciones(CInt(args(0)), args(1), novedades)
        servidor.iniciar()
        Console.WriteLine("listening on http://127.0.0.1:" & args(0) & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
