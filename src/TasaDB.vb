Imports Newtonsoft.Json
Imports MySql.Data.MySqlClient

''' <summary>
''' Rate record holding a Decimal monto and the users_id it belongs to.
''' </summary>
Public Class TasaDB
    Property id As Integer
    Property monto As Decimal
    Property users_id As Integer
    Property created_at As Date
    Property updated_at As Date
End Class
