Imports Newtonsoft.Json
Imports MySql.Data.MySqlClient

''' <summary>
''' Ticket record with Decimal total and tasa; serial is an Integer here while UsersDB keeps serial
''' as a String.
''' </summary>
Public Class TicketsDB
    Property id As Integer
    Property numero As Integer
    Property estatus As Integer
    Property users_id As Integer
    Property total As Decimal
    Property pagado As Integer
    Property serial As Integer
    Property dolar As Integer
    Property tasa As Decimal
    Property tripleta As Integer
    Property created_at As Date
    Property updated_at As Date
End Class
