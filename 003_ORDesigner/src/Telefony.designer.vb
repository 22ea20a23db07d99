Option Strict On
Option Explicit On

<Global.System.Data.Linq.Mapping.DatabaseAttribute(Name:="Telefony")> _
Partial Public Class TelefonyDataContext
    Inherits Global.System.Data.Linq.DataContext

    Private Shared mappingSource As Global.System.Data.Linq.Mapping.MappingSource = New Global.System.Data.Linq.Mapping.AttributeMappingSource()

    ' The connection string "Telefony" of app.config names its provider, so the same code runs on
    ' SQL Server's client or on the stand-in that app.config registers.
    Public Sub New()
        MyBase.New(Polaczenie(Global.System.Configuration.ConfigurationManager.ConnectionStrings("Telefony")), mappingSource)
    End Sub

    Private Shared Function Polaczenie(ByVal ustawienia As Global.System.Configuration.ConnectionStringSettings) As Global.System.Data.Common.DbConnection
        Dim wynik = Global.System.Data.Common.DbProviderFactories.GetFactory(ustawienia.ProviderName).CreateConnection()
        wynik.ConnectionString = ustawienia.ConnectionString
        Return wynik
    End Function

    Public ReadOnly Property ListaOsobs() As Global.System.Data.Linq.Table(Of ListaOsob)
        Get
            Return Me.GetTable(Of ListaOsob)()
        End Get
    End Property

    Public ReadOnly Property Rozmowies() As Global.System.Data.Linq.Table(Of Rozmowy)
        Get
            Return Me.GetTable(Of Rozmowy)()
        End Get
    End Property

    <Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.ListaOsobPelnoletnich")> _
    Public Function ListaOsobPelnoletnich() As Global.System.Data.Linq.ISingleResult(Of ListaOsob)
        Dim result As Global.System.Data.Linq.IExecuteResult = Me.ExecuteMethodCall(Me, CType(Global.System.Reflection.MethodInfo.GetCurrentMethod(), Global.System.Reflection.MethodInfo))
        Return CType(result.ReturnValue, Global.System.Data.Linq.ISingleResult(Of ListaOsob))
    End Function

    <Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.AktualizujWiek")> _
    Public Function AktualizujWiek() As Integer
        Dim result As Global.System.Data.Linq.IExecuteResult = Me.ExecuteMethodCall(Me, CType(Global.System.Reflection.MethodInfo.GetCurrentMethod(), Global.System.Reflection.MethodInfo))
        Return CType(result.ReturnValue, Integer)
    End Function
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.ListaOsob")> _
Partial Public Class ListaOsob

    Private _Id As Integer

    Private _Imię As String

    Private _Nazwisko As String

    Private _NumerTelefonu As Integer

    Private _Wiek As Integer

    Private _Rozmowies As New Global.System.Data.Linq.EntitySet(Of Rozmowy)

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="Int NOT NULL", IsPrimaryKey:=True)> _
    Public Property Id() As Integer
        Get
            Return Me._Id
        End Get
        Set(ByVal value As Integer)
            Me._Id = value
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Imię", DbType:="NVarChar(50) NOT NULL", CanBeNull:=False)> _
    Public Property Imię() As String
        Get
            Return Me._Imię
        End Get
        Set(ByVal value As String)
            Me._Imię = value
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nazwisko", DbType:="NVarChar(50) NOT NULL", CanBeNull:=False)> _
    Public Property Nazwisko() As String
        Get
            Return Me._Nazwisko
        End Get
        Set(ByVal value As String)
            Me._Nazwisko = value
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NumerTelefonu", DbType:="Int NOT NULL")> _
    Public Property NumerTelefonu() As Integer
        Get
            Return Me._NumerTelefonu
        End Get
        Set(ByVal value As Integer)
            Me._NumerTelefonu = value
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Wiek", DbType:="Int NOT NULL")> _
    Public Property Wiek() As Integer
        Get
            Return Me._Wiek
        End Get
        Set(ByVal value As Integer)
            Me._Wiek = value
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ListaOsob_Rozmowy", Storage:="_Rozmowies", ThisKey:="Id", OtherKey:="Id")> _
    Public ReadOnly Property Rozmowies() As Global.System.Data.Linq.EntitySet(Of Rozmowy)
        Get
            Return Me._Rozmowies
        End Get
    End Property
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Rozmowy")> _
Partial Public Class Rozmowy

    Private _IdRozmowy As Integer

    Private _Id As Integer

    Private _Data As Date

    Private _CzasTrwania As Integer

    Private _Rozmowca As String

    Private _ListaOsob As Global.System.Data.Linq.EntityRef(Of ListaOsob)

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IdRozmowy", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public ReadOnly Property IdRozmowy() As Integer
        Get
            Return Me._IdRozmowy
        End Get
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Id", DbType:="Int NOT NULL")> _
    Public ReadOnly Property Id() As Integer
        Get
            Return Me._Id
        End Get
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Data", DbType:="DateTime NOT NULL")> _
    Public ReadOnly Property Data() As Date
        Get
            Return Me._Data
        End Get
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CzasTrwania", DbType:="Int NOT NULL")> _
    Public ReadOnly Property CzasTrwania() As Integer
        Get
            Return Me._CzasTrwania
        End Get
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Rozmowca", DbType:="NVarChar(50) NOT NULL", CanBeNull:=False)> _
    Public ReadOnly Property Rozmowca() As String
        Get
            Return Me._Rozmowca
        End Get
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ListaOsob_Rozmowy", Storage:="_ListaOsob", ThisKey:="Id", OtherKey:="Id", IsForeignKey:=True)> _
    Public ReadOnly Property ListaOsob() As ListaOsob
        Get
            Return Me._ListaOsob.Entity
        End Get
    End Property
End Class
