''' <summary>
''' Holds a prize name with its aproximacion and terminal values, which ventas finds by matching the
''' name against LoteriasDB.premios.
''' </summary>
Public Class PremiosDB
    Property nombre As String
    Property premio_aproximacion As Integer
    Property premio_terminal As Integer
End Class
