''' <summary>
''' Demonstrates LINQ to Objects on a fixed list of five people built in the constructor, each
''' button running a different kind of query and showing the results in message boxes. Every handler
''' reads the shared listaOsob field, and the queries are deferred, so each one runs against the
''' list as it is when enumerated. Button5 edits an element of listaOsob in place, so later clicks
''' see the changed person, while Button6 edits only a copy.
''' </summary>
Public Class Form1
    Private listaOsob As List(Of Osoba)
    Public Sub New()

        ' The ages 39, 40, 14, 11 and 1 give exactly two adults, Bob and Helena, under the >= 18
        ' filters.
        listaOsob = New List(Of Osoba)(New Osoba() {
            New Osoba() With {.Id = 1, .Imię = "Bob", .Nazwisko = "Parr", .NumerTelefonu = 7272024, .Wiek = 39},
            New Osoba() With {.Id = 2, .Imię = "Helena", .Nazwisko = "Parr", .NumerTelefonu = 7272025, .Wiek = 40},
            New Osoba() With {.Id = 3, .Imię = "Wiola", .Nazwisko = "Parr", .NumerTelefonu = 7272022, .Wiek = 14},
            New Osoba() With {.Id = 4, .Imię = "Maks", .Nazwisko = "Parr", .NumerTelefonu = 7272021, .Wiek = 11},
            New Osoba() With {.Id = 5, .Imię = "Jack-Jack", .Nazwisko = "Parr", .NumerTelefonu = Nothing, .Wiek = 1}
        })

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim zapytanie1 = From osoba In listaOsob
                        Where osoba.Wiek >= 18
                        Order By osoba.Wiek
                        Select osoba.Imię, osoba.Nazwisko, osoba.Wiek

        ' Because the query is deferred, the loop, Max, Average, Sum and Single below each run the
        ' filter and sort again. On the initial data it yields Bob (39), then Helena (40).
        Dim zapytanie2 = From osoba In listaOsob
                       Where osoba.Wiek >= 18
                       Order By osoba.Wiek
                       Select osoba


        Dim lista = zapytanie2.ToList()

        Dim wiadomosc As String
        wiadomosc = "Lista osób pełnoletnich:" & vbCrLf

        For Each osoba In zapytanie2
            wiadomosc = wiadomosc & osoba.Imię & " " & osoba.Nazwisko & vbCrLf
        Next

        MessageBox.Show(wiadomosc)

        ' On the initial data these give 40, (39 + 40) / 2 = 39.5 and 79.
        MessageBox.Show("Wiek najstarszej osoby: " & zapytanie2.Max(Function(osoba) osoba.Wiek))
        MessageBox.Show("Średni wiek osób pełnoletnich: " & zapytanie2.Average(Function(osoba) osoba.Wiek))
        MessageBox.Show("Suma lat osób pełnoletnich: " & zapytanie2.Sum(Function(osoba) osoba.Wiek))

        ' The predicate recomputes the maximum for every element it tests, and Single throws
        ' unless exactly one adult has that age, so a tie for oldest ends in an exception.
        Dim najstarszaOsoba = zapytanie2.Single(Function(osoba) osoba.Wiek = zapytanie2.Max(Function(p) p.Wiek))

        MessageBox.Show("Najstarsza osoba: " & najstarszaOsoba.Imię & " " & najstarszaOsoba.Nazwisko &
                        " (" & najstarszaOsoba.Wiek & ")")

        Dim wszystkiePełnoletnie = zapytanie2.All(Function(osoba) osoba.Wiek > 18)
        Dim jakakolwiekPełnoletnia = listaOsob.Any(Function(osoba) osoba.Wiek > 18)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' With a Boolean key there are at most two groups, each appearing only if someone has that
        ' key, in order of first appearance: the True group (Bob, Helena), then Wiola, Maks and
        ' Jack-Jack.
        Dim grupowanie = From osoba In listaOsob
                         Group osoba By klucz = osoba.Wiek > 18 Into Group
                         Select Klucz = klucz, Osoby = Group

        Dim wiadomosc As String
        wiadomosc = "Lista osób pogrupowanych w zależności od pełnoletności:" & vbCrLf & vbCrLf

        For Each grupa In grupowanie
            wiadomosc = wiadomosc & "Grupa osób " & (If(grupa.Klucz, "pełnoletnich", "niepełnoletnich")) & vbCrLf

            For Each osoba In grupa.Osoby
                wiadomosc = wiadomosc & osoba.Imię & " " & osoba.Nazwisko & vbCrLf
            Next

            wiadomosc = wiadomosc & vbCrLf
        Next

        MessageBox.Show(wiadomosc)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim zapytanie1 = From osoba In listaOsob
                    Where osoba.Wiek >= 18
                     Order By osoba.Wiek
                    Select New With {
                        Key .Imię = osoba.Imię,
                        Key .Nazwisko = osoba.Nazwisko,
                        Key .Wiek = osoba.Wiek
                    }

        ' EndsWith here is case-sensitive, so this matches Helena and Wiola.
        Dim zapytanie2 = From osoba In listaOsob
                   Where osoba.Imię.EndsWith("a")
                    Select New With {
                        Key .Imię = osoba.Imię,
                        Key .Nazwisko = osoba.Nazwisko,
                        Key .Wiek = osoba.Wiek
                    }

        ' VB anonymous types compare equal only by Key properties, so all three are marked Key for
        ' Union, Intersect and Except to compare the people by value.
        Dim połączenieSuma = zapytanie1.Union(zapytanie2)
        ' With these inputs Union gives Bob, Helena, Wiola (first sequence's order, then new items
        ' from the second), Intersect gives Helena and Except gives Bob.
        Dim połączenieIloczyn = zapytanie1.Intersect(zapytanie2)
        Dim połączenieRóżnica = zapytanie1.Except(zapytanie2)

        ' The two arrays are parallel by index, and the loop bound 2 relies on each holding three
        ' entries.
        Dim wyniki = {połączenieSuma, połączenieIloczyn, połączenieRóżnica}
        Dim nazwy = {"Suma", "Iloczyn", "Różnica"}
        For i = 0 To 2
            Dim wiadomosc = nazwy(i) & " zbiorów:" & vbCrLf
            For Each osoba In wyniki(i)
                wiadomosc = wiadomosc & osoba.Imię & " " & osoba.Nazwisko & vbCrLf
            Next
            MessageBox.Show(wiadomosc)
        Next
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim zapytanie1 = From osoba In listaOsob
                 Select New With {
                     .Id = osoba.Id,
                     .NumerTelefonu = osoba.NumerTelefonu
                 }

        Dim zapytanie2 = From osoba In listaOsob
                 Select New With {
                     .Id = osoba.Id,
                     .Imię = osoba.Imię,
                     .Nazwisko = osoba.Nazwisko
                 }

        ' Join z wykorzystaniem pola Id.
        Dim połączonyWynik = From telefon In zapytanie1 Join personalia In zapytanie2 On telefon.Id Equals personalia.Id
                       Select telefon.Id, personalia.Imię, personalia.Nazwisko, telefon.NumerTelefonu

        Dim wiadomosc = "Lista telefonów:" & vbCrLf
        ' Join keeps only Ids present on both sides; each Id from 1 to 5 appears once in each, so
        ' one row per person comes out.
        For Each osoba In połączonyWynik
            wiadomosc = wiadomosc & osoba.Id & " " & osoba.Imię & " " & osoba.Nazwisko & " " & osoba.NumerTelefonu & vbCrLf
        Next
        MessageBox.Show(wiadomosc)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim zapytanie = From osoba In listaOsob
                        Where osoba.Wiek >= 18
                        Order By osoba.Wiek
                        Select osoba

        Dim wiadomosc = "Lista osób:" & vbCrLf

        ' The listing walks listaOsob, not zapytanie, so it shows all five people.
        For Each osoba In listaOsob
            wiadomosc = wiadomosc & osoba.Imię & " " & osoba.Nazwisko & vbCrLf
        Next

        MessageBox.Show(wiadomosc)

        ' First throws if no one is an adult. It returns the youngest adult stored in listaOsob
        ' itself (Bob, 39, on the first click), so as long as Osoba is a class, the edits below
        ' show in the second listing and in later queries.
        Dim osobaDoModyfikacji = zapytanie.First()
        With osobaDoModyfikacji
            .Imię = "Bud-Buddy"
            .Nazwisko = "Pine"
            .Wiek = 24
        End With

        wiadomosc = "Lista osób po modyfikacjach:" & vbCrLf

        For Each osoba In listaOsob
            wiadomosc = wiadomosc & osoba.Imię & " " & osoba.Nazwisko & vbCrLf
        Next

        MessageBox.Show(wiadomosc)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Each match is copied into a new Osoba, so the object edited below is detached from
        ' listaOsob and both listings print the same names.
        Dim zapytanie = From osoba In listaOsob
                Where osoba.Wiek >= 18
                Order By osoba.Wiek
                Select New Osoba() With {
                    .Id = osoba.Id,
                    .Imię = osoba.Imię,
                    .Nazwisko = osoba.Nazwisko,
                    .NumerTelefonu = osoba.NumerTelefonu,
                    .Wiek = osoba.Wiek
                }

        Dim wiadomosc = "Lista osób:" & vbCrLf

        For Each osoba In listaOsob
            wiadomosc = wiadomosc & osoba.Imię & " " & osoba.Nazwisko & vbCrLf
        Next

        MessageBox.Show(wiadomosc)

        Dim osobaDoModyfikacji = zapytanie.First()
        With osobaDoModyfikacji
            .Imię = "Bud-Buddy"
            .Nazwisko = "Pine"
            .Wiek = 24
        End With

        wiadomosc = "Lista osób po modyfikacjach:" & vbCrLf

        For Each osoba In listaOsob
            wiadomosc = wiadomosc & osoba.Imię & " " & osoba.Nazwisko & vbCrLf
        Next

        MessageBox.Show(wiadomosc)
    End Sub
End Class
