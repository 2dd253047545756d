''' <summary>
''' Runs the program through its own entry point and checks that login is shown, that a valid login
''' leads to Principal, and that closing Principal ends the program with a non-empty Playlot.db in
''' the user's Personal folder.
''' </summary>
Public Class InicioPruebas
    <Fact>
    Public Sub ElProgramaAbreElLoginYTerminaAlCerrarPrincipal()
        Dim visto = False
        Pantalla.Ejecutar(Sub()
                              Pantalla.AlAbrir(Of login)(Sub(f)
                                                             visto = True
                                                             ' Registered from inside login's action so that it
                                                             ' is waiting when the login click opens Principal;
                                                             ' closing Principal is what lets the entry point
                                                             ' return.
                                                             Pantalla.AlAbrir(Of Principal)(Sub(p) p.Close())
                                                             f.BunifuMetroTextbox1.Text = "caja1"
                                                             f.BunifuMetroTextbox2.Text = "caja123"
                                                             Pantalla.Clic(f.BunifuImageButton1)
                                                         End Sub)
                              ' The program's own start; it returns once the program ends.
                              GetType(login).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
                          End Sub)
        Assert.True(visto)
        Assert.Empty(Pantalla.Mensajes)
        Assert.True(New FileInfo(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Playlot.db")).Length > 0)
    End Sub
End Class
