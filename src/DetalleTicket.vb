''' <summary>
''' Lists the lines of the ticket whose id is in ticket each time the form becomes visible, so a
''' reused instance is refilled for the next ticket. The caller sets ticket, and optionally agencia,
''' before showing the form. When agencia is not 0, only lines whose loterias_id matches it are
''' listed. Each status code becomes a name, and unknown codes show "No Definido". agencia goes back
''' to 0 after every fill, even one that failed.
''' </summary>
Public Class DetalleTicket
    Public ticket As Integer = 0
    ''' <summary>
    ''' The lottery whose lines are listed; 0 lists them all.
    ''' </summary>
    Public agencia As Integer = 0

    Private Sub DetalleTicket_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Try
            BunifuCustomDataGrid1.Rows.Clear()
            Dim detalle = ApiService.getDetalleTicket(ticket)
            If detalle IsNot Nothing Then
                For Each d In detalle
                    If agencia = 0 Or d("loterias_id") = agencia Then
                        BunifuCustomDataGrid1.Rows.Add(d("loteria"), d("numero"), d("nombre"), d("mostrar"), CDec(d("monto")).ToString("N" & My.Settings.decimales), nombreEstatus(d("estatus")))
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try
        ' Only TicketsGanadores sets the lottery, so the next caller starts from all of them.
        agencia = 0
    End Sub

    Private Function nombreEstatus(valor As Integer) As String
        Select Case valor
            Case 0
                Return "Anulado"
            Case 1
                Return "Activo"
            Case 2
                Return "Ganador"
            Case 3
                Return "Pagado"
            Case Else
                Return "No Definido"
        End Select
    End Function

    Private Sub BunifuImageButton2_Click(sender As Object, e As EventArgs) Handles BunifuImageButton2.Click
        Close()
    End Sub
End Class
