''' <summary>
''' Brings a ticket back into the ventas grid so it can be sold again. The number typed, sent with
''' Enter or the button, is looked up with getTicketTraer. Each of its lines is appended through
''' ventas.agregarFila, with the amount formatted in the configured decimals. A signo_id of 0
''' becomes "(NULL)", the same mark agregar writes for rows without a sign. ventas.total then
''' recounts the total and the items, and the form clears its box and closes. If no ticket is found,
''' a message is shown and the form stays open.
''' </summary>
Public Class Traer
    Private Sub BunifuFlatButton1_Click(sender As Object, e As EventArgs) Handles BunifuFlatButton1.Click
        traerTicket()
    End Sub

    Private Sub BunifuTextbox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles BunifuTextbox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            traerTicket()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Brings the lines of one of the seller's tickets back into the sales grid, to be sold again.
    ''' </summary>
    Private Sub traerTicket()
        Try
            Dim ticket = ApiService.getTicketTraer(CInt(BunifuTextbox1.Text))
            If ticket Is Nothing Then
                MsgBox("El ticket no fue encontrado", MsgBoxStyle.Exclamation, "Mensaje del Sistema")
            Else
                For Each d In ApiService.getTicketTraerDetalle(ticket("id"))
                    Dim idSigno = If(d("signo_id") = 0, "(NULL)", d("signo_id").ToString)
                    ventas.agregarFila(d("loterias_id"), d("loteria"), d("animalito"), d("numero"), d("nombre"), d("sorteos_id"), d("sorteo"), d("mostrar"),
                                       CDec(d("monto")).ToString("N" & My.Settings.decimales), d("signo"), idSigno, d("aproximacion"), d("terminal"))
                Next
                ventas.total()
                BunifuTextbox1.Text = ""
                Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try
    End Sub

    Private Sub BunifuImageButton2_Click(sender As Object, e As EventArgs) Handles BunifuImageButton2.Click
        Close()
    End Sub
End Class
