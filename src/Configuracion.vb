' Settings window whose menu buttons swap a child form into the panel contenido, besides
' minimizing and closing itself. Each menu handler reuses an already open instance of its target
' form type, or creates a new one, and passes it to AddFormInPanel. That method is the only place
' that changes contenido's controls and its Tag.
Imports System.Windows.Forms.Form

Public Class Configuracion
    ''' <summary>
    ''' Minimizes rather than closing, so the window and any embedded form keep their state.
    ''' </summary>
    Private Sub BunifuImageButton6_Click(sender As Object, e As EventArgs) Handles BunifuImageButton6.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub BunifuImageButton4_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub BunifuImageButton2_Click(sender As Object, e As EventArgs) Handles BunifuImageButton2.Click
        Me.Close()
    End Sub

    Private Sub BunifuFlatButton1_Click(sender As Object, e As EventArgs) Handles BunifuFlatButton1.Click
        ' FirstOrDefault yields Nothing when no form of this type is open, which is when a new
        ' instance is created.
        Dim formularioactivo = Application.OpenForms.OfType(Of Servidor).FirstOrDefault
        Dim F = If(formularioactivo Is Nothing, New Servidor, formularioactivo)
        AddFormInPanel(F)
    End Sub

    Private Sub AddFormInPanel(ByVal formHijo As Form)
        If Me.contenido.Controls.Count > 0 Then
            ' Each call removes at most one control and then adds one, so the panel holds one
            ' child form at a time. The removed form is detached but neither closed nor disposed.
            Me.contenido.Controls.RemoveAt(0)
        End If

        ' Windows Forms rejects adding a top-level form as a child control, so this must precede
        ' Controls.Add.
        formHijo.TopLevel = False
        formHijo.FormBorderStyle = FormBorderStyle.None
        formHijo.Dock = DockStyle.Fill
        Me.contenido.Controls.Add(formHijo)
        ' Tag keeps a reference to the form now shown in the panel.
        Me.contenido.Tag = formHijo
        formHijo.Show()

    End Sub

    Private Sub BunifuFlatButton2_Click(sender As Object, e As EventArgs) Handles BunifuFlatButton2.Click
        Dim formularioactivo = Application.OpenForms.OfType(Of DatosPersonales).FirstOrDefault
        Dim F = If(formularioactivo Is Nothing, New DatosPersonales, formularioactivo)
        AddFormInPanel(F)
    End Sub

    Private Sub BunifuFlatButton3_Click(sender As Object, e As EventArgs) Handles BunifuFlatButton3.Click
        ' Showing the Usuarios default instance first means OpenForms already contains it, so the
        ' lookup returns that same instance rather than creating a new one.
        Usuarios.Show()
        Dim formularioactivo = Application.OpenForms.OfType(Of Usuarios).FirstOrDefault
        Dim F = If(formularioactivo Is Nothing, New Usuarios, formularioactivo)
        AddFormInPanel(F)
    End Sub

    Private Sub BunifuFlatButton4_Click(sender As Object, e As EventArgs) Handles BunifuFlatButton4.Click
        Dim formularioactivo = Application.OpenForms.OfType(Of loterias).FirstOrDefault
        Dim F = If(formularioactivo Is Nothing, New loterias, formularioactivo)
        AddFormInPanel(F)
    End Sub

    Private Sub BunifuFlatButton5_Click(sender As Object, e As EventArgs) Handles BunifuFlatButton5.Click
        Dim formularioactivo = Application.OpenForms.OfType(Of Animalitos).FirstOrDefault
        Dim F = If(formularioactivo Is Nothing, New Animalitos, formularioactivo)
        AddFormInPanel(F)
    End Sub

    Private Sub BunifuFlatButton6_Click(sender As Object, e As EventArgs) Handles BunifuFlatButton6.Click
        Dim formularioactivo = Application.OpenForms.OfType(Of Sorteos).FirstOrDefault
        Dim F = If(formularioactivo Is Nothing, New Sorteos, formularioactivo)
        AddFormInPanel(F)
    End Sub
End Class
