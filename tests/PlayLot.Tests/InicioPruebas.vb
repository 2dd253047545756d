Public Class InicioPruebas
    <Fact>
    Public Sub ElProgramaAbreElLoginYCreaLaBaseLocal()
        Dim visto = False
        Pantalla.Ejecutar(Sub()
                              Pantalla.AlAbrir(Of login)(Sub(f)
                                                             visto = True
                                                             f.Close()
                                                         End Sub)
                              GetType(login).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
                          End Sub)
        Assert.True(visto)
        Assert.Empty(Pantalla.Mensajes)
        Assert.True(File.Exists(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Playlot.db")))
    End Sub
End Class
