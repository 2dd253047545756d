Imports MySql.Data.MySqlClient

Public Class ClaveEspecial
    ''' <summary>
    ''' Set True only after a matching key is found; cleared on load and at the start of each
    ''' attempt, so after the form closes it tells the caller whether a valid key was entered.
    ''' </summary>
    Public enc As Boolean
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            If TextBox1.Text <> "" Then
                Try
                    ' Closed first so the Open below does not fail on a connection left open
                    ' elsewhere.
                    If Con.State() = ConnectionState.Open Then Con.Close()
                    enc = False
                    Dim da As MySqlDataAdapter
                    Dim ds As DataSet
                    Dim SQL As String

                    ' MySQL hashes the typed text with SHA1 before comparing, so the table holds
                    ' hashes; any returned row counts as a valid key.
                    SQL = "SELECT * FROM clave_especial where clave=sha1(@clave)"
                    ds = New DataSet
                    da = New MySqlDataAdapter(SQL, Con)
                    da.SelectCommand.Parameters.AddWithValue("@clave", TextBox1.Text)
                    Con.Open()
                    da.Fill(ds)
                    Con.Close()

                    If ds.Tables(0).Rows.Count > 0 Then
                        enc = True
                        Close()
                    Else
                        MsgBox("Clave Invalida!", vbCritical, "Mensaje del sistema")

                    End If
                Catch ex As MySqlException
                    ' On any error a message is shown and enc stays False.
                    MsgBox("Error MYSQL: " & ex.Message, vbCritical, "Mensaje del Sistema")
                Catch ex2 As Exception
                    MsgBox("Error del Sistema: " & ex2.Message, vbCritical, "Mensaje del Sistema")
                End Try
            End If
        End If
    End Sub

    Private Sub ClaveEspecial_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = ""
        enc = False
        TextBox1.Focus()
    End Sub

    Private Sub BunifuImageButton2_Click(sender As Object, e As EventArgs) Handles BunifuImageButton2.Click
        Close()
    End Sub
End Class
