''' <summary>
''' Drives the login window through Pantalla.Entrar and checks which credentials and settings let a
''' user reach Principal. Before each body, Pantalla.Ejecutar runs datos.sql again and sets the
''' serial setting to TAQ-0001, so the user and setting changes below start from that state. The
''' texts of all message boxes shown are collected in Pantalla.Mensajes and compared after the run.
''' </summary>
Public Class LoginPruebas
    <Fact>
    Public Sub UnUsuarioValidoAbrePrincipal()
        Pantalla.Ejecutar(Sub()
                              ' A password may hold the marks that split an address.
                              Datos.Ejecutar("UPDATE users SET password = SHA1(@p0) WHERE id = 2", "caja/1?#")
                              Pantalla.Entrar("caja1", "caja/1?#")
                              Assert.True(MyProject.Forms.Principal.Visible)
                              Assert.False(MyProject.Forms.login.Visible)
                              ' The label joins user name and profile with " - ".
                              Assert.Equal("caja1 - Caja", MyProject.Forms.Principal.BunifuCustomLabel1.Text)
                              Assert.Equal("Caja", MyProject.Forms.login.perfil)
                          End Sub)
        Assert.Empty(Pantalla.Mensajes)
    End Sub

    <Fact>
    Public Sub ElPerfilUnoEsAdministrador()
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar("admin", "admin123")
                              ' admin's profile resolves to "Administrador".
                              Assert.Equal("Administrador", MyProject.Forms.login.perfil)
                          End Sub)
    End Sub

    <Fact>
    Public Sub UnaClaveErradaOVaciaNoEntra()
        Pantalla.Ejecutar(Sub()
                              ' Each of these three failures (wrong key, empty key, unknown user)
                              ' shows the same message, as the assertion after the run expects.
                              Pantalla.Entrar("caja1", "otra")
                              Pantalla.Entrar("caja1", "")
                              Pantalla.Entrar("nadie", "caja123")
                              ' The service's answer lacks the administrator of the user.
                              Datos.Ejecutar("UPDATE users SET users_id = NULL WHERE id = 2")
                              ' With users_id cleared, the default caja1 login fails too and adds
                              ' a fourth message, whose text is not checked.
                              Pantalla.Entrar()
                              Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is Principal)
                          End Sub)
        Assert.Equal(Enumerable.Repeat("Usuario y/o contraseña no validos", 3), Pantalla.Mensajes.Take(3))
        ' Exactly four messages: the three identical ones and the one for the missing
        ' administrator.
        Assert.Equal(4, Pantalla.Mensajes.Count)
    End Sub

    <Fact>
    Public Sub UnSerialDesconocidoSoloAvisa()
        Pantalla.Ejecutar(Sub()
                              ' A serial absent from the sample data only triggers a warning;
                              ' login stays open.
                              MySettings.Default.basedatos = "OTRA-9999"
                              MyProject.Forms.login.Show()
                              Assert.True(MyProject.Forms.login.Visible)
                          End Sub)
        Assert.Equal({"Serial invalido, verifica la configuracion del sistema"}, Pantalla.Mensajes)
    End Sub

    <Fact>
    Public Sub SinConfigurarOfreceServidorQueRechazaUnSerialVacio()
        Dim guardado As String = Nothing
        Pantalla.Ejecutar(Sub()
                              ' An empty serial makes login ask whether to configure; Pantalla
                              ' answers Yes to a Yes/No box when no answer is queued, so Servidor
                              ' opens.
                              MySettings.Default.basedatos = ""
                              Pantalla.AlAbrir(Of Servidor)(Sub(f)
                                                                f.BunifuMetroTextbox1.Text = ""
                                                                Pantalla.Clic(f.BunifuFlatButton1)
                                                                ' An empty serial is refused with a message and
                                                                ' Servidor stays open.
                                                                Assert.True(f.Visible)
                                                                f.BunifuMetroTextbox1.Text = "TAQ-0001"
                                                                Pantalla.Clic(f.BunifuFlatButton1)
                                                            End Sub)
                              MyProject.Forms.login.Show()
                              ' Read after login returns, to show that Servidor saved the serial
                              ' typed second.
                              guardado = MySettings.Default.basedatos
                          End Sub)
        Assert.Equal({"No ha configurado el sistema, ir a configuracion?", "Debe colocar el serial del equipo", "Configuracion guardada correctamente"}, Pantalla.Mensajes)
        Assert.Equal("TAQ-0001", guardado)
    End Sub
End Class
