''' <summary>
''' Lists the logged-in user and its administrator. Distinct leaves one row when both ids are the
''' same. Profile names are loaded first into a dictionary keyed by id, so each user's perfil_id is
''' shown as its name. A user the API does not return is skipped.
''' </summary>
Public Class Usuarios
    ''' <summary>
    ''' The terminal knows two users: the one logged in and its administrator.
    ''' </summary>
    Private Sub Usuarios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            BunifuCustomDataGrid1.Rows.Clear()
            Dim perfiles As New Dictionary(Of Integer, String)
            For Each p In ApiService.getPerfiles()
                perfiles(p("id")) = p("nombre")
            Next
            For Each id In {login.idUsuario, login.idUserAdmin}.Distinct()
                Dim usuario = ApiService.getUsuarios(id)
                If usuario IsNot Nothing Then
                    BunifuCustomDataGrid1.Rows.Add(usuario("name"), usuario("email"), perfiles(usuario("perfil_id")), usuario("serial"))
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try
    End Sub
End Class
