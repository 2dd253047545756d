''' <summary>
''' Holds one ticket line: lottery, animalito, draw and sign ids, the numeros text, the amount, its
''' status, and the aproximacion and terminal values.
''' </summary>
Public Class DetalleTicketsDB
    Property loterias_id As Integer
    Property animalitos_id As Integer
    Property numeros As String
    Property sorteos_id As Integer
    Property monto As Decimal
    Property estatus As Integer
    Property signo_id As Integer
    Property aproximacion As Integer
    Property terminal As Integer
End Class
