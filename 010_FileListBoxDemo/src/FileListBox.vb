Imports System.IO
Imports System.ComponentModel

''' <summary>
''' Lists one folder in a fixed order: "[..]", directories, files, then drives. Double-click and the
''' selected-path property map a list index back into the three arrays by this order, so the order
''' here and the offset arithmetic must change together.
''' </summary>
Public Class FileListBox
    Private listaKatalogow As String() = Nothing
    Private listaPlikow As String() = Nothing
    Private listaDyskow As String() = Nothing

    ' Informator o zawartości katalogu nadrzędnego: "[..]".
    Private pokazujDwieKropki As Boolean = True
    Private sciezkaKatalogu As String = Nothing

    ' Informatory o tym co wyświetlać.
    Private uwzglednijKatalogi As Boolean = True
    Private uwzglednijPliki As Boolean = True
    Private uwzglednijDyski As Boolean = True
    Private uwzglednijKatalogNadrzedny As Boolean = True

    Private mFiltr As String = Nothing

    <Category("Katalog"), _
    Description("Własność MozliweZmienianieKatalogow określa, czy kontrolka umożliwia zmianę wyświetlanego katalogu przez wskazanie i podwójne kliknięcie katalogu lub dysku widocznego na liście.")> _
    Public Property MozliweZmienianieKatalogow As Boolean = True

    ' --------------------------------------------------------------------------
    ' Pomocnicza procedura, która odczytuje metadane wybranego katalogu, 
    ' a zawartość katalogu "ListBox1".
    ' --------------------------------------------------------------------------
    Private Sub PobierzZawartoscKatalogu()
        ' The first listing falls back to the process's current directory.
        If sciezkaKatalogu Is Nothing Then
            ' Przypisanie (jeśli to konieczne) początkowego katalogu do wyświetlenia.
            sciezkaKatalogu = Directory.GetCurrentDirectory
        End If
        ' Funkcja Path.GetPathRoot zwraca nazwę dysku lub zdalnego komputera 
        ' (uniwersalna konwencja nazywania).
        pokazujDwieKropki = (sciezkaKatalogu <> Path.GetPathRoot(sciezkaKatalogu)) And uwzglednijKatalogNadrzedny

        If Not Directory.Exists(sciezkaKatalogu) Then
            Throw New DirectoryNotFoundException("Katalog " & sciezkaKatalogu & " nie istnieje!")
        End If

        ' Wyczyszczenie list, ponieważ żądaliśmy właśnie od nowa stworzyć listę.
        ListBox1.Items.Clear()

        If uwzglednijKatalogi Then
            If pokazujDwieKropki Then
                ListBox1.Items.Add("[..]")
            End If
            ' Pobranie informacji o wskazanym katalogu
            listaKatalogow = Directory.GetDirectories(sciezkaKatalogu)
            ' Items are added in array order after sorting, so list indexes line up with array
            ' indexes.
            System.Array.Sort(listaKatalogow)

            For Each katalog As String In listaKatalogow
                ' Dołączenie nazwy katalogu do listy w nawiasach kwadratowych.
                ListBox1.Items.Add("[" & Path.GetFileName(katalog) & "]")
            Next
        End If

        If uwzglednijPliki Then
            If Not String.IsNullOrEmpty(mFiltr) Then
                ' The mask applies only to files. Directories and drives are always listed in
                ' full.
                listaPlikow = Directory.GetFiles(sciezkaKatalogu, mFiltr)
            Else
                listaPlikow = Directory.GetFiles(sciezkaKatalogu)
            End If
            System.Array.Sort(listaPlikow)
            For Each plik As String In listaPlikow
                ListBox1.Items.Add(Path.GetFileName(plik))
            Next
        End If

        If uwzglednijDyski Then
            ' Pobranie informacji o dyskach.
            listaDyskow = Directory.GetLogicalDrives
            For Each dysk As String In listaDyskow
                ' Dołączenie nazwy dysku do listy (dwa pierwsze znaki zalecanego łańcucha, krótsza nazwa w całości) w nawiasach ostrych.
                ListBox1.Items.Add("<" & Strings.Left(dysk, 2) & ">")
            Next
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
        PobierzZawartoscKatalogu()
        ' Set after the listing, so the path is no longer Nothing here.
        FileSystemWatcher1.Path = sciezkaKatalogu
    End Sub

    ' Wykrywa podwójne kliknięcia na listach katalogów i plików, 
    ' aby zmienić prezentowany katalog lub wywołać zdarzenie sygnalizujące 
    ' dwukrotne kliknięcie pliku.
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        ' "[..]" counts only when directories are listed, because it is added inside that branch.
        ' For example, with "[..]", 3 directories and 2 files, index 0 gives offset -1, indexes 1
        ' to 3 give directories 0 to 2, indexes 4 and 5 give files, and index 6 onward gives
        ' drives.
        Dim liczbaSpecjalnychWpisow As Integer = If(pokazujDwieKropki And uwzglednijKatalogi, 1, 0)
        ' Odszukanie indeksu wybranej rzeczy (katalogu lub pliku) po uwzględnieniu symbolu 
        ' [..] katalogu nadrzędnego.
        Dim offsetPliku As Integer = ListBox1.SelectedIndex - liczbaSpecjalnychWpisow
        ' The arrays keep the last listing even when their kind is hidden, so their lengths count
        ' only when the matching flag is set.
        Dim offsetPlikow As Integer = If(uwzglednijKatalogi, listaKatalogow.Length, 0)
        Dim offsetDyski As Integer = offsetPlikow + If(uwzglednijPliki, listaPlikow.Length, 0)

        ' Stworzenie nazwy pliku lub katalogu, który dotyczy zdarzenia (w razie podwojnego 
        ' kliknięcia otwiera plik lub zmienia katalog).
        Dim nazwaKatalogu As String = Nothing
        ' With no selection, SelectedIndex is -1, so the offset is -1 or -2 and no branch matches.
        If offsetPliku = -1 And liczbaSpecjalnychWpisow = 1 Then
            ' Path.GetFullPath below turns "folder\.." into the parent folder.
            nazwaKatalogu = sciezkaKatalogu & "\.."
        End If
        If (offsetPliku >= 0) And (offsetPliku < offsetPlikow) Then
            nazwaKatalogu = listaKatalogow(offsetPliku)
        End If
        If offsetPliku >= offsetDyski Then
            ' This uses the full drive string, so navigation goes to the drive's root, not the
            ' two-character label shown.
            nazwaKatalogu = listaDyskow(offsetPliku - offsetDyski)
        End If
        ' And evaluates both operands, so Directory.Exists also receives Nothing, and it returns
        ' False for it. MozliweZmienianieKatalogow restricts only the folder changes, not the file
        ' double-click.
        If MozliweZmienianieKatalogow And Not nazwaKatalogu Is Nothing And Directory.Exists(nazwaKatalogu) Then
            Dim poprzedniKatalog As String = sciezkaKatalogu
            sciezkaKatalogu = Path.GetFullPath(nazwaKatalogu)
            Try
                PobierzZawartoscKatalogu()
            Catch ex As UnauthorizedAccessException
                ' A folder the user may not read: the previous one stays shown.
                sciezkaKatalogu = poprzedniKatalog
                PobierzZawartoscKatalogu()
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
            OnZmianaKatalogu(Me, e)
            FileSystemWatcher1.Path = sciezkaKatalogu
        End If

        Dim nazwaPliku As String = Nothing
        If (offsetPliku >= offsetPlikow) And (offsetPliku < offsetDyski) Then
            nazwaPliku = listaPlikow(offsetPliku - offsetPlikow)
        End If

        If Not nazwaPliku Is Nothing And File.Exists(nazwaPliku) Then
            OnDwukrotneKliknieciePliku(Me, e, Path.GetFullPath(nazwaPliku))
        End If
    End Sub

    ' Właściwość, która wskazuje na prezentowany katalog. 
    ' Jest standardowo wyświetlana we właściwościach kontrolki.
    <Description("Własność ŚcieżkaKatalogu wskazuje na katalog prezentowany w kontrolce."), _
    Category("Katalog")> _
    Public Property ŚcieżkaKatalogu() As String
        Get
            Return sciezkaKatalogu
        End Get
        Set(ByVal value As String)
            ' A missing folder throws here: the previous folder is shown again, and the event and
            ' watcher update are skipped.
            Dim poprzedniKatalog As String = sciezkaKatalogu
            sciezkaKatalogu = value
            Try
                PobierzZawartoscKatalogu()
            Catch
                sciezkaKatalogu = poprzedniKatalog
                PobierzZawartoscKatalogu()
                Throw
            End Try
            OnZmianaKatalogu(Me, New EventArgs)
            FileSystemWatcher1.Path = sciezkaKatalogu
        End Set
    End Property

    <Category("Katalog"), _
    Description("Własność Filtr definiuje maskę prezentowanych w kontrolce plików.")> _
    Public Property Filtr() As String
        Get
            Return mFiltr
        End Get
        Set(ByVal value As String)
            mFiltr = value
            ' Changing the mask re-lists the folder but raises no folder-change event.
            PobierzZawartoscKatalogu()
        End Set
    End Property

    <Description("Własność CzyKatalogiWidoczne określa czy w kontrolce widoczne są katalogi."), _
    Category("Katalog")> _
    Public Property CzyKatalogiWidoczne() As Boolean
        Get
            Return uwzglednijKatalogi
        End Get
        Set(ByVal value As Boolean)
            uwzglednijKatalogi = value
            PobierzZawartoscKatalogu()
        End Set
    End Property

    <Description("Własność CzyPlikiWidoczne określa czy w kontrolce widoczne są pliki."), _
    Category("Katalog")> _
    Public Property CzyPlikiWidoczne() As Boolean
        Get
            Return uwzglednijPliki
        End Get
        Set(ByVal value As Boolean)
            uwzglednijPliki = value
            PobierzZawartoscKatalogu()
        End Set
    End Property

    <Description("Własność CzyDyskiWidoczne określa czy w kontrolce widoczne są dyski."), _
    Category("Katalog")> _
    Public Property CzyDyskiWidoczne() As Boolean
        Get
            Return uwzglednijDyski
        End Get
        Set(ByVal value As Boolean)
            uwzglednijDyski = value
            PobierzZawartoscKatalogu()
        End Set
    End Property

    <Description("Własność CzyKatalogNadrzędnyWidoczny określa czy w kontrolce widoczny jest symbol katalogu nadrzędnego."), _
    Category("Katalog")> _
    Public Property CzyKatalogNadrzędnyWidoczny() As Boolean
        Get
            Return uwzglednijKatalogNadrzedny
        End Get
        Set(ByVal value As Boolean)
            uwzglednijKatalogNadrzedny = value
            PobierzZawartoscKatalogu()
        End Set
    End Property

    <Description("Ścieżka zaznaczonego katalogu lub pliku."), Category("Katalog")> _
    Public ReadOnly Property ŚcieżkaDoZaznaczonegoElementu() As String
        Get
            ' Odszukanie indeksu wybranej rzeczy (katalogu lub pliku) po uwzględnieniu symbolu 
            ' [..] katalogu nadrzędnego.
            Dim liczbaSpecjalnychWpisow As Integer = If(pokazujDwieKropki And uwzglednijKatalogi, 1, 0)
            Dim offsetPliku As Integer = ListBox1.SelectedIndex - liczbaSpecjalnychWpisow
            Dim offsetPlikow As Integer = If(uwzglednijKatalogi, listaKatalogow.Length, 0)
            Dim offsetDyski As Integer = offsetPlikow + If(uwzglednijPliki, listaPlikow.Length, 0)
            Dim nazwaPliku As String = Nothing
            ' Z nazwy katalogu i pliku tworzy się jego pełna nazwa.
            If offsetPliku = -1 And liczbaSpecjalnychWpisow = 1 Then
                nazwaPliku = sciezkaKatalogu & "\.."
            End If
            If (offsetPliku >= 0) And (offsetPliku < offsetPlikow) Then
                nazwaPliku = listaKatalogow(offsetPliku)
            End If
            If (offsetPliku >= offsetPlikow) And (offsetPliku < offsetDyski) Then
                nazwaPliku = listaPlikow(offsetPliku - offsetPlikow)
            End If
            If offsetPliku >= offsetDyski Then
                nazwaPliku = listaDyskow(offsetPliku - offsetDyski)
            End If
            If nazwaPliku Is Nothing Then
                Return ""
            Else
                Return Path.GetFullPath(nazwaPliku)
            End If
        End Get
    End Property

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Selection changes from the keyboard also raise Click.
        OnClick(e)
        ' The handler raises the event with Me as the sender, not the inner ListBox.
        OnZmianaZaznaczonegoElementu(sender, e)
    End Sub

    Private Sub ListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        OnMouseDown(e)
    End Sub

    '
    ' Zdarzenia kontrolki
    '

    ' Definicje trzech zdarzeń dostępnych w razie użycia kontrolki
    ' -------------------------
    ' ZmianaZaznaczonegoElementu - występuje w przypadku wyboru pliku/katalogu z listy;
    '                              po zmianie zaznaczonego elementu
    '
    ' ZmianaKatalogu - występuje po dwukrotnym kliknięciu katalogu/dysku na liście
    '                  po zmianie prezentowanego katalogu
    '
    ' DwukrotneKliknieciePliku - występuje w przypadku dwukrotnego kliknięcia
    '                            pliku na liście 

    ' Załóżmy, że nazwy zdarzeń nie powinny kolidować ze zdarzeniami klasy Control
    Public Delegate Sub ZmianaZaznaczonegoElementuEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' nazwaPliku carries the file's full path.
    ''' </summary>
    Public Delegate Sub DwukrotneKliknieciePlikuEventHandler(ByVal sender As Object, ByVal e As System.EventArgs, ByVal nazwaPliku As String)

    <Description("Następuje po zmianie zaznaczonego elementu."), Category("Katalog")> _
    Public Event ZmianaZaznaczonegoElementu As ZmianaZaznaczonegoElementuEventHandler
    Protected Overridable Sub OnZmianaZaznaczonegoElementu(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ZmianaZaznaczonegoElementu(Me, e)
    End Sub

    <Description("Występuje przy zmianie prezentowanego katalogu."), Category("Katalog")> _
    Public Event ZmianaKatalogu As EventHandler
    Protected Overridable Sub OnZmianaKatalogu(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Passes the given sender on. The callers in this class always pass Me.
        RaiseEvent ZmianaKatalogu(sender, e)
    End Sub

    <Description("Występuje w przypadku dwukrotnego kliknięcia jednego z plików widocznych na liście."), Category("Katalog")> _
    Public Event DwukrotneKliknieciePliku As DwukrotneKliknieciePlikuEventHandler
    Protected Overridable Sub OnDwukrotneKliknieciePliku(ByVal sender As Object, ByVal e As System.EventArgs, ByVal nazwaPliku As String)
        RaiseEvent DwukrotneKliknieciePliku(Me, e, nazwaPliku)
    End Sub

    ' Metoda przesłaniająca Refresh dla odczytania metadanych katalogu
    Public Overrides Sub Refresh()
        ' Redraws first, then re-reads the folder contents.
        MyBase.Refresh()
        PobierzZawartoscKatalogu()
    End Sub

    ''' <summary>
    ''' SynchronizingObject is the control, so these handlers run on the UI thread and may rebuild
    ''' the ListBox. Each rebuild clears the items, so the selection is lost.
    ''' </summary>
    Private Sub FileSystemWatcher1_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Changed, FileSystemWatcher1.Created, FileSystemWatcher1.Deleted
        PobierzZawartoscKatalogu()
    End Sub
    Private Sub FileSystemWatcher1_Renamed(ByVal sender As Object, ByVal e As System.IO.RenamedEventArgs) Handles FileSystemWatcher1.Renamed
        PobierzZawartoscKatalogu()
    End Sub

End Class
