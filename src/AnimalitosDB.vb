Public Class AnimalitosDB
    ''' <summary>
    ''' The number as the seller types it ("05", "123"), not the row id.
    ''' </summary>
    Property id As String
    Property loteria_id As Integer
    Property nombre As String
End Class
