''' <summary>
''' Main window, which loads the seller's working data and hosts ventas. On load it reads the server
''' clock into hora, then the parameters, then, for each active lottery of the user, its open draws
''' and one premios entry, then every animalito. It builds the draw checkboxes and embeds ventas in
''' Panel2. Timer1 then adds one second to hora on each tick. hora is the shared clock that
''' cargarSorteos, ventas and Anular parse, so actualizarHora must run before cargarSorteos. The
''' public lists are read by ventas. A draw whose "HH:mm" time is not later than now is left out.
''' Closing this window closes login and ends the program.
''' </summary>
Public Class Principal
    Public horaInternet As Boolean = False
    Public listloteriasActivas As New List(Of LoteriasDB)
    Public listSorteosActivos As New List(Of SorteosDB)
    Public listAnimalitosActivos As New List(Of AnimalitosDB)
    Public listPremios As New List(Of PremiosDB)
    Public ListParametros As New ParametrosDB

    Private Sub Principal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            BunifuCustomLabel1.Text = login.nombre & " - " & login.perfil
            actualizarHora()

            Dim parametros = ApiService.getParametros(login.idUserAdmin)
            ListParametros.encabezado = parametros("encabezado")
            ListParametros.mensaje1 = parametros("mensaje1")
            ListParametros.mensaje2 = parametros("mensaje2")
            ListParametros.mensaje3 = parametros("mensaje3")

            For Each l In ApiService.getLoteriasActivasByUser(login.idUsuario)
                Dim loteria As New LoteriasDB
                loteria.id = l("id")
                loteria.nombre = l("nombre")
                loteria.premios = l("premios")
                loteria.signo = l("signo")
                loteria.triple = l("triple")
                listloteriasActivas.Add(loteria)

                For Each s In ApiService.getSorteosActivos(loteria.id, login.idUserAdmin)
                    Dim sorteo As New SorteosDB
                    sorteo.id = s("id")
                    sorteo.sorteo = s("sorteo")
                    sorteo.mostrar = s("mostrar")
                    sorteo.loterias_id = s("loterias_id")
                    sorteo.estatus = s("estatus")
                    listSorteosActivos.Add(sorteo)
                Next

                Dim p = ApiService.getPremiosUserLoteria(login.idUsuario, loteria.id)
                Dim premio As New PremiosDB
                premio.nombre = p("nombre")
                premio.premio_aproximacion = p("premio_aproximacion")
                premio.premio_terminal = p("premio_terminal")
                listPremios.Add(premio)
            Next

            ' The number is kept as typed ("05"), which is how ventas looks it up.
            For Each a In ApiService.getLoteriasAnimalitos(login.idUsuario)
                Dim animalito As New AnimalitosDB
                animalito.id = a("numero")
                animalito.loteria_id = a("loterias_id")
                animalito.nombre = a("nombre")
                listAnimalitosActivos.Add(animalito)
            Next

            cargarSorteos()

            ventas.TopLevel = False
            ventas.FormBorderStyle = FormBorderStyle.None
            ventas.Dock = DockStyle.Fill
            Panel2.Controls.Add(ventas)
            ventas.Show()
            Timer1.Start()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads the server clock. horaInternet stays False while the server does not answer.
    ''' </summary>
    Public Sub actualizarHora()
        Dim respuesta = ApiService.getHora()
        horaInternet = respuesta <> "error"
        If horaInternet Then
            hora.Text = respuesta
        End If
    End Sub

    ''' <summary>
    ''' One checkbox for each draw not yet closed, named "sorteoId+mostrar+HH:mm+loteriaId+loteriaNombre"
    ''' as ventas reads it.
    ''' </summary>
    Public Sub cargarSorteos()
        FlowLayoutPanel1.Controls.Clear()
        Dim ahora = Convert.ToDateTime(hora.Text).ToString("HH:mm")
        For Each loteria In listloteriasActivas
            For Each sorteo In listSorteosActivos.Where(Function(s) s.loterias_id = loteria.id And s.sorteo > ahora)
                Dim contenedor As New Panel
                contenedor.Size = New Size(225, 28)
                Dim check As New Bunifu.Framework.UI.BunifuCheckbox
                check.Name = sorteo.id & "+" & sorteo.mostrar & "+" & sorteo.sorteo & "+" & loteria.id & "+" & loteria.nombre
                check.Location = New Point(3, 4)
                check.Size = New Size(20, 20)
                Dim etiqueta As New Label
                etiqueta.Text = sorteo.mostrar
                etiqueta.AutoSize = True
                etiqueta.Font = New Font("Microsoft Sans Serif", 10.0!)
                etiqueta.Location = New Point(28, 6)
                contenedor.Controls.Add(check)
                contenedor.Controls.Add(etiqueta)
                FlowLayoutPanel1.Controls.Add(contenedor)
            Next
        Next
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        hora.Text = Convert.ToDateTime(hora.Text).AddSeconds(1).ToString("yyyy-MM-dd HH:mm:ss")
    End Sub

    Private Sub BunifuFlatButton1_Click(sender As Object, e As EventArgs) Handles BunifuFlatButton1.Click
        Pagar.ShowDialog()
    End Sub

    Private Sub BunifuFlatButton2_Click(sender As Object, e As EventArgs) Handles BunifuFlatButton2.Click
        TicketsAnulados.ShowDialog()
    End Sub

    Private Sub BunifuFlatButton3_Click(sender As Object, e As EventArgs) Handles BunifuFlatButton3.Click
        TicketsGanadores.ShowDialog()
    End Sub

    Private Sub BunifuFlatButton4_Click(sender As Object, e As EventArgs) Handles BunifuFlatButton4.Click
        ClaveEspecial.ShowDialog()
        If ClaveEspecial.enc Then
            Configuracion.Show()
        End If
    End Sub

    Private Sub BunifuFlatButton5_Click(sender As Object, e As EventArgs) Handles BunifuFlatButton5.Click
        Close()
    End Sub

    ''' <summary>
    ''' login is the start form and only hidden, so closing it ends the program.
    ''' </summary>
    Private Sub Principal_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        login.Close()
    End Sub
End Class
