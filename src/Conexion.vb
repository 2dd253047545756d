Imports MySql.Data.MySqlClient

''' <summary>
''' One MySQL connection, built from the conexion setting and shared by the whole program through
''' this module.
''' </summary>
Module Conexion
    Public Con As New MySqlConnection(My.Settings.conexion)
End Module
