' A stand-in for SQL Server's parameter and parameter collection. The stand-in keeps its own
' parameter objects, since Mono.Data.Sqlite's own refuses Direction ReturnValue, which LINQ to SQL
' adds to a procedure call; the command passes the input values on to SQLite by name.
Public NotInheritable Class SqlServerParameter
    Inherits DbParameter

    Public Overrides Property DbType As DbType = DbType.String
    Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
    Public Overrides Property IsNullable As Boolean
    Public Overrides Property ParameterName As String = ""
    Public Overrides Property Size As Integer
    Public Overrides Property SourceColumn As String = ""
    Public Overrides Property SourceColumnNullMapping As Boolean
    Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
    Public Overrides Property Value As Object

    Public Overrides Sub ResetDbType()
        DbType = DbType.String
    End Sub
End Class

Public NotInheritable Class SqlServerParameterCollection
    Inherits DbParameterCollection

    Private ReadOnly lista As New List(Of DbParameter)

    Public Overrides ReadOnly Property Count As Integer
        Get
            Return lista.Count
        End Get
    End Property

    Public Overrides ReadOnly Property SyncRoot As Object
        Get
            Return lista
        End Get
    End Property

    ''' <summary>
    ''' Nothing, or a parameter already in a collection, is simply added here, while SqlClient's
    ''' collection throws ArgumentNullException or ArgumentException for them.
    ''' </summary>
    Public Overrides Function Add(value As Object) As Integer
        lista.Add(DirectCast(value, DbParameter))
        Return lista.Count - 1
    End Function

    Public Overrides Sub AddRange(values As Array)
        For Each parametr In values
            Add(parametr)
        Next
    End Sub

    Public Overrides Sub Clear()
        lista.Clear()
    End Sub

    Public Overrides Function Contains(value As Object) As Boolean
        Return lista.Contains(TryCast(value, DbParameter))
    End Function

    Public Overrides Function Contains(value As String) As Boolean
        Return IndexOf(value) >= 0
    End Function

    Public Overrides Sub CopyTo(array As Array, index As Integer)
        DirectCast(lista, ICollection).CopyTo(array, index)
    End Sub

    Public Overrides Function GetEnumerator() As IEnumerator
        Return lista.GetEnumerator()
    End Function

    Public Overrides Function IndexOf(value As Object) As Integer
        Return lista.IndexOf(TryCast(value, DbParameter))
    End Function

    Public Overrides Function IndexOf(parameterName As String) As Integer
        Return lista.FindIndex(Function(p) p.ParameterName = parameterName)
    End Function

    Public Overrides Sub Insert(index As Integer, value As Object)
        lista.Insert(index, DirectCast(value, DbParameter))
    End Sub

    Public Overrides Sub Remove(value As Object)
        lista.Remove(DirectCast(value, DbParameter))
    End Sub

    Public Overrides Sub RemoveAt(index As Integer)
        lista.RemoveAt(index)
    End Sub

    ''' <summary>
    ''' A missing name gives IndexOf -1, so this and the named SetParameter and GetParameter throw
    ''' ArgumentOutOfRangeException, where SqlClient's collection throws IndexOutOfRangeException.
    ''' </summary>
    Public Overrides Sub RemoveAt(parameterName As String)
        lista.RemoveAt(IndexOf(parameterName))
    End Sub

    Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
        lista(index) = value
    End Sub

    Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
        lista(IndexOf(parameterName)) = value
    End Sub

    Protected Overrides Function GetParameter(index As Integer) As DbParameter
        Return lista(index)
    End Function

    Protected Overrides Function GetParameter(parameterName As String) As DbParameter
        Return lista(IndexOf(parameterName))
    End Function
End Class
