' Stand-in for the InTheHand ADOCE .NET library of Windows CE: a Connection opens the database
' file that the forms name, here a SQLite file through Mono.Data.Sqlite.
Imports Mono.Data.Sqlite

Public Class Connection

    Friend Database As SqliteConnection
    ''' <summary>
    ''' The commands of the recordsets opened on this connection: SQLite keeps the file open until
    ''' they are disposed, so Close disposes them first.
    ''' </summary>
    Friend Commands As New List(Of IDisposable)

    ''' <summary>
    ''' Opens the file at path: a plain path as on the device, or the unescaped file: URI that
    ''' Assembly CodeBase gives under Mono, either with a backslash before the file name. A
    ''' missing file fails rather than being created.
    ''' </summary>
    Public Sub Open(ByVal path As String)
        If path.StartsWith("file:") Then path = path.Substring("file:".Length)
        Dim settings As New SqliteConnectionStringBuilder
        settings.DataSource = path.Replace("\", "/")
        settings.FailIfMissing = True
        Database = New SqliteConnection(settings.ConnectionString)
        Database.Open()
    End Sub

    Public Sub Close()
        For Each command As IDisposable In Commands
            command.Dispose()
        Next
        Database.Close()
    End Sub

End Class
