Option Strict On
Option Explicit On

' The typed data set of the Adresy database: its table Osoby, whose Id the database numbers.
<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class AdresyDataSet
    Inherits Global.System.Data.DataSet

    Private ReadOnly tableOsoby As New Global.System.Data.DataTable("Osoby")

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "AdresyDataSet"
        Dim kolumnaId = Me.tableOsoby.Columns.Add("Id", GetType(Integer))
        ' New rows get -1, -2 … until the database numbers them.
        kolumnaId.AutoIncrement = True
        kolumnaId.AutoIncrementSeed = -1
        kolumnaId.AutoIncrementStep = -1
        Me.tableOsoby.PrimaryKey = {kolumnaId}
        For Each nazwa In AdresyDataSetTableAdapters.OsobyTableAdapter.Kolumny
            Me.tableOsoby.Columns.Add(nazwa, GetType(String))
        Next
        Me.Tables.Add(Me.tableOsoby)
    End Sub

    Public ReadOnly Property Osoby() As Global.System.Data.DataTable
        Get
            Return Me.tableOsoby
        End Get
    End Property
End Class

Namespace AdresyDataSetTableAdapters

    ' Reads and writes the table Osoby through the connection string "Adresy" of app.config, whose
    ' provider it names.
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class OsobyTableAdapter
        Inherits Global.System.ComponentModel.Component

        Friend Shared ReadOnly Kolumny As String() = {"Imię", "Nazwisko", "Email", "Miasto", "Ulica", "NumerDomu", "NumerMieszkania"}

        Private _adapter As Global.System.Data.Common.DbDataAdapter

        Public Property ClearBeforeFill As Boolean = True

        Private ReadOnly Property Adapter() As Global.System.Data.Common.DbDataAdapter
            Get
                If Me._adapter Is Nothing Then
                    Me.InitAdapter()
                End If
                Return Me._adapter
            End Get
        End Property

        Private Sub InitAdapter()
            Dim ustawienia = Global.System.Configuration.ConfigurationManager.ConnectionStrings("Adresy")
            Dim fabryka = Global.System.Data.Common.DbProviderFactories.GetFactory(ustawienia.ProviderName)
            Dim polaczenie = fabryka.CreateConnection()
            polaczenie.ConnectionString = ustawienia.ConnectionString
            Dim przypisania = String.Join(", ", Kolumny.Select(Function(k) k & " = @" & k))
            Me._adapter = fabryka.CreateDataAdapter()
            ' Read in surname order: Mono loses the designer's sort on OsobyBindingSource, and its grid can't keep a sorted view.
            Me._adapter.SelectCommand = Polecenie(polaczenie, "SELECT Id, " & String.Join(", ", Kolumny) & " FROM Osoby ORDER BY Nazwisko")
            Me._adapter.InsertCommand = Polecenie(polaczenie, "INSERT INTO Osoby (" & String.Join(", ", Kolumny) & ") VALUES (@" & String.Join(", @", Kolumny) & ")", Kolumny)
            Me._adapter.UpdateCommand = Polecenie(polaczenie, "UPDATE Osoby SET " & przypisania & " WHERE Id = @Id", Kolumny.Concat({"Id"}).ToArray())
            Me._adapter.DeleteCommand = Polecenie(polaczenie, "DELETE FROM Osoby WHERE Id = @Id", "Id")
        End Sub

        ' A command whose parameter @kolumna takes the row's value of that column; @Id takes the
        ' row's original Id.
        Private Shared Function Polecenie(ByVal polaczenie As Global.System.Data.Common.DbConnection, ByVal tekst As String, ByVal ParamArray kolumny As String()) As Global.System.Data.Common.DbCommand
            Dim wynik = polaczenie.CreateCommand()
            wynik.CommandText = tekst
            For Each kolumna In kolumny
                Dim parametr = wynik.CreateParameter()
                parametr.ParameterName = "@" & kolumna
                parametr.SourceColumn = kolumna
                parametr.SourceVersion = If(kolumna = "Id", Global.System.Data.DataRowVersion.Original, Global.System.Data.DataRowVersion.Current)
                wynik.Parameters.Add(parametr)
            Next
            Return wynik
        End Function

        Public Overridable Function Fill(ByVal dataTable As Global.System.Data.DataTable) As Integer
            If Me.ClearBeforeFill Then
                dataTable.Clear()
            End If
            Return Me.Adapter.Fill(dataTable)
        End Function

        Public Overridable Function Update(ByVal dataTable As Global.System.Data.DataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
    End Class
End Namespace
