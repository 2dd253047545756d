' Code-behind for a sales form where the user keys a number and an amount and the pair is added to
' a grid of plays. On load it fetches the exchange rate and configuration from ApiService and
' resets the grid and totals. Keyboard handlers drive the flow: Enter in txtNumero validates the
' number and moves to txtMonto, and Enter there calls agregar and limpiar and returns focus to
' txtNumero. agregarFila either merges an amount into a matching grid row or appends a new one,
' keeping a local-currency column and a converted column consistent through txtTasa. The '+' key
' in either box calls generarSerial.
Imports System.Runtime.InteropServices.ComTypes
Imports System.Security.Cryptography
Imports Bunifu
Imports Newtonsoft.Json
Imports Bunifu.Framework.UI
Imports Bunifu.Framework.Lib
Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    Private Sub ventas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' The rate is looked up for login.idUserAdmin and its "monto" goes into txtTasa, which
            ' agregarFila later divides or multiplies by, so a failed call here leaves no usable
            ' rate.
            Dim tasa = ApiService.getTasa(login.idUserAdmin)
            txtTasa.Text = tasa("monto")
            Dim cn = ApiService.getConfiguracion()
            ' The configuration's "msg" and "imagen" values are stored as integers on configura,
            ' and CInt throws if either is not numeric, which lands in the Catch below.
            configura.msg = CInt(cn("msg"))
            configura.imagen = CInt(cn("imagen"))
            ' Starting from an empty grid and zero totals means every row comes from agregarFila
            ' during this session.
            BunifuCustomDataGrid1.Rows.Clear()
            txtMonto.Text = ""
            txtNumero.Text = ""

            txtTotal.Text = "0"
            txtTotal2.Text = "0"


            BunifuCustomLabel7.Text = My.Settings.moneda.ToString()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
        End Try

    End Sub

    Sub cargarSorteos()
        ' Delegates to the Principal form's own cargarSorteos.
        Principal.cargarSorteos()
    End Sub

    Private Sub label_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub check_Click(sender As Object, e As EventArgs)

    End Sub

    Sub cargarAnimalitos()


    End Sub


    Private Sub btn_Click(sender As Object, e As EventArgs)
        ' The button's selected state is kept only in its Normalcolor, so DarkCyan means one state
        ' and Gray the other, and each click flips between them.
        Dim boton = DirectCast(sender, Bunifu.Framework.UI.BunifuFlatButton)

        If boton.Normalcolor = Color.DarkCyan Then
            boton.Normalcolor = Color.Gray
            boton.OnHovercolor = Color.SteelBlue
            boton.Activecolor = Color.SteelBlue
        Else
            boton.Normalcolor = Color.DarkCyan
            boton.OnHovercolor = Color.MediumTurquoise
            boton.Activecolor = Color.MediumTurquoise
        End If
        ' Focus goes back to the amount box so the user can keep typing after toggling a button.
        txtMonto.Focus()
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub
    Private Sub txtNumero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Plain mode, with BunifuCheckbox1 unchecked, accepts a single numeric value; a
            ' one-character entry is left-padded, so "5" becomes "05" while "0" is left as is.
            If txtNumero.Text <> "" And IsNumeric(txtNumero.Text) And BunifuCheckbox1.Checked = False Then

                If txtNumero.Text.Length < 2 Then
                    If txtNumero.Text <> "0" And txtNumero.Text <> "00" Then
                        txtNumero.Text = "0" + txtNumero.Text
                    End If

                End If


                txtMonto.Focus()

            ElseIf BunifuCheckbox1.Checked = True Then
                ' Combined mode requires exactly 8 characters, the length of three two-digit
                ' numbers joined by commas such as "01,02,03"; only the length is checked here.
                If Len(txtNumero.Text) = 8 Then


                    txtMonto.Focus()
                Else

                    MsgBox("El formato es invalido, debe contener 3 numeros separados por coma," & vbNewLine & " Ejemplo: '01,02,03' ")
                    txtNumero.Focus()
                End If
            End If
        End If

        ' '+' triggers generarSerial, and Handled keeps it out of the box.
        If e.KeyChar = "+"c Then
            generarSerial()
            txtNumero.Focus()
            e.Handled = True
        End If

    End Sub

    Private Sub txtNumero_KeyUp(sender As Object, e As KeyEventArgs) Handles txtNumero.KeyUp
        If BunifuCheckbox1.Checked = False Then
            ' Validation happens on every key release in plain mode, so any non-numeric character
            ' clears the whole box at once rather than on Enter.
            If IsNumeric(txtNumero.Text) = False And txtNumero.Text <> "" Then
                MsgBox("Debe colocar solo numeros", MsgBoxStyle.Exclamation, "Mensaje del Sistema")
                txtNumero.Text = ""

            End If

        End If


    End Sub

    Private Sub txtNumero_TextChanged(sender As Object, e As EventArgs)
        ' Obtiene el TextBox que generó el evento
        Dim textBox As TextBox = DirectCast(sender, TextBox)

        ' Formatea el texto
        Dim textoFormateado As String = FormatearTexto(textBox.Text)

        ' Actualiza el texto del TextBox solo si es necesario
        If textBox.Text <> textoFormateado Then
            ' Writing Text fires TextChanged again, but the second pass finds the text already
            ' formatted and stops, and moving SelectionStart to the end keeps the caret after the
            ' last digit.
            textBox.Text = textoFormateado
            textBox.SelectionStart = textBox.Text.Length
        End If
    End Sub
    ''' <summary>
    ''' Normalises text to exactly three two-digit values. Pieces that do not parse are dropped,
    ''' missing slots become "00" and extras are cut, so "1,23,5,7" gives "01,23,05", "7" gives
    ''' "07,00,00" and "a,3" gives "03,00,00".
    ''' </summary>
    Private Function FormatearTexto(texto As String) As String
        ' Divide el texto en números separados por comas
        Dim numeros As String() = texto.Split(","c)

        ' Crea una lista para almacenar los números formateados
        Dim numerosFormateados As New List(Of String)()

        ' Formatea los números y los agrega a la lista
        For Each numero As String In numeros
            Dim num As Integer

            ' Intenta analizar el número y agrega el número formateado a la lista
            If Integer.TryParse(numero, num) Then
                numerosFormateados.Add(num.ToString("D2"))
            End If
        Next

        ' Agrega ceros si la lista tiene menos de 3 números
        While numerosFormateados.Count < 3
            numerosFormateados.Add("00")
        End While

        ' Recorta la lista para mantener solo los 3 primeros números
        If numerosFormateados.Count > 3 Then
            numerosFormateados = numerosFormateados.Take(3).ToList()
        End If

        ' Une los números formateados con comas
        Return String.Join(",", numerosFormateados)
    End Function
    Private Sub txtMonto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMonto.KeyPress

        ' While sw is False, the first non-Enter key clears txtMonto and sets sw, so typing
        ' replaces whatever amount was shown instead of appending to it.
        If sw = False And e.KeyChar <> ChrW(Keys.Enter) Then
            txtMonto.Text = ""
            sw = True

        End If


        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Only a non-empty numeric amount is added; anything else just clears the box and
            ' leaves focus where it is.
            If txtMonto.Text <> "" And IsNumeric(txtMonto.Text) = True Then


                agregar()
                limpiar()
                txtNumero.Text = ""
                txtNumero.Focus()
            Else
                txtMonto.Text = ""
            End If

        End If

        ' As in txtNumero, '+' calls generarSerial and Handled keeps the character out of the
        ' amount box.
        If e.KeyChar = "+"c Then
            generarSerial()
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Grid columns are 0 idloteria, 1 loteria, 2 id, 3 numero, 4 nombre, 5 idSorteo, 6 horaCierre,
    ''' 7 sorteo, 8 local amount, 9 converted amount, 10 signo, 11 idsigno, 12 aproximacion and 13
    ''' terminal. A matching row has its amounts increased and its other cells overwritten; when no
    ''' row matches, a new row is appended.
    ''' </summary>
    Sub agregarFila(ByVal idloteria As Integer, ByVal loteria As String, ByVal id As Integer, ByVal numero As String, nombre As String,
                    ByVal idSorteo As Integer, horaCierre As String,
                   ByVal sorteo As String, ByVal monto As String, signo As String, idsigno As String, aproximacion As String, terminal As String)
        Try
            ' This local sw records whether any row matched; it hides the form-level sw used by
            ' txtMonto_KeyPress.
            Dim sw As Boolean = False
            If BunifuCustomDataGrid1.Rows.Count > 0 Then

                For x = 0 To BunifuCustomDataGrid1.Rows.Count - 1
                    ' In plain mode, a row matches on id, sorteo and idsigno. The loop does not
                    ' exit on a match, so every matching row receives the amount.
                    If CDec(BunifuCustomDataGrid1.Rows(x).Cells(2).Value) = id And BunifuCustomDataGrid1.Rows(x).Cells(7).Value.ToString = sorteo And BunifuCustomDataGrid1.Rows(x).Cells(11).Value = idsigno And BunifuCheckbox1.Checked = False Then
                        sw = True

                        BunifuCustomDataGrid1.Rows.Item(x).Cells(0).Value = idloteria
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(1).Value = loteria
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(2).Value = id
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(3).Value = numero
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(4).Value = nombre
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(5).Value = idSorteo
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(6).Value = horaCierre
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(7).Value = sorteo
                        Dim mon As Decimal
                        Dim dol As Decimal
                        ' BunifuCheckbox3 means monto is in the converted currency. With a rate of
                        ' 36 and monto 2, column 8 grows by 72 and column 9 by 2; unchecked, monto
                        ' 72 adds 72 to column 8 and 72/36 = 2 to column 9.
                        If BunifuCheckbox3.Checked Then
                            mon = CDec(BunifuCustomDataGrid1.Rows.Item(x).Cells(8).Value) + (CDec(monto) * CDec(txtTasa.Text))

                            dol = CDec(BunifuCustomDataGrid1.Rows.Item(x).Cells(9).Value) + (CDec(monto))
                        Else
                            mon = CDec(BunifuCustomDataGrid1.Rows.Item(x).Cells(8).Value) + (CDec(monto))
                            dol = CDec(BunifuCustomDataGrid1.Rows.Item(x).Cells(9).Value) + (CDec(monto) / CDec(txtTasa.Text))
                        End If

                        ' Amounts are stored as "N" strings with My.Settings.decimales places, and
                        ' the next merge reads them back through CDec.
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(8).Value = mon.ToString("N" & My.Settings.decimales.ToString())
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(9).Value = dol.ToString("N" & My.Settings.decimales.ToString())
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(10).Value = signo
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(11).Value = idsigno


                    ElseIf BunifuCheckbox1.Checked And BunifuCustomDataGrid1.Rows.Item(x).Cells(0).Value = idloteria And BunifuCustomDataGrid1.Rows.Item(x).Cells(3).Value = numero And BunifuCustomDataGrid1.Rows.Item(x).Cells(7).Value.ToString = sorteo Then
                        sw = True

                        BunifuCustomDataGrid1.Rows.Item(x).Cells(0).Value = idloteria
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(1).Value = loteria
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(2).Value = id
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(3).Value = numero
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(4).Value = nombre
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(5).Value = idSorteo
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(6).Value = horaCierre
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(7).Value = sorteo


                        Dim mon As Decimal
                        Dim dol As Decimal
                        If BunifuCheckbox3.Checked Then
                            mon = CDec(BunifuCustomDataGrid1.Rows.Item(x).Cells(8).Value) + (CDec(monto) * CDec(txtTasa.Text))

                            dol = CDec(BunifuCustomDataGrid1.Rows.Item(x).Cells(9).Value) + (CDec(monto))
                        Else
                            mon = CDec(BunifuCustomDataGrid1.Rows.Item(x).Cells(8).Value) + (CDec(monto))
                            dol = CDec(BunifuCustomDataGrid1.Rows.Item(x).Cells(9).Value) + (CDec(monto) / CDec(txtTasa.Text))
                        End If

                        BunifuCustomDataGrid1.Rows.Item(x).Cells(8).Value = mon.ToString("N" & My.Settings.decimales.ToString())
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(9).Value = dol.ToString("N" & My.Settings.decimales.ToString())
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(10).Value = signo
                        BunifuCustomDataGrid1.Rows.Item(x).Cells(11).Value = idsigno

                    End If

                Next

                ' On a new row, the column that receives monto keeps the raw text as typed, and
                ' only the computed column is formatted with "N".
                If sw = False Then
                    If BunifuCheckbox3.Checked Then


                        BunifuCustomDataGrid1.Rows.Add(idloteria, loteria, id, numero, nombre, idSorteo, horaCierre, sorteo, (CDbl(monto) * (CDec(txtTasa.Text))).ToString("N" & My.Settings.decimales.ToString()), monto, signo, idsigno, aproximacion, terminal)

                    Else
                        BunifuCustomDataGrid1.Rows.Add(idloteria, loteria, id, numero, nombre, idSorteo, horaCierre, sorteo, monto, (CDbl(monto) / (CDec(txtTasa.Text))).ToString("N" & My.Settings.decimales.ToString()), signo, idsigno, aproximacion, terminal)

                    End If


                End If
            Else
                ' An empty grid skips the matching loop and always appends, using the same
                ' conversion rule as above.
                If BunifuCheckbox3.Checked Then


                    BunifuCustomDataGrid1.Rows.Add(idloteria, loteria, id, numero, nombre, idSorteo, horaCierre, sorteo, (CDbl(monto) * (CDec(txtTasa.Text))).ToString("N" & My.Settings.decimales.ToString()), monto, signo, idsigno, aproximacion, terminal)

                Else
                    BunifuCustomDataGrid1.Rows.Add(idloteria, loteria, id, numero, nombre, idSorteo, horaCierre, sorteo, monto, (CDbl(monto) / (CDec(txtTasa.Text))).ToString("N" & My.Settings.decimales.ToString()), signo, idsigno, aproximacion, terminal)

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Mensaje del Sistema")
            ' Any error, for example a non-numeric txtTasa or a zero rate in the division, is
            ' shown to the user, and the shared Conexion.Con is closed if it is still open.
            If Conexion.Con.State = ConnectionState.Open Then
                Conexion.Con.Close()
            End If
        End Try
    End Sub
End Class
