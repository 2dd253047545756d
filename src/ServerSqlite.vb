' Creates the application's SQLite database file in the user's Personal folder and builds its
' eleven-table schema the first time it runs. The path fields combine into a public connection
' string, so other code can open the same file. createDataBase asks duplicateDataBase whether the
' file exists and runs the single CREATE TABLE script only when it does not; otherwise the call
' does nothing.
Imports System.IO
Imports System.Data.SQLite

Public Class ServerSqlite
    ''' <summary>
    ''' VB runs field initializers in declaration order, so location and fileName must stay above
    ''' fullPath, and fullPath above connectionString; moved below them, they would still be Nothing
    ''' when read.
    ''' </summary>
    Private location As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    Private fileName As String = "Playlot.db"
    Private fullPath As String = Path.Combine(location, fileName)
    ''' <summary>
    ''' Yields "Data Source = " followed by the full path, e.g. the Personal folder joined with
    ''' Playlot.db. The field is public and can be changed by callers, but createDataBase's
    ''' existence check still uses fullPath.
    ''' </summary>
    Public connectionString As String = String.Format("Data Source = {0}", fullPath)

    Public Sub createDataBase()
        ' Any file already at fullPath, whatever its contents, counts as an existing database, so
        ' the schema script never runs a second time.
        If Not duplicateDataBase(fullPath) Then
            ' One string holds eleven semicolon-separated CREATE TABLE statements that run in
            ' order through a single ExecuteNonQuery. Columns ending in _id carry no REFERENCES
            ' clause, so SQLite enforces no link between tables. Note that users.perfil_id is TEXT
            ' while perfil.id is INTEGER.
            Dim query = "
                CREATE TABLE `animalitos` (
	                `id`	INTEGER NOT NULL PRIMARY KEY AUTOINCREMENT,
	                `loterias_id` INTEGER NOT NULL,
	                `numero` TEXT NOT NULL,
	                `nombre` TEXT NOT NULL,
	                `imagen` TEXT,
	                `color` TEXT,
	                `created_at` TEXT,
	                `updated_at` TEXT
                );

                CREATE TABLE `clave_especial` (
	                `id` INTEGER NOT NULL PRIMARY KEY AUTOINCREMENT,
	                `clave` TEXT
                );

                CREATE TABLE `configuracion` (
	                `id` INTEGER NOT NULL PRIMARY KEY AUTOINCREMENT,
	                `msg` INTEGER NOT NULL,
	                `imagen` INTEGER NOT NULL
                );

                CREATE TABLE `detalle_ticket` (
	                `id` INTEGER NOT NULL PRIMARY KEY AUTOINCREMENT,
	                `loterias_id` INTEGER NOT NULL,
	                `animalitos_id` INTEGER NOT NULL,
	                `tickets_id` INTEGER NOT NULL,
	                `sorteos_id` INTEGER NOT NULL,
	                `monto` REAL NOT NULL,
	                `estatus` INTEGER NOT NULL,
	                `created_at` TEXT,
	                `updated_at` TEXT
                );

                CREATE TABLE `loterias` (
	                `id`	INTEGER NOT NULL PRIMARY KEY AUTOINCREMENT,
	                `nombre`	TEXT NOT NULL,
	                `estatus`	INTEGER NOT NULL,
	                `created_at`	TEXT,
	                `updated_at`	TEXT
                );

                CREATE TABLE `parametros` (
	                `id`	INTEGER NOT NULL PRIMARY KEY AUTOINCREMENT,
	                `loterias_id`	INTEGER,
	                `comision`	REAL,
	                `premio`	REAL,
	                `monto_limite`	REAL,
	                `impresora`	TEXT,
	                `encabezado`	TEXT,
	                `mensaje1`	TEXT,
	                `mensaje2`	TEXT,
	                `mensaje3`	TEXT,
	                `created_at`	TEXT,
	                `updated_at`	TEXT
                );

                CREATE TABLE `perfil` (
	                `id`	INTEGER NOT NULL PRIMARY KEY AUTOINCREMENT,
	                `nombre`	TEXT NOT NULL
                );

                CREATE TABLE `resultados` (
	                `id`	INTEGER NOT NULL PRIMARY KEY AUTOINCREMENT,
	                `loterias_id`	INTEGER NOT NULL,
	                `animalitos_id`	INTEGER NOT NULL,
	                `sorteos_id`	INTEGER NOT NULL,
	                `fecha`	TEXT NOT NULL,
	                `created_at`	TEXT,
	                `updated_at`	TEXT
                );

                CREATE TABLE `sorteos` (
	                `id`	INTEGER NOT NULL PRIMARY KEY AUTOINCREMENT,
	                `sorteo`	TEXT NOT NULL,
	                `mostrar`	TEXT NOT NULL,
	                `loterias_id`	INTEGER NOT NULL,
	                `estatus`	INTEGER NOT NULL,
	                `created_at`	TEXT,
	                `updated_at`	TEXT
                );

                CREATE TABLE `tickets` (
	                `id`	INTEGER NOT NULL PRIMARY KEY AUTOINCREMENT,
	                `numero`	INTEGER NOT NULL,
	                `estatus`	INTEGER NOT NULL,
	                `users_id`	INTEGER NOT NULL,
	                `total`	REAL NOT NULL,
	                `pagado`	INTEGER NOT NULL,
	                `serial`	INTEGER NOT NULL,
	                `created_at`	TEXT,
	                `updated_at`	TEXT
                );

                CREATE TABLE `users` (
	                `id`	INTEGER NOT NULL PRIMARY KEY AUTOINCREMENT,
	                `name`	TEXT NOT NULL,
	                `email`	TEXT NOT NULL,
	                `password`	TEXT NOT NULL,
	                `perfil_id`	TEXT NOT NULL,
	                `estatus`	INTEGER,
	                `reportes`	INTEGER,
	                `remember_token`	TEXT,
	                `created_at`	TEXT,
	                `updated_at`	TEXT
                );
"
            ' Opening a connection to a missing file makes SQLite create it, so the file exists
            ' from here on and later calls skip creation. If the script throws, the exception
            ' propagates and Using still closes the connection.
            Using conn As New SQLiteConnection(connectionString)
                Dim command As New SQLiteCommand(query, conn)
                conn.Open()
                command.ExecuteNonQuery()

            End Using

        End If
    End Sub

    ''' <summary>
    ''' Returns File.Exists directly. File.Exists gives False rather than throwing for a null or
    ''' empty path, or when the caller lacks permission to see the file.
    ''' </summary>
    Private Function duplicateDataBase(filePath As String) As Boolean
        If File.Exists(filePath) Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
