' Written once for both copies of the control: 005_FileListBox's and 010_FileListBoxDemo's. The
' control lists a folder of the test's own: folders a and b, files x.log and y.txt.
Public MustInherit Class FileListBoxTests(Of T As {UserControl, New})
    Implements IDisposable

    ''' <summary>
    ''' A new random folder under the temp path for each test, removed with its contents in Dispose.
    ''' </summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly okno As New Form
    Private ReadOnly plikiLista As New T
    ''' <summary>
    ''' What the handlers record: the control's folder path at each change, and the file path passed
    ''' with each double-click.
    ''' </summary>
    Private ReadOnly zmianyKatalogu As New List(Of String)
    Private ReadOnly kliknietePliki As New List(Of String)

    Public Sub New()
        ' The entries are made in the reverse of the order the list shows them, so the expected
        ' a-before-b order does not merely repeat creation order.
        Directory.CreateDirectory(Path.Combine(folder, "b"))
        Directory.CreateDirectory(Path.Combine(folder, "a"))
        File.WriteAllText(Path.Combine(folder, "y.txt"), "")
        File.WriteAllText(Path.Combine(folder, "x.log"), "")
        okno.Controls.Add(plikiLista)
        okno.Show()
        Ustaw("ŚcieżkaKatalogu", folder)
        ' Handlers are joined only after the first path is set, so that change is not recorded and
        ' zmianyKatalogu starts empty.
        Dodaj("ZmianaKatalogu", NameOf(ZmianaKatalogu))
        Dodaj("DwukrotneKliknieciePliku", NameOf(DwukrotneKliknieciePliku))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        okno.Dispose()
        Directory.Delete(folder, True)
    End Sub

    ' Mono's late binding misses the members whose names have Polish letters, so they are set by
    ' reflection.
    Private Sub Ustaw(nazwa As String, wartosc As Object)
        Try
            GetType(T).GetProperty(nazwa).SetValue(plikiLista, wartosc)
        Catch ex As Reflection.TargetInvocationException
            ' Rethrows the property's own exception with its stack, so Assert.Throws sees
            ' DirectoryNotFoundException rather than the reflection wrapper.
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    ' Each copy has its own delegate types, so the handlers are joined by reflection.
    Private Sub Dodaj(zdarzenie As String, metoda As String)
        Dim info = GetType(T).GetEvent(zdarzenie)
        ' CreateDelegate binds this object's method of the given name to the event's own delegate
        ' type, so its signature must match that type.
        info.AddEventHandler(plikiLista, [Delegate].CreateDelegate(info.EventHandlerType, Me, metoda))
    End Sub

    Public Sub ZmianaKatalogu(sender As Object, e As EventArgs)
        ' Read from the sender as the event fires, so each entry is the folder the control has
        ' just moved into.
        zmianyKatalogu.Add(Pole(sender, "ŚcieżkaKatalogu"))
    End Sub

    Public Sub DwukrotneKliknieciePliku(sender As Object, e As EventArgs, nazwaPliku As String)
        kliknietePliki.Add(nazwaPliku)
    End Sub

    Private Function Lista() As ListBox
        Return Kontrolka(Of ListBox)(plikiLista, "ListBox1")
    End Function

    Private Function Pozycje() As List(Of String)
        Return Lista().Items.Cast(Of String).ToList()
    End Function

    Private Sub DwukrotnieKliknij(pozycja As String)
        Lista().SelectedItem = pozycja
        Zdarzenie(Lista(), "OnDoubleClick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub Lista_NadrzednyKatalogiPlikiDyski_IFiltr()
        ' After [..], the folders and the files come one entry per logical drive, among them
        ' "</>"; with a single drive the list has 6 entries.
        Dim dyski = Directory.GetLogicalDrives().Length
        Assert.Equal({"[..]", "[a]", "[b]", "x.log", "y.txt"}, Pozycje().Take(5))
        Assert.Equal(5 + dyski, Pozycje().Count)
        Assert.Contains("</>", Pozycje().Skip(5))
        ' The filter hides x.log but keeps [..] and the folder entries; an empty filter shows
        ' every file again.
        Ustaw("Filtr", "*.txt")
        Assert.Equal({"[..]", "[a]", "[b]", "y.txt"}, Pozycje().Take(4))
        Ustaw("Filtr", "")
        Assert.Equal({"[..]", "[a]", "[b]", "x.log", "y.txt"}, Pozycje().Take(5))
    End Sub

    <Fact>
    Public Sub Widocznosc_KatalogowPlikowDyskowINadrzednego()
        ' Drives are hidden first, so the remaining lists can be compared whole.
        Ustaw("CzyDyskiWidoczne", False)
        Assert.Equal({"[..]", "[a]", "[b]", "x.log", "y.txt"}, Pozycje())
        Ustaw("CzyKatalogNadrzędnyWidoczny", False)
        Assert.Equal({"[a]", "[b]", "x.log", "y.txt"}, Pozycje())
        Ustaw("CzyKatalogNadrzędnyWidoczny", True)
        Ustaw("CzyPlikiWidoczne", False)
        Assert.Equal({"[..]", "[a]", "[b]"}, Pozycje())
        Ustaw("CzyPlikiWidoczne", True)
        Ustaw("CzyKatalogiWidoczne", False)
        Assert.Equal({"x.log", "y.txt"}, Pozycje())
    End Sub

    <Fact>
    Public Sub DwukrotneKlikniecie_KatalogNadrzednyIPlik()
        DwukrotnieKliknij("[b]")
        Assert.Equal({Path.Combine(folder, "b")}, zmianyKatalogu)
        ' b has no subfolders, so after entering it [..] is the only bracketed entry.
        Assert.Equal({"[..]"}, Pozycje().TakeWhile(Function(p) p.StartsWith("[")))

        DwukrotnieKliknij("[..]")
        Assert.Equal(folder, Pole(plikiLista, "ŚcieżkaKatalogu"))
        Assert.Equal(2, zmianyKatalogu.Count)

        ' A file double-click reports the full path and raises no folder change.
        DwukrotnieKliknij("y.txt")
        Assert.Equal({Path.Combine(folder, "y.txt")}, kliknietePliki)
        Assert.Equal(2, zmianyKatalogu.Count)
    End Sub

    <Fact>
    Public Sub DwukrotneKlikniecie_BezMozliwosciZmiany_TylkoPlik()
        ' With folder changes off, double-clicking [a] neither moves nor raises the change event,
        ' but a file is still reported.
        Ustaw("MozliweZmienianieKatalogow", False)
        DwukrotnieKliknij("[a]")
        DwukrotnieKliknij("x.log")
        Assert.Equal(folder, Pole(plikiLista, "ŚcieżkaKatalogu"))
        Assert.Empty(zmianyKatalogu)
        Assert.Equal({Path.Combine(folder, "x.log")}, kliknietePliki)
    End Sub

    <Fact>
    Public Sub SciezkaDoZaznaczonegoElementu()
        Assert.Equal("", Pole(plikiLista, "ŚcieżkaDoZaznaczonegoElementu"))
        Lista().SelectedItem = "[a]"
        Assert.Equal(Path.Combine(folder, "a"), Pole(plikiLista, "ŚcieżkaDoZaznaczonegoElementu"))
        Lista().SelectedItem = "x.log"
        Assert.Equal(Path.Combine(folder, "x.log"), Pole(plikiLista, "ŚcieżkaDoZaznaczonegoElementu"))
        Lista().SelectedItem = "[..]"
        ' [..] points at the parent of the test folder.
        Assert.Equal(Path.GetDirectoryName(folder), Pole(plikiLista, "ŚcieżkaDoZaznaczonegoElementu"))
    End Sub

    <Fact>
    Public Sub BrakujacyKatalog_Rzuca_PoprzedniZostaje()
        Assert.Throws(Of DirectoryNotFoundException)(Sub() Ustaw("ŚcieżkaKatalogu", Path.Combine(folder, "brak")))
        Assert.Equal(folder, Pole(plikiLista, "ŚcieżkaKatalogu"))
        ' Setting the filter afterwards refreshes the list, which still shows the old folder's
        ' entries.
        Ustaw("Filtr", "*.txt")
        Assert.Equal({"[..]", "[a]", "[b]", "y.txt"}, Pozycje().Take(4))
    End Sub

    <Fact>
    Public Sub NowyPlik_PojawiaSieNaLiscie()
        File.WriteAllText(Path.Combine(folder, "z.txt"), "")
        ' The new file shows up only after the control picks up the change, so messages are pumped
        ' every 20 ms for up to 10 seconds.
        Dim koniec = DateTime.Now.AddSeconds(10)
        While Not Pozycje().Contains("z.txt") AndAlso DateTime.Now < koniec
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.Equal({"[..]", "[a]", "[b]", "x.log", "y.txt", "z.txt"}, Pozycje().Take(6))
    End Sub
End Class

''' <summary>
''' xUnit runs the inherited tests only in concrete classes, once here for 005's control and once
''' below for 010's.
''' </summary>
Public Class FileListBox005Tests
    Inherits FileListBoxTests(Of FileListBox.FileListBox)
End Class

Public Class FileListBox010Tests
    Inherits FileListBoxTests(Of FileListBoxDemo.FileListBox)
End Class
