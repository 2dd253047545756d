Imports Bunifu.Framework.UI
Imports System.Diagnostics

Public Class VentasPruebas
    ''' <summary>
    ''' Every use goes to the form's default instance, so the helpers below and each test act on the
    ''' same ventas window that Pantalla shows.
    ''' </summary>
    Friend Shared ReadOnly Property v As ventas
        Get
            Return MyProject.Forms.ventas
        End Get
    End Property

    ''' <summary>Checks the draws whose label is given, in Principal's list.</summary>
    Friend Shared Sub Marcar(ParamArray sorteos() As String)
        ' Goes through each panel in Principal's draw list and then the BunifuCheckbox controls
        ' inside it. Each checkbox name is expected to hold a '+' with the draw label after it,
        ' which is the part compared with the given labels.
        For Each c In MyProject.Forms.Principal.FlowLayoutPanel1.Controls.Cast(Of Control)().SelectMany(Function(p) p.Controls.OfType(Of BunifuCheckbox)())
            ' Only sets boxes to checked and never clears one, so draws checked earlier stay
            ' checked.
            If sorteos.Contains(c.Name.Split("+"c)(1)) Then c.Checked = True
        Next
    End Sub

    ''' <summary>Types a number and an amount, each closed with Enter, as the seller does.</summary>
    Friend Shared Sub Jugar(numero As String, monto As String)
        v.txtNumero.Text = numero
        ' ChrW(13) is the carriage return, the same character the Enter key sends to the KeyPress
        ' handler.
        Pantalla.Tecla(v.txtNumero, ChrW(13))
        v.txtMonto.Text = monto
        Pantalla.Tecla(v.txtMonto, ChrW(13))
    End Sub

    Friend Shared Function Filas() As List(Of String)
        ' Builds one string per grid row from cells 1, 3, 4, 7, 8, 9 and 10, in that order.
        ' String.Join writes a Nothing cell as an empty string, which is why rows with no sign end
        ' in "|".
        Return v.BunifuCustomDataGrid1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells(1).Value, r.Cells(3).Value, r.Cells(4).Value, r.Cells(7).Value, r.Cells(8).Value, r.Cells(9).Value, r.Cells(10).Value)).ToList()
    End Function

    ''' <summary>Sells ticket 1 of caja1: the 05 for 10 and the 12 for 20 in Granja 1PM.</summary>
    Friend Shared Sub VenderTicket()
        ' Leaves the new ticket saved in the database.
        Pantalla.Entrar()
        Marcar("Granja 1PM")
        Jugar("5", "10")
        Jugar("12", "20")
        Pantalla.Clic(v.BunifuImageButton3)
        ' Drops the save and print messages so a caller's later assertions see only their own
        ' messages.
        Pantalla.Mensajes.Clear()
    End Sub

    <Fact>
    Public Sub UnaJugadaSeAgregaEnCadaSorteoMarcadoYSeSumaAlRepetirse()
        Dim lineas As List(Of String) = Nothing
        Dim totales As String() = Nothing
        ' The grid and totals are copied into locals inside the block and checked only after
        ' Ejecutar returns.
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              Marcar("Granja 1PM", "Granja 3PM")

                              ' With two draws checked, each play adds one row per draw, so two
                              ' plays give four rows.
                              Jugar("5", "10")
                              Jugar("12", "20")
                              ' Playing the 05 again adds to its existing rows instead of making
                              ' new ones: 10 + 3 gives the 13.00 seen below.
                              Jugar("5", "3")
                              lineas = Filas()
                              totales = {v.txtTotal.Text, v.txtTotal2.Text, v.lblCantItems.Text}
                          End Sub)
        Assert.Empty(Pantalla.Mensajes)
        Assert.Equal({"Granja|05|Leon|Granja 1PM|13.00|0.35|", "Granja|05|Leon|Granja 3PM|13.00|0.35|",
                      "Granja|12|Caballo|Granja 1PM|20.00|0.55|", "Granja|12|Caballo|Granja 3PM|20.00|0.55|"}, lineas)
        ' The total is 2 draws × (13 + 20) = 66.00, and the item count is the four rows.
        Assert.Equal({"66.00", "1.81", "4"}, totales)
    End Sub

    <Fact>
    Public Sub GuardaEImprimeElTicket()
        Dim lineas As List(Of String) = Nothing
        ' The PDF count is taken before the sale, so TextoDelTicket waits for a file newer than
        ' any already there.
        Dim antes = Pdfs()
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              Marcar("Granja 1PM", "Granja 3PM")
                              Jugar("5", "10")
                              Jugar("12", "20")
                              ' Saving clears the grid, which the empty row list below checks.
                              Pantalla.Clic(v.BunifuImageButton3)
                              lineas = Filas()
                          End Sub)
        Assert.Empty(lineas)
        ' The serial differs on every sale, so only the start of the message is compared.
        Assert.StartsWith("Ticket Guardado Correctamente" & vbCr & "Ticket Nº: 1" & vbCr & "Serial: ", Pantalla.Mensajes(0))
        Assert.Equal("Ticket impresora correctamente", Pantalla.Mensajes(1))
        ' The total of 60 is 2 draws × (10 + 20).
        Assert.Equal(1L, Datos.Valor("SELECT COUNT(*) FROM tickets WHERE users_id = 2 AND numero = 1 AND total = 60 AND estatus = 1"))
        Assert.Equal(4L, Datos.Valor("SELECT COUNT(*) FROM detalle_tickets"))
        Dim ticket = TextoDelTicket(antes)
        ' The printed name is cut to four letters, so "Caballo" appears as "Caba" while "Leon"
        ' stays whole.
        For Each linea In {"AGENCIA LA SUERTE", "Ticket Nº: 1", "Cant: 4", "Granja Granja 1PM", "Granja Granja 3PM", "05-LeonX10.00", "12-CabaX20.00", "Total Venta: 60.00 Bs", "Gracias por su compra", "Verifique su ticket"}
            Assert.Contains(linea, ticket)
        Next
    End Sub

    <Fact>
    Public Sub UnTicketNuevoSigueLaNumeracionDelVendedor()
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              Marcar("Granja 1PM")
                              Jugar("5", "10")
                              ' The second play goes on a new ticket, because saving emptied the
                              ' grid.
                              Pantalla.Clic(v.BunifuImageButton3)
                              Jugar("7", "10")
                              Pantalla.Clic(v.BunifuImageButton3)
                          End Sub)
        Assert.Equal({1, 2}, {Datos.Valor("SELECT MIN(numero) FROM tickets"), Datos.Valor("SELECT MAX(numero) FROM tickets")})
        ' Each saved ticket gets its own serial, even for the same seller and draw.
        Assert.NotEqual(Datos.Valor("SELECT MIN(serial) FROM tickets"), Datos.Valor("SELECT MAX(serial) FROM tickets"))
    End Sub

    <Fact>
    Public Sub SoloSeAceptanNumerosYUnSorteoMarcado()
        Dim lineas As List(Of String) = Nothing
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              v.txtNumero.Text = "5a"
                              ' A field holding anything but digits is emptied, and a message is
                              ' shown.
                              Pantalla.Soltar(v.txtNumero)
                              Assert.Equal("", v.txtNumero.Text)
                              v.txtMonto.Text = "1x"
                              Pantalla.Soltar(v.txtMonto)
                              Assert.Equal("", v.txtMonto.Text)
                              ' No draw is checked here, so the play is refused with the third
                              ' message and no row is added.
                              Jugar("5", "10")
                              lineas = Filas()
                          End Sub)
        Assert.Equal({"Debe colocar solo numeros", "Debe colocar solo numeros", "Debe seleccionar un sorteo"}, Pantalla.Mensajes)
        Assert.Empty(lineas)
    End Sub

    <Fact>
    Public Sub UnSorteoQueCerroVaciaElTicketYRecargaLosSorteos()
        Dim lineas As List(Of String) = Nothing
        Dim sorteos = 0
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              Marcar("Granja 1PM", "Granja 3PM")
                              Jugar("5", "10")
                              ' The clock passes 13:00 while the seller is at the screen.
                              MyProject.Forms.Principal.hora.Text = Date.Today.ToString("yyyy-MM-dd") & " 13:30:00"
                              ' The next Enter runs the closing check against the clock label,
                              ' finds Granja 1PM closed, and empties the ticket, so even the
                              ' earlier 05 row is gone.
                              Jugar("12", "20")
                              lineas = Filas()
                              sorteos = MyProject.Forms.Principal.FlowLayoutPanel1.Controls.Count
                          End Sub)
        Assert.Equal({"El Sorteo de lasGranja 1PM Ya fue cerrado"}, Pantalla.Mensajes)
        Assert.Empty(lineas)
        ' The draw list is rebuilt after the closed draw is found, and the reloaded panel holds 8
        ' draws.
        Assert.Equal(8, sorteos)
    End Sub

    <Fact>
    Public Sub LosSignosMarcadosDanUnaLineaCadaUno()
        Dim lineas As List(Of String) = Nothing
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              Marcar("Zodiacal 1PM")
                              ' The handler is registered before the click that opens ListSignos,
                              ' so it can run on that dialog as it appears.
                              Pantalla.AlAbrir(Of ListSignos)(Sub(f)
                                                                  For Each c In f.FlowLayoutPanel1.Controls.OfType(Of CheckBox)()
                                                                      ' Only Aries and Leo end up checked, and every other
                                                                      ' sign box is cleared.
                                                                      c.Checked = c.Text = "Aries" Or c.Text = "Leo"
                                                                  Next
                                                                  Pantalla.Clic(f.BunifuFlatButton1)
                                                              End Sub)
                              ' Opens the sign picker, whose accept button stores the chosen signs
                              ' for the next plays.
                              Pantalla.Clic(v.BunifuImageButton8)
                              Jugar("123", "5")
                              lineas = Filas()
                          End Sub)
        ' Each chosen sign gets its own row, with the sign in the last column and the number
        ' repeated where a Granja row shows the animal.
        Assert.Equal({"Zodiacal|123|123|Zodiacal 1PM|5.00|0.14|Aries", "Zodiacal|123|123|Zodiacal 1PM|5.00|0.14|Leo"}, lineas)
    End Sub

    <Fact>
    Public Sub UnaTripletaSeJuegaYSeImprime()
        Dim lineas As List(Of String) = Nothing
        Dim antes = Pdfs()
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              Marcar("Granja 1PM")
                              ' Turns on tripleta mode, in which the number is read from
                              ' txtNumeroTripleta instead of txtNumero.
                              Pantalla.Clic(v.BunifuCheckbox1)
                              v.txtNumeroTripleta.Text = "01,02,03"
                              Pantalla.Tecla(v.txtNumeroTripleta, ChrW(13))
                              v.txtMonto.Text = "5"
                              Pantalla.Tecla(v.txtMonto, ChrW(13))
                              lineas = Filas()
                              ' The '+' key in the tripleta field saves and prints the ticket
                              ' here, and the database and PDF checks below depend on it.
                              Pantalla.Tecla(v.txtNumeroTripleta, "+"c)
                          End Sub)
        Assert.Equal({"Granja|01,02,03||Granja 1PM|5.00|0.14|"}, lineas)
        ' The three numbers are stored together as one detail row, on a ticket flagged as
        ' tripleta.
        Assert.Equal(1L, Datos.Valor("SELECT COUNT(*) FROM tickets t JOIN detalle_tickets d ON d.tickets_id = t.id WHERE t.tripleta = 1 AND d.numeros = '01,02,03'"))
        Dim ticket = TextoDelTicket(antes)
        For Each linea In {"TRIPLETA", "Granja", "01,02,03X5.00", "desde Granja 1PM", "Total Venta: 5.00 Bs"}
            Assert.Contains(linea, ticket)
        Next
    End Sub

    <Fact>
    Public Sub UnaTripletaMalFormadaRepetidaOAjenaSeRechaza()
        Dim lineas As List(Of String) = Nothing
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              Marcar("Granja 1PM")
                              Pantalla.Clic(v.BunifuCheckbox1)
                              ' The second click tries to turn tripleta mode off; it is refused
                              ' with a message, and the box stays checked.
                              Pantalla.Clic(v.BunifuCheckbox1)
                              Assert.True(v.BunifuCheckbox1.Checked)
                              ' The first four inputs break the three-number format and each gives
                              ' the format message. "01,01,03" passes the format but repeats a
                              ' number.
                              For Each tripleta In {"01,,03", "01,02", "01,02,03,04", "01,a2,03", "01,01,03"}
                                  v.txtNumeroTripleta.Text = tripleta
                                  Pantalla.Tecla(v.txtNumeroTripleta, ChrW(13))
                              Next
                              ' "03,02,01" is refused as already added, so the check ignores
                              ' order. "01,02,99" holds a number the Granja lottery lacks.
                              For Each tripleta In {"01,02,03", "03,02,01", "01,02,99"}
                                  v.txtNumeroTripleta.Text = tripleta
                                  v.txtMonto.Text = "5"
                                  Pantalla.Tecla(v.txtMonto, ChrW(13))
                              Next
                              lineas = Filas()
                          End Sub)
        Dim formato = "El formato es incorrecto, debe contener 3 numeros" & vbCrLf & "Ejemplo: '00,01,02' "
        Assert.Equal({"No puede desactivar el modo tripleta", formato, formato, formato, formato, "Hay valores repetidos en los numeros seleccionados",
                      "Combinacion ya agregada!", "Algunos numeros de la jugada no existen en la loteria **Granja**"}, Pantalla.Mensajes)
        Assert.Equal({"Granja|01,02,03||Granja 1PM|5.00|0.14|"}, lineas)
    End Sub

    <Fact>
    Public Sub PermutaYSerieAgreganCadaNumero()
        Dim lineas As List(Of String) = Nothing
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              Marcar("Granja 1PM")
                              v.txtNumero.Text = "12"
                              v.txtMonto.Text = "2"
                              ' Permuta on "12" adds both orders, 21 then 12, each for the full
                              ' amount.
                              Pantalla.Clic(v.BunifuImageButton9)
                              v.txtNumero.Text = "3"
                              v.txtMonto.Text = "1"
                              Pantalla.Clic(v.BunifuImageButton10)
                              v.txtNumero.Text = "30"
                              v.txtMonto.Text = "1"
                              ' A two-digit number cannot start a series, so this click only shows
                              ' the invalid-number message.
                              Pantalla.Clic(v.BunifuImageButton10)
                              lineas = Filas()
                          End Sub)
        Assert.Equal({"Numero invalido para generar series"}, Pantalla.Mensajes)
        ' The series puts 0 to 9 in front: only 030 is a number of the Granja, as "030" is not "30".
        Assert.Equal({"Granja|21|Gallo|Granja 1PM|2.00|0.05|", "Granja|12|Caballo|Granja 1PM|2.00|0.05|"}, lineas)
    End Sub

    <Fact>
    Public Sub ElModoDolarNoCambiaConUnTicketEnCursoYSeImprimeEnDolares()
        Dim antes = Pdfs()
        Dim lineas As List(Of String) = Nothing
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              Marcar("Granja 1PM")
                              Jugar("5", "10")
                              ' Dollar mode cannot be switched while the grid holds a play, so the
                              ' box stays unchecked.
                              Pantalla.Clic(v.BunifuCheckbox3)
                              Assert.False(v.BunifuCheckbox3.Checked)
                              ' Deleting the ticket asks for confirmation, the second message; it
                              ' is accepted, since the grid is empty before the next click.
                              Pantalla.Clic(v.BunifuImageButton5)
                              Pantalla.Clic(v.BunifuCheckbox3)
                              Jugar("5", "2")
                              lineas = Filas()
                              Pantalla.Clic(v.BunifuImageButton3)
                          End Sub)
        Assert.Equal("No se puede cambiar el tipo de moneda si hay ticket en curso, debe finalizar o borrar el ticket para poder hacer el cambio", Pantalla.Mensajes(0))
        Assert.Equal("Esta seguro de borrar el ticket?", Pantalla.Mensajes(1))
        ' Column 9 holds the amount typed in dollar mode, while column 8 holds a larger value
        ' derived from it.
        Assert.Equal({"Granja|05|Leon|Granja 1PM|73.00|2.00|"}, lineas)
        Dim ticket = TextoDelTicket(antes)
        Assert.Contains("05-LeonX2.00", ticket)
        ' In dollar mode the total prints with "$." in place of "Bs".
        Assert.Contains("Total Venta: $. 2.00", ticket)
    End Sub

    <Fact>
    Public Sub LoQueSuperaElLimiteSeRecortaOSeQuita()
        Dim lineas As List(Of String) = Nothing
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              Marcar("Granja 1PM")
                              Jugar("5", "450")
                              Jugar("12", "500")
                              ' This first ticket uses up 450 of the 05 and all 500 of the 12 in
                              ' Granja 1PM.
                              Pantalla.Clic(v.BunifuImageButton3)
                              Jugar("5", "100")
                              Jugar("12", "10")
                              Jugar("7", "10")
                              ' The save below opens Actualizar, and this handler presses its
                              ' button once the form is up.
                              Pantalla.AlAbrir(Of Actualizar)(Sub(f) Pantalla.Clic(f.BunifuImageButton1))
                              Pantalla.Clic(v.BunifuImageButton3)
                              lineas = Filas()
                          End Sub)
        ' The limit is 500 for a number in a draw: 50 are left for the 05, nothing for the 12.
        Assert.Equal({"Granja|05|Leon|Granja 1PM|50.00|1.37|", "Granja|07|Perico|Granja 1PM|10.00|0.27|"}, lineas)
        ' The trimmed plays remain in the grid after the second save, and only the first ticket is
        ' in the table.
        Assert.Equal(1L, Datos.Valor("SELECT COUNT(*) FROM tickets"))
    End Sub

    ''' <summary>
    ''' Folder where the PDF printer writes tickets; it is Nothing when the variable is not set.
    ''' </summary>
    Private Shared ReadOnly Pdf As String = Environment.GetEnvironmentVariable("PLAYLOT_PDF")

    Friend Shared Function Pdfs() As Integer
        ' A missing folder, or an unset variable, counts as 0 files, since Directory.Exists
        ' returns False for Nothing.
        Return If(Directory.Exists(Pdf), Directory.GetFiles(Pdf, "*.pdf").Length, 0)
    End Function

    ''' <summary>The text of the next ticket the PDF printer writes, once it is there.</summary>
    Friend Shared Function TextoDelTicket(antes As Integer) As String
        ' Polls up to 100 times with 200 ms pauses, so it waits about 20 seconds for a new file.
        For i = 1 To 100
            If Directory.Exists(Pdf) AndAlso Directory.GetFiles(Pdf, "*.pdf").Length > antes Then
                ' Gives the printer time to finish writing the file it has just created, before it
                ' is read.
                Threading.Thread.Sleep(500)
                ' Takes the most recently written PDF, which is assumed to be the ticket just
                ' printed.
                Dim archivo = New DirectoryInfo(Pdf).GetFiles("*.pdf").OrderBy(Function(f) f.LastWriteTime).Last()
                ' pdftotext with "-" as the output file writes the text to standard output, and
                ' -layout keeps each ticket line together, as the Contains checks need.
                Dim pdftotext = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & archivo.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                ' Standard output is read to the end before WaitForExit, so a full pipe cannot
                ' block the child process.
                Dim texto = pdftotext.StandardOutput.ReadToEnd()
                pdftotext.WaitForExit()
                Return texto
            End If
            Threading.Thread.Sleep(200)
        Next
        ' If no new PDF appears, an empty string is returned, and every Contains check on it
        ' fails.
        Return ""
    End Function
End Class
