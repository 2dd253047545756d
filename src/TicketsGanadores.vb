Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports System.Web.HttpUtility
Imports Newtonsoft.Json.Linq

Public Class TicketsGanadores
    Private Sub BunifuImageButton2_Click(sender As Object, e As EventArgs) Handles BunifuImageButton2.Click
        Me.Close()
    End Sub
    Private Sub listLoterias_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listLoterias.SelectedIndexChanged
        ' Left untyped, so each element is read late-bound by the keys "id" and "mostrar".
        Dim sorteos
        Try
            Cursor.Current = Cursors.WaitCursor

            If IsNumeric(listLoterias.SelectedValue) Then
                sorteos = ApiService.getSorteosActivos(listLoterias.SelectedValue, login.idUserAdmin)
                If sorteos IsNot Nothing Then

                    Dim lista As New List(Of SorteosDB)
                    Dim todos As New SorteosDB
                    todos.id = 0
                    todos.mostrar = "Todos"
                    lista.Add(todos)
                    For Each fila In sorteos
                        Dim sorteo As New SorteosDB
                        sorteo.id = fila("id")
                        sorteo.mostrar = fila("mostrar")
                        lista.Add(sorteo)
                    Next
                    listSorteos.DataSource = lista
                    listSorteos.DisplayMember = "mostrar"
                    listSorteos.ValueMember = "id"

                Else
                    MsgBox("No hubo comunicacion con el servidor, por favor intente de nuevo", MsgBoxStyle.Exclamation, "Mensaje del Sistema")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try
        ' The cursor is reset after the Try block, so it is restored whether or not an exception
        ' was caught.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub TicketsGanadores_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The lottery list is requested with login.idUsuario, while the draw list uses
            ' login.idUserAdmin.
            Dim loterias = Nothing

            loterias = ApiService.getLoteriasActivasByUser(login.idUsuario)
            If loterias IsNot Nothing Then

                Dim lista As New List(Of LoteriasDB)
                Dim todos As New LoteriasDB
                todos.id = 0
                todos.nombre = "Todos"
                lista.Add(todos)
                For Each fila In loterias
                    Dim loteria As New LoteriasDB
                    loteria.id = fila("id")
                    loteria.nombre = fila("nombre")
                    lista.Add(loteria)
                Next
                listLoterias.DataSource = lista
                listLoterias.DisplayMember = "nombre"
                listLoterias.ValueMember = "id"
            End If

            ' Defaults the report date to the current day.
            BunifuDatepicker1.Value = Now()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
            ' On any failure, the shared connection Con is closed if it is still open.
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
        End Try
        Cursor.Current = Cursors.Default
    End Sub


    Private Sub BunifuImageButton1_Click(sender As Object, e As EventArgs) Handles BunifuImageButton1.Click
        Try
            ' The grid is cleared first, so repeated searches replace the rows instead of adding
            ' to them.
            BunifuCustomDataGrid1.Rows.Clear()
            Dim reporteT = ApiService.rptTicketsGanadores(listLoterias.SelectedValue, listSorteos.SelectedValue, BunifuDatepicker1.Value.ToString("yyyy-MM-dd"))
            Dim premioBs As Decimal
            Dim premioD As Decimal
            If reporteT IsNot Nothing Then
                ' An empty "msg" means success. Any other text takes the no-results branch, which
                ' leaves both totals at zero.
                If reporteT("msg") = "" Then
                    ' id holds the previous row's ticket id, so a run of adjacent rows with the
                    ' same id shows once in the grid. For example, ids 5, 5, 7 give two grid rows.
                    Dim id As String = ""
                    For Each item In reporteT("data")
                        Dim estatus As String = ""
                        If Not id.Equals(item("id").ToString) Then
                            ' Status codes 1, 2 and 3 map to Activo, Ganador and Pagado. Any other
                            ' code shows as No Definido.
                            Select Case CInt(item("estatus"))
                                Case 1
                                    estatus = "Activo"
                                Case 2
                                    estatus = "Ganador"
                                Case 3
                                    estatus = "Pagado"
                                Case Else
                                    estatus = "No Definido"
                            End Select
                            BunifuCustomDataGrid1.Rows.Add(item("id"), item("numero"), CDec(item("monto")).ToString("N" & My.Settings.decimales), CDec(item("montoD")).ToString("N" & My.Settings.decimales), estatus, CDec(item("total_premio")).ToString("N" & My.Settings.decimales), CDec(item("total_premioD")).ToString("N" & My.Settings.decimales))
                        End If
                        id = item("id").ToString
                        ' Totals add up every data row, including rows left out of the grid as
                        ' repeats. Each amount is first formatted to My.Settings.decimales places
                        ' and converted back to Decimal, so with 2 decimals 10.456 adds 10.46.
                        premioBs += CDec(item("total_premio")).ToString("N" & My.Settings.decimales)
                        premioD += CDec(item("total_premioD")).ToString("N" & My.Settings.decimales)
                    Next
                Else
                    MsgBox("No se encontraron resultados", MsgBoxStyle.Exclamation, "Mensaje del Sistema")
                    BunifuCustomLabel2.Text = "0"
                    BunifuCustomLabel4.Text = "0"
                End If

                ' Runs in both branches, so after a non-empty msg the labels still end up showing
                ' the formatted zero.
                BunifuCustomLabel2.Text = premioBs.ToString("N" & My.Settings.decimales)
                BunifuCustomLabel4.Text = premioD.ToString("N" & My.Settings.decimales)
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

    Private Sub BunifuCustomDataGrid1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles BunifuCustomDataGrid1.CellDoubleClick
        ' A double click on a column header has no row of its own.
        If e.RowIndex < 0 Then Exit Sub
        ' Column 0 holds the ticket id from the report. The selected lottery id is passed to
        ' DetalleTicket as agencia.
        DetalleTicket.ticket = BunifuCustomDataGrid1.CurrentRow.Cells(0).Value
        DetalleTicket.agencia = listLoterias.SelectedValue
        DetalleTicket.ShowDialog()
    End Sub

    ''' <summary>The first row of the list that the next printed page shows.</summary>
    Private filaSiguiente As Integer

    Private Sub BunifuImageButton3_Click(sender As Object, e As EventArgs) Handles BunifuImageButton3.Click
        ' Resetting to 0 makes each print job start again from the first grid row.
        filaSiguiente = 0
        PrintDocument1.Print()
    End Sub

    ''' <summary>
    ''' Called once per page. filaSiguiente carries the resume position between calls, and setting
    ''' HasMorePages asks for another call.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            Dim fuente As Font = New Font("Arial", 8)
            Dim fuenteTitulo As Font = New Font("Arial", 8, FontStyle.Bold)
            ' Rows start below the title (drawn at y 1) and the header line (y 40), and each row
            ' takes 22 units.
            Dim y As Integer = 60

            e.Graphics.DrawString("Listado de Tickets Ganadores " & BunifuDatepicker1.Value.ToString("dd/MM/yyyy"), fuenteTitulo, Brushes.Black, New Rectangle(1, 1, 200, 20))
            e.Graphics.DrawString("Ticket       Estatus       Premio", fuenteTitulo, Brushes.Black, New Rectangle(1, 40, 200, 20))
            ' With MarginBounds.Bottom at 1000, rows fit while y is at most 936. Since y = 60 +
            ' 22k, k runs 0 to 39, so 40 rows fit on the first page.
            For i As Integer = filaSiguiente To BunifuCustomDataGrid1.Rows.Count - 1
                ' A page keeps room for this row and the two closing lines; the rows left go on
                ' the next page.
                If y + 64 > e.MarginBounds.Bottom Then
                    filaSiguiente = i
                    e.HasMorePages = True
                    Exit For
                End If
                e.Graphics.DrawString(BunifuCustomDataGrid1.Rows(i).Cells(1).Value & "   " & BunifuCustomDataGrid1.Rows(i).Cells(4).Value & "  " & BunifuCustomDataGrid1.Rows(i).Cells(5).Value, fuente, Brushes.Black, New Rectangle(1, y, 200, 20))
                y += 22
            Next
            ' The date and time lines come from Principal.hora and are drawn only on the final
            ' page.
            If Not e.HasMorePages Then
                e.Graphics.DrawString("Fecha: " & Convert.ToDateTime(Principal.hora.Text).ToShortDateString, fuenteTitulo, Brushes.Black, New Rectangle(1, y, 200, 20))
                e.Graphics.DrawString("Hora: " & Convert.ToDateTime(Principal.hora.Text), fuenteTitulo, Brushes.Black, New Rectangle(1, y + 22, 200, 20))
            End If
            ' Fresh fonts are created for each page and released here at the end of it.
            fuente.Dispose()
            fuenteTitulo.Dispose()


        Catch myerror As MySqlException
            MsgBox(myerror.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
        End Try
    End Sub


End Class
