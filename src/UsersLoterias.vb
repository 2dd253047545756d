Imports MySql.Data.MySqlClient

''' <summary>
''' Links users_id to loterias_id; users_id is a String here, unlike loterias_id.
''' </summary>
Public Class UsersLoterias
    Property id As Integer
    Property loterias_id As Integer
    Property users_id As String
End Class
