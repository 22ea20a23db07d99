' A Windows Forms user control that lists one directory in an inner ListBox. The rows are an
' optional "[..]" entry, then sorted subdirectories in square brackets, then sorted file names,
' then logical drives in angle brackets. PobierzZawartoscKatalogu rebuilds the whole list from the
' private fields; the constructor, each property setter, Refresh and the FileSystemWatcher
' handlers all call it. The arrays it fills are kept so that ListBox1_DoubleClick and
' ŚcieżkaDoZaznaczonegoElementu can map a selected row back to a path by counting rows in the same
' order. Double-clicking a directory or drive moves the control there and raises ZmianaKatalogu;
' double-clicking a file raises DwukrotneKliknieciePliku with its full path.
Imports System.ComponentModel
Imports System.IO
Public Class FileListBox

    ' ##### pola prywatne #######################################################
    Private listaKatalogow As String() = Nothing
    Private listaPlikow As String() = Nothing
    Private listaDyskow As String() = Nothing
    ''' <summary>
    ''' Recomputed on every load; true only when the shown directory is not a drive root and the
    ''' parent row is enabled.
    ''' </summary>
    Private pokazujDwieKropki As Boolean = True
    ''' <summary>
    ''' Stays Nothing until the first load, which replaces it with the process's current directory.
    ''' </summary>
    Private sciezkaKatalogu As String = Nothing
    Private uwzglednijKatalogi As Boolean = True
    Private uwzglednijPliki As Boolean = True
    Private uwzglednijDyski As Boolean = True
    Private uwzglednijKatalogNadrzedny As Boolean = True
    ''' <summary>
    ''' Search pattern handed to Directory.GetFiles, such as "*.txt"; it filters files only, never
    ''' directories or drives.
    ''' </summary>
    Private mFiltr As String = Nothing
    ' ##### właściwości ########################################################

    ' -- MozliweZmienianieKatalogow -------------------------------------------

    <Category("Katalog")> _
    <Description("Własność MozliweZmienianieKatalogow określa, czy kontrolka umożliwia zmianę wyświetlanego katalogu przez wskazanie i podwójne kliknięcie katalogu lub dysku widocznego na liście.")> _
    Public Property MozliweZmienianieKatalogow() As Boolean = True


    ' ##### metody prywatne ##################################################

    Private Sub PobierzZawartoscKatalogu()
        ' Procedura wczytuje pliki i katalogi, a także informację o dysku
        ' i wyświetla je na liście ListBox
        If sciezkaKatalogu Is Nothing Then
            sciezkaKatalogu = Directory.GetCurrentDirectory()
        End If
        ' Not binds to the comparison before And is applied, so this reads (path differs from its
        ' root) And option; for "C:\" the root equals the path and no "[..]" row appears.
        pokazujDwieKropki = Not sciezkaKatalogu = System.IO.Path.GetPathRoot(sciezkaKatalogu) And uwzglednijKatalogNadrzedny

        ' Checked before the list is cleared, so a missing directory throws while the previous
        ' rows are still on screen.
        If Not Directory.Exists(sciezkaKatalogu) Then
            Throw New DirectoryNotFoundException("Katalog " + sciezkaKatalogu + " nie istnieje!")
        End If

        ListBox1.Items.Clear()
        ' najpierw wczytujemy nazwy katalogów i plików
        If uwzglednijKatalogi Then
            If pokazujDwieKropki Then
                ListBox1.Items.Add("[..]")
            End If
            ' GetDirectories returns full paths; only the last segment is displayed, while the
            ' full paths stay in listaKatalogow for lookups.
            listaKatalogow = Directory.GetDirectories(sciezkaKatalogu)
            ' Sorting the array itself, not just the display, keeps array position i equal to the
            ' i-th directory row.
            Array.Sort(listaKatalogow)

            Dim katalog As String
            For Each katalog In listaKatalogow
                ' nazwę katalogu wyświetla w []
                ListBox1.Items.Add("[" + System.IO.Path.GetFileName(katalog) + "]")
            Next
        End If
        If uwzglednijPliki Then
            ' jeżeli nie podano filtru to pobiera informacje o wszystkich plikach
            If Not String.IsNullOrEmpty(mFiltr) Then
                ' A filter that is Nothing or empty means every file in the directory is shown.
                listaPlikow = Directory.GetFiles(sciezkaKatalogu, mFiltr)
            Else
                listaPlikow = Directory.GetFiles(sciezkaKatalogu)
            End If

            ' Sorted for the same reason as the directories, so file row i matches listaPlikow(i).
            Array.Sort(listaPlikow)

            Dim plik As String
            For Each plik In listaPlikow
                ListBox1.Items.Add(System.IO.Path.GetFileName(plik))
            Next
        End If

        If uwzglednijDyski Then
            ' na końcu wczytujemy informację o dyskach
            listaDyskow = Directory.GetLogicalDrives()
            Dim dysk As String
            For Each dysk In listaDyskow
                ' Keeps the drive letter and colon, so "C:\" is shown as "<C:>"; a shorter name such as "/"
                ' is shown whole.
                ListBox1.Items.Add("<" + Strings.Left(dysk, 2) + ">")
            Next
        End If
    End Sub


    ' ##### metody publiczne #################################################
    Public Sub New()

        ' Wywołanie wymagane przez projektanta.
        InitializeComponent()
        ' Dodaj wszelkie elementy inicjujące po wywołaniu metody InitializeComponent().
        PobierzZawartoscKatalogu()
        ' Set only after the first load, because only then does sciezkaKatalogu hold a path.
        FileSystemWatcher1.Path = sciezkaKatalogu
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                                            Handles ListBox1.DoubleClick

        ' wskazanie katalogu
        Dim indeksElementuWyswietlanegoNaLiscie As Integer
        Dim zakresElementowZbioruList As Integer
        Dim liczba_widocznych_katalogow As Integer
        Dim nazwaKatalogu, nazwaPliku As String

        ' The "[..]" row shifts every other row down by one and only exists when directories are
        ' shown. Example: with "[..]", 2 directories and 3 files, SelectedIndex 0 gives -1
        ' (parent), 1..2 give directories 0..1, 3..5 give files 0..2, and 6 gives 5, which is
        ' drive 0.
        Dim indeksDodatkowy As Integer = If(pokazujDwieKropki And uwzglednijKatalogi, 1, 0)

        indeksElementuWyswietlanegoNaLiscie = ListBox1.SelectedIndex - indeksDodatkowy
        ' An array is read only when its kind is shown, because a hidden kind is not reloaded and
        ' its array may be Nothing or from an earlier load.
        liczba_widocznych_katalogow = If(uwzglednijKatalogi, listaKatalogow.Length(), 0)
        zakresElementowZbioruList = liczba_widocznych_katalogow + If(uwzglednijPliki, listaPlikow.Length(), 0)

        nazwaKatalogu = Nothing
        ' With no selection SelectedIndex is -1, giving -1 or -2 here; only a real "[..]" row
        ' produces -1 together with an offset of 1.
        If (indeksElementuWyswietlanegoNaLiscie = -1) And (indeksDodatkowy = 1) Then
            ' GetFullPath below resolves the "\.." suffix, so "C:\Work\Src\.." becomes "C:\Work".
            nazwaKatalogu = sciezkaKatalogu & "\.."
        End If
        If indeksElementuWyswietlanegoNaLiscie >= 0 And indeksElementuWyswietlanegoNaLiscie < liczba_widocznych_katalogow Then
            nazwaKatalogu = listaKatalogow(indeksElementuWyswietlanegoNaLiscie)
        End If

        ' Every row past the files is a drive; its root such as "C:\" passes Directory.Exists when
        ' that root exists, so the control moves to it.
        If (indeksElementuWyswietlanegoNaLiscie >= zakresElementowZbioruList) Then
            nazwaKatalogu = listaDyskow(indeksElementuWyswietlanegoNaLiscie - zakresElementowZbioruList)
        End If

        ' MozliweZmienianieKatalogow restricts only the folder changes, not the file double-click.
        If MozliweZmienianieKatalogow And (nazwaKatalogu IsNot Nothing) And Directory.Exists(nazwaKatalogu) Then

            ' Kept so the view can be rolled back if the new directory cannot be read.
            Dim poprzedniKatalog As String = sciezkaKatalogu
            ' Normalising here stores a plain path, so the root comparison in the loader works
            ' after moving up with "\..".
            sciezkaKatalogu = System.IO.Path.GetFullPath(nazwaKatalogu)
            Try
                PobierzZawartoscKatalogu()
            Catch ex As UnauthorizedAccessException
                ' A folder the user may not read: the previous one stays shown.
                sciezkaKatalogu = poprzedniKatalog
                PobierzZawartoscKatalogu()
                MessageBox.Show(ex.Message)
                ' Exit Sub skips ZmianaKatalogu and the file check, because the shown directory
                ' did not change.
                Exit Sub
            End Try
            ' Raised only after a successful load, so handlers reading ŚcieżkaKatalogu see the new
            ' path and the new list.
            Me.OnZmianaKatalogu(Me, e)
            FileSystemWatcher1.Path = sciezkaKatalogu
        End If

        ' wybranie jednego z plików
        nazwaPliku = Nothing
        ' Uses counts computed before any directory change above; a directory or drive index never
        ' falls in this range, so both branches cannot fire on one double-click.
        If indeksElementuWyswietlanegoNaLiscie >= liczba_widocznych_katalogow And indeksElementuWyswietlanegoNaLiscie < zakresElementowZbioruList Then
            nazwaPliku = listaPlikow(indeksElementuWyswietlanegoNaLiscie - liczba_widocznych_katalogow)
        End If
        If (nazwaPliku IsNot Nothing) And File.Exists(nazwaPliku) Then

            Me.OnDwukrotneKliknieciePliku(Me, e, System.IO.Path.GetFullPath(nazwaPliku))
        End If


    End Sub

    ' ##### właściwości ########################################################

    ' -- ŚcieżkaKatalogu -------------------------------------------
    <Description("Własność ŚcieżkaKatalogu wskazuje na katalog prezentowany w kontrolce.")> _
   <Category("Katalog")> _
   Public Property ŚcieżkaKatalogu() As String
        Get
            Return sciezkaKatalogu
        End Get
        Set(ByVal value As String)
            ' Reloads immediately, so a missing directory throws here, ZmianaKatalogu is not
            ' raised, and the previous directory stays shown.
            Dim poprzedniKatalog As String = sciezkaKatalogu
            ' Nothing is accepted and makes the loader fall back to the current directory.
            sciezkaKatalogu = value
            Try
                PobierzZawartoscKatalogu()
            Catch
                ' The rollback reload runs before Throw so the list matches the restored path
                ' again; a bare Throw rethrows the original exception.
                sciezkaKatalogu = poprzedniKatalog
                PobierzZawartoscKatalogu()
                Throw
            End Try
            ' Raised on every successful assignment, even when the new value equals the old path.
            OnZmianaKatalogu(Me, New System.EventArgs())
            FileSystemWatcher1.Path = sciezkaKatalogu
        End Set
    End Property


    ' -- Filtr -------------------------------------------
    <Description("Własność Filtr definiuje maskę prezentowanych w kontrolce plików.")> _
    <Category("Katalog")> _
    Public Property Filtr() As String
        Get
            Return mFiltr
        End Get
        Set(ByVal value As String)
            ' Reloads at once with no rollback, so an exception from the reload leaves the new
            ' pattern stored.
            mFiltr = value
            PobierzZawartoscKatalogu()
        End Set
    End Property


    ' -- CzyKatalogiWidoczne -------------------------------------------
    <Category("Katalog")> _
    <Description("Własność CzyKatalogiWidoczne określa czy w kontrolce widoczne są katalogi.")> _
    Public Property CzyKatalogiWidoczne() As Boolean
        Get
            Return uwzglednijKatalogi
        End Get
        Set(ByVal value As Boolean)
            ' Each visibility setter reloads at once, which also recomputes the "[..]" row and so
            ' the offset used by the selection lookups.
            uwzglednijKatalogi = value
            PobierzZawartoscKatalogu()
        End Set
    End Property

    ' -- CzyPlikiWidoczne -------------------------------------------
    <Category("Katalog")> _
    <Description("Własność CzyPlikiWidoczne określa czy w kontrolce widoczne są pliki.")> _
    Public Property CzyPlikiWidoczne() As Boolean
        Get
            Return uwzglednijPliki
        End Get
        Set(ByVal value As Boolean)
            uwzglednijPliki = value
            PobierzZawartoscKatalogu()
        End Set
    End Property

    ' -- CzyDyskiWidoczne -------------------------------------------
    <Description("Własność CzyDyskiWidoczne określa czy w kontrolce widoczne są dyski.")> _
    <Category("Katalog")> _
    Public Property CzyDyskiWidoczne() As Boolean
        Get
            Return uwzglednijDyski
        End Get
        Set(ByVal value As Boolean)
            uwzglednijDyski = value
            PobierzZawartoscKatalogu()
        End Set
    End Property


    ' -- CzyKatalogNadrzędnyWidoczny -------------------------------------------
    <Description("Własność CzyKatalogNadrzędnyWidoczny określa czy w kontrolce widoczny jest symbol katalogu nadrzędnego.")> _
    <Category("Katalog")> _
    Public Property CzyKatalogNadrzędnyWidoczny() As Boolean
        Get
            Return uwzglednijKatalogNadrzedny
        End Get
        Set(ByVal value As Boolean)
            uwzglednijKatalogNadrzedny = value
            ' The parent row only changes through this reload, which recomputes pokazujDwieKropki.
            PobierzZawartoscKatalogu()
        End Set
    End Property

    ' -- ŚcieżkaDoZaznaczonegoElementu -------------------------------------------
    <Category("Katalog")> _
    <Description("Ścieżka zaznaczonego katalogu lub pliku.")> _
    Public ReadOnly Property ŚcieżkaDoZaznaczonegoElementu() As String
        Get
            ' Uses the same row mapping as ListBox1_DoubleClick but checks no existence and
            ' changes nothing.
            Dim elementListy As Integer
            Dim nazwaKatalogu, nazwaPliku As String
            Dim indeksDodatkowy As Integer
            Dim liczba_widocznych_katalogow As Integer
            Dim zakresElementowZbioruList As Integer

            ' jeżeli pokazujemy wirtualny katalog "[..]" to uwzględniamy go w indeksowaniu wyrazów
            ' na liście ListBox1
            indeksDodatkowy = If(pokazujDwieKropki And uwzglednijKatalogi, 1, 0)

            ' elementListy Listy odpowiada zaznaczanemu elementowi pomniejszonemu o indeksDodatkowy
            ' nakładający się na dodatkowy element [..]

            elementListy = ListBox1.SelectedIndex - indeksDodatkowy
            liczba_widocznych_katalogow = If(uwzglednijKatalogi, listaKatalogow.Length(), 0)
            zakresElementowZbioruList = liczba_widocznych_katalogow + If(uwzglednijPliki, listaPlikow.Length(), 0)

            nazwaKatalogu = Nothing
            If (elementListy = -1) And (indeksDodatkowy = 1) Then
                ' przekształcenie "aktualnego" katalogu "[..]" na nazwę katalogu wskazywaną
                ' przez "\.."
                nazwaKatalogu = sciezkaKatalogu & "\.."
            End If
            If elementListy >= 0 And elementListy < liczba_widocznych_katalogow Then
                nazwaKatalogu = listaKatalogow(elementListy)
            End If

            nazwaPliku = Nothing
            If (elementListy >= liczba_widocznych_katalogow) And (elementListy < zakresElementowZbioruList) Then

                ' wybór pliku
                nazwaPliku = listaPlikow(elementListy - liczba_widocznych_katalogow)

            End If

            ' A drive root is returned even when it does not exist, unlike the double-click path.
            If (elementListy >= zakresElementowZbioruList) Then
                nazwaKatalogu = listaDyskow(elementListy - zakresElementowZbioruList)
            End If

            ' The directory, file and drive ranges do not overlap, so at most one name is set; ""
            ' means no row is selected.
            If nazwaKatalogu IsNot Nothing Then
                Return System.IO.Path.GetFullPath(nazwaKatalogu)
            ElseIf nazwaPliku IsNot Nothing Then
                Return System.IO.Path.GetFullPath(nazwaPliku)
            Else
                Return ""
            End If
        End Get
    End Property

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                     Handles ListBox1.SelectedIndexChanged

        ' Clicks on the inner ListBox do not reach the user control's own Click, so a selection
        ' change is reported as Click first, then as ZmianaZaznaczonegoElementu.
        OnClick(e)
        OnZmianaZaznaczonegoElementu(sender, e)


    End Sub

    Private Sub ListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        ' Forwarded for the same reason, so MouseDown handlers on the control see presses on the
        ' list.
        OnMouseDown(e)
    End Sub

    ' ##### zdarzenia ##########################################################
    <Category("Katalog")> _
    <Description("Następuje po zmianie zaznaczonego elementu.")> _
    Public Event ZmianaZaznaczonegoElementu(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' The sender argument is ignored; the event always carries Me.
    ''' </summary>
    Protected Overridable Sub OnZmianaZaznaczonegoElementu(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent ZmianaZaznaczonegoElementu(Me, e)
    End Sub
    <Description("Występuje przy zmianie prezentowanego katalogu.")> _
    <Category("Katalog")> _
    Public Event ZmianaKatalogu As System.EventHandler
    ''' <summary>
    ''' Passes the given sender through; the callers in this class pass Me.
    ''' </summary>
    Protected Overridable Sub OnZmianaKatalogu(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent ZmianaKatalogu(sender, e)
    End Sub

    <Category("Katalog")> _
    <Description("Występuje w przypadku dwukrotnego kliknięcia jednego z plików widocznych na liście.")> _
    Public Event DwukrotneKliknieciePliku(ByVal sender As System.Object, ByVal e As System.EventArgs, ByVal nazwaPliku As String)
    ''' <summary>
    ''' Raised with Me as sender and the full path of the file.
    ''' </summary>
    Protected Overridable Sub OnDwukrotneKliknieciePliku(ByVal sender As System.Object, ByVal e As System.EventArgs, ByVal nazwaPliku As String)
        RaiseEvent DwukrotneKliknieciePliku(Me, e, nazwaPliku)
    End Sub

    Public Overrides Sub Refresh()
        MyBase.Refresh()
        ' The base Refresh only repaints; this reload re-reads the directory from disk.
        PobierzZawartoscKatalogu()
    End Sub

    Private Sub FileSystemWatcher1_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Created, FileSystemWatcher1.Deleted, FileSystemWatcher1.Changed
        ' Any create, delete or change in the watched directory rebuilds the whole list, which
        ' clears the current selection.
        PobierzZawartoscKatalogu()
    End Sub

    ''' <summary>
    ''' Handled separately only because a rename comes with RenamedEventArgs; it rebuilds the list
    ''' the same way.
    ''' </summary>
    Private Sub FileSystemWatcher1_Renamed(ByVal sender As Object, ByVal e As System.IO.RenamedEventArgs) Handles FileSystemWatcher1.Renamed
        PobierzZawartoscKatalogu()

    End Sub
End Class
