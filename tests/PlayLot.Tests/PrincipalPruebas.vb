''' <summary>
''' Checks that after caja1 logs in, Principal's draw panel holds checkboxes only for Granja and
''' Zodiacal draws still open. Each checkbox Name joins id, label, time, lottery id and lottery name
''' with "+", and the names are compared in panel order.
''' </summary>
Public Class PrincipalPruebas
    <Fact>
    Public Sub MuestraSoloLosSorteosAbiertosDeLasLoteriasDelUsuario()
        Dim nombres As List(Of String) = Nothing
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              nombres = MyProject.Forms.Principal.FlowLayoutPanel1.Controls.Cast(Of Control)() _
                                  .SelectMany(Function(c) c.Controls.OfType(Of Bunifu.Framework.UI.BunifuCheckbox)()).Select(Function(c) c.Name).ToList()
                          End Sub)
        ' The stand-in's clock starts at 12:00: the draws up to 12:00 are closed.
        Assert.Equal({"5+Granja 1PM+13:00+1+Granja", "6+Granja 2PM+14:00+1+Granja", "7+Granja 3PM+15:00+1+Granja", "8+Granja 4PM+16:00+1+Granja",
                      "9+Granja 5PM+17:00+1+Granja", "10+Granja 6PM+18:00+1+Granja", "11+Granja 7PM+19:00+1+Granja",
                      "13+Zodiacal 1PM+13:00+2+Zodiacal", "14+Zodiacal 4:30PM+16:30+2+Zodiacal", "15+Zodiacal 7PM+19:00+2+Zodiacal"}, nombres)
    End Sub
End Class
