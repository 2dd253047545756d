''' <summary>
''' Shows the logged-in user's name, email and serial as the API returns them for login.idUsuario,
''' and takes the profile from login. If the API returns nothing, the labels keep their current
''' text.
''' </summary>
Public Class DatosPersonales
    Private Sub DatosPersonales_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim usuario = ApiService.getUsuario(login.idUsuario)
            If usuario IsNot Nothing Then
                lblNombre.Text = usuario("name")
                lblCorreo.Text = usuario("email")
                lblPerfil.Text = login.perfil
                lblSerial.Text = usuario("serial")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try
    End Sub
End Class
