''' <summary>
''' Edits two settings: the first box is stored as basedatos, which the message calls the equipment
''' serial, and the second as servidor. Both boxes show the current values on open. Saving refuses a
''' blank first box, trims both values, saves them through My.Settings.Save and closes the form.
''' </summary>
Public Class Servidor
    Private Sub Servidor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BunifuMetroTextbox1.Text = My.Settings.basedatos
        BunifuMetroTextbox2.Text = My.Settings.servidor
    End Sub

    Private Sub BunifuFlatButton1_Click(sender As Object, e As EventArgs) Handles BunifuFlatButton1.Click
        ' The serial is what the backend knows the terminal by, so it can't be left empty.
        If BunifuMetroTextbox1.Text.Trim = "" Then
            MsgBox("Debe colocar el serial del equipo", MsgBoxStyle.Exclamation, "Mensaje del Sistema")
            BunifuMetroTextbox1.Focus()
        Else
            My.Settings.basedatos = BunifuMetroTextbox1.Text.Trim
            My.Settings.servidor = BunifuMetroTextbox2.Text.Trim
            My.Settings.Save()
            MsgBox("Configuracion guardada correctamente", MsgBoxStyle.Information, "Mensaje del Sistema")
            Close()
        End If
    End Sub

    Private Sub BunifuImageButton2_Click(sender As Object, e As EventArgs) Handles BunifuImageButton2.Click
        Close()
    End Sub
End Class
