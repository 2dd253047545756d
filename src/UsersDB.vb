Imports Newtonsoft.Json
Imports MySql.Data.MySqlClient

''' <summary>
''' User record; password and remember_token are held exactly as assigned, with no hashing or checks
''' in this class.
''' </summary>
Public Class UsersDB
    Property id As Integer
    Property name As String
    Property email As String
    Property password As String
    Property perfil_id As Integer
    Property estatus As Integer
    Property reportes As Integer
    Property remember_token As String
    Property created_at As Date
    Property updated_at As Date
    Property users_id As Integer
    Property serial As String
End Class
