''' <summary>
''' Copies edited sale lines from this form's grid back into the grid on the ventas form, then has
''' ventas recompute its total and closes. Each row here is checked against every ventas row,
''' walking from the last row to the first. The key depends on the ventas checkbox: columns 2 and 6
''' when it is unchecked, and columns 3, 6 and 0 when it is checked. A matching ventas row gets
''' columns 0 to 11 copied over when column 8 here is above zero, and is removed otherwise. The
''' other button closes the form without touching ventas.
''' </summary>
Public Class Actualizar

    ''' <summary>
    ''' Closes without copying anything, so the ventas grid and its total keep their current values.
    ''' </summary>
    Private Sub BunifuImageButton2_Click(sender As Object, e As EventArgs) Handles BunifuImageButton2.Click
        Close()
    End Sub

    ''' <summary>
    ''' Rows are matched and edited one pair at a time, so an error partway through leaves earlier
    ''' updates and removals in ventas as they are.
    ''' </summary>
    Private Sub BunifuImageButton1_Click(sender As Object, e As EventArgs) Handles BunifuImageButton1.Click
        Try
            ' With no rows here, nothing in ventas changes, but total is still recomputed and the
            ' form is closed.
            If BunifuCustomDataGrid1.Rows.Count > 0 Then
                For i As Integer = 0 To BunifuCustomDataGrid1.Rows.Count - 1
                    ' The upper bound is read again for each outer row, so rows removed for
                    ' earlier rows here are no longer visited.
                    For a As Integer = ventas.BunifuCustomDataGrid1.Rows.Count - 1 To 0 Step -1
                        ' The checkbox is read for every row pair, and its state picks which
                        ' columns form the matching key.
                        If ventas.BunifuCheckbox1.Checked = False Then
                            ' And evaluates both sides, so every CInt conversion runs even when an
                            ' earlier comparison already fails; a cell that cannot convert raises
                            ' an error that is caught below.
                            If CInt(BunifuCustomDataGrid1.Rows(i).Cells(2).Value) = CInt(ventas.BunifuCustomDataGrid1.Rows(a).Cells(2).Value) And BunifuCustomDataGrid1.Rows(i).Cells(6).Value = ventas.BunifuCustomDataGrid1.Rows(a).Cells(6).Value Then
                                ' Convert.ToDecimal turns Nothing into 0, so an empty column 8
                                ' removes the matching line instead of updating it.
                                If Convert.ToDecimal(BunifuCustomDataGrid1.Rows(i).Cells(8).Value) > 0 Then
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(0).Value = BunifuCustomDataGrid1.Rows(i).Cells(0).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(1).Value = BunifuCustomDataGrid1.Rows(i).Cells(1).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(2).Value = BunifuCustomDataGrid1.Rows(i).Cells(2).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(3).Value = BunifuCustomDataGrid1.Rows(i).Cells(3).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(4).Value = BunifuCustomDataGrid1.Rows(i).Cells(4).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(5).Value = BunifuCustomDataGrid1.Rows(i).Cells(5).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(6).Value = BunifuCustomDataGrid1.Rows(i).Cells(6).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(7).Value = BunifuCustomDataGrid1.Rows(i).Cells(7).Value
                                    ' Columns 8 and 9 are stored as text in the current culture's
                                    ' number format, with My.Settings.decimales places. With 2
                                    ' places and comma grouping, 1234.5 becomes "1,234.50".
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(8).Value = CDec(BunifuCustomDataGrid1.Rows(i).Cells(8).Value).ToString("N" & My.Settings.decimales)
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(9).Value = CDec(BunifuCustomDataGrid1.Rows(i).Cells(9).Value).ToString("N" & My.Settings.decimales)
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(10).Value = BunifuCustomDataGrid1.Rows(i).Cells(10).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(11).Value = BunifuCustomDataGrid1.Rows(i).Cells(11).Value
                                Else
                                    ' A line with zero or negative room is removed. The lines
                                    ' are walked from the last, so a removal shifts none still to
                                    ' be seen, and every matching line is dropped.
                                    ventas.BunifuCustomDataGrid1.Rows.RemoveAt(a)
                                End If
                            End If
                        Else
                            ' In this mode a line matches only when column 3, column 6 and column
                            ' 0 all agree with the row here.
                            If CInt(BunifuCustomDataGrid1.Rows(i).Cells(3).Value) = CInt(ventas.BunifuCustomDataGrid1.Rows(a).Cells(3).Value) And BunifuCustomDataGrid1.Rows(i).Cells(6).Value = ventas.BunifuCustomDataGrid1.Rows(a).Cells(6).Value And CInt(BunifuCustomDataGrid1.Rows(i).Cells(0).Value) = CInt(ventas.BunifuCustomDataGrid1.Rows(a).Cells(0).Value) Then
                                If Convert.ToDecimal(BunifuCustomDataGrid1.Rows(i).Cells(8).Value) > 0 Then
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(0).Value = BunifuCustomDataGrid1.Rows(i).Cells(0).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(1).Value = BunifuCustomDataGrid1.Rows(i).Cells(1).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(2).Value = BunifuCustomDataGrid1.Rows(i).Cells(2).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(3).Value = BunifuCustomDataGrid1.Rows(i).Cells(3).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(4).Value = BunifuCustomDataGrid1.Rows(i).Cells(4).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(5).Value = BunifuCustomDataGrid1.Rows(i).Cells(5).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(6).Value = BunifuCustomDataGrid1.Rows(i).Cells(6).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(7).Value = BunifuCustomDataGrid1.Rows(i).Cells(7).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(8).Value = CDec(BunifuCustomDataGrid1.Rows(i).Cells(8).Value).ToString("N" & My.Settings.decimales)
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(9).Value = CDec(BunifuCustomDataGrid1.Rows(i).Cells(9).Value).ToString("N" & My.Settings.decimales)
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(10).Value = BunifuCustomDataGrid1.Rows(i).Cells(10).Value
                                    ventas.BunifuCustomDataGrid1.Rows(a).Cells(11).Value = BunifuCustomDataGrid1.Rows(i).Cells(11).Value
                                Else
                                    ventas.BunifuCustomDataGrid1.Rows.RemoveAt(a)
                                End If
                            End If
                        End If
                    Next
                Next
            End If

            ' This runs after every update and removal, so the total reflects both changed and
            ' dropped lines.
            ventas.total()

            ' The form closes only when no error occurred.
            Close()

        Catch ex As Exception
            ' On failure, the exception text is shown and the form stays open for another attempt.
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")

        End Try
    End Sub
End Class
