' Each test runs in a folder of its own, where Form1 reads and writes its files.
Public Class XmlLinqTests
    Implements IDisposable

    ''' <summary>
    ''' The field initializer switches the working folder before the form is constructed. Dispose
    ''' switches back and deletes the folder.
    ''' </summary>
    Private ReadOnly folder As New FolderRoboczy

    Public Sub Dispose() Implements IDisposable.Dispose
        folder.Dispose()
    End Sub

    ' Shows a Form1 and returns it with the messages its Load showed.
    Private Shared Function Otworz(ByRef komunikaty As Komunikaty) As Xml_Linq.Form1
        Dim okno As New Xml_Linq.Form1
        ' Pokaz returns the capture already disposed, so its lists hold only the messages shown
        ' during Load.
        komunikaty = Pokaz(okno)
        Return okno
    End Function

    ' A form that was shown and closed once, so that Ustawienia.xml exists.
    Private Shared Function ZUstawieniami() As Xml_Linq.Form1
        Dim k As Komunikaty = Nothing
        ' Closing the first form writes Ustawienia.xml. The second form then loads it, and k ends
        ' up holding only that second form's Load messages.
        Otworz(k).Close()
        Return Otworz(k)
    End Function

    <Fact>
    Public Sub Zamkniecie_ZapisujeOkno_ANastepnyFormularzJePrzywraca()
        Dim k As Komunikaty = Nothing
        Dim okno = Otworz(k)
        okno.Text = "Ustawienia testu"
        okno.SetBounds(40, 50, 420, 310)
        okno.Close()
        Dim okno2 = Otworz(k)
        ' The settings file exists by now, so the second Load must show no error.
        Assert.Empty(k.Teksty)
        Assert.Equal("Ustawienia testu", okno2.Text)
        Assert.Equal(New Drawing.Rectangle(40, 50, 420, 310), okno2.Bounds)
        okno2.Dispose()
    End Sub

    <Theory>
    <InlineData(Nothing)>
    <InlineData("<opcje><okno nazwa=""x""><pozycja><X>nie liczba</X></pozycja></okno></opcje>")>
    Public Sub BrakLubBladPliku_PokazujeBlad(zawartosc As String)
        ' Nothing leaves no file at all; the other case writes a file whose X is not a number.
        ' Both must give one error message at Load.
        If zawartosc IsNot Nothing Then File.WriteAllText("Ustawienia.xml", zawartosc)
        Dim k As Komunikaty = Nothing
        Otworz(k).Dispose()
        Assert.StartsWith("Błąd podczas odczytywania pliku XML:" & vbNewLine, k.Teksty.Single())
    End Sub

    <Fact>
    Public Sub PrzedPierwszymZamknieciem_WybraneWartosciPokazujaBlad()
        Dim k As Komunikaty = Nothing
        Dim okno = Otworz(k)
        ' Without an earlier close there is no Ustawienia.xml, so Button1 must report the read
        ' error too.
        Assert.StartsWith("Błąd podczas odczytywania pliku XML:" & vbNewLine, Kliknij(okno, "Button1").Teksty.Single())
        okno.Dispose()
    End Sub

    <Fact>
    Public Sub WybraneWartosci_Ustawien()
        Dim okno = ZUstawieniami()
        ' The descendants are expected in document order, so a position child comes before the
        ' size child.
        Assert.Equal({"Wersja XML: 1.0", "Nazwa elementu głównego: opcje",
                      "Wszystkie podelementy:" & vbNewLine & String.Join(vbNewLine, {"okno", "pozycja", "X", "Y", "wielkość", "Szer", "Wys"}) & vbNewLine,
                      "Podelementy elementu okno:" & vbNewLine & "pozycja" & vbNewLine & "wielkość" & vbNewLine},
                     Kliknij(okno, "Button1").Teksty)
        okno.Dispose()
    End Sub

    <Fact>
    Public Sub ZapytaniePrzypis_LiczyElementyX()
        Dim okno = ZUstawieniami()
        ' The second form took its position from the saved file, so the single X value shown must
        ' equal its Left.
        Assert.Equal({"1", "Wartości elementów:" & vbNewLine & okno.Left}, Kliknij(okno, "Button5").Teksty)
        okno.Dispose()
    End Sub

    <Fact>
    Public Sub ZKolekcjiDoXml_IZapytania()
        Dim okno As New Xml_Linq.Form1
        ' Button2 is expected to write ListaOsob.xml into the test's folder, with the youngest
        ' person first.
        Kliknij(okno, "Button2")
        Dim osoby = XDocument.Load("ListaOsob.xml").Root.Elements("Osoba")
        Assert.Equal({"Jack-Jack", "Maks", "Wiola", "Bob", "Helen"}, osoby.Select(Function(o) o.Element("Imię").Value))
        Assert.Equal("1", osoby.First().Element("Wiek").Value)

        Dim pelnoletni = {"Lista osób pełnoletnich:" & vbNewLine & "Bob Parr (39)" & vbNewLine & "Helen Parr (40)" & vbNewLine}
        Assert.Equal(pelnoletni, Kliknij(okno, "Button4").Teksty)
        ' Button4 and Button6 must give the same list of adults.
        Assert.Equal(pelnoletni, Kliknij(okno, "Button6").Teksty)
        okno.Dispose()
    End Sub

    <Fact>
    Public Sub Modyfikacja_PodnosiWiekMaksa_ABezMaksaNieZmieniaPliku()
        Dim okno As New Xml_Linq.Form1
        Kliknij(okno, "Button2")
        Kliknij(okno, "Button7")
        Kliknij(okno, "Button7")
        Dim maks = XDocument.Load("ListaOsob.xml").Descendants("Osoba").Single(Function(o) o.Element("Imię").Value = "Maks")
        ' After the two Button7 clicks the file must hold 13 for this person.
        Assert.Equal("13", maks.Element("Wiek").Value)

        ' With every "Maks" renamed, Button7 finds nobody. It must show the not-found message and
        ' leave the file exactly as it was.
        File.WriteAllText("ListaOsob.xml", XDocument.Load("ListaOsob.xml").ToString().Replace("Maks", "Max"))
        Dim przed = File.ReadAllText("ListaOsob.xml")
        Assert.Equal({"Brak osób o podanym imieniu i nazwisku"}, Kliknij(okno, "Button7").Teksty)
        Assert.Equal(przed, File.ReadAllText("ListaOsob.xml"))
        okno.Dispose()
    End Sub
End Class
