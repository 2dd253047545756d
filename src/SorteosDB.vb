Imports Newtonsoft.Json

''' <summary>
''' Draw record; loterias_id holds the id of its lottery, and no value is validated here.
''' </summary>
Public Class SorteosDB
    Property id As Integer
    Property sorteo As String
    Property mostrar As String
    Property loterias_id As Integer
    Property estatus As Integer
    Property created_at As Date
    Property updated_at As Date
End Class
