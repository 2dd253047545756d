''' <summary>
''' Tests that Principal's configuration button opens Configuracion only once ClaveEspecial accepts
''' the special key, and that each section of Configuracion shows the sample data. Abrir registers
''' an action for ClaveEspecial with Pantalla.AlAbrir before clicking the button, because Pantalla's
''' timer only acts on a form that already has an action waiting when it is shown. The action then
''' types each key inside the dialog's own loop. The second test clicks every section button, reads
''' the form placed in contenido and reduces it to strings checked in one assertion.
''' </summary>
Public Class ConfiguracionPruebas
    ''' <summary>Opens Configuracion from Principal with the special key, as the administrator does.</summary>
    Private Shared Sub Abrir(ParamArray claves() As String)
        Pantalla.AlAbrir(Of ClaveEspecial)(Sub(f)
                                               For Each clave In claves
                                                   f.TextBox1.Text = clave
                                                   Pantalla.Tecla(f.TextBox1, ChrW(Keys.Enter))
                                               Next
                                               ' A rejected key leaves the dialog visible, so
                                               ' closing it here ends its loop and lets the click
                                               ' below return.
                                               If f.Visible Then f.Close()
                                           End Sub)
        Pantalla.Clic(MyProject.Forms.Principal.BunifuFlatButton4)
    End Sub

    <Fact>
    Public Sub SoloLaClaveEspecialAbreLaConfiguracion()
        ' Holds Configuracion's visibility after each attempt, so the expected {False, True} means
        ' the wrong key kept it shut and the right one opened it.
        Dim abierta As New List(Of Boolean)
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar("admin", "admin123")
                              Abrir("otra")
                              abierta.Add(MyProject.Forms.Configuracion.Visible)
                              Abrir("clave2026")
                              abierta.Add(MyProject.Forms.Configuracion.Visible)
                          End Sub)
        ' Only the wrong key raises a message box; the accepted key opens Configuracion silently.
        Assert.Equal({"Clave Invalida!"}, Pantalla.Mensajes)
        Assert.Equal({False, True}, abierta)
    End Sub

    <Fact>
    Public Sub CadaSeccionMuestraLosDatosDelServidor()
        Dim vistas As New List(Of String)
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              Abrir("clave2026")
                              Dim c = MyProject.Forms.Configuracion
                              Dim seccion = Function(boton As Control) As Form
                                                Pantalla.Clic(boton)
                                                ' Lets queued window messages run before the
                                                ' section's controls are read.
                                                Application.DoEvents()
                                                ' Expects the section form to be the first child of
                                                ' contenido; any other control there makes the cast
                                                ' throw and fail the test.
                                                Return CType(c.contenido.Controls(0), Form)
                                            End Function
                              ' Shows a grid as its first two rows, cells joined by "|" and rows
                              ' by " / ", followed by the row count: "0|Delfin / 01|Carnero (37)"
                              ' is two rows out of 37.
                              Dim filas = Function(grid As DataGridView) String.Join(" / ", grid.Rows.Cast(Of DataGridViewRow)().Take(2).Select(
                                              Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(x) x.Value)))) & " (" & grid.Rows.Count & ")"
                              vistas.Add(CType(seccion(c.BunifuFlatButton1), Servidor).BunifuMetroTextbox1.Text)
                              Dim datos = CType(seccion(c.BunifuFlatButton2), DatosPersonales)
                              vistas.Add(String.Join("|", datos.lblNombre.Text, datos.lblCorreo.Text, datos.lblPerfil.Text, datos.lblSerial.Text))
                              vistas.Add(filas(CType(seccion(c.BunifuFlatButton3), Usuarios).BunifuCustomDataGrid1))
                              vistas.Add(filas(CType(seccion(c.BunifuFlatButton4), loterias).BunifuCustomDataGrid1))
                              Dim animalitos = CType(seccion(c.BunifuFlatButton5), Animalitos)
                              vistas.Add(filas(animalitos.BunifuCustomDataGrid1))
                              ' Choosing the second lottery reloads the grid, which goes from 37
                              ' rows to 1000 rows in the expected values.
                              animalitos.listLoterias.SelectedIndex = 1
                              vistas.Add(filas(animalitos.BunifuCustomDataGrid1))
                              vistas.Add(filas(CType(seccion(c.BunifuFlatButton6), Sorteos).BunifuCustomDataGrid1))
                              ' The last entry, "False", checks that this button closes
                              ' Configuracion.
                              Pantalla.Clic(c.BunifuImageButton2)
                              vistas.Add(c.Visible.ToString())
                          End Sub)
        Assert.Empty(Pantalla.Mensajes)
        Assert.Equal({"TAQ-0001",
                      "caja1|caja1@agencia.test|Caja|TAQ-0001",
                      "caja1|caja1@agencia.test|Caja|TAQ-0001 / admin|admin@agencia.test|Administrador|TAQ-0001 (2)",
                      "Granja|Plan Granja|NO|NO|Activa / Zodiacal|Plan Zodiacal|SI|SI|Activa (2)",
                      "0|Delfin / 01|Carnero (37)",
                      "000|000 / 001|001 (1000)",
                      "Granja 9AM|09:00|Activo / Granja 10AM|10:00|Activo (11)",
                      "False"}, vistas)
    End Sub
End Class
