' Each test starts on a fresh copy of the Telefony database, made anew from 003's Telefony.sql.
Public Class LinqToDataSetTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance of the class for each test, so every test gets a form of its own,
    ''' which Dispose then releases.
    ''' </summary>
    Private ReadOnly okno As New LinqToDataSet.Form1

    Public Sub New()
        ' The file is deleted before Show, so whatever the form loads while it is shown comes from
        ' a freshly made database and not from one an earlier test changed.
        SwiezaBaza("Telefony")
        okno.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        okno.Dispose()
    End Sub

    Private Function Siatka() As IEnumerable(Of String)
        ' Each grid row becomes "cell1 cell2 cell4", with cells 0 and 3 left out and the
        ' placeholder row for new entries skipped.
        Return Kontrolka(Of DataGridView)(okno, "DataGridView1").Rows.Cast(Of DataGridViewRow).
            Where(Function(w) Not w.IsNewRow).Select(Function(w) CStr(w.Cells(1).Value & " " & w.Cells(2).Value & " " & w.Cells(4).Value))
    End Function

    <Fact>
    Public Sub Start_SiatkaPokazujeOsoby()
        Assert.Equal({"Bob Parr 39", "Helena Parr 40", "Wiola Parr 14", "Maks Parr 11", "Jack-Jack Parr 1"}, Siatka())
    End Sub

    ' The second click builds the table anew from the ages as they are then.
    <Theory>
    <InlineData("Button1")>
    <InlineData("Button2")>
    Public Sub TamIZPowrotem_TabelaPelnoletnichWSiatce_KolejneKlikniecieJaOdnawia(przycisk As String)
        Dim k = Kliknij(okno, przycisk)
        Assert.Equal({"Kolumny tabeli:" & vbNewLine & "Id" & vbNewLine & "Imię" & vbNewLine & "Nazwisko" & vbNewLine & "NumerTelefonu" & vbNewLine & "Wiek" & vbNewLine,
                      "Nazwy tabel:" & vbNewLine & "ListaOsob" & vbNewLine & "ListaOsobPelnoletnich" & vbNewLine}, k.Teksty)
        Assert.Equal({"Bob Parr 39", "Helena Parr 40"}, Siatka())

        ' A child's age is raised to 18 straight in the DataSet. If the next click reads the ages
        ' as they are then, that row must join the adults.
        DirectCast(Pole(okno, "TelefonyDataSet"), DataSet).Tables("ListaOsob").Select("Imię = 'Wiola'").Single()("Wiek") = 18
        ' The messages of the second click must repeat those of the first unchanged.
        Assert.Equal(k.Teksty, Kliknij(okno, przycisk).Teksty)
        Assert.Equal({"Bob Parr 39", "Helena Parr 40", "Wiola Parr 18"}, Siatka())
    End Sub

    <Fact>
    Public Sub AsEnumerable_LiczbaPelnoletnichISredniWiek()
        Assert.Equal({"Ilość osób pełnoletnich: 2", "Średni wiek: 21"}, Kliknij(okno, "Button3").Teksty)
    End Sub

    <Fact>
    Public Sub SortowanieIFiltrowanie_ImionaNaA()
        Assert.Equal({"Lista kobiet:" & vbNewLine & "Helena Parr" & vbNewLine & "Wiola Parr" & vbNewLine}, Kliknij(okno, "Button4").Teksty)
    End Sub
End Class
