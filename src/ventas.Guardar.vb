' Saves the sale shown in the form's grid as a ticket. guardar turns each grid row into a
' DetalleTicketsDB, posts the list as JSON to a quota-check endpoint, and, if the reply carries a
' message, fills the Actualizar form with the rows returned in datos and shows it instead of
' saving. Otherwise it asks for the user's last ticket number, builds a TicketsDB header, posts
' header plus details to "save", and on a "success-<id>" reply clears the form and prints. Which
' endpoints, columns and print document are used depends on BunifuCheckbox1 (tripleta mode).
Imports MySql.Data.MySqlClient
Imports System.Web.Script.Serialization
Imports System.Data.SqlClient
Imports Newtonsoft.Json


Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    Private Sub guardar()

        ' Set only when the quota check returns a message; it decides between saving the ticket
        ' and showing Actualizar.
        Dim existe As Boolean
        Dim JSONStringTicket As String
        Dim postData() As Byte

        ' With an empty grid nothing is sent and no message is shown.
        If Me.BunifuCustomDataGrid1.Rows.Count > 0 Then
            Try

                existe = False

                Dim ItemsLst As New ArrayList()
                Dim DetTicket As New ArrayList()

                ' Cleared first so Actualizar only lists rows from this check.
                Actualizar.BunifuCustomDataGrid1.Rows.Clear()

                ' Tripleta mode reads the numbers from column 3 and fixes animalitos_id at 0; the
                ' other mode reads animalitos_id from column 2 and leaves numeros unset.
                If BunifuCheckbox1.Checked Then

                    For i As Integer = 0 To Me.BunifuCustomDataGrid1.Rows.Count - 1

                        Dim detTrip As New DetalleTicketsDB
                        detTrip.loterias_id = CInt(Me.BunifuCustomDataGrid1.Rows(i).Cells(0).Value.ToString())
                        detTrip.animalitos_id = 0
                        detTrip.numeros = Me.BunifuCustomDataGrid1.Rows(i).Cells(3).Value.ToString()
                        detTrip.sorteos_id = CInt(Me.BunifuCustomDataGrid1.Rows(i).Cells(5).Value.ToString())
                        ' The amount is rounded by formatting with My.Settings.decimales and
                        ' parsing back, e.g. 10.456 with decimales 2 gives "F2", "10.46" and then
                        ' 10.46.
                        detTrip.monto = CDec(CDec(Me.BunifuCustomDataGrid1.Rows(i).Cells(8).Value).ToString("F" & My.Settings.decimales))
                        detTrip.estatus = 1

                        ' Columns 11 to 13 hold the text "(NULL)" when empty, which maps to 0; any
                        ' other non-numeric value makes CInt throw and ends in the Catch below.
                        If Me.BunifuCustomDataGrid1.Rows(i).Cells(11).Value <> "(NULL)" Then
                            detTrip.signo_id = CInt(Me.BunifuCustomDataGrid1.Rows(i).Cells(11).Value)
                        Else
                            detTrip.signo_id = 0
                        End If

                        If Me.BunifuCustomDataGrid1.Rows(i).Cells(12).Value <> "(NULL)" Then
                            detTrip.aproximacion = CInt(Me.BunifuCustomDataGrid1.Rows(i).Cells(12).Value)
                        Else
                            detTrip.aproximacion = 0
                        End If

                        If Me.BunifuCustomDataGrid1.Rows(i).Cells(13).Value <> "(NULL)" Then
                            detTrip.terminal = CInt(Me.BunifuCustomDataGrid1.Rows(i).Cells(13).Value)
                        Else
                            detTrip.terminal = 0
                        End If

                        DetTicket.Add(detTrip)

                    Next

                Else

                    For i As Integer = 0 To Me.BunifuCustomDataGrid1.Rows.Count - 1
                        Dim detItem As New DetalleTicketsDB
                        detItem.loterias_id = CInt(Me.BunifuCustomDataGrid1.Rows(i).Cells(0).Value.ToString())
                        detItem.animalitos_id = CInt(Me.BunifuCustomDataGrid1.Rows(i).Cells(2).Value.ToString())
                        detItem.sorteos_id = CInt(Me.BunifuCustomDataGrid1.Rows(i).Cells(5).Value.ToString())
                        detItem.monto = CDec(CDec(Me.BunifuCustomDataGrid1.Rows(i).Cells(8).Value).ToString("F" & My.Settings.decimales))
                        detItem.estatus = 1

                        If Me.BunifuCustomDataGrid1.Rows(i).Cells(11).Value <> "(NULL)" Then
                            detItem.signo_id = CInt(Me.BunifuCustomDataGrid1.Rows(i).Cells(11).Value)
                        Else
                            detItem.signo_id = 0
                        End If

                        If Me.BunifuCustomDataGrid1.Rows(i).Cells(12).Value <> "(NULL)" Then
                            detItem.aproximacion = CInt(Me.BunifuCustomDataGrid1.Rows(i).Cells(12).Value)
                        Else
                            detItem.aproximacion = 0
                        End If

                        If Me.BunifuCustomDataGrid1.Rows(i).Cells(13).Value <> "(NULL)" Then
                            detItem.terminal = CInt(Me.BunifuCustomDataGrid1.Rows(i).Cells(13).Value)
                        Else
                            detItem.terminal = 0
                        End If

                        DetTicket.Add(detItem)

                    Next

                End If

                ' The same DetTicket list is serialized here for the quota check and again later
                ' inside the save payload.
                JSONStringTicket = JsonConvert.SerializeObject(DetTicket)
                postData = System.Text.Encoding.UTF8.GetBytes(JSONStringTicket)

                Dim getRes As String = ""

                If BunifuCheckbox1.Checked Then
                    ' Both modes post to "tickets"; only the action name differs.
                    getRes = ApiService.SendRequestCupo("tickets", postData, "application/json", "POST", "verificarCupoTripleta")
                Else
                    getRes = ApiService.SendRequestCupo("tickets", postData, "application/json", "POST", "verificarCupo")
                End If

                Dim js As New JavaScriptSerializer
                Dim respuestaCupo = js.Deserialize(Of Object)(getRes)


                ' Any non-empty msg blocks the save; the reply's datos array is read only in this
                ' case.
                If respuestaCupo("msg") <> "" Then
                    existe = True

                    For Each itemJson As Object In respuestaCupo("datos")

                        If Not BunifuCheckbox1.Checked Then
                            ' Column 9 shows the amount divided by the rate in txtTasa, e.g. monto
                            ' 100 with tasa 25 gives "4.00"; an empty or zero rate throws and
                            ' lands in the Catch.
                            Actualizar.BunifuCustomDataGrid1.Rows.Add(itemJson("loteriaId"), itemJson("loteria"), itemJson("animalitoId"), itemJson("numero"), itemJson("nombre"), itemJson("sorteoId"), itemJson("sorteo"), itemJson("mostrar"),
                                              itemJson("monto"), (CDec(itemJson("monto")) / CDec(txtTasa.Text)).ToString("N2"), itemJson("signo"), itemJson("signoId"))
                        Else
                            ' Tripleta rows take "numeros" instead of "numero" and leave the name
                            ' column empty.
                            Actualizar.BunifuCustomDataGrid1.Rows.Add(itemJson("loteriaId"), itemJson("loteria"), itemJson("animalitoId"), itemJson("numeros"), "", itemJson("sorteoId"), itemJson("sorteo"), itemJson("mostrar"),
                                                       itemJson("monto"), (CDec(itemJson("monto")) / CDec(txtTasa.Text)).ToString("N2"), itemJson("signo"), itemJson("signoId"))
                        End If
                    Next

                End If

                If Not existe Then

                    ' The new number is the user's last number plus one; the zero branch yields 1,
                    ' the same as 0 + 1.
                    Dim ultimoNumero As Integer = CInt(ApiService.maxTicket(CInt(login.idUsuario)))
                    Dim nuevoNumero As Integer = 0
                    If ultimoNumero = 0 Then
                        nuevoNumero = 1
                    Else
                        nuevoNumero = ultimoNumero + 1
                    End If

                    Dim ticket As New TicketsDB

                    ticket.numero = nuevoNumero
                    ticket.users_id = CInt(login.idUsuario)
                    ticket.total = CDec(txtTotal.Text)
                    ticket.serial = serial

                    ' Both checkbox flags are sent as 1 or 0 rather than as Booleans.
                    If BunifuCheckbox3.Checked Then
                        ticket.dolar = 1
                    Else
                        ticket.dolar = 0
                    End If

                    If BunifuCheckbox1.Checked Then
                        ticket.tripleta = 1
                    Else
                        ticket.tripleta = 0
                    End If

                    ticket.tasa = CDec(txtTasa.Text)

                    ' The save payload is a two-element JSON array: the ticket header first, then
                    ' the array of details.
                    ItemsLst.Add(ticket)
                    ItemsLst.Add(DetTicket)

                    JSONStringTicket = JsonConvert.SerializeObject(ItemsLst)
                    postData = System.Text.Encoding.UTF8.GetBytes(JSONStringTicket)

                    getRes = ApiService.SendRequest("tickets", postData, "application/json", "POST", "save")
                    ' The reply is expected as "success-<id>"; any other text, including one with
                    ' no hyphen, goes to the error box with the full reply.
                    Dim rel() As String = getRes.Split(New Char() {"-"c})

                    If rel(0) = "success" Then
                        ' The grid and both totals are reset only after a successful save, so a
                        ' failed save keeps the sale on screen.
                        Me.BunifuCustomDataGrid1.Rows.Clear()
                        txtTotal.Text = "0"
                        txtTotal2.Text = "0"
                        ' The returned id is stored in idTicket and ultimoTicket before the print
                        ' call.
                        idTicket = rel(1)
                        ultimoTicket = idTicket

                        If BunifuCheckbox1.Checked Then
                            imprimirTripleta()
                        Else
                            imprimir()
                        End If

                        ListSignos.FlowLayoutPanel1.Controls.Clear()

                        ' The confirmation box appears only when configura.msg is 1.
                        If configura.msg = 1 Then
                            MsgBox("Ticket impresora correctamente", MsgBoxStyle.Information, "Mensaje del Sistemas")
                        End If
                    Else
                        MsgBox(getRes, MsgBoxStyle.Critical, "Mensajede del Server")
                    End If

                Else
                    ' Shown modally with the returned rows; no ticket is saved on this path.
                    Actualizar.ShowDialog()
                End If

            Catch ex As Exception
                ' Every exception in the Try block, including a failed CInt or CDec conversion,
                ' ends here; Con is closed only if it is still open.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")

                If Con.State = ConnectionState.Open Then
                    Con.Close()
                End If

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Tripleta tickets print through PrintDocument2, whose PrintPage handler lays out the page.
    ''' </summary>
    Private Sub imprimirTripleta()
        PrintDocument2.Print()
    End Sub

    ''' <summary>
    ''' Regular tickets print through PrintDocument1, whose PrintPage handler lays out the page.
    ''' </summary>
    Private Sub imprimir()
        PrintDocument1.Print()
    End Sub

End Class
