' Lists the selected user's voided lottery tickets for a chosen lottery, draw and date, totals
' their two amounts and prints the list. Loading the form fills the lottery list, and picking a
' lottery fills the draw list through listLoterias_SelectedIndexChanged. The search button then
' sends both selected ids and the date to ApiService.rptTicketsAnulados, and the grid it fills is
' also the source for the detail window and for printing. Printing keeps the next row to draw in
' filaSiguiente between pages, so the print button must reset it before each run.
Imports PlayLot.Conexion
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Public Class TicketsAnulados
    Private Sub TicketsAnulados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim RPTloterias As Object = Nothing
            ' Each item from the service is read by its "id" and "nombre" keys. A Nothing result
            ' leaves the list unbound.
            RPTloterias = ApiService.getLoteriasActivasByUser(login.idUsuario)
            If Not RPTloterias Is Nothing Then
                Dim all As New List(Of LoteriasDB)
                Dim allOpt As New LoteriasDB
                allOpt.id = 0
                allOpt.nombre = "Todos"
                all.Add(allOpt)
                For Each x As Object In RPTloterias
                    Dim loteria As New LoteriasDB
                    loteria.id = x("id")
                    loteria.nombre = x("nombre")
                    all.Add(loteria)
                Next
                listLoterias.DataSource = all
                listLoterias.DisplayMember = "nombre"
                listLoterias.ValueMember = "id"
            End If
            ' The report date starts as today.
            BunifuDatepicker1.Value = Now()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try
        ' This sits after the Try block, so the normal cursor comes back after an error as well.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub BunifuImageButton1_Click(sender As Object, e As EventArgs) Handles BunifuImageButton1.Click
        Try
            BunifuCustomDataGrid1.Rows.Clear()
            Dim totalTrs As Decimal
            Dim totalTrsD As Decimal
            Dim rptTickets As Object = Nothing
            rptTickets = ApiService.rptTicketsAnulados(CInt(listLoterias.SelectedValue), CInt(listSorteos.SelectedValue), BunifuDatepicker1.Value.ToString("yyyy-MM-dd"))
            If Not rptTickets Is Nothing Then
                ' An empty "msg" marks a good answer. Any other text is shown only as a message
                ' that nothing was found.
                If rptTickets("msg") = "" Then
                    Dim est As String = ""
                    ' est holds the previous row's id. A run of rows with the same id adds one
                    ' grid line, but only when those rows are next to each other.
                    For Each row In rptTickets("data")
                        Dim estatus As String = ""
                        If est <> row("id").ToString() Then
                            ' Status codes 0 to 3 map to text, and any other code shows "No
                            ' Definido".
                            Select Case CInt(row("estatus"))
                                Case 0
                                    estatus = "ANULADO"
                                Case 1
                                    estatus = "Activo"
                                Case 2
                                    estatus = "Ganador"
                                Case 3
                                    estatus = "Pagado"
                                Case Else
                                    estatus = "No Definido"
                            End Select
                            ' The amounts use as many decimals as My.Settings.decimales gives.
                            ' With "2", for example, 1234.5 shows as 1,234.50 in a culture with
                            ' comma groups.
                            BunifuCustomDataGrid1.Rows.Add(row("id"), row("numero"), CDec(row("monto")).ToString("N" + My.Settings.decimales), CDec(row("montoD")).ToString("N" + My.Settings.decimales), estatus)
                        End If
                        ' The totals below add every row, including those that added no grid line.
                        est = row("id").ToString()
                        totalTrs = totalTrs + CDec(row("monto")).ToString("N" + My.Settings.decimales)
                        totalTrsD = totalTrsD + CDec(row("montoD")).ToString("N" + My.Settings.decimales)

                    Next
                Else
                    MsgBox("No se encontraron resultados", MsgBoxStyle.Exclamation, "Mensaje del Sistema")
                    BunifuCustomLabel2.Text = "0"
                    BunifuCustomLabel4.Text = "0"
                End If
                BunifuCustomLabel2.Text = totalTrs.ToString("N" + My.Settings.decimales)
                BunifuCustomLabel4.Text = totalTrsD.ToString("N" + My.Settings.decimales)
            Else
                MsgBox("No se encontraron resultados", MsgBoxStyle.Exclamation, "Mensaje del Sistema")
                BunifuCustomLabel2.Text = "0"
                BunifuCustomLabel4.Text = "0"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
            BunifuCustomLabel2.Text = "0"
            BunifuCustomLabel4.Text = "0"
        End Try
    End Sub

    Private Sub listLoterias_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listLoterias.SelectedIndexChanged
        Try
            Cursor.Current = Cursors.WaitCursor
            ' This skips the change when SelectedValue is not yet a number, as can happen while
            ' the list is being bound.
            If IsNumeric(listLoterias.SelectedValue) Then
                Dim sorteos As Object
                sorteos = ApiService.getSorteosActivos(CInt(listLoterias.SelectedValue), login.idUserAdmin)
                If Not sorteos Is Nothing Then
                    Dim allSorteos As New List(Of SorteosDB)
                    Dim allSort As New SorteosDB
                    allSort.id = 0
                    allSort.mostrar = "Todos"
                    allSorteos.Add(allSort)
                    For Each row In sorteos
                        Dim s As New SorteosDB
                        s.id = row("id")
                        s.mostrar = row("mostrar")
                        allSorteos.Add(s)
                    Next
                    listSorteos.DataSource = allSorteos
                    listSorteos.DisplayMember = "mostrar"
                    listSorteos.ValueMember = "id"
                Else
                    MsgBox("No hubo comunicacion con el servidor, por favor intente de nuevo", MsgBoxStyle.Exclamation, "Mensaje del Sistema")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub BunifuImageButton2_Click(sender As Object, e As EventArgs) Handles BunifuImageButton2.Click
        Me.Close()
    End Sub

    Private Sub BunifuCustomDataGrid1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles BunifuCustomDataGrid1.CellDoubleClick
        ' A double click on a column header has no row of its own.
        If e.RowIndex < 0 Then Exit Sub
        ' The ticket id comes from the current row's first cell and must be set before the dialog
        ' opens, because DetalleTicket reads it.
        DetalleTicket.ticket = CInt(BunifuCustomDataGrid1.CurrentRow.Cells(0).Value)
        DetalleTicket.ShowDialog()
    End Sub

    ' Imprimir

    ''' <summary>The first row of the list that the next printed page shows.</summary>
    Private filaSiguiente As Integer

    Private Sub BunifuImageButton3_Click(sender As Object, e As EventArgs) Handles BunifuImageButton3.Click
        ' Starting again from row 0 lets a second print begin at the top rather than where the
        ' last run stopped.
        filaSiguiente = 0
        PrintDocument1.Print()
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            Dim fuente As Font = New Font("Arial", 8)
            Dim fuenteTitulo As Font = New Font("Arial", 8, FontStyle.Bold)
            Dim y As Integer = 60

            e.Graphics.DrawString("Listado de Tickets Anulados " & BunifuDatepicker1.Value.ToString("dd/MM/yyyy"), fuenteTitulo, Brushes.Black, New Rectangle(1, 1, 200, 20))
            e.Graphics.DrawString("Ticket       Monto       Estatus", fuenteTitulo, Brushes.Black, New Rectangle(1, 40, 200, 20))
            ' Each page starts at y = 60 and moves down 22 per row. With a margin bottom of 1000,
            ' rows fit while y + 64 <= 1000, so y <= 936. That is rows 0 to 39, 40 on the page,
            ' and the next page starts at row 40.
            For i As Integer = filaSiguiente To BunifuCustomDataGrid1.Rows.Count - 1
                ' A page keeps room for this row and the two closing lines; the rows left go on
                ' the next page.
                If y + 64 > e.MarginBounds.Bottom Then
                    filaSiguiente = i
                    e.HasMorePages = True
                    Exit For
                End If
                ' Cells 1, 2 and 4 are ticket, amount in Bs. and status, one row every 22 units.
                e.Graphics.DrawString(BunifuCustomDataGrid1.Rows(i).Cells(1).Value & "   " & BunifuCustomDataGrid1.Rows(i).Cells(2).Value & "  " & BunifuCustomDataGrid1.Rows(i).Cells(4).Value, fuente, Brushes.Black, New Rectangle(1, y, 200, 20))
                y += 22
            Next
            ' The date and time lines go only on the last page, under the last row. They are read
            ' from the time label on Principal.
            If Not e.HasMorePages Then
                e.Graphics.DrawString("Fecha: " & Convert.ToDateTime(Principal.hora.Text).ToShortDateString, fuenteTitulo, Brushes.Black, New Rectangle(1, y, 200, 20))
                e.Graphics.DrawString("Hora: " & Convert.ToDateTime(Principal.hora.Text), fuenteTitulo, Brushes.Black, New Rectangle(1, y + 22, 200, 20))
            End If
            ' The fonts are made again on each page, so they are freed here at the end of each
            ' page.
            fuente.Dispose()
            fuenteTitulo.Dispose()
        Catch ex As MySqlException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try
    End Sub
End Class
