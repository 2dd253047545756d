' Builds a sale form's ticket lines from the draws checked on the main form, then issues the
' ticket. agregar reads the amount and number boxes and checks each selected draw's closing time
' against Principal.hora. It adds one grid row per draw, one per checked sign where the lottery
' uses signs, or one triplet row once verificarNumerosJugados accepts the numbers. total then
' recomputes the sums from the grid. Printing refreshes the time with Principal.actualizarHora,
' re-checks every row's time, and only then draws a random serial and calls guardar.
Imports Bunifu

Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing happens when the amount box is empty. seleccionado records whether any draw checkbox
    ''' was checked, so the warning after the loops shows only when none was.
    ''' </summary>
    Private Sub agregar()
        Dim seleccionado As Boolean = False
        Try
            If txtMonto.Text <> "" Then


                ' Walks two levels: each child panel of the main form's draw list, then the
                ' controls inside it, looking for checked draw checkboxes.
                For Each panels As Control In Principal.FlowLayoutPanel1.Controls
                    For Each x As Control In panels.Controls
                        If TypeOf x Is Bunifu.Framework.UI.BunifuCheckbox Then
                            Dim b As Bunifu.Framework.UI.BunifuCheckbox = CType(x, Bunifu.Framework.UI.BunifuCheckbox)
                            If b.Checked = True Then
                                seleccionado = True
                                ' The checkbox name must hold at least five "+"-separated parts: 0
                                ' is the draw id, 1 the draw's label, 2 its closing time as HH:mm,
                                ' 3 the lottery id and 4 the lottery name.
                                ' With fewer parts the index fails and the Catch below shows the
                                ' error.
                                Dim recortado() As String = b.Name.Split("+")

                                ' Both sides are zero-padded "HH:mm" strings, so the text
                                ' comparison follows clock order. "14:05" > "13:59" keeps the draw
                                ' open, while an equal minute counts as closed. An unparsable
                                ' hora.Text throws and lands in the Catch.
                                If recortado(2) > Convert.ToDateTime(Principal.hora.Text).ToString("HH:mm") Then
                                    Dim ani As AnimalitosDB
                                    Dim loteria As LoteriasDB
                                    Dim premio As PremiosDB

                                    ' The animal is matched on the draw's lottery id and on its id
                                    ' text equalling the typed number. If nothing matches, ani
                                    ' stays Nothing, and in single-number mode no row is added and
                                    ' no message is shown.
                                    ani = Principal.listAnimalitosActivos.FirstOrDefault(Function(a) a.loteria_id = recortado(3) And a.id.ToString = txtNumero.Text)
                                    loteria = Principal.listloteriasActivas.FirstOrDefault(Function(l) l.nombre = recortado(4))
                                    ' The prize entry is found by the lottery's premios name and
                                    ' supplies the approximation and terminal prizes carried into
                                    ' every row.
                                    premio = Principal.listPremios.FirstOrDefault(Function(pr) pr.nombre = loteria.premios)
                                    If BunifuCheckbox1.Checked Then
                                        'si esta marcado sera jugada de tripleta
                                        If verificarNumerosJugados(recortado(3), recortado(4)) Then



                                            ' A triplet row puts "1" in the animal id slot and
                                            ' leaves the name empty. The amount is formatted with
                                            ' My.Settings.decimales places, so 1500 with 2
                                            ' decimals becomes "1,500.00" under an en-US culture.
                                            agregarFila(recortado(3), recortado(4), "1", txtNumeroTripleta.Text, "", recortado(0), recortado(2), recortado(1), CDec(txtMonto.Text).ToString("N" & My.Settings.decimales.ToString), "", "(NULL)", premio.premio_aproximacion, premio.premio_terminal)

                                        End If


                                    Else


                                        If Not ani Is Nothing Then
                                            ' A nonzero signo adds one row per checked sign box in
                                            ' ListSignos, passing its Text and Name. If no sign is
                                            ' checked, nothing is added for this draw.
                                            If loteria.signo <> 0 Then


                                                For Each x1 As Control In ListSignos.FlowLayoutPanel1.Controls
                                                    If TypeOf x1 Is CheckBox Then
                                                        Dim c As CheckBox = CType(x1, CheckBox)
                                                        If c.Checked Then

                                                            agregarFila(recortado(3), recortado(4), ani.id.ToString, txtNumero.Text, ani.nombre.ToString, recortado(0), recortado(2), recortado(1), CDec(txtMonto.Text.ToString).ToString("N" & My.Settings.decimales.ToString), c.Text, c.Name, premio.premio_aproximacion, premio.premio_terminal)

                                                        End If
                                                    End If
                                                Next

                                            Else
                                                ' Lotteries without signs get a single row with an
                                                ' empty sign and "(NULL)" as its key.
                                                agregarFila(recortado(3), recortado(4), ani.id.ToString, txtNumero.Text, ani.nombre.ToString, recortado(0), recortado(2), recortado(1), CDec(txtMonto.Text.ToString).ToString("N" & My.Settings.decimales.ToString), "", "(NULL)", premio.premio_aproximacion, premio.premio_terminal)
                                            End If

                                        End If

                                    End If

                                Else


                                    ' A closed draw aborts the whole addition. The draw list is
                                    ' reloaded and the grid cleared, so rows added earlier in this
                                    ' call, and any added before it, are lost.
                                    MsgBox("El Sorteo de las" & recortado(1) & " Ya fue cerrado", MsgBoxStyle.Exclamation, "Mensaje del Sistema")
                                    limpiar()
                                    Principal.cargarSorteos()
                                    BunifuCustomDataGrid1.Rows.Clear()

                                    total()
                                    Exit Sub

                                End If
                            End If
                        End If
                    Next
                Next

                If seleccionado = False Then
                    MsgBox("Debe seleccionar un sorteo", MsgBoxStyle.Exclamation, "Mensaje del Sistema")
                End If

                limpiar()
                total()

            End If


            Con.Close()

        Catch ex As Exception
            MsgBox("Error al agregar animalito" & ex.Message, MsgBoxStyle.Critical, "Mensaje del sistema")
        End Try
    End Sub

    ''' <summary>
    ''' Returns False, after a message, when any comma-separated number is not an animal id of that
    ''' lottery. It also returns False when the same set is already in the grid for that lottery,
    ''' comparing cell 0 with the lottery id and cell 3 with the numbers. Both sides are sorted as
    ''' text before joining, so order does not matter: "3,1,2" and a row holding "2,3,1" both become
    ''' "1,2,3" and count as duplicates.
    ''' </summary>
    Private Function verificarNumerosJugados(loteria As Integer, nombreLot As String) As Boolean
        Dim numbers() As String = txtNumeroTripleta.Text.Split(",")
        Dim comparar As String

        For Each number As String In numbers
            If Not Principal.listAnimalitosActivos.Any(Function(a) (a.loteria_id = loteria And a.id = number)) Then
                MsgBox("Algunos numeros de la jugada no existen en la loteria **" & nombreLot & "**", MsgBoxStyle.Exclamation, "Mensaje de Playlot")
                Return False
            End If
        Next
        Array.Sort(numbers)
        comparar = String.Join(",", numbers)


        For i As Integer = 0 To BunifuCustomDataGrid1.Rows.Count - 1
            numbers = BunifuCustomDataGrid1.Rows(i).Cells(3).Value.ToString.Split(",")
            Array.Sort(numbers)
            Dim temp = String.Join(",", numbers)
            If comparar = temp And CInt(BunifuCustomDataGrid1.Rows(i).Cells(0).Value) = loteria Then
                MsgBox("Combinacion ya agregada!", MsgBoxStyle.Exclamation, "Mensaje de Playlot")
                Return False
            End If

        Next


        Return True
    End Function
    ''' <summary>
    ''' Resets the selected-animal id and returns focus to the box of the active mode. That is the
    ''' triplet box when BunifuCheckbox1 is checked, and the single number box otherwise.
    ''' </summary>
    Private Sub limpiar()
        idAnimalito.Text = "0"


        If BunifuCheckbox1.Checked Then
            txtNumeroTripleta.Text = ""
            txtNumeroTripleta.Focus()
        Else
            txtNumero.Text = ""
            txtNumero.Focus()
        End If



    End Sub
    ''' <summary>
    ''' Sums cell 8 of every grid row as the ticket total and shows the row count; an empty grid
    ''' gives 0 and 0. Each cell must hold text that Convert.ToDecimal can parse.
    ''' </summary>
    Public Sub total()
        Dim tot As Decimal = 0
        Dim nums As Integer = 0

        For i As Integer = 0 To BunifuCustomDataGrid1.Rows.Count - 1
            tot = tot + Convert.ToDecimal(BunifuCustomDataGrid1.Rows(i).Cells(8).Value.ToString)
            nums += 1
        Next

        txtTotal.Text = tot.ToString("N" & My.Settings.decimales.ToString)
        ' Converts to the second currency, for example 100 / 4 = 25. An empty or zero rate is
        ' skipped, and then txtTotal2 keeps its previous text.
        If txtTasa.Text <> "" AndAlso CDec(txtTasa.Text) <> 0 Then

            txtTotal2.Text = (tot / CDec(txtTasa.Text)).ToString("N" & My.Settings.decimales.ToString)
        End If

        lblCantItems.Text = nums.ToString

    End Sub

    ''' <summary>
    ''' limpiar runs again after agregar, so the number box is also reset when the amount was empty
    ''' or agregar hit an error.
    ''' </summary>
    Private Sub BunifuImageButton1_Click(sender As Object, e As EventArgs) Handles BunifuImageButton1.Click
        agregar()
        limpiar()
    End Sub

    Private Sub BunifuImageButton3_Click(sender As Object, e As EventArgs) Handles BunifuImageButton3.Click

        Principal.actualizarHora()
        ' If the server time could not be fetched, nothing is saved and the user is asked to try
        ' printing again.
        If Principal.horaInternet Then
            For i As Integer = 0 To BunifuCustomDataGrid1.Rows.Count - 1
                'comparasion de la hora ultimo chequeo del sorteo en la tabla con la hora del servidor
                ' As in agregar, a draw counts as closed from its own minute on.
                If Convert.ToDateTime(BunifuCustomDataGrid1.Rows(i).Cells(6).Value).ToString("HH:mm") <= Convert.ToDateTime(Principal.hora.Text).ToString("HH:mm") Then
                    ' The first row whose draw has closed stops printing. Unlike in agregar, the
                    ' grid is left as it is.
                    MsgBox("El sorteo " & BunifuCustomDataGrid1.Rows(i).Cells(5).Value.ToString & " ya fue Cerrado", MsgBoxStyle.Exclamation, "Mensaje del Sistema")
                    limpiar()
                    cargarSorteos()

                    Exit Sub
                End If
            Next
            generarSerial()
        Else

            MsgBox("No se pudo obtener la hora del servidor, por favor asegurese que el internet este funcionando correctamente e intente de nuevo imprimir el ticket, si el problema persiste cierre y vueva abrir la ventana principal del sistema", MsgBoxStyle.Exclamation, "Mensaje del Servidor")
        End If

    End Sub
    ''' <summary>
    ''' Takes four random bytes and masks off the sign bit, giving a value from 0 to 2147483647;
    ''' bytes that read as -1 become 2147483647. Only a positive serial leads to guardar, after
    ''' which the sign boxes and the amount are cleared for the next ticket. A zero serial shows an
    ''' error and saves nothing.
    ''' </summary>
    Private Sub generarSerial()
        serial = 0
        Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
            Dim bytes(3) As Byte
            rng.GetBytes(bytes)
            serial = BitConverter.ToInt32(bytes, 0) And Integer.MaxValue
        End Using

        If (serial > 0) Then
            guardar()
            ListSignos.FlowLayoutPanel1.Controls.Clear()
            txtMonto.Text = ""
        Else
            MsgBox("No se genero el serial, por favor intente de Nuevo", MsgBoxStyle.Critical, "Mensaje del Sistema")
        End If
    End Sub
End Class
