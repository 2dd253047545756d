' Renders a triple-play lottery ticket onto a print page and works out the label of its closing
' draw. The PrintPage handler fetches the ticket's rows for idTicket from ApiService and draws a
' header once. It then groups plays by sorteos_id, printing each play as "numbers X amount" in two
' columns and closing each group with "desde"/"Hasta" lines. The Hasta text comes from
' calcularUltimoSorteo, which picks the draw ten positions after the starting one in
' Principal.listSorteosActivos. Rows flagged dolar have their amounts divided by their tasa. After
' drawing, idTicket is moved into ultimoTicket and reset to 0, so it must be set before each print
' starts.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Web
Imports Newtonsoft.Json.Linq


Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the whole ticket in one call and never sets HasMorePages. Rows are handled in the
    ''' order the API returns them, and a new group starts whenever sorteos_id differs from the
    ''' previous row's, so rows of one draw must arrive together.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Try
            ' The result is indexed as rows of named fields: ticket, serial, dolar, sorteos_id,
            ' agencia, mostrar, lot, numeros, monto and tasa.
            Dim respuesta = ApiService.getTicket(idTicket, 1)
            Dim letra8 As New Font("Arial", 8)
            Dim letra8N As New Font("Arial", 8, FontStyle.Bold)
            Dim encabezadoImpreso As Boolean = False
            Dim consultaLoteria As New LoteriasDB
            Dim idSorteoActual As Integer = 0
            Dim nombreSorteoActual As String = ""
            Dim contador As Integer = 0
            Dim totalVenta As Decimal = 0
            ' Becomes true once the first group has begun, so the first change of sorteos_id emits
            ' no closing block.
            Dim contadorCorte As Boolean = False
            ' Vertical cursor that starts just below the header separator drawn at 34; each
            ' printed line advances it by 11 or 13.
            Dim altura As Integer = 42
            Dim esDolar As Boolean = False
            Dim tasaDolar As Decimal = 0.0
            ' columna is the x position of the next play (1 for left, 101 for right), and
            ' contcolumna counts the free slots left in the current row, where 2 means an empty
            ' row.
            Dim columna As Integer = 1
            Dim contcolumna As Integer = 2

            For Each dato In respuesta
                ' The header takes ticket and serial from the first row only.
                If encabezadoImpreso = False Then
                    e.Graphics.DrawString(Principal.ListParametros.encabezado, letra8N, Brushes.Black, New Rectangle(1, 1, 200, 20))
                    e.Graphics.DrawString("Ticket Nº: " + dato("ticket").ToString, letra8, Brushes.Black, New Rectangle(1, 14, 200, 20))
                    e.Graphics.DrawString("TRIPLETA", letra8N, Brushes.Black, New Rectangle(100, 14, 200, 20))
                    e.Graphics.DrawString("Serial Nº: " + dato("serial").ToString, letra8, Brushes.Black, New Rectangle(1, 25, 200, 20))
                    e.Graphics.DrawString("=============================", letra8, Brushes.Black, New Rectangle(1, 34, 200, 20))
                    encabezadoImpreso = True
                End If

                ' The peso and dollar branches are identical except that dollar amounts are
                ' divided by the row's tasa when printed.
                If Not CBool(dato("dolar")) Then

                    If CDec(dato("sorteos_id")) <> idSorteoActual Then

                        ' Closes the previous group. If its last row held only one play
                        ' (contcolumna not 2), the cursor first drops a line so the closing text
                        ' starts on a fresh row.
                        If contador = 1 And contadorCorte = True Then

                            If contcolumna <> 2 Then
                                altura = altura + 13
                            End If



                            ' Convert.ToDateTime throws FormatException if Principal.hora.Text
                            ' does not parse as a date.
                            e.Graphics.DrawString("desde " + nombreSorteoActual + " - " + Convert.ToDateTime(Principal.hora.Text).ToShortDateString, letra8N, Brushes.Black, New Rectangle(1, altura, 200, 20))

                            altura = altura + 11

                            ' consultaLoteria still holds the lottery of the previous group's last
                            ' row here, because the lookup for the current row runs only after
                            ' this block.
                            e.Graphics.DrawString("Hasta " + calcularUltimoSorteo(consultaLoteria.id, nombreSorteoActual), letra8N, Brushes.Black, New Rectangle(1, altura, 200, 20))

                            altura = altura + 13

                            columna = 1
                        End If

                        ' The agency name, indented to x=25, heads each new group.
                        e.Graphics.DrawString(dato("agencia").ToString(), letra8N, Brushes.Black, New Rectangle(25, altura, 200, 20))
                        idSorteoActual = dato("sorteos_id")
                        altura = altura + 13
                        contador = 0

                        contadorCorte = True
                        nombreSorteoActual = dato("mostrar").ToString()
                    End If

                    ' Finds the active lottery whose id equals the row's lot. If none matches,
                    ' consultaLoteria keeps its previous value.
                    For Each lot In Principal.listloteriasActivas
                        If lot.id = dato("lot") Then
                            consultaLoteria = lot
                            Exit For
                        End If
                    Next

                    ' Trace from an empty row: the first play is drawn at x=1, contcolumna goes
                    ' 2→1 and columna becomes 101. The second play takes the Else path at x=101,
                    ' contcolumna reaches 0 and resets to 2, altura grows by 13 and columna
                    ' returns to 1. A third play is drawn at 1, after which columna moves to 101
                    ' because contcolumna is 1.
                    If contador = 0 Then
                        e.Graphics.DrawString(dato("numeros").ToString + "X" + Convert.ToDecimal(dato("monto")).ToString("N" & My.Settings.decimales), letra8, Brushes.Black, New Rectangle(columna, altura, 200, 40))
                        contador = 1
                        contcolumna = contcolumna - 1
                        columna = columna + 100
                    Else
                        contador = 1

                        e.Graphics.DrawString(dato("numeros").ToString + "X" + Convert.ToDecimal(dato("monto")).ToString("N" & My.Settings.decimales), letra8, Brushes.Black, New Rectangle(columna, altura, 200, 40))
                        contcolumna = contcolumna - 1

                        If contcolumna <= 0 Then
                            contcolumna = 2
                            altura = altura + 13
                            columna = 1
                        End If

                        If contcolumna <> 2 Then
                            columna = columna + 100
                        End If

                    End If

                    ' The raw monto is summed in both branches; the dollar conversion is applied
                    ' only when amounts are printed.
                    totalVenta = totalVenta + CDec(dato("monto"))
                Else

                    esDolar = True
                    ' Each dollar row overwrites the rate, so the final total uses the rate of the
                    ' last dollar row read. A tasa of 0 makes the Decimal division throw
                    ' DivideByZeroException, which the MySqlException handler does not catch.
                    tasaDolar = dato("tasa")

                    If CDec(dato("sorteos_id")) <> idSorteoActual Then

                        If contador = 1 And contadorCorte = True Then

                            If contcolumna <> 2 Then
                                altura = altura + 13
                            End If

                            e.Graphics.DrawString("desde " + nombreSorteoActual + " - " + Convert.ToDateTime(Principal.hora.Text).ToShortDateString, letra8N, Brushes.Black, New Rectangle(1, altura, 200, 20))
                            altura = altura + 11
                            e.Graphics.DrawString("Hasta " + calcularUltimoSorteo(consultaLoteria.id, nombreSorteoActual), letra8N, Brushes.Black, New Rectangle(1, altura, 200, 20))
                            altura = altura + 13
                            columna = 1

                        End If

                        e.Graphics.DrawString(dato("agencia").ToString(), letra8N, Brushes.Black, New Rectangle(25, altura, 200, 20))
                        idSorteoActual = dato("sorteos_id")
                        altura = altura + 13
                        contador = 0

                        contadorCorte = True
                        nombreSorteoActual = dato("mostrar").ToString()
                    End If

                    For Each lot In Principal.listloteriasActivas
                        If lot.id = dato("lot") Then
                            consultaLoteria = lot
                            Exit For
                        End If
                    Next

                    If contador = 0 Then
                        e.Graphics.DrawString(dato("numeros").ToString + "X" + (Convert.ToDecimal(dato("monto")) / tasaDolar).ToString("N" & My.Settings.decimales), letra8, Brushes.Black, New Rectangle(columna, altura, 200, 40))
                        contador = 1
                        contcolumna = contcolumna - 1
                        columna = columna + 100
                    Else
                        contador = 1

                        e.Graphics.DrawString(dato("numeros").ToString + "X" + (Convert.ToDecimal(dato("monto")) / tasaDolar).ToString("N" & My.Settings.decimales), letra8, Brushes.Black, New Rectangle(columna, altura, 200, 40))
                        contcolumna = contcolumna - 1

                        If contcolumna <= 0 Then
                            contcolumna = 2
                            altura = altura + 13
                            columna = 1
                        End If

                        If contcolumna <> 2 Then
                            columna = columna + 100
                        End If

                    End If

                    totalVenta = totalVenta + CDec(dato("monto"))
                End If

            Next

            ' Closes the last group the same way as a group change. It runs even when there were
            ' no rows.
            If contador = 1 And contcolumna <> 2 Then
                altura = altura + 13
            End If


            e.Graphics.DrawString("desde " + nombreSorteoActual + " - " + Convert.ToDateTime(Principal.hora.Text).ToShortDateString, letra8N, Brushes.Black, New Rectangle(1, altura, 200, 20))
            altura = altura + 11
            e.Graphics.DrawString("Hasta " + calcularUltimoSorteo(consultaLoteria.id, nombreSorteoActual), letra8N, Brushes.Black, New Rectangle(1, altura, 200, 20))
            altura = altura + 11
            e.Graphics.DrawString("=============================", letra8, Brushes.Black, New Rectangle(1, altura, 200, 20))
            ' esDolar is true if any row was a dollar row; in that case the whole total, pesos
            ' included, is divided by tasaDolar.
            If Not esDolar Then
                e.Graphics.DrawString("Total Venta: " + totalVenta.ToString("N" & My.Settings.decimales) + " " + My.Settings.moneda, letra8N, Brushes.Black, New Rectangle(1, altura + 12, 200, 20))
            Else
                e.Graphics.DrawString("Total Venta: $. " + (totalVenta / tasaDolar).ToString("N" & My.Settings.decimales), letra8N, Brushes.Black, New Rectangle(1, altura + 12, 200, 20))
            End If

            ' Footer lines are placed by offsets from altura: total at +12, mensaje2 at +24, date
            ' at +36 and mensaje3 at +48.
            e.Graphics.DrawString("Fecha: " + Convert.ToDateTime(Principal.hora.Text).ToShortDateString() + " - Hora: " + Convert.ToDateTime(Principal.hora.Text).ToShortTimeString, letra8, Brushes.Black, New Rectangle(1, altura + 36, 200, 20))


            If Principal.ListParametros.mensaje1 <> "" Then
            End If

            If Principal.ListParametros.mensaje2 <> "" Then

                e.Graphics.DrawString(Principal.ListParametros.mensaje2, letra8, Brushes.Black, New Rectangle(1, altura + 24, 200, 20))

            End If

            If Principal.ListParametros.mensaje3 <> "" Then

                e.Graphics.DrawString(Principal.ListParametros.mensaje3, letra8, Brushes.Black, New Rectangle(1, altura + 48, 200, 20))

            End If

            'acomodar el consecutivo

            ultimoTicket = idTicket
            ' After this, printing again without setting idTicket requests ticket 0.
            idTicket = 0

            ' The confirmation reads respuesta(0), so it needs at least one row.
            If configura.msg = 1 Then

                MsgBox("Ticket Guardado Correctamente" + vbCr +
                   "Ticket Nº: " + respuesta(0)("ticket").ToString + vbCr +
                   "Serial: " + respuesta(0)("serial").ToString, MsgBoxStyle.Information, "Mensaje del Sistema")
            End If
            letra8.Dispose()
            letra8N.Dispose()

        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Only MySqlException is handled and shown; any other exception leaves this handler.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try
    End Sub

    Function calcularUltimoSorteo22(ByVal idlot As Integer, ByRef desdeSorteo As String) As String

        Dim lst = Principal.listSorteosActivos.Where(Function(x) x.loterias_id = idlot).ToList()
        Dim cont = 0
        Dim index = 0
        Dim sorteoActual As New SorteosDB
        Dim ultimoSorteo As New SorteosDB

        Dim desde = DateTime.Today


        Dim i = 0
        index = lst.Count


        For Each sor In lst
            cont = cont + 1
            If cont = 1 Then
                sorteoActual = sor
            End If

            If cont = index Then
                ultimoSorteo = sor

            End If
        Next


        ' When the lottery's first listed draw is the starting one, the last listed draw is
        ' returned with today's date.
        If sorteoActual.sorteo = desdeSorteo Then
            Return ultimoSorteo.mostrar + " - " + desde.ToShortDateString
        Else
            ' Otherwise the date is tomorrow, and the list is walked circularly from index 0 while
            ' contre counts steps. The entry reached when contre equals index - 1 becomes the
            ' result.
            desde = desde.AddDays(1)
            Dim encontrado = False
            Dim contre = 1
            Dim ultimoresultado As New SorteosDB


            While (i < index)
                Dim sor = lst(i)

                If sor.sorteo = desdeSorteo And encontrado = False Then
                    encontrado = True
                    contre = 1
                    i = i + 1
                    If i = index Then
                        i = 0
                    End If

                Else

                    If contre = index - 1 Then
                        ultimoresultado = lst(i)
                        Exit While
                    Else
                        contre = contre + 1

                        If i = index - 1 Then
                            i = 0
                        Else
                            i = i + 1
                        End If


                    End If

                End If

            End While

            Return ultimoresultado.mostrar + " - " + desde.ToShortDateString
        End If

    End Function
    ''' <summary>
    ''' Returns "draw - date" for the draw ten positions after desdeSorteo among this lottery's
    ''' active draws, wrapping around the list. The match is made on mostrar.
    ''' </summary>
    Function calcularUltimoSorteo(ByVal idlot As Integer, ByRef desdeSorteo As String) As String


        Dim lst = Principal.listSorteosActivos.Where(Function(x) x.loterias_id = idlot).ToList()
        Dim index = lst.Count
        Dim desde = DateTime.Today
        Dim posicionInicial = -1

        Dim sorteoActual As SorteosDB
        Dim i = 0

        For i = 0 To index - 1
            If lst(i).mostrar = desdeSorteo Then
                posicionInicial = i
                Exit For
            End If
        Next

        ' An empty list or a name that does not match returns "" here, so the Mod below never
        ' divides by a zero count.
        If posicionInicial = -1 Then Return ""


        ' Example with 12 draws: starting at index 1 gives 11, dated today. Starting at index 5
        ' gives 15 Mod 12 = 3, which wrapped past the end of the list.
        Dim sumar = posicionInicial + 10
        Dim posicionFinal = sumar Mod index


        ' Wrapping past the end of the list means the closing draw falls on the next day.
        If posicionFinal < posicionInicial Then
            desde = desde.AddDays(1)
        End If

        sorteoActual = lst(posicionFinal)

        Return sorteoActual.mostrar + " - " + desde.ToShortDateString


    End Function
End Class
