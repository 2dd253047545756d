''' <summary>
''' Holds two integer values, msg and imagen, with no behaviour of its own.
''' </summary>
Public Class ConfiguracionDB
    Property msg As Integer
    Property imagen As Integer
End Class
