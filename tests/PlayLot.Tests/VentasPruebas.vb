Imports Bunifu.Framework.UI

Public Class VentasPruebas
    Private Shared ReadOnly Property v As ventas
        Get
            Return MyProject.Forms.ventas
        End Get
    End Property

    ''' <summary>Checks the draws whose label is given, in Principal's list.</summary>
    Private Shared Sub Marcar(ParamArray sorteos() As String)
        For Each c In MyProject.Forms.Principal.FlowLayoutPanel1.Controls.Cast(Of Control)().SelectMany(Function(p) p.Controls.OfType(Of BunifuCheckbox)())
            If sorteos.Contains(c.Name.Split("+"c)(1)) Then c.Checked = True
        Next
    End Sub

    ''' <summary>Types a number and an amount, each closed with Enter, as the seller does.</summary>
    Private Shared Sub Jugar(numero As String, monto As String)
        v.txtNumero.Text = numero
        Pantalla.Tecla(v.txtNumero, ChrW(13))
        v.txtMonto.Text = monto
        Pantalla.Tecla(v.txtMonto, ChrW(13))
    End Sub

    Private Shared Function Filas() As List(Of String)
        Return v.BunifuCustomDataGrid1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells(1).Value, r.Cells(3).Value, r.Cells(4).Value, r.Cells(7).Value, r.Cells(8).Value, r.Cells(9).Value, r.Cells(10).Value)).ToList()
    End Function

    <Fact>
    Public Sub UnaJugadaSeAgregaEnCadaSorteoMarcadoYSeSumaAlRepetirse()
        Dim lineas As List(Of String) = Nothing
        Dim totales As String() = Nothing
        Pantalla.Ejecutar(Sub()
                              Pantalla.Entrar()
                              Marcar("Granja 1PM", "Granja 3PM")

                              Jugar("5", "10")
                              Jugar("12", "20")
                              Jugar("5", "3")
                              lineas = Filas()
                              totales = {v.txtTotal.Text, v.txtTotal2.Text, v.lblCantItems.Text}
                          End Sub)
        Assert.Empty(Pantalla.Mensajes)
        Assert.Equal({"Granja|05|Leon|Granja 1PM|13.00|0.35|", "Granja|05|Leon|Granja 3PM|13.00|0.35|",
                      "Granja|12|Caballo|Granja 1PM|20.00|0.55|", "Granja|12|Caballo|Granja 3PM|20.00|0.55|"}, lineas)
        Assert.Equal({"66.00", "1.81", "4"}, totales)
    End Sub
End Class
