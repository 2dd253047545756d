''' <summary>
''' Holds the encabezado and three mensaje texts that Principal fills from getParametros.
''' </summary>
Public Class ParametrosDB
    Property encabezado As String
    Property mensaje1 As String
    Property mensaje2 As String
    Property mensaje3 As String
End Class
