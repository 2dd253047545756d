Imports Newtonsoft.Json

Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    Private Sub BunifuCheckbox1_OnChange(sender As Object, e As EventArgs) Handles BunifuCheckbox1.OnChange


        If Not BunifuCheckbox1.Checked Then
            MsgBox("No puede desactivar el modo tripleta", MsgBoxStyle.Exclamation, "Mensaje del Sistemas")
            ' Setting Checked back raises OnChange again, but Checked is then True, so no second
            ' message appears.
            BunifuCheckbox1.Checked = True

        End If


    End Sub

    Private Sub txtNumeroTripleta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumeroTripleta.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            validarNumeros()
        End If

        If e.KeyChar = "+"c Then
            generarSerial()
            txtNumeroTripleta.Focus()
            ' Marks the key handled so the "+" is not typed into the number box.
            e.Handled = True
        End If

    End Sub

    Private Sub validarNumeros()

        ' Empty text or a leading, trailing or doubled comma gives an empty part, which fails the
        ' check below, as do a count of parts other than three and a part that is not all digits.
        Dim arr As String() = txtNumeroTripleta.Text.Split(",")

        For Each letraNumero In arr

            If letraNumero = "" Or arr.Length <> 3 Or Not letraNumero.All(AddressOf Char.IsDigit) Then

                MsgBox("El formato es incorrecto, debe contener 3 numeros" & vbCrLf & "Ejemplo: '00,01,02' ", MsgBoxStyle.Exclamation)
                txtNumeroTripleta.Focus()

                Exit Sub
            End If

            ' Parts are compared as exact text, so "1" and "01" count as different numbers.
            Dim valores = arr.GroupBy(Function(x) x)

            Dim numerosRepetidos = From g In valores
                                   Where g.Count > 1
                                   Select g.Key

            If numerosRepetidos.Any Then

                MsgBox("Hay valores repetidos en los numeros seleccionados", MsgBoxStyle.Exclamation)
                Exit Sub

            End If

        Next

        ' Only reached with three parts of digits that do not repeat.
        txtMonto.Focus()

    End Sub

    Private Sub txtNumeroTripleta_Leave(sender As Object, e As EventArgs) Handles txtNumeroTripleta.Leave

    End Sub

    ' Mono gives a clicked MaskedTextBox no focus once a dialog has been closed.
    Private Sub txtNumeroTripleta_MouseDown(sender As Object, e As MouseEventArgs) Handles txtNumeroTripleta.MouseDown
        txtNumeroTripleta.Focus()
    End Sub
End Class
