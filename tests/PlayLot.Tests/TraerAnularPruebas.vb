Imports PlayLot.Tests.VentasPruebas

Public Class TraerAnularPruebas
    ''' <summary>A ticket of caja1 sold today on the Granja 9AM (or another draw), a draw already closed.</summary>
    Private Shared Sub TicketDeUnSorteoCerrado(numero As Integer, Optional sorteo As Integer = 1)
        ' id, numero and serial all take the given number; user 2 is caja1, status 1 is active,
        ' and created_at is today at 08:30, so numero 7 with the default draw gives an active
        ' ticket 7 on draw 1.
        Datos.Ejecutar("INSERT INTO tickets (id, numero, estatus, users_id, total, serial, tasa, created_at) VALUES (@p0, @p0, 1, 2, 10, @p0, 36.50, CONCAT(CURDATE(), ' 08:30:00'))", numero)
        ' One line of 10 on lottery 1, animal 6, in the given draw, with status 1.
        Datos.Ejecutar("INSERT INTO detalle_tickets (tickets_id, loterias_id, animalitos_id, sorteos_id, monto, estatus) VALUES (@p0, 1, 6, @p1, 10, 1)", numero, sorteo)
    End Sub

    <Fact>
    Public Sub TraerDevuelveLasJugadasDeUnTicketALaVenta()
        Dim lineas As List(Of String) = Nothing
        Pantalla.Ejecutar(Sub()
                              VenderTicket()
                              For Each numero In {"99", "1"}
                                  ' Registered again on each pass because Pantalla drops an action
                                  ' once it has run.
                                  Pantalla.AlAbrir(Of Traer)(Sub(f)
                                                                 f.BunifuTextbox1.Text = numero
                                                                 Pantalla.Clic(f.BunifuFlatButton1)
                                                                 ' "99" is not found and leaves Traer open, so it is
                                                                 ' closed here; after "1" Traer has already closed.
                                                                 If f.Visible Then f.Close()
                                                             End Sub)
                                  Pantalla.Clic(v.BunifuImageButton4)
                              Next
                              lineas = Filas()
                          End Sub)
        Assert.Equal({"El ticket no fue encontrado"}, Pantalla.Mensajes)
        ' Ticket 1's lines come back with their rates: 10.00 / 36.50 = 0.27 and 20.00 / 36.50 =
        ' 0.55.
        Assert.Equal({"Granja|05|Leon|Granja 1PM|10.00|0.27|", "Granja|12|Caballo|Granja 1PM|20.00|0.55|"}, lineas)
    End Sub

    <Fact>
    Public Sub UnTicketTraidoConUnSorteoCerradoNoSeImprime()
        Dim marcados = -1
        Pantalla.Ejecutar(Sub()
                              ' Draw 1 is before the 12:00 start of the clock, so it is already
                              ' closed.
                              TicketDeUnSorteoCerrado(7)
                              ' Ticket 8's draw, the Granja 10AM, closes at this very minute.
                              TicketDeUnSorteoCerrado(8, 2)
                              ' The backend clock's current minute becomes draw 2's time, so this
                              ' checks that a draw is closed from its own minute.
                              Datos.Ejecutar("UPDATE sorteos SET sorteo = @p0 WHERE id = 2", Convert.ToDateTime(ApiService.getHora()).ToString("HH:mm"))
                              Pantalla.Entrar()
                              For Each numero In {"7", "8"}
                                  Pantalla.AlAbrir(Of Traer)(Sub(f)
                                                                 f.BunifuTextbox1.Text = numero
                                                                 Pantalla.Clic(f.BunifuFlatButton1)
                                                             End Sub)
                                  Pantalla.Clic(v.BunifuImageButton4)
                                  Marcar("Granja 1PM")
                                  ' The message names the closed draw by id, "El sorteo 1" or "El
                                  ' sorteo 2", and the sale is not saved.
                                  Pantalla.Clic(v.BunifuImageButton3)
                                  ' The draws are loaded again, none of them checked.
                                  marcados = Math.Max(marcados, MyProject.Forms.Principal.FlowLayoutPanel1.Controls.Cast(Of Control)().SelectMany(Function(p) p.Controls.OfType(Of Bunifu.Framework.UI.BunifuCheckbox)()).Count(Function(c) c.Checked))
                                  ' This asks "Esta seguro de borrar el ticket?", and Pantalla
                                  ' answers Yes.
                                  Pantalla.Clic(v.BunifuImageButton5)
                              Next
                          End Sub)
        Assert.Equal(0, marcados)
        Assert.Equal({"El sorteo 1 ya fue Cerrado", "Esta seguro de borrar el ticket?", "El sorteo 2 ya fue Cerrado", "Esta seguro de borrar el ticket?"}, Pantalla.Mensajes)
        ' Only tickets 7 and 8 remain, so neither blocked sale added a ticket.
        Assert.Equal(2L, Datos.Valor("SELECT COUNT(*) FROM tickets"))
    End Sub

    <Fact>
    Public Sub AnularMuestraElTicketYLoAnula()
        Dim lineas = 0
        Pantalla.Ejecutar(Sub()
                              VenderTicket()
                              Pantalla.AlAbrir(Of Anular)(Sub(f)
                                                              f.BunifuTextbox1.Text = "1"
                                                              Pantalla.Clic(f.BunifuImageButton1)
                                                              lineas = f.BunifuCustomDataGrid1.Rows.Count
                                                              ' Asks for confirmation, which Pantalla answers Yes,
                                                              ' then annuls.
                                                              Pantalla.Clic(f.BunifuFlatButton1)
                                                          End Sub)
                              Pantalla.Clic(v.BunifuImageButton2)
                          End Sub)
        Assert.Equal(2, lineas)
        Assert.Equal({"Esta seguro de anular el ticket?", "Ticket anulado correctamente"}, Pantalla.Mensajes)
        Assert.Equal(0, Datos.Valor("SELECT estatus FROM tickets WHERE numero = 1"))
        ' Annulling sets the ticket and every one of its lines to status 0.
        Assert.Equal(0L, Datos.Valor("SELECT COUNT(*) FROM detalle_tickets WHERE estatus <> 0"))
    End Sub

    <Fact>
    Public Sub NoSeAnulaUnTicketYaAnuladoNiUnoDeSorteosCerrados()
        Pantalla.Ejecutar(Sub()
                              TicketDeUnSorteoCerrado(7)
                              ' Ticket 7 is already annulled, and ticket 8 stays active on the
                              ' closed draw 1.
                              Datos.Ejecutar("UPDATE tickets SET estatus = 0 WHERE id = 7")
                              TicketDeUnSorteoCerrado(8)
                              Pantalla.Entrar()
                              For Each numero In {"7", "8"}
                                  Pantalla.AlAbrir(Of Anular)(Sub(f)
                                                                  f.BunifuTextbox1.Text = numero
                                                                  Pantalla.Clic(f.BunifuImageButton1)
                                                                  Pantalla.Clic(f.BunifuFlatButton1)
                                                                  ' Both refusals leave Anular open, so it is closed
                                                                  ' here so that the click can return.
                                                                  f.Close()
                                                              End Sub)
                                  Pantalla.Clic(v.BunifuImageButton2)
                              Next
                          End Sub)
        Assert.Equal({"Esta seguro de anular el ticket?", "El ticket ya fue anulado",
                      "Esta seguro de anular el ticket?", "El ticket tiene sorteos cerrados, no puede ser anulado"}, Pantalla.Mensajes)
        ' The refused ticket 8 keeps its active status 1.
        Assert.Equal(1, Datos.Valor("SELECT estatus FROM tickets WHERE id = 8"))
    End Sub
End Class
