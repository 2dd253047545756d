''' <summary>
''' Fills the lottery list from LoteriasDB.todas, showing each name and keeping its id as the value.
''' Picking a lottery refills the grid with that lottery's draws from the API: label, time, and
''' status, where estatus 1 shows "Activo" and any other value "Inactivo". Errors are shown in a
''' message box.
''' </summary>
Public Class Sorteos
    Private Sub Sorteos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            listLoterias.DisplayMember = "nombre"
            listLoterias.ValueMember = "id"
            listLoterias.DataSource = LoteriasDB.todas()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try
    End Sub

    Private Sub listLoterias_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listLoterias.SelectedIndexChanged
        If listLoterias.SelectedValue IsNot Nothing Then
            Try
                BunifuCustomDataGrid1.Rows.Clear()
                For Each s In ApiService.getSorteos(CInt(listLoterias.SelectedValue))
                    BunifuCustomDataGrid1.Rows.Add(s("mostrar"), s("sorteo"), If(s("estatus") = 1, "Activo", "Inactivo"))
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
            End Try
        End If
    End Sub
End Class
