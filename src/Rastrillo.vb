''' <summary>
''' Sends the operating system name, version, service pack, program version, user name and start
''' time to a server on a background worker, then keeps the server's reply. The constructor sets up
''' the worker and gathers this information. enviarDatos resolves the address and starts the worker.
''' DoWork posts the form and returns the response body, which RunWorkerCompleted stores. Callers
''' poll estadoDeOperacion for the status and the last reply; these fields are written on the
''' worker's side and read without any locking.
''' </summary>
Public Class Rastrillo

    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind DoWork and RunWorkerCompleted to this worker.
    ''' </summary>
    Dim WithEvents hiloRastrillo As System.ComponentModel.BackgroundWorker
    Private URL As String
    Private OS_NAME As String
    Private OS_VERSION As String
    Private OS_SERVICEPACK As String
    Private USER_NAME As String
    Private inicio_sesion As Date
    Private conector As System.Net.WebRequest
    Private info_obtenida As Boolean = False
    ''' <summary>
    ''' Stays 0 until a request ends, then becomes 1 after a post whose body was read fully, or -1
    ''' after a WebException or a worker error.
    ''' </summary>
    Private estado_de_operacion As Integer = 0
    Private respuesta_de_servidor As String = ""


    Public Sub New()
        configurarHilo()
        obtenerInformacion()
    End Sub

    ''' <summary>
    ''' Método que se ejecuta en un hilo aparte, realizando la conexión al servidor
    ''' y la descarga de los datos.
    ''' </summary>
    Public Sub hiloRastrillo_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles hiloRastrillo.DoWork
        If Not info_obtenida Then obtenerInformacion()

        ' Joins the OS name, version, service pack and Config.version with single spaces.
        Dim post As String = OS_NAME + " " + OS_VERSION + " " + OS_SERVICEPACK + " " + Config.version
        ' The user and os fields are escaped with EscapeDataString, while the date goes in exactly
        ' as inicio_sesion.ToString formats it in the current culture.
        Dim postData As String = "key=APP_KEY_PLACEHOLDER&date=" + inicio_sesion.ToString + "&user=" + System.Uri.EscapeDataString(USER_NAME) + "&os=" + System.Uri.EscapeDataString(post)
        Dim byteData() As Byte = System.Text.Encoding.UTF8.GetBytes(postData)
        Dim respuestaServidor As String = ""
        Dim response As System.Net.WebResponse = Nothing

        System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12

        Try
            conector = System.Net.WebRequest.Create(URL)
            CType(conector, System.Net.HttpWebRequest).UserAgent = "Mozilla/5.0"
            conector.Method = "POST"
            conector.ContentType = "application/x-www-form-urlencoded"
            ' This is the UTF-8 byte count, which can be larger than the character count when the
            ' text holds non-ASCII letters.
            conector.ContentLength = byteData.Length

            Dim postStream As System.IO.Stream
            postStream = conector.GetRequestStream()
            postStream.Write(byteData, 0, byteData.Length)
            postStream.Close()

            ' Connection failures and error HTTP statuses raise WebException here. Other exception
            ' types leave DoWork and reach RunWorkerCompleted as e.Error.
            response = conector.GetResponse
            postStream = response.GetResponseStream
            Dim Leer As New System.IO.StreamReader(postStream)
            respuestaServidor = Leer.ReadToEnd
            Leer.Close()

            postStream.Close()
            estado_de_operacion = 1
        Catch ex As System.Net.WebException
            estado_de_operacion = -1
            ' On failure the result stays the empty string, and closing the error response
            ' releases its connection.
            If ex.Response IsNot Nothing Then ex.Response.Close()
        Finally
            If response IsNot Nothing Then response.Close()
        End Try

        e.Result = respuestaServidor
    End Sub

    ''' <summary>
    ''' Método que se invoca cuando se completa la descarga
    ''' </summary>
    Public Sub hiloRastrillo_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles hiloRastrillo.RunWorkerCompleted
        If Not (e.Error Is Nothing) Then
            estado_de_operacion = -1
            respuesta_de_servidor = ""
        ElseIf e.Cancelled Then

        Else
            ' e.Result is an Object, and it is converted to String on assignment.
            respuesta_de_servidor = e.Result
        End If
    End Sub

    Private Sub obtenerInformacion()
        OS_NAME = My.Computer.Info.OSFullName
        OS_VERSION = My.Computer.Info.OSVersion
        OS_SERVICEPACK = System.Environment.OSVersion.ServicePack
        USER_NAME = System.Environment.UserName
        ' Records the moment the information was gathered, which is normally when the object was
        ' constructed.
        inicio_sesion = Date.Now
        info_obtenida = True
    End Sub

    Private Sub configurarHilo()
        hiloRastrillo = New System.ComponentModel.BackgroundWorker
        hiloRastrillo.WorkerSupportsCancellation = True
    End Sub

    ''' <summary>
    ''' Hace una llamada asíncrona para descargar los datos, la respuesta
    ''' se puede obtener llamando al método estadoDeOperacion.
    ''' </summary>
    Public Sub enviarDatos(ByVal URLenvio As String)
        System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        URL = Config.direccionDeServidor(URLenvio)
        ' While a send is still running, the call starts nothing, and the status and reply keep
        ' describing the earlier request.
        If Not hiloRastrillo.IsBusy Then
            hiloRastrillo.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Devuelve la respuesta de la última llamada completada a la descarga de
    ''' datos.
    ''' </summary>
    Public Function estadoDeOperacion(ByRef estado As Integer) As String
        ' Returns at once without waiting for the worker, so until the first request completes it
        ' reports 0 and an empty reply.
        estado = estado_de_operacion
        Return respuesta_de_servidor
    End Function
End Class
