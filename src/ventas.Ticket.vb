' Prints a sale ticket in two paper widths and handles the sale form's grid and number-entry
' buttons. The 58mm page reads ticket rows from ApiService.getTicket and lottery flags from
' Principal's in-memory lists. The 80mm page queries MySQL directly through Con, with one extra
' lottery query per detail row. Both print pages read idTicket, so it must be set before printing;
' after a page is drawn they copy it to ultimoTicket and reset it to 0. The grid handlers call
' total() whenever rows or cells change, and the permutation and series buttons feed each
' generated number through txtNumero into agregar().
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json.Linq

Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    'ticket 58mm
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            ' Consulta is walked once, and each item is indexed by column name. The same item
            ' carries both the ticket header fields and one bet line.
            Dim Consulta = ApiService.getTicket(idTicket, 0)

            Dim fd As New Font("Arial", 8)
            Dim FontBold As New Font("Arial", 8, FontStyle.Bold)

            ' This local sw shadows the class field, so printing never changes it.
            Dim encabezadoImpreso As Boolean = False
            Dim loteri As New LoteriasDB
            Dim idSorteoActual As Integer = 0
            ' detl drives the two-column layout: 0 means the next bet goes in the left column at
            ' x=1, and 1 means a left entry already sits on the current row, so the next bet goes
            ' at x=100.
            Dim detl As Integer = 0
            Dim sumtotal As Decimal = 0
            Dim sw As Boolean = False
            Dim ticket As String = ""
            Dim numserie As String = ""
            Dim fecha As String = ""
            Dim cantidad As Integer = 0
            ' Vertical cursor for bet lines. It starts at 42 so the first draw heading falls just
            ' below the separator drawn at 34.
            Dim y As Integer = 42
            Dim dolar As Boolean = False
            Dim tasa As Decimal
            For Each item In Consulta

                ' Overwritten on every row, so the date printed at the end is the created_at of
                ' the last row. At least one row is needed for it to parse as a date.
                fecha = item("created_at")

                ' The header is drawn only from the first item, at fixed heights 1, 14, 25 and 34.
                If encabezadoImpreso = False Then
                    e.Graphics.DrawString(Principal.ListParametros.encabezado.ToString, FontBold, Brushes.Black, New Rectangle(1, 1, 200, 20))
                    e.Graphics.DrawString("Ticket Nº: " & item("ticket").ToString, fd, Brushes.Black, New Rectangle(1, 14, 200, 20))
                    ticket = item("ticket").ToString
                    e.Graphics.DrawString("Serial Nº: " & item("serial").ToString, fd, Brushes.Black, New Rectangle(1, 25, 200, 20))
                    numserie = item("serial").ToString
                    e.Graphics.DrawString("=============================", fd, Brushes.Black, New Rectangle(1, 34, 200, 20))
                    encabezadoImpreso = True
                End If


                ' Non-dollar rows print the stored amount; dollar rows divide it by the row's
                ' tasa.
                If Not CBool(item("dolar")) Then

                    ' Prints a heading each time sorteos_id differs from the previous row, so rows
                    ' must arrive grouped by draw to get one heading per draw.
                    If CDec(item("sorteos_id")) <> idSorteoActual Then
                        ' If the previous draw ended with a lone left-column entry, y was never
                        ' advanced past it. y therefore moves down 13 first so the heading does
                        ' not overprint that entry.
                        If detl = 1 And sw = True Then
                            y += 13
                        End If
                        e.Graphics.DrawString(item("agencia").ToString & " " & item("mostrar").ToString, FontBold, Brushes.Black, New Rectangle(25, y, 200, 20))
                        idSorteoActual = item("sorteos_id")
                        y += 13

                        detl = 0
                        sw = True
                    End If

                    ' Looks up the lottery in the active list by item("lot"). If no id matches,
                    ' loteri keeps the previous row's match, or the empty LoteriasDB created above
                    ' when it is the first row.
                    For Each c In Principal.listloteriasActivas
                        If c.id = item("lot") Then
                            loteri = c
                            Exit For
                        End If
                    Next

                    Dim signo As String

                    ' Suffix rules: a triple lottery without signo gets none, and a triple lottery
                    ' with signo gets "-" plus three characters of sig. Any other lottery gets "-"
                    ' plus up to four characters of nomb, so "Delfin" becomes "-Delf" and "Oso"
                    ' stays "-Oso".
                    If loteri.triple <> 0 And loteri.signo = False Then
                        signo = ""
                    ElseIf loteri.triple <> 0 And loteri.signo <> 0 Then
                        ' Expects sig to hold at least three characters.
                        signo = "-" & item("sig").ToString.Substring(0, 3)
                    Else
                        signo = item("nomb").ToString
                        If signo.Length > 4 Then
                            signo = "-" & signo.Substring(0, 4)
                        Else
                            signo = "-" & signo
                        End If
                    End If

                    ' Left entries leave y unchanged, and right entries advance it by 13. Two bets
                    ' therefore share one row before the cursor drops.
                    If detl = 0 Then
                        ' The line is number, suffix, "X" and the amount in N format with
                        ' My.Settings.decimales. For example, num "05", suffix "-Leon", monto 100
                        ' and 2 decimals print "05-LeonX100.00".
                        e.Graphics.DrawString(item("num").ToString & signo & "X" & Convert.ToDecimal(item("monto")).ToString("N" & My.Settings.decimales), fd, Brushes.Black, New Rectangle(1, y, 200, 40))
                        detl = 1
                    Else
                        detl = 0
                        e.Graphics.DrawString(item("num").ToString & signo & "X" & Convert.ToDecimal(item("monto")).ToString("N" & My.Settings.decimales), fd, Brushes.Black, New Rectangle(100, y, 200, 40))
                        y += 13

                    End If

                    sumtotal += Convert.ToDecimal(item("monto"))
                    cantidad += 1
                Else
                    ' A single dollar row switches the total label below to "$. " for the whole
                    ' ticket.
                    dolar = True
                    tasa = item("tasa")

                    If CDec(item("sorteos_id")) <> idSorteoActual Then
                        If detl = 1 And sw = True Then
                            y += 13
                        End If
                        e.Graphics.DrawString(item("agencia").ToString & " " & item("mostrar").ToString, FontBold, Brushes.Black, New Rectangle(25, y, 200, 20))
                        idSorteoActual = item("sorteos_id")
                        y += 13

                        detl = 0
                        sw = True
                    End If

                    For Each c In Principal.listloteriasActivas
                        If c.id = item("lot") Then
                            loteri = c
                            Exit For
                        End If
                    Next

                    Dim signo As String
                    If loteri.triple <> 0 And loteri.signo = False Then
                        signo = ""
                    ElseIf loteri.triple <> 0 And loteri.signo <> 0 Then
                        signo = "-" & item("sig").ToString.Substring(0, 3)
                    Else
                        signo = item("nomb").ToString
                        If signo.Length > 4 Then
                            signo = "-" & signo.Substring(0, 4)
                        Else
                            signo = "-" & signo
                        End If
                    End If


                    If detl = 0 Then
                        ' The amount is converted before printing. For example, monto 3600 with
                        ' tasa 36 prints 100.00 at the chosen decimals.
                        e.Graphics.DrawString(item("num").ToString & signo & "X" & Convert.ToDecimal(item("monto") / item("tasa")).ToString("N" & My.Settings.decimales), fd, Brushes.Black, New Rectangle(1, y, 200, 40))
                        detl = 1
                    Else
                        detl = 0
                        e.Graphics.DrawString(item("num").ToString & signo & "X" & Convert.ToDecimal(item("monto") / item("tasa")).ToString("N" & My.Settings.decimales), fd, Brushes.Black, New Rectangle(100, y, 200, 40))
                        y += 13
                    End If

                    ' The total accumulates the converted amount, not the stored one.
                    sumtotal += Convert.ToDecimal(item("monto") / item("tasa"))
                    cantidad += 1

                End If

            Next

            ' A trailing left-column entry never advanced y, so y moves down 11 before the closing
            ' separator.
            If detl = 1 Then
                y += 11
            End If

            ' The count is only known after the loop, so it is drawn back up in the header at
            ' (100,14), beside the ticket number.
            e.Graphics.DrawString("Cant: " & cantidad.ToString, FontBold, Brushes.Black, New Rectangle(100, 14, 200, 20))

            e.Graphics.DrawString("=============================", fd, Brushes.Black, New Rectangle(1, y, 200, 20))


            ' Without dollar rows the total uses My.Settings.moneda as its unit label.
            If dolar = False Then
                e.Graphics.DrawString("Total Venta: " & sumtotal.ToString("N" & My.Settings.decimales) & " " & My.Settings.moneda, FontBold, Brushes.Black, New Rectangle(1, y + 12, 200, 20))
            Else
                e.Graphics.DrawString("Total Venta: $. " & sumtotal.ToString("N" & My.Settings.decimales), FontBold, Brushes.Black, New Rectangle(1, y + 12, 200, 20))
            End If

            ' The footer slots are fixed offsets from y: total +12, mensaje1 +24, date +36,
            ' mensaje2 +48 and mensaje3 +60. Moving one line means shifting the others.
            e.Graphics.DrawString("Fecha: " & Convert.ToDateTime(fecha).ToShortDateString & " - Hora: " & Convert.ToDateTime(fecha).ToShortTimeString, fd, Brushes.Black, New Rectangle(1, y + 36, 200, 20))

            ' Each message is drawn only when non-empty; otherwise its slot stays blank.
            If Not Principal.ListParametros.mensaje1.ToString = "" Then
                e.Graphics.DrawString(Principal.ListParametros.mensaje1.ToString, FontBold, Brushes.Black, New Rectangle(1, y + 24, 200, 20))
            End If
            If Not Principal.ListParametros.mensaje2.ToString = "" Then
                e.Graphics.DrawString(Principal.ListParametros.mensaje2.ToString, fd, Brushes.Black, New Rectangle(1, y + 48, 200, 20))
            End If
            If Not Principal.ListParametros.mensaje3.ToString = "" Then
                e.Graphics.DrawString(Principal.ListParametros.mensaje3.ToString, fd, Brushes.Black, New Rectangle(1, y + 60, 200, 20))
            End If

            ' ultimoTicket keeps the id just printed. idTicket goes back to 0, so the next print
            ' must set it again.
            ultimoTicket = idTicket
            idTicket = 0

            If configura.msg = 1 Then
                MsgBox("Ticket Guardado Correctamente" & vbCr & "Ticket Nº: " & ticket & vbCr & "Serial: " & numserie, MsgBoxStyle.Information, "Mensaje del Sistema")
            End If
            fd.Dispose()
            FontBold.Dispose()

        Catch ex As MySqlException
            ' Only MySqlException is caught here; any other exception leaves the handler.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try

    End Sub

    'ticket 80MM

    Private Sub PrintDocument3_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument3.PrintPage

        Try

            ' The LEFT JOIN keeps detail rows that have no sign. ORDER BY groups the rows by
            ' lottery and then by draw, which the heading logic below relies on.
            Dim sql = "SELECT t.numero as ticket,s.*,ag.nombre as agencia,a.numero as num,a.nombre as nomb,d.*,t.serial,ag.id as lot,si.nombre as sig FROM tickets t INNER JOIN detalle_tickets d On t.id=d.tickets_id INNER JOIN animalitos a On a.id=d.animalitos_id INNER JOIN loterias ag ON ag.id= d.loterias_id INNER JOIN sorteos s On s.id=d.sorteos_id LEFT JOIN signo si ON si.id=d.signo_id  WHERE t.id=@idTicket ORDER BY d.loterias_id,d.sorteos_id,num"
            Dim verTtk As MySqlDataAdapter
            Dim verTk As New DataSet
            Dim cmdTicket As New MySqlCommand(sql, Con)
            cmdTicket.Parameters.AddWithValue("@idTicket", idTicket)
            verTtk = New MySqlDataAdapter(cmdTicket)
            ' Every Fill is bracketed by Open and Close on the shared Con. The Catch block closes
            ' Con if an exception interrupts it while it is open.
            Con.Open()
            verTtk.Fill(verTk)
            Con.Close()

            ' Only row 0 of parametros and of configuracion is ever read.
            sql = "SELECT * FROM parametros"
            verTtk = New MySqlDataAdapter(sql, Con)
            Dim verParam As New DataSet
            Con.Open()
            verTtk.Fill(verParam)
            Con.Close()

            sql = "SELECT * FROM configuracion"
            verTtk = New MySqlDataAdapter(sql, Con)
            Dim verConf As New DataSet
            Con.Open()
            verTtk.Fill(verConf)
            Con.Close()

            Dim fd As New Font("Arial", 10)
            Dim FontBold As New Font("Arial", 10, FontStyle.Bold)

            ' Reads row 0 of the ticket query, so the ticket must have at least one detail row.
            e.Graphics.DrawString(verParam.Tables(0).Rows(0).Item("encabezado").ToString, FontBold, Brushes.Black, 1, 1)
            e.Graphics.DrawString("Ticket Nº: " & verTk.Tables(0).Rows(0).Item("ticket").ToString, fd, Brushes.Black, 1, 16)
            e.Graphics.DrawString("Serial Nº: " & verTk.Tables(0).Rows(0).Item("serial").ToString, fd, Brushes.Black, 1, 32)
            e.Graphics.DrawString("============================", fd, Brushes.Black, 1, 48)


            ' The 80mm layout uses 17-unit line steps and puts the second column at x=130.
            Dim y As Integer = 64
            Dim idSorteoActual As Integer = 0
            Dim detl As Integer = 0
            Dim sumtotal As Decimal = 0

            Dim sw As Boolean = False
            Dim fecha As String = ""
            Dim cantidad As Integer = 0
            For Each fila As DataRow In verTk.Tables(0).Rows
                fecha = fila("created_at")

                ' Same draw-grouping rule as the 58mm page, with a step of 17.
                If fila("sorteos_id") <> idSorteoActual Then
                    If detl = 1 And sw = True Then
                        y += 17
                    End If
                    e.Graphics.DrawString(fila("agencia").ToString & " " & fila("mostrar").ToString, FontBold, Brushes.Black, 1, y)
                    idSorteoActual = fila("sorteos_id")
                    y += 17
                    detl = 0
                    sw = True
                End If

                ' A fresh query runs for every detail row to fetch its lottery's triple and signo
                ' flags.
                sql = "SELECT * FROM loterias where id=@lot"
                Dim cmdLoteria As New MySqlCommand(sql, Con)
                cmdLoteria.Parameters.AddWithValue("@lot", fila("lot").ToString)
                verTtk = New MySqlDataAdapter(cmdLoteria)
                Dim loteria As New DataSet
                loteria.Clear()
                Con.Open()
                verTtk.Fill(loteria)
                Con.Close()

                Dim signo As String
                ' Same suffix rules as the 58mm page, here read from the loterias row as booleans.
                If loteria.Tables(0).Rows(0)("triple") And loteria.Tables(0).Rows(0)("signo") = False Then
                    signo = ""

                ElseIf loteria.Tables(0).Rows(0)("triple") And loteria.Tables(0).Rows(0)("signo") Then
                    ' The sig value comes from the LEFT JOIN; this branch expects it to hold at
                    ' least three characters.
                    signo = "-" & fila("sig").ToString.Substring(0, 3)
                Else

                    signo = fila("nomb").ToString
                    If signo.Length > 4 Then
                        signo = "-" & signo.Substring(0, 4)
                    Else
                        signo = "-" & signo
                    End If
                End If
                If detl = 0 Then
                    e.Graphics.DrawString(fila("num").ToString & signo & "X" & Convert.ToDecimal(fila("monto")).ToString("N" & My.Settings.decimales), fd, Brushes.Black, 1, y)
                    detl = 1
                Else
                    detl = 0
                    e.Graphics.DrawString(fila("num").ToString & signo & "X" & Convert.ToDecimal(fila("monto")).ToString("N" & My.Settings.decimales), fd, Brushes.Black, 130, y)
                    y += 17

                End If

                sumtotal += Convert.ToDecimal(fila("monto"))

                cantidad += 1
            Next

            ' Advances past a trailing left-column entry before the closing separator.
            If detl = 1 Then
                y += 17
            End If

            ' The count is drawn at (150,16) once the loop has finished.
            e.Graphics.DrawString("Cant: " & cantidad.ToString, FontBold, Brushes.Black, 150, 16)

            e.Graphics.DrawString("============================", fd, Brushes.Black, 1, y)
            e.Graphics.DrawString("Total Venta: " & sumtotal.ToString("N" & My.Settings.decimales) & " " & My.Settings.moneda, FontBold, Brushes.Black, 1, y + 17)
            ' Unlike the 58mm page, the date and the hour sit on separate lines at +34 and +51.
            ' The messages follow at +68, +85 and +102.
            e.Graphics.DrawString("Fecha: " & Convert.ToDateTime(fecha).ToShortDateString, fd, Brushes.Black, 1, y + 34)
            e.Graphics.DrawString("Hora: " & Convert.ToDateTime(fecha).ToShortTimeString, fd, Brushes.Black, 1, y + 51)

            If Not verParam.Tables(0).Rows(0)("mensaje1").ToString = "" Then
                e.Graphics.DrawString(verParam.Tables(0).Rows(0)("mensaje1").ToString, FontBold, Brushes.Black, 1, y + 68)
            End If
            If Not verParam.Tables(0).Rows(0)("mensaje2").ToString = "" Then
                e.Graphics.DrawString(verParam.Tables(0).Rows(0)("mensaje2").ToString, fd, Brushes.Black, 1, y + 85)
            End If
            If Not verParam.Tables(0).Rows(0)("mensaje3").ToString = "" Then
                e.Graphics.DrawString(verParam.Tables(0).Rows(0)("mensaje3").ToString, fd, Brushes.Black, 1, y + 102)
            End If

            ultimoTicket = idTicket
            idTicket = 0

            ' The msg setting is compared as text "1".
            If verConf.Tables(0).Rows(0)("msg").ToString = "1" Then
                MsgBox("Ticket Guardado Correctamente" & vbCr & "Ticket Nº: " & verTk.Tables(0).Rows(0).Item("ticket").ToString & vbCr & "Serial: " & verTk.Tables(0).Rows(0).Item("serial").ToString, MsgBoxStyle.Information, "Mensaje del Sistema")
            End If
            fd.Dispose()
            FontBold.Dispose()

        Catch ex As MySqlException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
            ' Closes Con only if the exception left it open, so the next query's Open does not
            ' fail.
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If

        End Try

    End Sub


    Private Sub BunifuImageButton5_Click(sender As Object, e As EventArgs) Handles BunifuImageButton5.Click
        ' Clears every pending bet row only after the user answers Yes, then calls total() so the
        ' displayed sum matches the empty grid.
        If MsgBox("Esta seguro de borrar el ticket?", MsgBoxStyle.YesNo, "Mensaje del Sistema") = vbYes Then
            BunifuCustomDataGrid1.Rows.Clear()
            total()
        End If
    End Sub

    Private Sub BunifuImageButton4_Click(sender As Object, e As EventArgs) Handles BunifuImageButton4.Click
        Traer.ShowDialog()
    End Sub

    ''' <summary>
    ''' Recomputes the total on any row state change in the grid.
    ''' </summary>
    Private Sub BunifuCustomDataGrid1_RowStateChanged(sender As Object, e As DataGridViewRowStateChangedEventArgs) Handles BunifuCustomDataGrid1.RowStateChanged
        total()
    End Sub

    Private Sub BunifuImageButton2_Click(sender As Object, e As EventArgs) Handles BunifuImageButton2.Click
        Anular.ShowDialog()
    End Sub

    Private Sub BunifuImageButton7_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub BunifuImageButton6_Click_1(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Recomputes the total whenever a cell value is edited.
    ''' </summary>
    Private Sub BunifuCustomDataGrid1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles BunifuCustomDataGrid1.CellValueChanged
        total()
    End Sub


    Private Sub txtMonto_LostFocus(sender As Object, e As EventArgs) Handles txtMonto.LostFocus
        ' Resets the class-level sw, which is separate from the local sw inside the print page.
        sw = False
    End Sub

    Private Sub txtMonto_KeyUp(sender As Object, e As KeyEventArgs) Handles txtMonto.KeyUp
        ' Empty text is allowed so the field can be cleared. Any non-numeric entry wipes the whole
        ' field, not just the last key.
        If Not IsNumeric(txtMonto.Text) And Not txtMonto.Text = "" Then
            MsgBox("Debe colocar solo numeros", MsgBoxStyle.Exclamation, "Mensaje del Sistema")
            txtMonto.Text = ""
            Exit Sub
        End If
    End Sub


    Private Sub BunifuCustomDataGrid1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles BunifuCustomDataGrid1.CellContentClick

    End Sub

    Private Sub BunifuImageButton8_Click(sender As Object, e As EventArgs) Handles BunifuImageButton8.Click
        ListSignos.ShowDialog()
    End Sub


    ''' <summary>
    ''' Recursively generates every ordering of a(1..k), with index 0 unused, and submits each one
    ''' through txtNumero and agregar(). j is the length of the prefix still being permuted. Each
    ''' level swaps, recurses and swaps back, so a call returns with the array as it received it.
    ''' There are j! submissions, and repeated digits produce duplicates: "112" submits 6 numbers,
    ''' each distinct one twice.
    ''' </summary>
    Public Sub Permutaciones(ByVal a() As String, ByVal j As Integer, ByVal k As Integer)
        Dim i As Integer
        Dim temp As String
        Dim N As String
        N = ""

        ' Base case: every position is fixed, so the digits are joined and added as one bet.
        If j = 1 Then
            For i = 1 To k
                N = N & a(i)
            Next i
            txtNumero.Text = N
            agregar()
        Else
            ' Trace for "12": i=1 swaps to "21" and adds it, then restores "12". i=2 swaps a(2)
            ' with itself and adds "12".
            For i = 1 To j
                'Intercambio de variables
                temp = a(i)
                a(i) = a(j)
                a(j) = temp

                Permutaciones(a, j - 1, k)

                'Intercambio de varaibles
                temp = a(j)
                ' Undoes the swap so the next i starts from the same order; skipping it would
                ' repeat some orderings and miss others.
                a(j) = a(i)
                a(i) = temp

            Next i

        End If

    End Sub

    Private Sub BunifuImageButton9_Click(sender As Object, e As EventArgs) Handles BunifuImageButton9.Click
        Dim l, X As Integer

        ' Only 2- or 3-character inputs are permuted, giving at most 3! = 6 bets.
        If txtNumero.Text.Trim.Length >= 2 And txtNumero.Text.Trim.Length <= 3 Then
            l = Len(txtNumero.Text)
            ' A(l) has l+1 slots; slot 0 stays empty because Permutaciones is 1-based.
            Dim A(l) As String
            For X = 1 To Len(txtNumero.Text)
                A(X) = Mid(txtNumero.Text, X, 1)
            Next X
            Permutaciones(A, l, l)
            txtNumero.Text = ""
            txtMonto.Text = ""
            txtNumero.Focus()
        Else
            MsgBox("Introduzca un cadena valida")
        End If
    End Sub

    Private Sub BunifuImageButton10_Click(sender As Object, e As EventArgs) Handles BunifuImageButton10.Click

        ' Builds a series from a 2-digit number and needs an amount already entered.
        If txtNumero.Text.Trim.Length = 2 And Not txtMonto.Text = "" Then
            Dim numero = txtNumero.Text

            For s As Integer = 0 To 9

                ' Prefixes each digit 0 to 9, so "25" adds "025", "125" and so on up to "925", ten
                ' bets in total.
                txtNumero.Text = s & numero
                agregar()

            Next

            txtNumero.Text = ""
            txtMonto.Text = ""
            txtNumero.Focus()
        Else

            MsgBox("Numero invalido para generar series", MsgBoxStyle.Exclamation, "Mensaje del Sistema")

        End If

    End Sub

    Private Sub BunifuCheckbox3_OnChange(sender As Object, e As EventArgs) Handles BunifuCheckbox3.OnChange

        ' The currency cannot change while the grid has rows, so the checkbox is flipped back to
        ' undo the user's change.
        If BunifuCustomDataGrid1.Rows.Count > 0 Then
            MsgBox("No se puede cambiar el tipo de moneda si hay ticket en curso, debe finalizar o borrar el ticket para poder hacer el cambio", MsgBoxStyle.Exclamation, "Mensaje del Sistema")

            If BunifuCheckbox3.Checked = True Then
                BunifuCheckbox3.Checked = False
            Else
                BunifuCheckbox3.Checked = True
            End If
            Exit Sub


        End If
    End Sub
End Class
