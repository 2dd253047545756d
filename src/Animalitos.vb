''' <summary>
''' Fills the lottery list from LoteriasDB.todas, showing each nombre and keeping its id as the
''' value. Picking a lottery clears the grid and adds the number and name of each animalito the API
''' returns for that id. Any error, including one while loading, is shown in a message box.
''' </summary>
Public Class Animalitos
    Private Sub Animalitos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
                For Each a In ApiService.getAnimalitos(CInt(listLoterias.SelectedValue))
                    BunifuCustomDataGrid1.Rows.Add(a("numero"), a("nombre"))
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
            End Try
        End If
    End Sub
End Class
