Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports MySql.Data.MySqlClient

''' <summary>
''' Runs a test on a thread of its own, where its forms live, and drives them as a seller would:
''' it answers each message box (and keeps its text), and acts on a dialog when it opens.
''' </summary>
Public Class Pantalla
    Public Shared ReadOnly Mensajes As New List(Of String)
    Public Shared ReadOnly Respuestas As New Queue(Of DialogResult)
    Private Shared ReadOnly dialogos As New Dictionary(Of Type, Action(Of Form))
    Private Shared fallo As Exception
    Private Const Privado = BindingFlags.Instance Or BindingFlags.NonPublic

    ''' <summary>Sample data anew, this machine's settings, then the test's body.</summary>
    Public Shared Sub Ejecutar(cuerpo As Action)
        Datos.Ejecutar(File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(Pantalla).Assembly.Location), "datos.sql")))
        MySettings.Default.basedatos = "TAQ-0001"
        MySettings.Default.servidor = Environment.GetEnvironmentVariable("PLAYLOT_SERVIDOR")
        MySettings.Default.conexion = Datos.Conexion
        ' The program's own configuration (App.config) raises the limit of connections to its backend.
        Net.ServicePointManager.DefaultConnectionLimit = 100
        fallo = Nothing
        Dim hilo As New Thread(Sub()
                                   Dim reloj As New Windows.Forms.Timer With {.Interval = 100}
                                   AddHandler reloj.Tick, AddressOf Revisar
                                   reloj.Start()
                                   Try
                                       cuerpo()
                                   Catch ex As Exception
                                       fallo = If(fallo, ex)
                                   End Try
                                   reloj.Stop()
                                   ' Forms left to the finalizer hang Mono on its way out.
                                   For Each campo In MyProject.Forms.GetType().GetFields().Where(Function(c) GetType(Form).IsAssignableFrom(c.FieldType))
                                       CType(campo.GetValue(MyProject.Forms), Form)?.Dispose()
                                   Next
                               End Sub)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.Start()
        If Not hilo.Join(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("la prueba no terminó: " & String.Join(" / ", Mensajes))
        If fallo IsNot Nothing Then ExceptionDispatchInfo.Capture(fallo).Throw()
    End Sub

    Private Shared Sub Revisar(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Mensajes.Add(CStr(f.GetType().GetField("msgbox_text", Privado).GetValue(f)))
                Dim botones = CType(f.GetType().GetField("msgbox_buttons", Privado).GetValue(f), MessageBoxButtons)
                f.DialogResult = If(Respuestas.Count > 0, Respuestas.Dequeue(), If(botones = MessageBoxButtons.YesNo, DialogResult.Yes, DialogResult.OK))
            ElseIf dialogos.ContainsKey(f.GetType()) Then
                ' Run from the dialog's own loop, so that the timer can answer the message boxes it opens.
                Dim accion = dialogos(f.GetType())
                dialogos.Remove(f.GetType())
                f.BeginInvoke(Sub()
                                  Try
                                      accion(f)
                                  Catch ex As Exception
                                      fallo = If(fallo, ex)
                                      f.Close()
                                  End Try
                              End Sub)
            End If
        Next
    End Sub

    ''' <summary>What to do with the next form of type T when it is shown.</summary>
    Public Shared Sub AlAbrir(Of T As Form)(accion As Action(Of T))
        dialogos(GetType(T)) = Sub(f) accion(CType(f, T))
    End Sub

    Public Shared Sub Clic(control As Control)
        control.GetType().GetMethod("OnClick", Privado).Invoke(control, {EventArgs.Empty})
    End Sub

    Public Shared Sub Tecla(control As Control, tecla As Char)
        control.GetType().GetMethod("OnKeyPress", Privado).Invoke(control, {New KeyPressEventArgs(tecla)})
    End Sub

    Public Shared Sub Soltar(control As Control)
        control.GetType().GetMethod("OnKeyUp", Privado).Invoke(control, {New KeyEventArgs(Keys.None)})
    End Sub

    ''' <summary>Logs in through the login window and leaves Principal open.</summary>
    Public Shared Sub Entrar(Optional usuario As String = "caja1", Optional clave As String = "caja123")
        MyProject.Forms.login.Show()
        MyProject.Forms.login.BunifuMetroTextbox1.Text = usuario
        MyProject.Forms.login.BunifuMetroTextbox2.Text = clave
        Clic(MyProject.Forms.login.BunifuImageButton1)
    End Sub
End Class

''' <summary>The test database, which the backend stand-in of the test run serves.</summary>
Public Class Datos
    Public Shared ReadOnly Conexion As String = Environment.GetEnvironmentVariable("PLAYLOT_BD")

    Public Shared Sub Ejecutar(sql As String, ParamArray valores() As Object)
        Valor(sql, valores)
    End Sub

    Public Shared Function Valor(sql As String, ParamArray valores() As Object) As Object
        Using cn As New MySqlConnection(Conexion), cmd As New MySqlCommand(sql, cn)
            For i = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function
End Class
