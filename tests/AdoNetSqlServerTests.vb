' Each test starts on a fresh copy of the Adresy database, made anew from Adresy.sql.
Public Class AdoNetSqlServerTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so the database is reset before every test.
    ''' </summary>
    Public Sub New()
        SwiezaBaza("Adresy")
    End Sub

    ''' <summary>
    ''' Runs after every test, so forms still open, such as those the final Nazwiska(Otworz())
    ''' checks leave behind, don't carry over.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ZamknijOkna()
    End Sub

    ''' <summary>
    ''' Each call builds a new form, so reopening after a close reads the saved rows again from the
    ''' database.
    ''' </summary>
    Private Shared Function Otworz() As AdoNet_SqlServer.Form1
        Dim okno As New AdoNet_SqlServer.Form1
        okno.Show()
        Return okno
    End Function

    ''' <summary>
    ''' Skips the grid's placeholder row for new entries and reads column 1, the surname: on a fresh
    ''' database this gives Kowalski, Nowak, Wiśniewski.
    ''' </summary>
    Private Shared Function Nazwiska(okno As AdoNet_SqlServer.Form1) As IEnumerable(Of String)
        Return Kontrolka(Of DataGridView)(okno, "DataGridView1").Rows.Cast(Of DataGridViewRow).
            Where(Function(w) Not w.IsNewRow).Select(Function(w) CStr(w.Cells(1).Value))
    End Function

    ' Edits the first row's surname in the grid, as the user does: types it into the cell and
    ' presses Enter.
    Private Shared Sub Edytuj(okno As AdoNet_SqlServer.Form1, nazwisko As String)
        Dim siatka = Kontrolka(Of DataGridView)(okno, "DataGridView1")
        ' BeginEdit opens the current cell, so the first row's surname cell is made current first.
        siatka.CurrentCell = siatka.Rows(0).Cells(1)
        siatka.BeginEdit(True)
        siatka.EditingControl.Text = nazwisko
        ' Enter goes through the grid's own dialog-key handling, which ends the edit and commits
        ' the typed text.
        Zdarzenie(siatka, "ProcessDialogKey", Keys.Enter)
    End Sub

    ' Closes the form, answering its question; returns what it asked.
    Private Shared Function Zamknij(okno As AdoNet_SqlServer.Form1, ParamArray odpowiedzi() As DialogResult) As Komunikaty
        ' Messages shown while the form closes are recorded and answered with the given results.
        Using komunikaty As New Komunikaty(odpowiedzi)
            okno.Close()
            Return komunikaty
        End Using
    End Function

    <Fact>
    Public Sub Start_SiatkaPokazujeOsoby_FormularzObok()
        Dim okno = Otworz()
        Assert.Equal({"Kowalski", "Nowak", "Wiśniewski"}, Nazwiska(okno))
        Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is AdoNet_SqlServer.Formularz)
        Assert.Empty(Zamknij(okno).Teksty)
        Assert.True(okno.IsDisposed)
    End Sub

    <Fact>
    Public Sub ZamkniecieZTak_ZapisujeZmianeNowyIUsunietyWiersz()
        Dim okno = Otworz()
        Edytuj(okno, "Zawada")
        ' The dataset field is reached by reflection, so rows are added and deleted without the
        ' grid: Kowalski became Zawada, Zielińska is added and row 1, Nowak, is deleted, leaving
        ' Wiśniewski, Zawada, Zielińska.
        Dim osoby = DirectCast(Pole(okno, "AdresyDataSet"), AdoNet_SqlServer.AdresyDataSet).Osoby
        osoby.Rows.Add(Nothing, "Ewa", "Zielińska")
        osoby.Rows(1).Delete()
        Dim k = Zamknij(okno, DialogResult.Yes)
        Assert.Equal({"Czy zapisać zmiany do bazy danych?"}, k.Teksty)
        Assert.Equal({"Adresy"}, k.Tytuly)
        Assert.Equal({"Wiśniewski", "Zawada", "Zielińska"}, Nazwiska(Otworz()))
    End Sub

    <Fact>
    Public Sub UsuniecieWiersza_PytaPrzyZamknieciuIZapisuje()
        Dim okno = Otworz()
        Dim siatka = Kontrolka(Of DataGridView)(okno, "DataGridView1")
        siatka.Rows(0).Selected = True
        ' With row 0 selected, the grid's Delete-key handling removes Kowalski, and closing then
        ' asks about saving.
        Zdarzenie(siatka, "ProcessDeleteKey", Keys.Delete)
        Assert.Equal({"Czy zapisać zmiany do bazy danych?"}, Zamknij(okno, DialogResult.Yes).Teksty)
        Assert.Equal({"Nowak", "Wiśniewski"}, Nazwiska(Otworz()))
    End Sub

    <Fact>
    Public Sub ZamkniecieZNie_NieZapisuje()
        Dim okno = Otworz()
        Edytuj(okno, "Zawada")
        Zamknij(okno, DialogResult.No)
        Assert.True(okno.IsDisposed)
        Assert.Equal({"Kowalski", "Nowak", "Wiśniewski"}, Nazwiska(Otworz()))
    End Sub

    <Fact>
    Public Sub ZamkniecieZAnuluj_ZostawiaOknoZeZmianami()
        Dim okno = Otworz()
        Edytuj(okno, "Zawada")
        Zamknij(okno, DialogResult.Cancel)
        Assert.False(okno.IsDisposed)
        Assert.Equal("Zawada", Nazwiska(okno).First())
    End Sub

    <Fact>
    Public Sub OdmowaBazy_PokazujeBladZapisu_OknoZostaje()
        Dim okno = Otworz()
        ' A surname the database refuses (NOT NULL); Mono's grid keeps an emptied cell as "".
        Kontrolka(Of DataGridView)(okno, "DataGridView1").Rows(0).Cells(1).Value = DBNull.Value
        Dim k = Zamknij(okno, DialogResult.Yes)
        ' Teksty(0) is the save question, so the second message is the save error; the form stays
        ' open and the database keeps its three rows.
        Assert.StartsWith("Zapisanie danych nie powiodło się (", k.Teksty(1))
        Assert.False(okno.IsDisposed)
        Assert.Equal({"Kowalski", "Nowak", "Wiśniewski"}, Nazwiska(Otworz()))
    End Sub
End Class
