' Runs the login window. On load it sets the thread culture to Spanish with "." as decimal and ","
' as group separator, then checks that a database setting exists and that
' ApiService.verificarUsuario returns data. The login button or Enter in the password box calls
' ExisteUsuario, which asks ApiService.userIn and, on success, stores the user's data in this
' form's public fields before hiding the form and showing Principal.
Imports System.Globalization
Imports System.Threading
Imports MySql.Data.MySqlClient
Public Class login
    ''' <summary>
    ''' These session fields are written only by ExisteUsuario on a successful reply, so a failed
    ''' attempt leaves earlier values in place.
    ''' </summary>
    Public idUsuario As String = ""
    Public idUserAdmin As String = ""
    Public nombre As String = ""
    Public perfil As String = ""
    Public serial As String = ""
    Public perfil_id As Integer = 0

    Private Sub BunifuImageButton2_Click(sender As Object, e As EventArgs) Handles BunifuImageButton2.Click
        Me.Close()
    End Sub

    Private Sub BunifuImageButton1_Click(sender As Object, e As EventArgs) Handles BunifuImageButton1.Click
        If ExisteUsuario(BunifuMetroTextbox1.Text, BunifuMetroTextbox2.Text) Then
            ' Hiding instead of closing keeps this form and its public fields alive while
            ' Principal is shown.
            Me.Hide()
            Principal.Show()
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the reply is not Nothing and its "msg" is not "false". Any exception
    ''' is shown in a message box and yields False.
    ''' </summary>
    Private Function ExisteUsuario(Usuario As String, Contrasena As String) As Boolean

        Dim tmpUsuario As Boolean = False

        Try
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim jsonData = ApiService.userIn(Usuario, Contrasena)
            If Not jsonData Is Nothing Then
                If jsonData("msg") <> "false" Then
                    idUsuario = jsonData("id").ToString
                    idUserAdmin = jsonData("users_id").ToString
                    nombre = jsonData("name").ToString
                    ' A value that cannot convert to Integer throws here and is caught below.
                    ' idUsuario, idUserAdmin and nombre are then already overwritten even though
                    ' the login returns False.
                    perfil_id = jsonData("perfil_id")
                    serial = jsonData("serial")
                    ' A perfil_id of 1 maps to "Administrador". Any other value, for example 2,
                    ' maps to "Caja".
                    If perfil_id = 1 Then
                        perfil = "Administrador"
                    Else
                        perfil = "Caja"
                    End If
                    tmpUsuario = True
                Else
                    MsgBox("Usuario y/o contraseña no validos", MsgBoxStyle.Exclamation, "Mensaje del Sistema")
                    Me.BunifuMetroTextbox1.Focus()
                End If
            Else

                MsgBox("Usuario y/o contraseña no validos", MsgBoxStyle.Exclamation, "Mensaje del Sistema")
                Me.BunifuMetroTextbox1.Focus()
            End If

            Return tmpUsuario
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
            Return tmpUsuario
        End Try


    End Function

    Private Sub login_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Number formatting uses these separators, so 1234.5 formats as "1,234.5" instead of the
        ' usual Spanish "1.234,5".
        Dim currentCulture As CultureInfo = New CultureInfo("es-ES")
        ' Change the decimal separator to "." and the group separator to ",".
        currentCulture.NumberFormat.NumberDecimalSeparator = "."
        currentCulture.NumberFormat.NumberGroupSeparator = ","
        ' Set the changed culture as the current thread culture.
        Thread.CurrentThread.CurrentCulture = currentCulture
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("es-ES")

        If My.Settings.basedatos = "" Then
            If MsgBox("No ha configurado el sistema, ir a configuracion?", MsgBoxStyle.YesNo, "Mensaje del sistema") = MsgBoxResult.Yes Then
                ' After the dialog closes, loading goes on without reading the setting again.
                Servidor.ShowDialog()
            Else
                MsgBox("Debe configurar el sistema para poder continuar...")
                Me.Close()
            End If
        Else
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' Only whether the reply is Nothing is used here.
            Dim jsonData = ApiService.verificarUsuario

            If jsonData Is Nothing Then
                MsgBox("Serial invalido, verifica la configuracion del sistema", MsgBoxStyle.Information, "Mensaje del sistema")
            Else
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

    End Sub

    Private Sub BunifuImageButton3_Click(sender As Object, e As EventArgs) Handles BunifuImageButton3.Click
        Me.Hide()
        Configuracion.Show()
    End Sub

    Private Sub BunifuImageButton4_Click(sender As Object, e As EventArgs) Handles BunifuImageButton4.Click
        Servidor.ShowDialog()
    End Sub

    Private Sub BunifuMetroTextbox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles BunifuMetroTextbox1.KeyPress
        ' Enter in the user box moves focus to the password box instead of submitting.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Me.BunifuMetroTextbox2.Focus()
        End If
    End Sub

    Private Sub BunifuMetroTextbox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles BunifuMetroTextbox2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter in the password box runs the same login as the login button.
            If ExisteUsuario(BunifuMetroTextbox1.Text, BunifuMetroTextbox2.Text) Then
                Me.Hide()
                Principal.Show()
            End If
        End If
    End Sub
End Class
