Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' The local database is created on the program's first run.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim baseLocal As New ServerSqlite
            baseLocal.createDataBase()
        End Sub
    End Class
End Namespace
