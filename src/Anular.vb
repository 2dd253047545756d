''' <summary>
''' Annuls one of the seller's tickets in two steps. Pressing Enter or clicking search calls
''' buscarTicket with the typed number and the date part of Principal's hora label, which is the
''' server clock. A found ticket shows its number, its total in the configured decimals and
''' currency, and its lines. idTicket carries the found id to the annul button, and that button is
''' enabled only after a successful lookup and disabled again at each new search. Annulling asks for
''' confirmation first. A "success" reply clears the form and closes it, and any other reply is
''' shown as the server sent it.
''' </summary>
Public Class Anular
    Private idTicket As Integer = 0

    Private Sub BunifuImageButton1_Click(sender As Object, e As EventArgs) Handles BunifuImageButton1.Click
        buscarTicket()
    End Sub

    Private Sub BunifuTextbox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles BunifuTextbox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            buscarTicket()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Looks up one of the seller's tickets of the server's day and shows its lines.
    ''' </summary>
    Private Sub buscarTicket()
        Try
            BunifuCustomDataGrid1.Rows.Clear()
            BunifuCustomLabel3.Text = ""
            BunifuFlatButton1.Enabled = False
            Dim ticket = ApiService.getTicketAnular(CInt(BunifuTextbox1.Text), Convert.ToDateTime(Principal.hora.Text).ToString("yyyy-MM-dd"))
            If ticket Is Nothing Then
                MsgBox("El ticket no fue encontrado", MsgBoxStyle.Exclamation, "Mensaje del Sistema")
            Else
                idTicket = ticket("id")
                BunifuCustomLabel3.Text = "Ticket Nº: " & ticket("numero").ToString & "   Total: " & CDec(ticket("total")).ToString("N" & My.Settings.decimales) & " " & My.Settings.moneda
                For Each d In ApiService.getDetalleTicket(idTicket)
                    BunifuCustomDataGrid1.Rows.Add(d("loteria"), d("numero"), d("mostrar"), CDec(d("monto")).ToString("N" & My.Settings.decimales))
                Next
                BunifuFlatButton1.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try
    End Sub

    Private Sub BunifuFlatButton1_Click(sender As Object, e As EventArgs) Handles BunifuFlatButton1.Click
        Try
            If MsgBox("Esta seguro de anular el ticket?", MsgBoxStyle.YesNo, "Mensaje del Sistema") = MsgBoxResult.Yes Then
                ' The server answers "success", or why the ticket can't be annulled.
                Dim respuesta = ApiService.anularTicket(idTicket)
                If respuesta = "success" Then
                    MsgBox("Ticket anulado correctamente", MsgBoxStyle.Information, "Mensaje del Sistema")
                    BunifuCustomDataGrid1.Rows.Clear()
                    BunifuCustomLabel3.Text = ""
                    BunifuTextbox1.Text = ""
                    BunifuFlatButton1.Enabled = False
                    Close()
                Else
                    MsgBox(respuesta, MsgBoxStyle.Exclamation, "Mensaje del Sistema")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try
    End Sub

    Private Sub BunifuImageButton2_Click(sender As Object, e As EventArgs) Handles BunifuImageButton2.Click
        Close()
    End Sub
End Class
