Public Class Animalitos
    Private Sub Animalitos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim lista As New List(Of LoteriasDB)
            For Each l In ApiService.getLoterias()
                Dim loteria As New LoteriasDB
                loteria.id = l("id")
                loteria.nombre = l("nombre")
                lista.Add(loteria)
            Next
            listLoterias.DataSource = lista
            listLoterias.DisplayMember = "nombre"
            listLoterias.ValueMember = "id"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try
    End Sub

    Private Sub listLoterias_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listLoterias.SelectedIndexChanged
        ' Binding the list raises this event before ValueMember is set; those calls are skipped.
        If IsNumeric(listLoterias.SelectedValue) Then
            Try
                BunifuCustomDataGrid1.Rows.Clear()
                For Each a In ApiService.getAnimalitos(CInt(listLoterias.SelectedValue))
                    BunifuCustomDataGrid1.Rows.Add(a("numero"), a("nombre"))
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
            End Try
        End If
    End Sub
End Class
