Imports System.IO
Imports System.Net
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json

''' <summary>
''' Wraps the endpoints of a remote HTTP server as one module of functions. Each function builds a
''' URL from a shared base address, fixed path segments and its arguments, sends the request and
''' hands back the reply. Most GET helpers read the whole body and deserialize it with
''' JavaScriptSerializer into a late-bound object graph; on any exception they show a message box
''' and return Nothing. Some helpers return the raw body text instead, and the POST helpers write a
''' byte body first and let exceptions reach the caller. The base address is read from application
''' settings once, and every GET helper reuses the Request and Response fields, so each call
''' replaces what the previous one left there. Several URLs also take the current user's ids from
''' login at the moment of the call.
''' </summary>
Module ApiService
    ''' <summary>
    ''' Every GET helper assigns a fresh HttpWebRequest to this shared field before sending, so it
    ''' only ever holds the most recent request made by one of them. The POST helpers build a local
    ''' request instead and leave this field untouched.
    ''' </summary>
    Dim Request As HttpWebRequest
    ''' <summary>
    ''' Set by the last GET helper whose GetResponse call succeeded. It is not cleared when a later
    ''' call fails, so after an exception it still refers to an earlier response, or is Nothing if
    ''' no GET helper has completed yet.
    ''' </summary>
    Dim Response As HttpWebResponse

    ''' <summary>
    ''' Module field initializers run once, when the module is first used. The host read from
    ''' settings here is therefore fixed for the rest of the run, and changing the setting later
    ''' does not change servidor.
    ''' </summary>
    Dim server As String = My.Settings.servidor
    ''' <summary>
    ''' Read from settings in the same one-time way. Only verificarUsuario and userIn append it to
    ''' their URLs, where it is always the last path segment. getTicketSerial has a parameter with
    ''' the same name that hides this field inside that function.
    ''' </summary>
    Dim serial As String = My.Settings.basedatos
    ''' <summary>
    ''' Appended directly after the host with no separator of its own, so any value placed here must
    ''' start with its own "/" to form a valid path.
    ''' </summary>
    Dim carpeta As String = ""
    Dim servidor As String = "http://" + server + carpeta

    ''' <summary>
    ''' Sends GET "/users/verificar/{serial}" using the module's settings serial and returns the
    ''' deserialized reply. As in the other GET helpers, a non-success HTTP status makes GetResponse
    ''' throw a WebException. The Catch shows that message and yields Nothing, so callers must test
    ''' the result for Nothing before indexing into it.
    ''' </summary>
    Public Function verificarUsuario()
        Dim uriget As String = servidor + "/users/verificar/" + serial
        ' The Uri is built outside the Try here and in every helper that has one. An address the
        ' Uri parser rejects, such as an invalid host setting, therefore raises UriFormatException
        ' to the caller instead of showing the message box.
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            ' Blocks until the response headers arrive. No Timeout is set, so the HttpWebRequest
            ' default of 100 seconds applies, and a timeout surfaces as a WebException caught
            ' below.
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            ' Reads the entire body into one string before parsing. StreamReader decodes it as
            ' UTF-8 unless the body starts with a byte order mark for another encoding.
            Dim Result = Reader.ReadToEnd()
            ' Deserialize(Of Object) applies no schema: a JSON object becomes a Dictionary(Of
            ' String, Object) keyed by property name. A body that is not valid JSON throws here,
            ' and the Catch turns that into the message box and a Nothing result.
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            ' Shows ex.Message unchanged in a modal box titled "Mensaje del Sistema", so the
            ' calling thread waits here until the user closes it.
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/login/entrar/{user}/{pass}/{serial}" and returns the deserialized reply, or
    ''' Nothing after showing the error.
    ''' </summary>
    Public Function userIn(ByVal user As String, ByVal pass As String)
        ' Each value is escaped, so that a "/", "?" or "#" in it stays inside its own segment.
        Dim uriget As String = servidor + "/login/entrar/" + Uri.EscapeDataString(user) + "/" + Uri.EscapeDataString(pass) + "/" + serial
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/tasa/get/{user}" for a numeric user id and returns the parsed reply. The integer
    ''' is rendered with ToString, so 42 becomes ".../tasa/get/42".
    ''' </summary>
    Public Function getTasa(ByVal user As Integer)
        Dim uriget As String = servidor + "/tasa/get/" + user.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/loterias/getAll" with no argument and returns the parsed list, or Nothing after
    ''' a shown error.
    ''' </summary>
    Public Function getLoterias()
        Dim uriget As String = servidor + "/loterias/getAll"
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/loterias/getActivas/". The path keeps its trailing slash exactly as written,
    ''' unlike getLoterias, so changing either form changes the path the server receives.
    ''' </summary>
    Public Function getLoteriasActivas()
        Dim uriget As String = servidor + "/loterias/getActivas/"
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/loterias/getLoteria/{id}" for one loteria; for example, getLoteria(5) requests
    ''' ".../loterias/getLoteria/5".
    ''' </summary>
    Public Function getLoteria(ByVal id As Integer)
        Dim uriget As String = servidor + "/loterias/getLoteria/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/sorteos/getSorteo/{id}" for a single sorteo record, with the same
    ''' Nothing-on-error contract as the other parsed GET helpers.
    ''' </summary>
    Public Function getSorteo(ByVal id As Integer)
        Dim uriget As String = servidor + "/sorteos/getSorteo/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/sorteos/getAll/{idlot}", so the list is scoped by the loteria id passed in
    ''' rather than returned for all loterias.
    ''' </summary>
    Public Function getSorteos(ByVal idlot As Integer)
        Dim uriget As String = servidor + "/sorteos/getAll/" + idlot.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Overload that requests the signo list for one loteria, "/signo/getAll/{idlot}". Visual Basic
    ''' picks this version when one Integer argument is given and the parameterless one otherwise.
    ''' </summary>
    Public Function getSignos(ByVal idlot As Integer)
        Dim uriget As String = servidor + "/signo/getAll/" + idlot.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/configuracion/getConfig/" with no argument and returns the parsed configuration
    ''' object, or Nothing after a shown error.
    ''' </summary>
    Public Function getConfiguracion()
        Dim uriget As String = servidor + "/configuracion/getConfig/"
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/animalitos/getAnimalito/{id}" for a single animalito record.
    ''' </summary>
    Public Function getAnimalito(ByVal id As Integer)
        Dim uriget As String = servidor + "/animalitos/getAnimalito/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/animalitos/getAll/{idlot}" for the animalitos of one loteria. The parsed result
    ''' shares the shape and failure contract of the other list helpers.
    ''' </summary>
    Public Function getAnimalitos(ByVal idlot As Integer)
        Dim uriget As String = servidor + "/animalitos/getAll/" + idlot.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' accion is inserted unescaped as the segment after "/animalitos/", so the caller chooses the
    ''' endpoint; accion "x" with idlot 3 requests "/animalitos/x/3". The raw reply text is returned
    ''' without parsing. On failure the error is shown and the literal "error" is returned, so a
    ''' reply body that is itself "error" cannot be told apart from a failure.
    ''' </summary>
    Public Function generarAutomatico(ByVal idlot As Integer, ByVal accion As String) As String
        Dim uriget As String = servidor + "/animalitos/" + accion + "/" + idlot.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            ' Returned as plain text, so a reply that is not JSON still reaches the caller instead
            ' of failing inside this function.
            Return Result
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return "error"
        End Try
    End Function
    ''' <summary>
    ''' Sends GET "/perfil/getAll/" and returns the parsed list of perfil records.
    ''' </summary>
    Public Function getPerfiles()
        Dim uriget As String = servidor + "/perfil/getAll/"
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Requests the same URL as getUsuario and returns the same result. The id is declared ByRef
    ''' but never assigned here, so the caller's variable is left unchanged; a literal or expression
    ''' argument is also accepted, because Visual Basic passes it through a temporary.
    ''' </summary>
    Public Function getUsuarios(ByRef id As Integer)
        Dim uriget As String = servidor + "/users/getUser/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/users/getUser/{id}" for one user and returns the parsed record, or Nothing after
    ''' a shown error.
    ''' </summary>
    Public Function getUsuario(ByVal id As Integer)
        Dim uriget As String = servidor + "/users/getUser/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends a body to servidor/{tabla}/{accion} with the caller's content type and HTTP method,
    ''' and returns the raw reply text. There is no Try, so WebException for an error status,
    ''' network failures and IO errors all propagate to the caller without a message box.
    ''' </summary>
    Public Function SendRequest(ByVal tabla As String, ByVal jsonDataBytes() As Byte, ByVal contentType As String, ByVal method As String, ByVal accion As String) As String
        Dim URI As String = servidor + "/" + tabla + "/" + accion
        Dim myUri As New Uri(URI)
        ' Uses a local request rather than the shared Request field, so calls to this function
        ' neither read nor disturb the state the GET helpers leave behind.
        Dim myWebRequest As HttpWebRequest = CType(WebRequest.Create(myUri), HttpWebRequest)
        ' Must be set before GetRequestStream and must match the bytes written below;
        ' HttpWebRequest rejects changes to it once the stream is open. A Nothing array fails here
        ' with NullReferenceException, while an empty array sends a zero-length body.
        myWebRequest.ContentLength = jsonDataBytes.Length
        myWebRequest.ContentType = contentType
        ' The method must be one that carries a body, such as POST or PUT; with GET or HEAD,
        ' GetRequestStream throws ProtocolViolationException.
        myWebRequest.Method = method
        Using stream = myWebRequest.GetRequestStream()
            ' The whole array is written in a single call, so the byte count always equals the
            ' ContentLength set above.
            stream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
            ' Closing the request stream completes the body before GetResponse is called on the
            ' same request. The Using block then disposes the already closed stream with no
            ' further effect.
            stream.Close()
            ' GetResponse is called inside the request-stream Using, and only its response stream
            ' is disposed, through the nested Using blocks.
            Using reader = myWebRequest.GetResponse().GetResponseStream()
                Using sr As New StreamReader(reader)
                    ' Return values are returned by the web server 
                    ' in the StreamReader 
                    Return sr.ReadToEnd()
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Same as SendRequest, except the URL gets two more segments read from login at call time,
    ''' idUsuario then idUserAdmin. For example, tabla "t", accion "a" and ids 7 and 2 give
    ''' servidor/t/a/7/2.
    ''' </summary>
    Public Function SendRequestCupo(ByVal tabla As String, ByVal jsonDataBytes() As Byte, ByVal contentType As String, ByVal method As String, ByVal accion As String) As String
        Dim URI As String = servidor + "/" + tabla + "/" + accion + "/" + login.idUsuario + "/" + login.idUserAdmin
        Dim myUri As New Uri(URI)
        Dim myWebRequest As HttpWebRequest = CType(WebRequest.Create(myUri), HttpWebRequest)
        myWebRequest.ContentLength = jsonDataBytes.Length
        myWebRequest.ContentType = contentType
        myWebRequest.Method = method
        Using stream = myWebRequest.GetRequestStream()
            stream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
            stream.Close()
            Using reader = myWebRequest.GetResponse().GetResponseStream()
                Using sr As New StreamReader(reader)
                    ' Return values are returned by the web server 
                    ' in the StreamReader 
                    Return sr.ReadToEnd()
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns the raw text of GET "/configuracion/hora/". Unlike most helpers it shows no message
    ''' box on failure and just returns the literal "error", so the caller must check for that
    ''' string before using the value.
    ''' </summary>
    Public Function getHora() As String
        Dim uriget As String = servidor + "/configuracion/hora/"
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Return Result
        Catch ex As Exception
            Return "error"
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/loterias/getLoteriasAnimalitos/{id}". The ByRef id is only read, never assigned,
    ''' so the caller's variable is unchanged.
    ''' </summary>
    Public Function getLoteriasAnimalitos(ByRef id As Integer)
        Dim uriget As String = servidor + "/loterias/getLoteriasAnimalitos/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same request shape as getLoteriasAnimalitos but on the "getLoteriasAnimalitosTripleta" path;
    ''' the ByRef id is likewise only read.
    ''' </summary>
    Public Function getLoteriasAnimalitosTripleta(ByRef id As Integer)
        Dim uriget As String = servidor + "/loterias/getLoteriasAnimalitosTripleta/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/loterias/getLoteriasTriples/{id}" with the same ByRef-but-unmodified id and the
    ''' same Nothing-on-error contract.
    ''' </summary>
    Public Function getLoteriasTriples(ByRef id As Integer)
        Dim uriget As String = servidor + "/loterias/getLoteriasTriples/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' user is inserted as-is as the last path segment, so the caller must pass a value with no
    ''' "/", "?" or "#"; otherwise it would spill into extra segments or a query string.
    ''' </summary>
    Public Function getLoteriasActivasByUser(ByVal user As String)
        Dim uriget As String = servidor + "/loterias/getActivasByUser/" + user
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Path order is idlot then user, for example "/sorteos/getActivos/2/{user}". The user string
    ''' is inserted unescaped, with the same restriction as in getLoteriasActivasByUser.
    ''' </summary>
    Public Function getSorteosActivos(ByVal idlot As Integer, ByVal user As String)
        Dim uriget As String = servidor + "/sorteos/getActivos/" + idlot.ToString + "/" + user
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/tickets/ultimoTicket/{id}" and returns the parsed ticket data, or Nothing after
    ''' a shown error.
    ''' </summary>
    Public Function getUltimoTicket(ByVal id As Integer)
        Dim uriget As String = servidor + "/tickets/ultimoTicket/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/parametros/get/{id}" and returns the parsed parametros.
    ''' </summary>
    Public Function getParametros(ByVal id As Integer)
        Dim uriget As String = servidor + "/parametros/get/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends exactly the same request as getParametros and returns the same parsed object; nothing
    ''' here makes the result more list-like.
    ''' </summary>
    Public Function getParametrosList(ByVal id As Integer)
        Dim uriget As String = servidor + "/parametros/get/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Parameterless overload requesting "/signo/getAll/" with a trailing slash and no loteria id,
    ''' unlike the overload that takes idlot.
    ''' </summary>
    Public Function getSignos()
        Dim uriget As String = servidor + "/signo/getAll/"
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' numero is passed as a string and inserted unchanged, so leading zeros survive; idlot 4 with
    ''' numero "00" requests ".../getAnimalitoGame/4/00", which would collapse to "0" if it were an
    ''' Integer.
    ''' </summary>
    Public Function getAnimalitoGame(ByVal idlot As Integer, ByVal numero As String)
        Dim uriget As String = servidor + "/animalitos/getAnimalitoGame/" + idlot.ToString + "/" + numero
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Picks one of two endpoints by signo, and passes fecha unescaped, so fecha must contain no
    ''' "/", "?" or "#" and must be in the form the server expects.
    ''' </summary>
    Public Function cupos(ByVal animalito As Integer, ByVal fecha As String, ByVal sorteo As Integer, ByVal signo As Integer, ByVal loteria As Integer)
        ' Starts empty and is always replaced by one of the branches below before the Uri is
        ' built.
        Dim uriget As String = ""
        ' A signo of 0 means no signo segment is sent. For example, (10, d, 3, 5, 2) requests
        ' ".../cuposSigno/10/d/3/5/2", while (10, d, 3, 0, 2) requests ".../cupos/10/d/3/2".
        If signo <> 0 Then
            uriget = servidor + "/detalle_tickets/cuposSigno/" + animalito.ToString + "/" + fecha + "/" + sorteo.ToString + "/" + signo.ToString + "/" + loteria.ToString
        Else
            uriget = servidor + "/detalle_tickets/cupos/" + animalito.ToString + "/" + fecha + "/" + sorteo.ToString + "/" + loteria.ToString
        End If

        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the raw reply text of "/tickets/maxTicket/{id}" without parsing. On failure it shows
    ''' the error and returns Nothing, not "error" as generarAutomatico and getHora do.
    ''' </summary>
    Public Function maxTicket(ByVal id As Integer) As String
        Dim uriget As String = servidor + "/tickets/maxTicket/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Return Result
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' POSTs the body to the server root, servidor plus "/", with a fixed POST method and the
    ''' caller's content type, and returns the reply text. Like SendRequest it has no Try, so every
    ''' failure reaches the caller as an exception.
    ''' </summary>
    Public Function ticket(ByVal jsonDataBytes() As Byte, ByVal contentType As String) As String
        Dim URI As String = servidor + "/"
        Dim myUri As New Uri(URI)
        Dim myWebRequest As HttpWebRequest = CType(WebRequest.Create(myUri), HttpWebRequest)
        myWebRequest.ContentLength = jsonDataBytes.Length
        myWebRequest.ContentType = contentType
        myWebRequest.Method = "POST"
        Using stream = myWebRequest.GetRequestStream()
            stream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
            stream.Close()
            Using reader = myWebRequest.GetResponse().GetResponseStream()
                Using sr As New StreamReader(reader)
                    ' Return values are returned by the web server 
                    ' in the StreamReader 
                    Return sr.ReadToEnd()
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' tripleta defaults to 0 and is always sent as a segment; getTicket(12) requests
    ''' "/tickets/imprimir/12/0" and getTicket(12, 1) requests "/tickets/imprimir/12/1".
    ''' </summary>
    Public Function getTicket(ByVal id As Integer, Optional tripleta As Integer = 0)
        Dim uriget As String = servidor + "/tickets/imprimir/" + id.ToString + "/" + tripleta.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Appends login.idUsuario, read at call time, after the ticket number, so the same number can
    ''' yield different results for different logged-in users.
    ''' </summary>
    Public Function getTicketTraer(ByVal num As Integer)
        Dim uriget As String = servidor + "/tickets/getTicket/" + num.ToString + "/" + login.idUsuario.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/tickets/traerTicket/{id}" and returns the parsed ticket, or Nothing after a
    ''' shown error.
    ''' </summary>
    Public Function getTicketTraerDetalle(ByVal id As Integer)
        Dim uriget As String = servidor + "/tickets/traerTicket/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/tickets/detalleTicket/{id}" for the detail lines of one ticket.
    ''' </summary>
    Public Function getDetalleTicket(ByVal id As Integer)
        Dim uriget As String = servidor + "/tickets/detalleTicket/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The Integer parameter serial hides the module's settings serial inside this function, so the
    ''' URL carries the caller's number, for example ".../getTicketSerial/1001".
    ''' </summary>
    Public Function getTicketSerial(ByVal serial As Integer)
        Dim uriget As String = servidor + "/tickets/getTicketSerial/" + serial.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Path order is id, idlot, the current login.idUsuario, then tripleta, which defaults to 0.
    ''' For example, getCopiaTicket(8, 3) with user 5 requests "/tickets/copiaTicket/8/3/5/0".
    ''' </summary>
    Public Function getCopiaTicket(ByVal id As Integer, ByVal idlot As Integer, Optional tripleta As Integer = 0)
        Dim uriget As String = servidor + "/tickets/copiaTicket/" + id.ToString + "/" + idlot.ToString + "/" + login.idUsuario.ToString + "/" + tripleta.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Sends ticket number, fecha and the current login.idUsuario in that order. fecha is inserted
    ''' unescaped, so it must not contain "/", "?" or "#".
    ''' </summary>
    Public Function getTicketAnular(ByVal num As Integer, ByVal fecha As String)
        Dim uriget As String = servidor + "/tickets/getTicketAnular/" + num.ToString + "/" + fecha.ToString + "/" + login.idUsuario.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Like getTicketAnular but with sorteo inserted as a string between fecha and the user id, for
    ''' example ".../getTicketAnularDetalle/{num}/{fecha}/{sorteo}/{user}".
    ''' </summary>
    Public Function getTicketAnularDetalle(ByVal num As Integer, ByVal fecha As String, ByVal sorteo As String)
        Dim uriget As String = servidor + "/tickets/getTicketAnularDetalle/" + num.ToString + "/" + fecha.ToString + "/" + sorteo + "/" + login.idUsuario.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Has no Try, so a bad status, a network error or a read failure reaches the caller as an
    ''' exception and no message box is shown. On success it returns the raw reply text of
    ''' "/tickets/anularTicket/{id}".
    ''' </summary>
    Public Function anularTicket(ByVal id As Integer) As String
        Dim uriget As String = servidor + "/tickets/anularTicket/" + id.ToString
        Dim urlget As New Uri(uriget)
        Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
        Request.Method = "GET"
        Response = DirectCast(Request.GetResponse(), HttpWebResponse)
        Dim Reader = New StreamReader(Response.GetResponseStream())
        Dim Result = Reader.ReadToEnd()
        Return Result
    End Function

    ''' <summary>
    ''' Same no-Try, raw-text contract as anularTicket, with sorteo sent as a second numeric segment
    ''' after the ticket id.
    ''' </summary>
    Public Function anularDetalleTicket(ByVal id As Integer, ByVal sorteo As Integer) As String
        Dim uriget As String = servidor + "/tickets/anularDetalleTicket/" + id.ToString + "/" + sorteo.ToString
        Dim urlget As New Uri(uriget)
        Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
        Request.Method = "GET"
        Response = DirectCast(Request.GetResponse(), HttpWebResponse)
        Dim Reader = New StreamReader(Response.GetResponseStream())
        Dim Result = Reader.ReadToEnd()
        Return Result
    End Function

    ''' <summary>
    ''' Sends GET "/tickets/getAnularDetalle/{id}" and returns the parsed reply, or Nothing after a
    ''' shown error.
    ''' </summary>
    Public Function getAnularDetalle(ByVal id As Integer)
        Dim uriget As String = servidor + "/tickets/getAnularDetalle/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Path is idlot then fecha. fecha is inserted unescaped, so its format must suit the server
    ''' and contain no "/", "?" or "#".
    ''' </summary>
    Public Function getResultados(ByVal idlot As Integer, ByVal fecha As String)
        Dim uriget As String = servidor + "/resultados/getResultados/" + idlot.ToString + "/" + fecha
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/resultados/getResultado/{id}" for a single resultado record.
    ''' </summary>
    Public Function getResultado(ByVal id As Integer)
        Dim uriget As String = servidor + "/resultados/getResultado/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends GET "/resultados/eliminar/{id}" and returns the raw reply text without parsing.
    ''' Because the function has no declared return type it returns Object, which is Nothing after a
    ''' shown error.
    ''' </summary>
    Public Function reversarResultado(ByVal id As Integer)
        Dim uriget As String = servidor + "/resultados/eliminar/" + id.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Return Result
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends idlot, fecha and sorteo in that order and returns the raw text reply, or Nothing after
    ''' a shown error; callers compare that text themselves rather than receive a parsed object.
    ''' </summary>
    Public Function verificarResultado(ByVal idlot As Integer, ByVal fecha As String, ByVal sorteo As Integer)
        Dim uriget As String = servidor + "/resultados/verificarResultado/" + idlot.ToString + "/" + fecha + "/" + sorteo.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Return Result
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' POSTs the body to the fixed path "/resultados/addResultado" and returns the reply text.
    ''' Exceptions propagate to the caller exactly as in SendRequest.
    ''' </summary>
    Public Function addResultados(ByVal jsonDataBytes() As Byte, ByVal contentType As String) As String
        Dim URI As String = servidor + "/resultados/addResultado"
        Dim myUri As New Uri(URI)
        Dim myWebRequest As HttpWebRequest = CType(WebRequest.Create(myUri), HttpWebRequest)
        myWebRequest.ContentLength = jsonDataBytes.Length
        myWebRequest.ContentType = contentType
        myWebRequest.Method = "POST"
        Using stream = myWebRequest.GetRequestStream()
            stream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
            stream.Close()
            Using reader = myWebRequest.GetResponse().GetResponseStream()
                Using sr As New StreamReader(reader)
                    ' Return values are returned by the web server 
                    ' in the StreamReader 
                    Return sr.ReadToEnd()
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Same as addResultados but posts to "/resultados/addResultadosigno"; the caller supplies the
    ''' bytes and content type, and nothing here encodes them.
    ''' </summary>
    Public Function addResultadosSignos(ByVal jsonDataBytes() As Byte, ByVal contentType As String) As String
        Dim URI As String = servidor + "/resultados/addResultadosigno"
        Dim myUri As New Uri(URI)
        Dim myWebRequest As HttpWebRequest = CType(WebRequest.Create(myUri), HttpWebRequest)
        myWebRequest.ContentLength = jsonDataBytes.Length
        myWebRequest.ContentType = contentType
        myWebRequest.Method = "POST"
        Using stream = myWebRequest.GetRequestStream()
            stream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
            stream.Close()
            Using reader = myWebRequest.GetResponse().GetResponseStream()
                Using sr As New StreamReader(reader)
                    ' Return values are returned by the web server 
                    ' in the StreamReader 
                    Return sr.ReadToEnd()
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The report helpers from here on share one URL pattern, path then loteria, sorteo, fecha and
    ''' the current login.idUsuario. For example, loteria 2, sorteo 7 and user 5 give
    ''' "/reportes/ticketsVendidos/2/7/{fecha}/5". Calling ToString on a String returns the same
    ''' text, so fecha goes out unescaped.
    ''' </summary>
    Public Function rptTicketsVendidos(ByVal loteria As Integer, ByVal sorteo As Integer, ByVal fecha As String)
        Dim uriget As String = servidor + "/reportes/ticketsVendidos/" + loteria.ToString + "/" + sorteo.ToString + "/" + fecha.ToString() + "/" + login.idUsuario
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same report pattern as rptTicketsVendidos on the "ventasAnimalitos" path; the user id is
    ''' read from login at call time.
    ''' </summary>
    Public Function rptVentasAnimalitos(ByVal loteria As Integer, ByVal sorteo As Integer, ByVal fecha As String)
        Dim uriget As String = servidor + "/reportes/ventasAnimalitos/" + loteria.ToString + "/" + sorteo.ToString + "/" + fecha.ToString() + "/" + login.idUsuario
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same report pattern on the "ticketsAnulados" path, returning the parsed reply or Nothing
    ''' after a shown error.
    ''' </summary>
    Public Function rptTicketsAnulados(ByVal loteria As Integer, ByVal sorteo As Integer, ByVal fecha As String)
        Dim uriget As String = servidor + "/reportes/ticketsAnulados/" + loteria.ToString + "/" + sorteo.ToString + "/" + fecha.ToString() + "/" + login.idUsuario
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same report pattern on the "ticketsGanadores" path, with identical argument order.
    ''' </summary>
    Public Function rptTicketsGanadores(ByVal loteria As Integer, ByVal sorteo As Integer, ByVal fecha As String)
        Dim uriget As String = servidor + "/reportes/ticketsGanadores/" + loteria.ToString + "/" + sorteo.ToString + "/" + fecha.ToString() + "/" + login.idUsuario
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same report pattern on the "ticketsPagados" path, with identical argument order.
    ''' </summary>
    Public Function rptTicketsPagados(ByVal loteria As Integer, ByVal sorteo As Integer, ByVal fecha As String)
        Dim uriget As String = servidor + "/reportes/ticketsPagados/" + loteria.ToString + "/" + sorteo.ToString + "/" + fecha.ToString() + "/" + login.idUsuario
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same report pattern on the "ticketsPendientes" path; the four segments follow the same
    ''' loteria, sorteo, fecha, user order.
    ''' </summary>
    Public Function rptTicketsPendientes(ByVal loteria As Integer, ByVal sorteo As Integer, ByVal fecha As String)
        Dim uriget As String = servidor + "/reportes/ticketsPendientes/" + loteria.ToString + "/" + sorteo.ToString + "/" + fecha.ToString() + "/" + login.idUsuario
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Sends GET "/tickets/pagar/{ticket}" and returns the parsed reply. A failure is shown and
    ''' yields Nothing, so a caller cannot tell from the result whether the server acted before the
    ''' error.
    ''' </summary>
    Public Function pagarTicket(ByVal ticket As Integer)
        Dim uriget As String = servidor + "/tickets/pagar/" + ticket.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends both dates unescaped, followed by the current login.idUsuario. Each date must
    ''' therefore contain no "/", "?" or "#"; otherwise it would split into extra segments and shift
    ''' the user id.
    ''' </summary>
    Public Function cuadre_caja(ByVal fecha_ini As String, ByVal fecha_fin As String)
        Dim uriget As String = servidor + "/reportes/cuadreCajaUser/" + fecha_ini + "/" + fecha_fin + "/" + login.idUsuario
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Path order is idUser then idLoteria, for example "/premios/getByUsersLoteria/5/2". The user
    ''' id comes from the argument here rather than from login.
    ''' </summary>
    Public Function getPremiosUserLoteria(ByVal idUser As Integer, ByVal idLoteria As Integer)
        Dim uriget As String = servidor + "/premios/getByUsersLoteria/" + idUser.ToString + "/" + idLoteria.ToString
        Dim urlget As New Uri(uriget)
        Try
            Request = DirectCast(WebRequest.Create(urlget), HttpWebRequest)
            Request.Method = "GET"
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
            Dim Reader = New StreamReader(Response.GetResponseStream())
            Dim Result = Reader.ReadToEnd()
            Dim resultDeserial = New JavaScriptSerializer().Deserialize(Of Object)(Result)
            Return resultDeserial
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
            Return Nothing
        End Try
    End Function
End Module
