Public Class LoteriasDB
    Property id As Integer
    Property nombre As String
    Property premios As String
    Property signo As Integer
    Property triple As Integer

    ''' <summary>
    ''' Every lottery of the backend, by id and name, for the lists of Animalitos and Sorteos.
    ''' </summary>
    Public Shared Function todas() As List(Of LoteriasDB)
        Dim lista As New List(Of LoteriasDB)
        For Each l In ApiService.getLoterias()
            Dim loteria As New LoteriasDB
            loteria.id = l("id")
            loteria.nombre = l("nombre")
            lista.Add(loteria)
        Next
        Return lista
    End Function
End Class
