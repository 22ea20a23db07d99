Option Strict On
Option Explicit On

' The typed data set of the Telefony database (003_ORDesigner's Telefony.sql): its table ListaOsob.
<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class TelefonyDataSet
    Inherits Global.System.Data.DataSet

    Private ReadOnly tableListaOsob As New ListaOsobDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "TelefonyDataSet"
        Me.Tables.Add(Me.tableListaOsob)
    End Sub

    Public ReadOnly Property ListaOsob() As ListaOsobDataTable
        Get
            Return Me.tableListaOsob
        End Get
    End Property

    Partial Public Class ListaOsobDataTable
        Inherits Global.System.Data.TypedTableBase(Of ListaOsobRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "ListaOsob"
            Me.Columns.Add("Id", GetType(Integer))
            Me.Columns.Add("Imię", GetType(String))
            Me.Columns.Add("Nazwisko", GetType(String))
            Me.Columns.Add("NumerTelefonu", GetType(Integer))
            Me.Columns.Add("Wiek", GetType(Integer))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ListaOsobRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ListaOsobRow)
        End Function
    End Class

    Partial Public Class ListaOsobRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public ReadOnly Property Id() As Integer
            Get
                Return CType(Me("Id"), Integer)
            End Get
        End Property

        Public ReadOnly Property Imię() As String
            Get
                Return CType(Me("Imię"), String)
            End Get
        End Property

        Public ReadOnly Property Nazwisko() As String
            Get
                Return CType(Me("Nazwisko"), String)
            End Get
        End Property

        Public ReadOnly Property NumerTelefonu() As Integer
            Get
                Return CType(Me("NumerTelefonu"), Integer)
            End Get
        End Property

        Public ReadOnly Property Wiek() As Integer
            Get
                Return CType(Me("Wiek"), Integer)
            End Get
        End Property
    End Class
End Class

Namespace TelefonyDataSetTableAdapters

    ' Reads the table ListaOsob through the connection string "Telefony" of app.config, whose
    ' provider it names.
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class ListaOsobTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Overridable Function Fill(ByVal dataTable As TelefonyDataSet.ListaOsobDataTable) As Integer
            Dim ustawienia = Global.System.Configuration.ConfigurationManager.ConnectionStrings("Telefony")
            Dim fabryka = Global.System.Data.Common.DbProviderFactories.GetFactory(ustawienia.ProviderName)
            Dim adapter = fabryka.CreateDataAdapter()
            adapter.SelectCommand = fabryka.CreateCommand()
            adapter.SelectCommand.Connection = fabryka.CreateConnection()
            adapter.SelectCommand.Connection.ConnectionString = ustawienia.ConnectionString
            adapter.SelectCommand.CommandText = "SELECT Id, Imię, Nazwisko, NumerTelefonu, Wiek FROM ListaOsob"
            If Me.ClearBeforeFill Then
                dataTable.Clear()
            End If
            Return adapter.Fill(dataTable)
        End Function
    End Class
End Namespace
