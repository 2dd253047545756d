Imports PlayLot.Tests.VentasPruebas

Public Class ReportesPruebas
    ''' <summary>Ticket 1 (Granja 1PM) annulled and ticket 2 (Granja 1PM and Zodiacal 1PM, Aries) a winner of its Granja line.</summary>
    Private Shared Sub DosTickets()
        ' Ticket 1 holds 05 for 10 and 12 for 20 on Granja 1PM, which gives the 30.00 total listed
        ' as annulled.
        VenderTicket()
        Marcar("Zodiacal 1PM")
        ' Checks the first sign and confirms; this has to be registered before the click that
        ' shows ListSignos.
        Pantalla.AlAbrir(Of ListSignos)(Sub(f)
                                            f.FlowLayoutPanel1.Controls.OfType(Of CheckBox)().First().Checked = True
                                            Pantalla.Clic(f.BunifuFlatButton1)
                                        End Sub)
        Pantalla.Clic(v.BunifuImageButton8)
        ' Ticket 2 adds 07 for 10 on Granja and 123 for 5 on Zodiacal, for a total of 15.00.
        Jugar("7", "10")
        Jugar("123", "5")
        Pantalla.Clic(v.BunifuImageButton3)
        Pantalla.Mensajes.Clear()
        ' Ticket 1 becomes annulled (0) and ticket 2 a winner (2).
        Datos.Ejecutar("UPDATE tickets SET estatus = 0 WHERE numero = 1")
        Datos.Ejecutar("UPDATE tickets SET estatus = 2 WHERE numero = 2")
        ' Only ticket 2's Granja lines (loterias_id 1) become winners; its Zodiacal line keeps the
        ' status it was sold with.
        Datos.Ejecutar("UPDATE detalle_tickets SET estatus = 2 WHERE loterias_id = 1 AND tickets_id = (SELECT id FROM tickets WHERE numero = 2)")
    End Sub

    Private Shared Function Lista(grid As DataGridView) As String()
        ' Leaves out the first cell of each row and joins the rest with "|".
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Skip(1).Select(Function(c) c.Value))).ToArray()
    End Function

    ''' <summary>Chooses a lottery by name and a draw by label, then searches.</summary>
    Private Shared Sub Buscar(loterias As ComboBox, sorteos As ComboBox, boton As Control, loteria As String, sorteo As String)
        ' FindStringExact returns -1 when no item matches, and that index clears the selection.
        loterias.SelectedIndex = loterias.FindStringExact(loteria)
        sorteos.SelectedIndex = sorteos.FindStringExact(sorteo)
        Pantalla.Clic(boton)
    End Sub

    <Fact>
    Public Sub AnuladosListaImprimeYDetallaLosTicketsAnulados()
        Dim vista As String() = Nothing
        Dim total = ""
        Dim detalle As String() = Nothing
        ' Pdfs is read before the run and passed to TextoDelTicket afterwards, where the printed
        ' listing's text is checked.
        Dim antes = Pdfs()
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              DosTickets()
                              ' Registered before TicketsAnulados opens, because the double click
                              ' inside that action opens DetalleTicket; each registration is used
                              ' only once.
                              Pantalla.AlAbrir(Of DetalleTicket)(Sub(f)
                                                                     detalle = Lista(f.BunifuCustomDataGrid1)
                                                                     f.Close()
                                                                 End Sub)
                              Pantalla.AlAbrir(Of TicketsAnulados)(Sub(f)
                                                                       Buscar(f.listLoterias, f.listSorteos, f.BunifuImageButton1, "Todos", "Todos")
                                                                       vista = Lista(f.BunifuCustomDataGrid1)
                                                                       total = f.BunifuCustomLabel2.Text
                                                                       ' Prints the listing whose text is checked after the
                                                                       ' run.
                                                                       Pantalla.Clic(f.BunifuImageButton3)
                                                                       ' The first row is ticket 1, so the detail shows its
                                                                       ' two lines, still marked Activo.
                                                                       DobleClic(f.BunifuCustomDataGrid1)
                                                                       f.Close()
                                                                   End Sub)
                              Pantalla.Clic(MyProject.Forms.Principal.BunifuFlatButton2)
                          End Sub)
        ' Only ticket 1 is annulled: 30.00 = 10 + 20, and 0.82 = 30.00 / 36.50.
        Assert.Equal({"1|30.00|0.82|ANULADO"}, vista)
        Assert.Equal("30.00", total)
        Assert.Equal({"05|Leon|Granja 1PM|10.00|Activo", "12|Caballo|Granja 1PM|20.00|Activo"}, detalle)
        Dim listado = TextoDelTicket(antes)
        Assert.Contains("Listado de Tickets Anulados", listado)
        ' Whitespace between columns varies in the printed text, so a pattern is used instead of
        ' an exact string.
        Assert.Matches("1\s+30.00\s+ANULADO", listado)
    End Sub

    <Fact>
    Public Sub GanadoresListaConSusPremiosPorLoteriaYSorteo()
        Dim vista As String() = Nothing
        Dim totales As String() = Nothing
        Dim detalle As String() = Nothing
        Dim antes = Pdfs()
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              DosTickets()
                              Pantalla.AlAbrir(Of DetalleTicket)(Sub(f)
                                                                     detalle = Lista(f.BunifuCustomDataGrid1)
                                                                     f.Close()
                                                                 End Sub)
                              Pantalla.AlAbrir(Of TicketsGanadores)(Sub(f)
                                                                        Buscar(f.listLoterias, f.listSorteos, f.BunifuImageButton1, "Todos", "Todos")
                                                                        vista = Lista(f.BunifuCustomDataGrid1)
                                                                        ' Captured before the rows below are inserted: a
                                                                        ' prize of 300.00 and 8.22 = 300.00 / 36.50.
                                                                        totales = {f.BunifuCustomLabel2.Text, f.BunifuCustomLabel4.Text}
                                                                        ' Sixty more winners of the Granja 1PM, tickets 3 to 62, fill more than a page.
                                                                        Datos.Ejecutar("INSERT INTO tickets (id, numero, estatus, users_id, total, serial, tasa, created_at) SELECT 100 + seq, 2 + seq, 2, 2, 1, 100 + seq, 36.50, CONCAT(CURDATE(), ' 08:30:00') FROM seq_1_to_60")
                                                                        ' Each new ticket gets one winning line of amount 1
                                                                        ' on lottery 1, animal 6, draw 5.
                                                                        Datos.Ejecutar("INSERT INTO detalle_tickets (tickets_id, loterias_id, animalitos_id, sorteos_id, monto, estatus) SELECT 100 + seq, 1, 6, 5, 1, 2 FROM seq_1_to_60")
                                                                        ' The search is repeated so the print includes the
                                                                        ' 60 new tickets and runs onto a second page.
                                                                        Buscar(f.listLoterias, f.listSorteos, f.BunifuImageButton1, "Todos", "Todos")
                                                                        Pantalla.Clic(f.BunifuImageButton3)
                                                                        Buscar(f.listLoterias, f.listSorteos, f.BunifuImageButton1, "Granja", "Todos")
                                                                        ' Under the Granja filter the first row is ticket 2,
                                                                        ' whose winning line is the detail expected.
                                                                        DobleClic(f.BunifuCustomDataGrid1)
                                                                        ' Granja 3PM has no winners, which produces the only
                                                                        ' message this test expects.
                                                                        Buscar(f.listLoterias, f.listSorteos, f.BunifuImageButton1, "Granja", "Granja 3PM")
                                                                        f.Close()
                                                                    End Sub)
                              Pantalla.Clic(MyProject.Forms.Principal.BunifuFlatButton3)
                          End Sub)
        ' Ticket 2 played 10 on the 07 of the Granja, which won 30 times, and 5 on the Zodiacal.
        Assert.Equal({"2|15.00|0.41|Ganador|300.00|8.22"}, vista)
        Assert.Equal({"300.00", "8.22"}, totales)
        Assert.Equal({"07|Perico|Granja 1PM|10.00|Ganador"}, detalle)
        Assert.Equal({"No se encontraron resultados"}, Pantalla.Mensajes)
        ' Pages are split on the form-feed character.
        Dim paginas = TextoDelTicket(antes).Split(ChrW(12))
        Assert.Contains("Listado de Tickets Ganadores", paginas(0))
        Assert.Matches("2\s+Ganador\s+300.00", paginas(0))
        ' In this two-page print "Fecha:" appears on the second page and not on the first.
        Assert.DoesNotContain("Fecha:", paginas(0))
        Assert.Contains("Listado de Tickets Ganadores", paginas(1))
        Assert.Matches("62\s+Ganador", paginas(1))
        Assert.Contains("Fecha:", paginas(1))
    End Sub

    ''' <summary>A double click on the first row, as on the ticket's number.</summary>
    Private Shared Sub DobleClic(grid As DataGridView)
        ' Column 1 is the ticket number's column; the current cell is set first so the event acts
        ' on that row.
        grid.CurrentCell = grid.Rows(0).Cells(1)
        ' OnCellDoubleClick is protected, so it is raised by reflection with the same column and
        ' row.
        grid.GetType().GetMethod("OnCellDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New DataGridViewCellEventArgs(1, 0)})
    End Sub
End Class
