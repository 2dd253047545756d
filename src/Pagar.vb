''' <summary>
''' Lets a user look up a ticket by its serial, see the ticket's status and the payout of each play,
''' and pay a winning ticket. A search starts from the search button or from Enter in the serial
''' box. It calls ApiService.getTicketSerial, then sets the status label, the grid's visibility and
''' the pay button for every returned row. It also fills the grid with computed prize amounts when
''' the ticket and play statuses call for it. The idTicket field carries the ticket id from the
''' search to pagarPremio, which calls ApiService.pagarTicket and closes the form on success. The
''' pay button starts disabled and only the winning-ticket branch enables it, so paying requires a
''' search that returned a winning row.
''' </summary>
Public Class Pagar

    ''' <summary>
    ''' Id of the ticket to pay. buscarTicket sets it from every returned row, so it holds the last
    ''' row's value, and pagarPremio sends it as is.
    ''' </summary>
    Private idTicket As Integer
    ''' <summary>
    ''' Closes the form without paying anything.
    ''' </summary>
    Private Sub BunifuImageButton2_Click(sender As Object, e As EventArgs) Handles BunifuImageButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Search button; runs the same lookup as pressing Enter in the serial box.
    ''' </summary>
    Private Sub BunifuImageButton1_Click(sender As Object, e As EventArgs) Handles BunifuImageButton1.Click
        buscarTicket()
    End Sub

    ''' <summary>
    ''' Looks up the serial typed in BunifuTextbox1 and redraws the status label, grid and pay
    ''' button from the result. Each returned row rewrites those controls, so the row processed last
    ''' decides what stays on screen, while grid rows accumulate over all rows. Any exception, from
    ''' the service or from a conversion such as CInt or CDec, ends the loop and is shown in a
    ''' message box; rows already added stay in the grid.
    ''' </summary>
    Private Sub buscarTicket()

        Try
            ' Clearing first keeps rows from an earlier search out of this result; the clear
            ' happens even when the new search then fails.
            BunifuCustomDataGrid1.Rows.Clear()
            Dim ticket As Object
            ' The result is late bound: it is enumerated row by row and each row is indexed by
            ' field name, so the field names used below must match what the service returns.
            ticket = ApiService.getTicketSerial(BunifuTextbox1.text)

            ' Nothing from the service means no ticket. A non-null but empty result skips the loop
            ' and leaves the label and pay button as the previous search set them.
            If ticket IsNot Nothing Then
                For Each t In ticket

                    idTicket = CInt(t("ticket"))

                    ' The ticket status picks the label text, its color and whether paying is
                    ' possible; only the winning case enables BunifuImageButton3. Cases 0 and 1
                    ' hide the grid and build no prize rows.
                    Select Case t("estatusTicket")
                        Case "0"
                            BunifuCustomLabel2.Visible = True
                            BunifuCustomLabel2.ForeColor = Color.Red
                            BunifuCustomLabel2.Text = "ANULADO"
                            BunifuImageButton3.Enabled = False
                            BunifuCustomDataGrid1.Visible = False
                        Case "1"
                            BunifuCustomLabel2.Visible = True
                            BunifuCustomLabel2.ForeColor = Color.DodgerBlue
                            BunifuCustomLabel2.Text = "ACTIVO"
                            BunifuImageButton3.Enabled = False
                            BunifuCustomDataGrid1.Visible = False
                        ' Winning ticket: the grid lists only plays whose own estatusDetalle is 2,
                        ' each priced against the prize table of its lottery.
                        Case "2"
                            BunifuCustomLabel2.Visible = True
                            BunifuCustomLabel2.ForeColor = Color.Green
                            BunifuCustomLabel2.Text = "GANADOR"
                            BunifuImageButton3.Enabled = True
                            BunifuCustomDataGrid1.Visible = True

                            ' estatusDetalle becomes the text of the status column; for codes
                            ' other than 2 it is set but no grid row is added.
                            Dim estatusDetalle As String = ""

                            Select Case t("estatusDetalle").ToString
                                Case "0"
                                    estatusDetalle = "Anulado"
                                Case "1"
                                    estatusDetalle = "Activo"
                                Case "2"
                                    Dim ganador As Object
                                    ' Prize settings are fetched per play, using the logged-in
                                    ' user and the play's lottery, so there is one call for each
                                    ' winning play.
                                    ganador = ApiService.getPremiosUserLoteria(login.idUsuario, t("loterias_id"))
                                    estatusDetalle = "Ganador"
                                    Dim dolar As String = "NO"

                                    ' dolar becomes the last grid column: SI when the play's dolar
                                    ' flag equals 1, NO otherwise.
                                    If t("dolar") = 1 Then
                                        dolar = "SI"
                                    End If

                                    ' The kind of play picks the multiplier. With aproximacion and
                                    ' terminal both 0, a tripleta of 0 means a single-number play
                                    ' and any other tripleta value means a tripleta play. The
                                    ' aproximacion and terminal checks below are separate Ifs, so
                                    ' a play that matches more than one check adds one row per
                                    ' match.
                                    If t("aproximacion") = "0" And t("terminal") = "0" And t("tripleta") = 0 Then
                                        ' A single-number play on the lottery's numero_especial
                                        ' pays premio_numero_especial; any other number pays the
                                        ' base ganador monto.
                                        If t("animalito") = ganador("numero_especial") Then

                                            ' Columns are lottery, number, its name, mostrar,
                                            ' stake, stake divided by tasa, prize and prize in
                                            ' tasa units, then status and dolar. The prize is
                                            ' stake times multiplier divided by
                                            ' My.Settings.multiplo, and all four amounts are
                                            ' formatted with My.Settings.decimales decimals. For
                                            ' example, stake 100, tasa 4, multiplier 30 and
                                            ' multiplo 1 give 100, 25, 3000 and 750.
                                            BunifuCustomDataGrid1.Rows.Add(t("loteria"), t("animalito"), t("nomAnimalito"), t("mostrar"), CDec(t("monto")).ToString("N" & My.Settings.decimales),
                                                                           (CDec(t("monto") / t("tasa"))).ToString("N" & My.Settings.decimales), ((CDec(t("monto")) * CDec(ganador("premio_numero_especial"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales),
                                                                           ((CDec(t("monto") / t("tasa")) * CDec(ganador("premio_numero_especial"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales), estatusDetalle, dolar)

                                        Else
                                            ' Same columns, with the lottery's base monto as the
                                            ' multiplier.
                                            BunifuCustomDataGrid1.Rows.Add(t("loteria"), t("animalito"), t("nomAnimalito"), t("mostrar"), CDec(t("monto")).ToString("N" & My.Settings.decimales),
                                                                           (CDec(t("monto") / t("tasa"))).ToString("N" & My.Settings.decimales), ((CDec(t("monto")) * CDec(ganador("monto"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales),
                                                                           ((CDec(t("monto") / t("tasa")) * CDec(ganador("monto"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales), estatusDetalle, dolar)
                                        End If
                                    ElseIf t("aproximacion") = "0" And t("terminal") = "0" Then
                                        ' Tripleta rows show the numeros field in the number
                                        ' column, leave the name blank and use premio_tripleta as
                                        ' the multiplier.
                                        BunifuCustomDataGrid1.Rows.Add(t("loteria"), t("numeros"), "", t("mostrar"), CDec(t("monto")).ToString("N" & My.Settings.decimales),
                                                                       (CDec(t("monto") / t("tasa"))).ToString("N" & My.Settings.decimales), ((CDec(t("monto")) * CDec(ganador("premio_tripleta"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales),
                                                                       ((CDec(t("monto") / t("tasa")) * CDec(ganador("premio_tripleta"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales), estatusDetalle, dolar)

                                    End If

                                    ' Approximation plays are priced with monto_aproximacion,
                                    ' whatever their tripleta value.
                                    If t("aproximacion") = "1" Then
                                        BunifuCustomDataGrid1.Rows.Add(t("loteria"), t("animalito"), t("nomAnimalito"), t("mostrar"), CDec(t("monto")).ToString("N" & My.Settings.decimales),
                                                                       (CDec(t("monto") / t("tasa"))).ToString("N" & My.Settings.decimales), ((CDec(t("monto")) * CDec(ganador("monto_aproximacion"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales),
                                                                       ((CDec(t("monto") / t("tasa")) * CDec(ganador("monto_aproximacion"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales), estatusDetalle, dolar)

                                    End If

                                    ' Terminal plays: a three-character animalito pays the base
                                    ' monto, and any other length pays monto_terminal.
                                    If t("terminal") = "1" Then
                                        If t("animalito").ToString.Length = 3 Then
                                            BunifuCustomDataGrid1.Rows.Add(t("loteria"), t("animalito"), t("nomAnimalito"), t("mostrar"), CDec(t("monto")).ToString("N" & My.Settings.decimales),
                                                                           (CDec(t("monto") / t("tasa"))).ToString("N" & My.Settings.decimales), ((CDec(t("monto")) * CDec(ganador("monto"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales),
                                                                           ((CDec(t("monto") / t("tasa")) * CDec(ganador("monto"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales), estatusDetalle, dolar)
                                        Else
                                            BunifuCustomDataGrid1.Rows.Add(t("loteria"), t("animalito"), t("nomAnimalito"), t("mostrar"), CDec(t("monto")).ToString("N" & My.Settings.decimales),
                                                                           (CDec(t("monto") / t("tasa"))).ToString("N" & My.Settings.decimales), ((CDec(t("monto")) * CDec(ganador("monto_terminal"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales),
                                                                           ((CDec(t("monto") / t("tasa")) * CDec(ganador("monto_terminal"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales), estatusDetalle, dolar)
                                        End If
                                    End If

                                ' Paid or unknown play codes get a status text but no grid row, so
                                ' a winning ticket lists only its still-winning plays.
                                Case "3"
                                    estatusDetalle = "Pagado"
                                Case Else
                                    estatusDetalle = "Indefinido"

                            End Select

                        ' Already paid ticket: the grid is shown for reference with the pay button
                        ' off. Only plays whose estatusDetalle is 3 get rows, priced the same way
                        ' as in the winning case.
                        Case 3
                            BunifuCustomLabel2.Visible = True
                            BunifuCustomLabel2.ForeColor = Color.Indigo
                            BunifuCustomLabel2.Text = "PAGADO"
                            BunifuImageButton3.Enabled = False
                            BunifuCustomDataGrid1.Visible = True

                            Dim ganador As Object
                            ' Unlike the winning branch, this branch fetches the prize table for
                            ' every row, before it checks the play status.
                            ganador = ApiService.getPremiosUserLoteria(login.idUsuario, t("loterias_id"))
                            Dim estatusDetalle As String = ""

                            ' Plays still marked 0, 1 or 2 are labeled only and not listed under a
                            ' paid ticket.
                            Select Case t("estatusDetalle").ToString
                                Case "0"
                                    estatusDetalle = "Anulado"
                                Case "1"
                                    estatusDetalle = "Activo"
                                Case "2"
                                    estatusDetalle = "Ganador"
                                Case "3"
                                    estatusDetalle = "Pagado"
                                    Dim dolar As String = "NO"

                                    If t("dolar") = 1 Then
                                        dolar = "SI"
                                    End If

                                    ' Same multiplier choice as for winning plays, with each
                                    ' matching check adding its own row.
                                    If t("aproximacion") = "0" And t("terminal") = "0" And t("tripleta") = 0 Then
                                        If t("animalito") = ganador("numero_especial") Then

                                            BunifuCustomDataGrid1.Rows.Add(t("loteria"), t("animalito"), t("nomAnimalito"), t("mostrar"), CDec(t("monto")).ToString("N" & My.Settings.decimales),
                                                                           (CDec(t("monto") / t("tasa"))).ToString("N" & My.Settings.decimales), ((CDec(t("monto")) * CDec(ganador("premio_numero_especial"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales),
                                                                           ((CDec(t("monto") / t("tasa")) * CDec(ganador("premio_numero_especial"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales), estatusDetalle, dolar)

                                        Else
                                            BunifuCustomDataGrid1.Rows.Add(t("loteria"), t("animalito"), t("nomAnimalito"), t("mostrar"), CDec(t("monto")).ToString("N" & My.Settings.decimales),
                                                                           (CDec(t("monto") / t("tasa"))).ToString("N" & My.Settings.decimales), ((CDec(t("monto")) * CDec(ganador("monto"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales),
                                                                           ((CDec(t("monto") / t("tasa")) * CDec(ganador("monto"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales), estatusDetalle, dolar)
                                        End If
                                    ElseIf t("aproximacion") = "0" And t("terminal") = "0" Then
                                        BunifuCustomDataGrid1.Rows.Add(t("loteria"), t("numeros"), "", t("mostrar"), CDec(t("monto")).ToString("N" & My.Settings.decimales),
                                                                           (CDec(t("monto") / t("tasa"))).ToString("N" & My.Settings.decimales), ((CDec(t("monto")) * CDec(ganador("premio_tripleta"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales),
                                                                           ((CDec(t("monto") / t("tasa")) * CDec(ganador("premio_tripleta"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales), estatusDetalle, dolar)
                                    End If

                                    If t("aproximacion") = "1" Then
                                        BunifuCustomDataGrid1.Rows.Add(t("loteria"), t("animalito"), t("nomAnimalito"), t("mostrar"), CDec(t("monto")).ToString("N" & My.Settings.decimales),
                                                                           (CDec(t("monto") / t("tasa"))).ToString("N" & My.Settings.decimales), ((CDec(t("monto")) * CDec(ganador("monto_aproximacion"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales),
                                                                           ((CDec(t("monto") / t("tasa")) * CDec(ganador("monto_aproximacion"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales), estatusDetalle, dolar)
                                    End If

                                    If t("terminal") = "1" Then
                                        If t("animalito").ToString.Length = 3 Then
                                            BunifuCustomDataGrid1.Rows.Add(t("loteria"), t("animalito"), t("nomAnimalito"), t("mostrar"), CDec(t("monto")).ToString("N" & My.Settings.decimales),
                                                                           (CDec(t("monto") / t("tasa"))).ToString("N" & My.Settings.decimales), ((CDec(t("monto")) * CDec(ganador("monto"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales),
                                                                           ((CDec(t("monto") / t("tasa")) * CDec(ganador("monto"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales), estatusDetalle, dolar)
                                        Else
                                            BunifuCustomDataGrid1.Rows.Add(t("loteria"), t("animalito"), t("nomAnimalito"), t("mostrar"), CDec(t("monto")).ToString("N" & My.Settings.decimales),
                                                                           (CDec(t("monto") / t("tasa"))).ToString("N" & My.Settings.decimales), ((CDec(t("monto")) * CDec(ganador("monto_terminal"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales),
                                                                           ((CDec(t("monto") / t("tasa")) * CDec(ganador("monto_terminal"))) / My.Settings.multiplo).ToString("N" & My.Settings.decimales), estatusDetalle, dolar)
                                        End If
                                    End If
                                Case Else
                                    estatusDetalle = "Indefinido"

                            End Select
                        ' Any other ticket status hides the label and the grid and disables
                        ' paying.
                        Case Else
                            BunifuCustomDataGrid1.Visible = False
                            BunifuCustomLabel2.Visible = False
                            BunifuImageButton3.Enabled = False
                            ' The label is hidden, so this text is not seen here; each branch that
                            ' shows the label again also sets its own text.
                            BunifuCustomLabel2.Text = "NO ENCONTRADO"
                    End Select

                Next


            Else
                ' A null result is treated as an unknown serial. Hiding the label and grid and
                ' disabling the pay button keeps the screen from showing a previous ticket's
                ' state.
                MsgBox("El ticket no fue encontrado", vbExclamation, "Mensaje del Sistema")
                BunifuImageButton3.Enabled = False
                BunifuCustomLabel2.Visible = False
                BunifuCustomDataGrid1.Visible = False
            End If


        Catch ex As Exception
            ' Only the exception message is shown; the controls keep whatever state the loop had
            ' reached.
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
        End Try

    End Sub

    ''' <summary>
    ''' Starts with an empty serial, nothing shown and paying disabled; only a search that hits a
    ''' winning ticket turns the pay button on.
    ''' </summary>
    Private Sub Pagar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BunifuTextbox1.text = ""
        BunifuCustomDataGrid1.Visible = False
        BunifuCustomLabel2.Visible = False
        BunifuImageButton3.Enabled = False
    End Sub

    ''' <summary>
    ''' The pay button is enabled only after buscarTicket finds a winning ticket, so idTicket has
    ''' been set by a search.
    ''' </summary>
    Private Sub BunifuImageButton3_Click(sender As Object, e As EventArgs) Handles BunifuImageButton3.Click
        pagarPremio()
    End Sub

    ''' <summary>
    ''' Sends idTicket to ApiService.pagarTicket and reads the msg field of the reply. The exact
    ''' text success shows a confirmation and closes the form. Any other msg is shown as an error,
    ''' and the form stays open for another try.
    ''' </summary>
    Private Sub pagarPremio()
        Try
            Dim res As Object
            res = ApiService.pagarTicket(idTicket)

            If res IsNot Nothing Then

                If res("msg") = "success" Then
                    MsgBox("Ticket Pagado Correctamente", vbInformation, "Mensaje del Sistema")
                    Me.Close()
                Else
                    MsgBox(res("msg"), vbCritical, "Mensaje del Sistema")

                End If

            Else
                ' A null reply is reported as ticket not found, and the form stays open.
                MsgBox("Ticket no encontrado", vbCritical, "Mensaje del Sistema")
            End If

        Catch ex As Exception
            ' Exceptions from the call are shown without closing the form.
            MsgBox(ex.Message, vbCritical, "Mensaje del Sistema")
        End Try
    End Sub

    ''' <summary>
    ''' Limits the serial box to digits and Backspace, and starts a search on Enter.
    ''' </summary>
    Private Sub BunifuTextbox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles BunifuTextbox1.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            buscarTicket()
            ' Marking Enter as handled keeps the key from reaching the textbox. The check below
            ' would also mark it, since Enter is neither a digit nor Backspace.
            e.Handled = True
        End If

        If Char.IsDigit(e.KeyChar) OrElse e.KeyChar = ChrW(Keys.Back) Then

        Else
            ' Any other character is swallowed, so a typed serial contains only digits.
            e.Handled = True
        End If
    End Sub

End Class
