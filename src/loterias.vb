''' <summary>
''' Shows every lottery the API returns: its name and premios, "SI" or "NO" for signo and triple (1
''' meaning SI), and "Activa" when estatus is 1, otherwise "Inactiva".
''' </summary>
Public Class loterias
    Private Sub loterias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            BunifuCustomDataGrid1.Rows.Clear()
            For Each l In ApiService.getLoterias()
                BunifuCustomDataGrid1.Rows.Add(l("nombre"), l("premios"), If(l("signo") = 1, "SI", "NO"), If(l("triple") = 1, "SI", "NO"), If(l("estatus") = 1, "Activa", "Inactiva"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try
    End Sub
End Class
