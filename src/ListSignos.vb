Public Class ListSignos
    ''' <summary>
    ''' ventas empties the list after each ticket, so the signs are loaded again whenever the list is
    ''' shown empty.
    ''' </summary>
    Private Sub ListSignos_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible And FlowLayoutPanel1.Controls.Count = 0 Then
            Dim signos = ApiService.getSignos()
            If signos IsNot Nothing Then
                For Each s In signos
                    Dim check As New CheckBox
                    check.Name = s("id").ToString
                    check.Text = s("nombre")
                    FlowLayoutPanel1.Controls.Add(check)
                Next
            End If
        End If
    End Sub

    Private Sub BunifuFlatButton1_Click(sender As Object, e As EventArgs) Handles BunifuFlatButton1.Click
        Close()
    End Sub
End Class
