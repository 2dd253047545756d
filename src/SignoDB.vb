Imports Newtonsoft.Json

''' <summary>
''' Plain data holder with one id and one name, without logic or checks.
''' </summary>
Public Class SignoDB
    Property id As Integer
    Property nombre As String
End Class
