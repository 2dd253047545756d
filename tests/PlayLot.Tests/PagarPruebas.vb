Imports PlayLot.Tests.VentasPruebas

Public Class PagarPruebas
    ''' <summary>Sells the 05 for 10 and the 0 for 1 in Granja 1PM, and makes the ticket a winner.</summary>
    Private Shared Function TicketGanador() As String
        Pantalla.Entrar()
        Marcar("Granja 1PM")
        Jugar("5", "10")
        Jugar("0", "1")
        Pantalla.Clic(v.BunifuImageButton3)
        ' Drops the sale's messages so the tests assert only what Pagar shows.
        Pantalla.Mensajes.Clear()
        ' Status 2 on the ticket and on all its lines is what Pagar treats as a winner; the labels
        ' seen in these tests are 0 annulled, 1 active, 2 winner and 3 paid.
        Datos.Ejecutar("UPDATE tickets SET estatus = 2")
        Datos.Ejecutar("UPDATE detalle_tickets SET estatus = 2")
        ' Datos.Valor returns the first column of the first row, which is the ticket just sold as
        ' long as the table holds no other ticket.
        Return Datos.Valor("SELECT serial FROM tickets").ToString()
    End Function

    ''' <summary>Looks a serial up in Pagar and gives back its status label and its lines.</summary>
    Private Shared Function Buscar(f As Pagar, serial As String) As String()
        f.BunifuTextbox1.Text = serial
        Pantalla.Clic(f.BunifuImageButton1)
        ' The first entry is the status label and whether the pay button is enabled, for example
        ' "GANADOR True"; each grid row follows with its cells joined by "|".
        Return {f.BunifuCustomLabel2.Text & " " & f.BunifuImageButton3.Enabled.ToString()}.Concat(
            f.BunifuCustomDataGrid1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value)))).ToArray()
    End Function

    <Fact>
    Public Sub UnGanadorMuestraSusPremiosYSePaga()
        Dim vista As String() = Nothing
        Pantalla.Ejecutar(Sub()
                              Dim serial = TicketGanador()
                              Pantalla.AlAbrir(Of Pagar)(Sub(f)
                                                             ' In each pair of amounts the second is the first
                                                             ' divided by 36.50: 10.00 gives 0.27, and the prize
                                                             ' 300.00 (10 × 30) gives 8.22.
                                                             vista = Buscar(f, serial)
                                                             Pantalla.Clic(f.BunifuImageButton3)
                                                         End Sub)
                              ' The Pagar action is registered before this click, which is what
                              ' shows Pagar.
                              Pantalla.Clic(MyProject.Forms.Principal.BunifuFlatButton1)
                          End Sub)
        ' The plan pays 30 times, and 40 times the special number 0.
        Assert.Equal({"GANADOR True", "Granja|05|Leon|Granja 1PM|10.00|0.27|300.00|8.22|Ganador|NO", "Granja|0|Delfin|Granja 1PM|1.00|0.03|40.00|1.10|Ganador|NO"}, vista)
        Assert.Equal({"Ticket Pagado Correctamente"}, Pantalla.Mensajes)
        ' Paying sets the ticket and every one of its lines to status 3.
        Assert.Equal(3, Datos.Valor("SELECT estatus FROM tickets"))
        Assert.Equal(0L, Datos.Valor("SELECT COUNT(*) FROM detalle_tickets WHERE estatus <> 3"))
    End Sub

    <Fact>
    Public Sub SoloSePagaUnGanadorYUnSerialDesconocidoNoSeEncuentra()
        Dim vistas As New List(Of String())
        Pantalla.Ejecutar(Sub()
                              Dim serial = TicketGanador()
                              Pantalla.AlAbrir(Of Pagar)(Sub(f)
                                                             ' An unknown serial gives "El ticket no fue
                                                             ' encontrado".
                                                             vistas.Add(Buscar(f, "12345"))
                                                             vistas.Add(Buscar(f, serial))
                                                             ' Another terminal pays it meanwhile.
                                                             Datos.Ejecutar("UPDATE tickets SET estatus = 3")
                                                             Datos.Ejecutar("UPDATE detalle_tickets SET estatus = 3")
                                                             ' The status is already 3 when pay is pressed, so
                                                             ' Pagar refuses with "El ticket ya fue pagado"
                                                             ' instead of paying twice.
                                                             Pantalla.Clic(f.BunifuImageButton3)
                                                             ' After reloading, the ticket shows PAGADO with pay
                                                             ' disabled; there are three entries, the label and
                                                             ' its two lines.
                                                             vistas.Add(Buscar(f, serial))
                                                             Datos.Ejecutar("UPDATE tickets SET estatus = 1")
                                                             ' An active ticket also has pay disabled, because
                                                             ' only a winner can be paid.
                                                             vistas.Add(Buscar(f, serial))
                                                             ' Closed here because the refusals leave Pagar open,
                                                             ' and the click below only returns once it closes.
                                                             f.Close()
                                                         End Sub)
                              Pantalla.Clic(MyProject.Forms.Principal.BunifuFlatButton1)
                          End Sub)
        Assert.Equal({"El ticket no fue encontrado", "El ticket ya fue pagado"}, Pantalla.Mensajes)
        Assert.Equal({"PAGADO False", "ACTIVO False"}, {vistas(2)(0), vistas(3)(0)})
        Assert.Equal(3, vistas(2).Length)
    End Sub
End Class
