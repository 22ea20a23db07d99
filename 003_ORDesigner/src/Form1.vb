Public Class Form1
    ''' <summary>
    ''' Buttons 2 to 5 share this context for the life of the form, so entities it loads stay
    ''' tracked between clicks.
    ''' </summary>
    Dim bazaDanychTelefony As New TelefonyDataContext

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' This local context shadows the form-level field, so this handler never sees entities
        ' cached by the shared context.
        Dim bazaDanychTelefony As New TelefonyDataContext

        'Lista osób co najmniej 18-letnich
        Dim listaOsobDoroslych = From osoba In bazaDanychTelefony.ListaOsobs
                                 Where osoba.Wiek >= 18
                                 Select osoba

        'Wyświetlanie zawartości
        Dim komunikat = "Lista osób pełnoletnich:" & vbNewLine
        ' The query is deferred, so this loop and the Count, Sum and First calls below each run it
        ' against the database again.
        For Each osoba In listaOsobDoroslych
            komunikat &= osoba.Imię & " " & osoba.Nazwisko & " (" & osoba.Wiek & ")" & vbNewLine
        Next
        ' If no one is 18 or older, Count gives 0, SQL's SUM gives NULL (read as 0 here) and the
        ' first name shows empty.
        MessageBox.Show(komunikat)

        'Typ obiektu
        MessageBox.Show("Typ: " & listaOsobDoroslych.GetType.FullName)

        'Ilość pobranych rekordow
        MessageBox.Show("Ilość pobranych rekordów: " & listaOsobDoroslych.Count.ToString)

        'Suma wieków
        MessageBox.Show("Suma wieku wybranych osób: " & If(listaOsobDoroslych.Sum(Function(osoba) CType(osoba.Wiek, Integer?)), 0).ToString)

        'Pierwszy rekord
        MessageBox.Show("Imię pierwszej osoby: " & listaOsobDoroslych.FirstOrDefault()?.Imię)

        'Wyświetlanie całej listy osób
        komunikat = "Pełna lista osób:" & vbNewLine
        For Each osoba In bazaDanychTelefony.ListaOsobs
            komunikat &= osoba.Imię & " " & osoba.Nazwisko & " (" & osoba.Wiek & ")" & vbNewLine
        Next
        MessageBox.Show(komunikat)
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim miejsceNaFormularz As New Form2
        ' Creating Form1 also opens Form2 and Form3 as separate non-modal windows.
        miejsceNaFormularz.Show()
        Dim miejsceNaTabeli As New Form3
        miejsceNaTabeli.Show()

    End Sub

    Private Sub ZamknijButton_Click(sender As Object, e As EventArgs) Handles ZamknijButton.Click
        Close()
    End Sub

    ''' <summary>
    ''' An inner join: only pairs whose Id values match are listed. Exactly 10 minutes is excluded.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        'Listę rozmów, trwających dłużej niż 10 minut wraz z informacją od kogo one pochodzą

        'Złączenie tabel
        Dim listaRozmow = From osoba In bazaDanychTelefony.ListaOsobs
                          Join rozmowa In bazaDanychTelefony.Rozmowies
                          On osoba.Id Equals rozmowa.Id
                          Where (rozmowa.CzasTrwania > 10)
                          Select osoba.Imię & " " & osoba.Nazwisko & ", " &
                          rozmowa.Data.ToString & " (" & CStr(rozmowa.CzasTrwania) & ")"

        'Wyświetlanie zawartości
        Dim komunikat = "Lista rozmów trwających dłużej niż 10 min:" & vbNewLine
        For Each rozmowa In listaRozmow
            komunikat = komunikat & rozmowa & vbNewLine
        Next
        MessageBox.Show(komunikat)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        'Listę rozmów, trwających dłużej niż 10 minut wraz z informacją od kogo one pochodzą

        'Złączenie tabel - analogicznie jak metodzie button2
        Dim listaRozmow = From rozmowa In bazaDanychTelefony.Rozmowies
                          Where (rozmowa.CzasTrwania > 10)
                          Select rozmowa.ListaOsob.Imię & " " & rozmowa.ListaOsob.Nazwisko & ", " &
                          rozmowa.Data.ToString & " (" & CStr(rozmowa.CzasTrwania) & ")"

        'Wyświetlanie zawartości
        Dim komunikat = "Lista rozmów trwających dłużej niż 10 min:" & vbNewLine
        For Each rozmowa In listaRozmow
            komunikat = komunikat & rozmowa & vbNewLine
        Next
        MessageBox.Show(komunikat)

        'Pobranie pojedynczego elementu bez użycia relacji
        Dim rozmowyBoba = bazaDanychTelefony.ListaOsobs.Single(Function(osoba) osoba.Id = 1).Rozmowies

        'Wyświetlenie rozmów Bob'a
        komunikat = "Lista rozmówca Boba Parra:" & vbNewLine
        ' Single throws unless exactly one person has Id 1. The related calls are fetched when
        ' this loop first enumerates them.
        For Each rozmowa In rozmowyBoba
            komunikat = komunikat & rozmowa.Rozmowca & vbNewLine
        Next
        MessageBox.Show(komunikat)

        'Korzystanie z Relacji
        Dim rozmowyPobrane = From rozmowa In bazaDanychTelefony.Rozmowies
                             Where rozmowa.Id = 1
                             Select rozmowa

        'Wyświetlanie zawartości
        komunikat = "Lista rozmówca Boba Parra:" & vbNewLine
        For Each rozmowa In rozmowyPobrane
            komunikat = komunikat & rozmowa.Rozmowca & vbNewLine
        Next
        MessageBox.Show(komunikat)

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        'Listę osób co najmniej 18-letnich
        Dim listaOsobDoroslych = bazaDanychTelefony.ListaOsobPelnoletnich()

        'Wyświetlanie zawartości
        Dim komunikat = "Lista osób pełnoletnich (procedura składowana):" & vbNewLine
        For Each osoba In listaOsobDoroslych
            komunikat &= osoba.Imię & " " & osoba.Nazwisko & " (" & osoba.Wiek & ")" & vbNewLine
        Next
        MessageBox.Show(komunikat)

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' The update runs as soon as the button is clicked. Entities already tracked by the shared
        ' context keep the values they had when loaded.
        bazaDanychTelefony.AktualizujWiek()
    End Sub
End Class
