' A stand-in for a SQL Server command, handed on to SQLite. The T-SQL that LINQ to SQL writes for
' part 003's queries is turned into SQLite's dialect first:
'   [dbo].[Tabela]                    -> [Tabela]
'   SELECT TOP (n) ...                -> SELECT ... LIMIT n   (only at the start of the statement)
'   CONVERT(NVarChar[(MAX)],x)        -> CAST(x AS TEXT)
'   a + b                             -> a || b               (strings only: + of numbers is not handled)
'   EXEC @RETURN_VALUE = [Nazwa]      -> the statement stored for procedure Nazwa; the return value is 0
' Nothing else is translated.

Public NotInheritable Class SqlServerCommand
    Inherits DbCommand

    Private ReadOnly mParameters As New SqlServerParameterCollection

    Public Overrides Property CommandText As String = ""
    Public Overrides Property CommandTimeout As Integer = 30
    Public Overrides Property CommandType As CommandType = CommandType.Text
    Public Overrides Property DesignTimeVisible As Boolean
    Public Overrides Property UpdatedRowSource As UpdateRowSource
    Protected Overrides Property DbConnection As DbConnection
    Protected Overrides Property DbTransaction As DbTransaction

    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return mParameters
        End Get
    End Property

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return New SqlServerParameter
    End Function

    Public Overrides Sub Prepare()
    End Sub

    Public Overrides Sub Cancel()
    End Sub

    Public Overrides Function ExecuteNonQuery() As Integer
        Return PolecenieSQLite().ExecuteNonQuery()
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Return PolecenieSQLite().ExecuteScalar()
    End Function

    Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
        Return PolecenieSQLite().ExecuteReader(behavior)
    End Function

    ' Builds the SQLite command: the statement in SQLite's dialect and the input parameters by name.
    Private Function PolecenieSQLite() As SqliteCommand
        Dim polaczenie = DirectCast(DbConnection, SqlServerConnection).Polaczenie
        Dim polecenie As New SqliteCommand(NaSQLite(CommandText), polaczenie, TryCast(DbTransaction, SqliteTransaction))

        Dim procedura = Regex.Match(polecenie.CommandText, "^\s*EXEC\s+@\w+\s*=\s*\[?(\w+)\]?\s*$", RegexOptions.IgnoreCase)
        If procedura.Success Then
            Using tresc As New SqliteCommand("SELECT Tresc FROM __Procedury WHERE Nazwa = @nazwa", polaczenie)
                tresc.Parameters.AddWithValue("@nazwa", procedura.Groups(1).Value)
                polecenie.CommandText = CStr(tresc.ExecuteScalar())
            End Using
        End If

        For Each parametr As DbParameter In mParameters
            If parametr.Direction = ParameterDirection.ReturnValue Then
                ' SQL Server's value for a procedure without RETURN.
                parametr.Value = 0
            ElseIf parametr.Direction <> ParameterDirection.Output Then
                polecenie.Parameters.AddWithValue(parametr.ParameterName, If(parametr.Value, DBNull.Value))
            End If
        Next
        Return polecenie
    End Function

    Private Shared ReadOnly Konwersja As New Regex("CONVERT\(NVarChar(\(MAX\))?,", RegexOptions.IgnoreCase)

    Private Shared Function NaSQLite(tekst As String) As String
        tekst = tekst.Replace("[dbo].", "")

        Dim top = Regex.Match(tekst, "^(\s*SELECT\s+)TOP\s*\((\d+)\)\s*", RegexOptions.IgnoreCase)
        If top.Success Then
            tekst = top.Groups(1).Value & tekst.Substring(top.Length) & " LIMIT " & top.Groups(2).Value
        End If

        Dim convert = Konwersja.Match(tekst)
        While convert.Success
            ' Finds the parenthesis that closes CONVERT(.
            Dim koniec = convert.Index + convert.Length
            Dim glebokosc = 1
            While glebokosc > 0
                If tekst(koniec) = "("c Then glebokosc += 1
                If tekst(koniec) = ")"c Then glebokosc -= 1
                koniec += 1
            End While
            Dim wyrazenie = tekst.Substring(convert.Index + convert.Length, koniec - 1 - convert.Index - convert.Length)
            tekst = tekst.Substring(0, convert.Index) & "CAST(" & wyrazenie & " AS TEXT)" & tekst.Substring(koniec)
            convert = Konwersja.Match(tekst)
        End While

        Return tekst.Replace(" + ", " || ")
    End Function
End Class
