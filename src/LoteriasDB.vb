Public Class LoteriasDB
    Property id As Integer
    Property nombre As String
    Property premios As String
    Property signo As Integer
    Property triple As Integer
End Class
