' Stand-in for the backend HTTP API that src/ApiService.vb calls, which can't be had here. It
' serves only the endpoints the program's jobs call, on 127.0.0.1, and computes every answer
' from the MariaDB database with parameterized SQL.
'   mono PlayLotApi.exe [port] [connection string]
' PLAYLOT_API_PUERTO and PLAYLOT_BD may give them instead; PLAYLOT_HORA ("HH:mm") starts the
' server's clock at that time of today, so that tries and tests see the same open draws.
Imports System.IO
Imports System.Net
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Module Api
    Private conexion As String = "server=127.0.0.1;port=3306;database=playlot;user id=playlot;password=playlot;SslMode=None"
    Private desfase As TimeSpan = TimeSpan.Zero

    Sub Main(args As String())
        Dim puerto = If(args.Length > 0, args(0), If(Environment.GetEnvironmentVariable("PLAYLOT_API_PUERTO"), "8085"))
        conexion = If(args.Length > 1, args(1), If(Environment.GetEnvironmentVariable("PLAYLOT_BD"), conexion))
        Dim hora = Environment.GetEnvironmentVariable("PLAYLOT_HORA")
        If Not String.IsNullOrEmpty(hora) Then desfase = Date.Today.Add(TimeSpan.Parse(hora)) - Date.Now

        Dim escucha As New HttpListener
        escucha.Prefixes.Add("http://127.0.0.1:" & puerto & "/")
        escucha.Start()
        Console.WriteLine("API en http://127.0.0.1:" & puerto & "/")
        Do
            Atender(escucha.GetContext())
        Loop
    End Sub

    Function Ahora() As Date
        Return Date.Now + desfase
    End Function

    Sub Atender(ctx As HttpListenerContext)
        Dim texto As String
        Try
            ' The raw path, as sent: each segment is unescaped on its own, so a "/" or "?" escaped in a
            ' value stays inside it.
            Dim partes = ctx.Request.RawUrl.Split("?"c)(0).Substring(1).Split("/"c).Select(Function(p) Uri.UnescapeDataString(p)).ToArray()
            Dim cuerpo = New StreamReader(ctx.Request.InputStream).ReadToEnd()
            texto = Responder(partes, cuerpo)
            If texto Is Nothing Then
                ctx.Response.StatusCode = 404
                texto = "no existe: " & ctx.Request.Url.AbsolutePath
            End If
        Catch ex As Exception
            ctx.Response.StatusCode = 500
            texto = ex.Message
        End Try
        Console.WriteLine(ctx.Request.HttpMethod & " " & ctx.Request.Url.AbsolutePath & " " & ctx.Response.StatusCode)
        Dim bytes = Text.Encoding.UTF8.GetBytes(texto)
        ctx.Response.KeepAlive = False
        ctx.Response.ContentType = "application/json; charset=utf-8"
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.Close()
    End Sub

    ''' <summary>The answer's text for /tabla/accion/params..., or Nothing for an unknown endpoint.</summary>
    Function Responder(p As String(), cuerpo As String) As String
        Dim a = Function(i As Integer) If(i < p.Length, p(i), "")
        Select Case a(0) & "/" & a(1)
            Case "users/verificar"
                Return Json(Fila("SELECT id, name, email, perfil_id, users_id, serial FROM users WHERE serial = @p0 AND estatus = 1 LIMIT 1", a(2)))
            Case "login/entrar"
                Dim usuario = Fila("SELECT id, users_id, name, perfil_id, serial FROM users WHERE name = @p0 AND password = SHA1(@p1) AND @p1 <> '' AND estatus = 1", a(2), a(3))
                If usuario Is Nothing Then Return Json(New Dictionary(Of String, Object) From {{"msg", "false"}})
                usuario("msg") = "true"
                Return Json(usuario)
            Case "configuracion/hora"
                Return Ahora().ToString("yyyy-MM-dd HH:mm:ss")
            Case "configuracion/getConfig"
                Return Json(Fila("SELECT msg, imagen FROM configuracion LIMIT 1"))
            Case "tasa/get"
                Return Json(Fila("SELECT monto FROM tasa WHERE users_id = @p0 ORDER BY id DESC LIMIT 1", a(2)))
            Case "parametros/get"
                Return Json(Fila("SELECT * FROM parametros WHERE users_id = @p0 LIMIT 1", a(2)))
            Case "loterias/getActivasByUser"
                Return Json(Filas("SELECT l.* FROM loterias l JOIN users_loterias ul ON ul.loterias_id = l.id WHERE ul.users_id = @p0 AND l.estatus = 1 ORDER BY l.id", a(2)))
            Case "loterias/getLoteriasAnimalitos"
                Return Json(Filas("SELECT a.loterias_id, a.numero, a.nombre FROM animalitos a JOIN users_loterias ul ON ul.loterias_id = a.loterias_id WHERE ul.users_id = @p0 ORDER BY a.id", a(2)))
            Case "loterias/getAll"
                Return Json(Filas("SELECT * FROM loterias ORDER BY id"))
            Case "sorteos/getActivos"
                Return Json(Filas("SELECT * FROM sorteos WHERE loterias_id = @p0 AND estatus = 1 ORDER BY sorteo", a(2)))
            Case "sorteos/getAll"
                Return Json(Filas("SELECT * FROM sorteos WHERE loterias_id = @p0 ORDER BY sorteo", a(2)))
            Case "animalitos/getAll"
                Return Json(Filas("SELECT * FROM animalitos WHERE loterias_id = @p0 ORDER BY id", a(2)))
            Case "premios/getByUsersLoteria"
                Return Json(Fila("SELECT * FROM premios WHERE users_id = @p0 AND loterias_id = @p1", a(2), a(3)))
            Case "signo/getAll"
                Return Json(Filas("SELECT id, nombre FROM signo ORDER BY id"))
            Case "users/getUser"
                Return Json(Fila("SELECT id, name, email, perfil_id, estatus, users_id, serial FROM users WHERE id = @p0", a(2)))
            Case "perfil/getAll"
                Return Json(Filas("SELECT id, nombre FROM perfil ORDER BY id"))
            Case "tickets/verificarCupo", "tickets/verificarCupoTripleta"
                Return VerificarCupo(JsonConvert.DeserializeObject(Of List(Of Dictionary(Of String, Object)))(cuerpo), a(3), a(1) = "verificarCupoTripleta")
            Case "tickets/maxTicket"
                Return Fila("SELECT COALESCE(MAX(numero), 0) AS n FROM tickets WHERE users_id = @p0", a(2))("n").ToString()
            Case "tickets/save"
                Return Guardar(JArray.Parse(cuerpo))
            Case "tickets/imprimir"
                Return Json(Filas("SELECT t.numero AS ticket, t.serial, t.dolar, t.tasa, t.created_at, d.sorteos_id, d.monto, d.numeros, s.sorteo, s.mostrar, " &
                                  "l.nombre AS agencia, l.id AS lot, an.numero AS num, an.nombre AS nomb, si.nombre AS sig " & DETALLE &
                                  "WHERE t.id = @p0 ORDER BY d.loterias_id, d.sorteos_id, an.numero, d.id", a(2)))
            Case "tickets/getTicketSerial"
                Dim lineas = Filas("SELECT t.id AS ticket, t.estatus AS estatusTicket, d.estatus AS estatusDetalle, d.loterias_id, t.dolar, d.aproximacion, d.terminal, " &
                                   "t.tripleta, an.numero AS animalito, an.nombre AS nomAnimalito, l.nombre AS loteria, s.mostrar, d.monto, t.tasa, d.numeros " & DETALLE &
                                   "WHERE t.serial = @p0 ORDER BY d.id", a(2))
                Return Json(If(lineas.Count = 0, Nothing, lineas))
            Case "tickets/pagar"
                Return Json(New Dictionary(Of String, Object) From {{"msg", Pagar(a(2))}})
            Case "tickets/getTicket"
                Return Json(Fila("SELECT id, numero, total, estatus FROM tickets WHERE numero = @p0 AND users_id = @p1", a(2), a(3)))
            Case "tickets/traerTicket"
                Return Json(Filas("SELECT d.loterias_id, l.nombre AS loteria, CAST(an.numero AS UNSIGNED) AS animalito, COALESCE(an.numero, d.numeros) AS numero, " &
                                  "COALESCE(an.nombre, '') AS nombre, d.sorteos_id, s.sorteo, s.mostrar, d.monto, COALESCE(si.nombre, '') AS signo, d.signo_id, " &
                                  "d.aproximacion, d.terminal " & DETALLE & "WHERE t.id = @p0 ORDER BY d.id", a(2)))
            Case "tickets/detalleTicket"
                Return Json(Filas("SELECT d.loterias_id, l.nombre AS loteria, COALESCE(an.numero, d.numeros) AS numero, COALESCE(an.nombre, '') AS nombre, " &
                                  "s.mostrar, d.monto, d.estatus " & DETALLE & "WHERE t.id = @p0 ORDER BY d.id", a(2)))
            Case "tickets/getTicketAnular"
                Return Json(Fila("SELECT id, numero, total, estatus, serial FROM tickets WHERE numero = @p0 AND DATE(created_at) = @p1 AND users_id = @p2", a(2), a(3), a(4)))
            Case "tickets/anularTicket"
                Return AnularTicket(a(2))
            Case "reportes/ticketsAnulados"
                Return Reporte("SUM(d.monto)", "t.estatus = 0", a(2), a(3), a(4), a(5))
            Case "reportes/ticketsGanadores"
                Return Reporte("SUM(CASE WHEN d.estatus IN (2, 3) THEN d.monto * " & FACTOR & " ELSE 0 END)", "t.estatus IN (2, 3)", a(2), a(3), a(4), a(5))
        End Select
        Return Nothing
    End Function

    ''' <summary>The joins shared by the queries on a ticket's lines.</summary>
    Const DETALLE As String = "FROM tickets t JOIN detalle_tickets d ON d.tickets_id = t.id JOIN loterias l ON l.id = d.loterias_id " &
                              "JOIN sorteos s ON s.id = d.sorteos_id LEFT JOIN animalitos an ON an.id = d.animalitos_id LEFT JOIN signo si ON si.id = d.signo_id "

    ''' <summary>The prize factor of a line, from the seller's prize plan for its lottery (p).</summary>
    Const FACTOR As String = "(CASE WHEN t.tripleta = 1 THEN p.premio_tripleta WHEN d.aproximacion = 1 THEN p.monto_aproximacion " &
                             "WHEN d.terminal = 1 THEN p.monto_terminal WHEN an.numero = p.numero_especial THEN p.premio_numero_especial ELSE p.monto END)"

    ''' <summary>
    ''' Checks each line against the limit for its number, draw and day: what is sold so far plus
    ''' the line. The lines over it come back with monto = what is still available.
    ''' </summary>
    Function VerificarCupo(lineas As List(Of Dictionary(Of String, Object)), admin As String, tripleta As Boolean) As String
        Dim limite = CDec(Fila("SELECT monto_limite FROM parametros WHERE users_id = @p0 LIMIT 1", admin)("monto_limite"))
        Dim hoy = Ahora().ToString("yyyy-MM-dd")
        Dim datos As New List(Of Dictionary(Of String, Object))
        For Each linea In lineas
            Dim clave = If(tripleta, "d.numeros = @p2", "d.animalitos_id = (SELECT id FROM animalitos WHERE loterias_id = @p0 AND CAST(numero AS UNSIGNED) = @p2)")
            Dim vendido = CDec(Fila("SELECT COALESCE(SUM(d.monto), 0) AS vendido FROM tickets t JOIN detalle_tickets d ON d.tickets_id = t.id " &
                                    "WHERE t.estatus <> 0 AND d.loterias_id = @p0 AND d.sorteos_id = @p1 AND DATE(t.created_at) = @p3 AND " & clave,
                                    linea("loterias_id"), linea("sorteos_id"), If(tripleta, linea("numeros"), linea("animalitos_id")), hoy)("vendido"))
            If vendido + CDec(linea("monto")) > limite Then
                Dim info = Fila("SELECT l.nombre AS loteria, s.sorteo, s.mostrar, an.numero, an.nombre, si.nombre AS signo FROM loterias l JOIN sorteos s ON s.id = @p1 " &
                                "LEFT JOIN animalitos an ON an.loterias_id = l.id AND CAST(an.numero AS UNSIGNED) = @p2 LEFT JOIN signo si ON si.id = @p3 WHERE l.id = @p0",
                                linea("loterias_id"), linea("sorteos_id"), linea("animalitos_id"), linea("signo_id"))
                info("loteriaId") = linea("loterias_id")
                info("animalitoId") = linea("animalitos_id")
                info("numeros") = linea("numeros")
                info("sorteoId") = linea("sorteos_id")
                info("monto") = Math.Max(limite - vendido, 0)
                info("signo") = If(info("signo"), "")
                info("signoId") = If(CInt(linea("signo_id")) = 0, "(NULL)", linea("signo_id").ToString())
                datos.Add(info)
            End If
        Next
        Return Json(New Dictionary(Of String, Object) From {{"msg", If(datos.Count = 0, "", "Algunas jugadas superan el limite de venta")}, {"datos", datos}})
    End Function

    ''' <summary>Stores [ticket, [lines]]; a line's animalitos_id is the number, found within its lottery.</summary>
    Function Guardar(datos As JArray) As String
        Dim t = datos(0)
        Dim ahoraTexto = Ahora().ToString("yyyy-MM-dd HH:mm:ss")
        Dim id = Ejecutar("INSERT INTO tickets (numero, estatus, users_id, total, pagado, serial, dolar, tasa, tripleta, created_at, updated_at) " &
                          "VALUES (@p0, 1, @p1, @p2, 0, @p3, @p4, @p5, @p6, @p7, @p7)",
                          CInt(t("numero")), CInt(t("users_id")), CDec(t("total")), CLng(t("serial")), CInt(t("dolar")), CDec(t("tasa")), CInt(t("tripleta")), ahoraTexto)
        For Each d In datos(1)
            Dim animalito = 0
            If CInt(t("tripleta")) = 0 Then
                animalito = CInt(Fila("SELECT id FROM animalitos WHERE loterias_id = @p0 AND CAST(numero AS UNSIGNED) = @p1", CInt(d("loterias_id")), CInt(d("animalitos_id")))("id"))
            End If
            Ejecutar("INSERT INTO detalle_tickets (tickets_id, loterias_id, animalitos_id, numeros, sorteos_id, monto, estatus, signo_id, aproximacion, terminal, created_at, updated_at) " &
                     "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, 1, @p6, @p7, @p8, @p9, @p9)",
                     id, CInt(d("loterias_id")), animalito, CStr(d("numeros")), CInt(d("sorteos_id")), CDec(d("monto")), CInt(d("signo_id")), CInt(d("aproximacion")), CInt(d("terminal")), ahoraTexto)
        Next
        Return "success-" & id
    End Function

    ''' <summary>Pays a winning ticket only: it and its winning lines go from 2 to 3.</summary>
    Function Pagar(id As String) As String
        Dim ticket = Fila("SELECT estatus FROM tickets WHERE id = @p0", id)
        If ticket Is Nothing Then Return "El ticket no existe"
        Select Case CInt(ticket("estatus"))
            Case 0
                Return "El ticket esta anulado"
            Case 1
                Return "El ticket no es ganador"
            Case 3
                Return "El ticket ya fue pagado"
        End Select
        Ejecutar("UPDATE tickets SET estatus = 3, pagado = 1, updated_at = @p1 WHERE id = @p0", id, Ahora())
        Ejecutar("UPDATE detalle_tickets SET estatus = 3, updated_at = @p1 WHERE tickets_id = @p0 AND estatus = 2", id, Ahora())
        Return "success"
    End Function

    ''' <summary>Annuls an active ticket whose draws are all still open.</summary>
    Function AnularTicket(id As String) As String
        Dim ticket = Fila("SELECT estatus, created_at FROM tickets WHERE id = @p0", id)
        If ticket Is Nothing Then Return "El ticket no existe"
        Select Case CInt(ticket("estatus"))
            Case 0
                Return "El ticket ya fue anulado"
            Case 2
                Return "El ticket es ganador, no puede ser anulado"
            Case 3
                Return "El ticket ya fue pagado"
        End Select
        Dim cerrados = Fila("SELECT COUNT(*) AS n FROM detalle_tickets d JOIN sorteos s ON s.id = d.sorteos_id WHERE d.tickets_id = @p0 AND (s.sorteo <= @p1 OR @p2 < @p3)",
                            id, Ahora().ToString("HH:mm"), CDate(ticket("created_at")).Date, Ahora().Date)
        If CInt(cerrados("n")) > 0 Then Return "El ticket tiene sorteos cerrados, no puede ser anulado"
        Ejecutar("UPDATE tickets SET estatus = 0, updated_at = @p1 WHERE id = @p0", id, Ahora())
        Ejecutar("UPDATE detalle_tickets SET estatus = 0, updated_at = @p1 WHERE tickets_id = @p0", id, Ahora())
        Return "success"
    End Function

    ''' <summary>The seller's tickets of one day in a status, by lottery and draw (0 = all), with their totals.</summary>
    Function Reporte(premio As String, estatus As String, loteria As String, sorteo As String, fecha As String, usuario As String) As String
        Dim tickets = Filas("SELECT t.id, t.numero, SUM(d.monto) AS monto, SUM(d.monto) / t.tasa AS montoD, t.estatus, " &
                          premio & " AS total_premio, " & premio & " / t.tasa AS total_premioD " & DETALLE &
                          "LEFT JOIN premios p ON p.users_id = t.users_id AND p.loterias_id = d.loterias_id " &
                          "WHERE " & estatus & " AND t.users_id = @p0 AND DATE(t.created_at) = @p1 AND (@p2 = 0 OR d.loterias_id = @p2) AND (@p3 = 0 OR d.sorteos_id = @p3) " &
                          "GROUP BY t.id, t.numero, t.tasa, t.estatus ORDER BY t.numero", usuario, fecha, loteria, sorteo)
        Return Json(New Dictionary(Of String, Object) From {{"msg", If(tickets.Count = 0, "No se encontraron resultados", "")}, {"data", tickets}})
    End Function

    ''' <summary>Nothing is sent as an empty answer, which the program's JSON reader takes for Nothing.</summary>
    Function Json(valor As Object) As String
        Return If(valor Is Nothing, "", JsonConvert.SerializeObject(valor))
    End Function

    Function Filas(sql As String, ParamArray valores() As Object) As List(Of Dictionary(Of String, Object))
        Dim lista As New List(Of Dictionary(Of String, Object))
        Using cn As New MySqlConnection(conexion), cmd As New MySqlCommand(sql, cn)
            For i = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            cn.Open()
            Using r = cmd.ExecuteReader()
                While r.Read()
                    Dim fila As New Dictionary(Of String, Object)
                    For c = 0 To r.FieldCount - 1
                        fila(r.GetName(c)) = If(r.IsDBNull(c), Nothing, r.GetValue(c))
                    Next
                    lista.Add(fila)
                End While
            End Using
        End Using
        Return lista
    End Function

    Function Fila(sql As String, ParamArray valores() As Object) As Dictionary(Of String, Object)
        Return Filas(sql, valores).FirstOrDefault()
    End Function

    ''' <summary>Runs a statement and gives the id it inserted, if any.</summary>
    Function Ejecutar(sql As String, ParamArray valores() As Object) As Long
        Using cn As New MySqlConnection(conexion), cmd As New MySqlCommand(sql, cn)
            For i = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            cn.Open()
            cmd.ExecuteNonQuery()
            Return cmd.LastInsertedId
        End Using
    End Function
End Module
