' A stand-in for a connection to Microsoft SQL Server, handed on to a SQLite file.
' "Data Source=<name>.db": a relative file lies in the program's own folder, as SQL Server's
' |DataDirectory|. A file that doesn't exist yet is made by running the script <name>.sql beside
' it, whose statements end with ";". A statement "CREATE PROCEDURE <name> AS <statement>" is not
' run but stored in the table __Procedury, since SQLite has no procedures; EXEC runs it.

Public NotInheritable Class SqlServerConnection
    Inherits DbConnection

    Private ReadOnly sqlite As New SqliteConnection
    Private mConnectionString As String = ""
    Private plik As String = ""

    Friend ReadOnly Property Polaczenie As SqliteConnection
        Get
            Return sqlite
        End Get
    End Property

    Public Overrides Property ConnectionString As String
        Get
            Return mConnectionString
        End Get
        Set(value As String)
            mConnectionString = value
            Dim opis As New DbConnectionStringBuilder With {.ConnectionString = value}
            plik = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, CStr(opis("Data Source")))
            sqlite.ConnectionString = "Data Source=" & plik
        End Set
    End Property

    Public Overrides Sub Open()
        Dim nowaBaza = Not File.Exists(plik)
        sqlite.Open()
        If nowaBaza Then
            UtworzBaze(Path.ChangeExtension(plik, ".sql"))
        End If
    End Sub

    Private Sub UtworzBaze(skrypt As String)
        Wykonaj("CREATE TABLE __Procedury (Nazwa TEXT PRIMARY KEY, Tresc TEXT NOT NULL)")
        For Each polecenie In File.ReadAllText(skrypt).Split(";"c)
            Dim procedura = Regex.Match(polecenie, "^\s*CREATE\s+PROCEDURE\s+(\w+)\s+AS\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If procedura.Success Then
                Wykonaj("INSERT INTO __Procedury (Nazwa, Tresc) VALUES (@p0, @p1)", procedura.Groups(1).Value, procedura.Groups(2).Value.Trim())
            ElseIf polecenie.Trim() <> "" Then
                Wykonaj(polecenie)
            End If
        Next
    End Sub

    Private Sub Wykonaj(tekst As String, ParamArray wartosci() As Object)
        Using polecenie As New SqliteCommand(tekst, sqlite)
            For i = 0 To wartosci.Length - 1
                polecenie.Parameters.AddWithValue("@p" & i, wartosci(i))
            Next
            polecenie.ExecuteNonQuery()
        End Using
    End Sub

    Public Overrides Sub Close()
        sqlite.Close()
    End Sub

    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return sqlite.State
        End Get
    End Property

    Public Overrides ReadOnly Property Database As String
        Get
            Return Path.GetFileNameWithoutExtension(plik)
        End Get
    End Property

    Public Overrides ReadOnly Property DataSource As String
        Get
            Return plik
        End Get
    End Property

    ' LINQ to SQL reads the version to choose its dialect: that of SQL Server 2008.
    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return "10.00.0000"
        End Get
    End Property

    Public Overrides Sub ChangeDatabase(databaseName As String)
        Throw New NotSupportedException()
    End Sub

    Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
        Return sqlite.BeginTransaction(isolationLevel)
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New SqlServerCommand With {.Connection = Me}
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            sqlite.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
