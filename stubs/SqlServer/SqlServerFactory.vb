' A stand-in for Microsoft SQL Server: the provider factory that app.config registers under
' <system.data><DbProviderFactories>. The connections, commands and adapters it makes hand the
' work on to SQLite (Mono.Data.Sqlite).
Public NotInheritable Class SqlServerFactory
    Inherits DbProviderFactory

    Public Shared ReadOnly Instance As New SqlServerFactory

    Public Overrides Function CreateConnection() As DbConnection
        Return New SqlServerConnection
    End Function

    Public Overrides Function CreateCommand() As DbCommand
        Return New SqlServerCommand
    End Function

    Public Overrides Function CreateParameter() As DbParameter
        Return New SqlServerParameter
    End Function

    Public Overrides Function CreateDataAdapter() As DbDataAdapter
        Return New SqlServerDataAdapter
    End Function
End Class

' A stand-in for SQL Server's data adapter: a plain DbDataAdapter over the stand-in's commands.
Public NotInheritable Class SqlServerDataAdapter
    Inherits DbDataAdapter
End Class
