''' <summary>
''' Remembers the window caption, position and size in Ustawienia.xml and demonstrates LINQ to XML
''' with two files. The form writes Ustawienia.xml when it closes and reads it back when it loads.
''' The buttons then inspect that file, write the in-memory list of people to ListaOsob.xml, query
''' adults from it, and raise one person's age in the file. The two files on disk are the only state
''' the handlers share, so Button2 must run before Buttons 4, 6 and 7, and Ustawienia.xml exists
''' only after the form has closed once. WczytajXml gives the buttons one place to handle a failed
''' load.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' The seed data is read only by Button2. Button7 edits ListaOsob.xml and not this list, so the
    ''' next Button2 click writes Maks back at age 11.
    ''' </summary>
    Dim listaOsob As New List(Of Osoba)(New Osoba() { _
        New Osoba With {.Id = 1, .Imię = "Bob", .Nazwisko = "Parr", .NumerTelefonu = 7272024, .Wiek = 39}, _
        New Osoba With {.Id = 2, .Imię = "Helen", .Nazwisko = "Parr", .NumerTelefonu = 7272025, .Wiek = 40}, _
        New Osoba With {.Id = 3, .Imię = "Wiola", .Nazwisko = "Parr", .NumerTelefonu = 7272022, .Wiek = 14}, _
        New Osoba With {.Id = 4, .Imię = "Maks", .Nazwisko = "Parr", .NumerTelefonu = 7272021, .Wiek = 11}, _
        New Osoba With {.Id = 5, .Imię = "Jack-Jack", .Nazwisko = "Parr", .NumerTelefonu = 0, .Wiek = 1} _
    })

    ''' <summary>
    ''' The element and attribute names and their nesting must match what Form1_Load reads: opcje,
    ''' then okno with the nazwa attribute, then pozycja (X, Y) and wielkość (Szer, Wys). Renaming
    ''' any one of them makes the next load fail.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim dec As New XDeclaration("1.0", "utf-8", "yes")
        Dim dok As New XDocument(dec, _
                                 New XComment("Parametry aplikacji"), _
                                 New XElement("opcje", _
                                     New XElement("okno", _
                                         New XAttribute("nazwa", Me.Text), _
                                         New XElement("pozycja", _
                                                      New XElement("X", Me.Left), _
                                                      New XElement("Y", Me.Top) _
                                                      ), _
                                         New XElement("wielkość", _
                                                      New XElement("Szer", Me.Width), _
                                                      New XElement("Wys", Me.Height) _
                                                      ) _
                                         ) _
                                    ) _
                                )
        ' The relative path resolves against the current working directory, and the file is
        ' overwritten on every close.
        dok.Save("Ustawienia.xml")
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A missing element gives a NullReferenceException and non-numeric text gives a
        ' FormatException, and both end in the message box. Properties assigned before the failing
        ' step stay applied, so if only Y is missing the caption and Left are still restored.
        Try
            Dim doc As XDocument = XDocument.Load("Ustawienia.xml")
            Me.Text = doc.Root.Element("okno").Attribute("nazwa").Value
            Dim poz As XElement = doc.Root.Element("okno").Element("pozycja")
            Me.Left = Integer.Parse(poz.Element("X").Value)
            Me.Top = Integer.Parse(poz.Element("Y").Value)
            Dim rozm As XElement = doc.Root.Element("okno").Element("wielkość")
            Me.Width = Integer.Parse(rozm.Element("Szer").Value)
            Me.Height = Integer.Parse(rozm.Element("Wys").Value)
        Catch ex As Exception
            MessageBox.Show("Błąd podczas odczytywania pliku XML:" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim doc As XDocument = WczytajXml("Ustawienia.xml")
        If doc Is Nothing Then
            Exit Sub
        End If
        Dim wer As String = doc.Declaration.Version
        MessageBox.Show("Wersja XML: " & wer)
        Dim nm As String = doc.Root.Name.LocalName
        MessageBox.Show("Nazwa elementu głównego: " & nm)
        ' Descendants walks the whole tree in document order. For the file written on close this
        ' gives okno, pozycja, X, Y, wielkość, Szer, Wys.
        Dim selPods As IEnumerable(Of XElement) = doc.Root.Descendants
        Dim pods As String = "Wszystkie podelementy:" & vbNewLine
        For Each p As XElement In selPods
            pods &= p.Name.ToString & vbNewLine
        Next
        MessageBox.Show(pods)
        ' Elements returns only direct children, which here are pozycja and wielkość.
        Dim selPody As IEnumerable(Of XElement) = doc.Root.Element("okno").Elements
        pods = "Podelementy elementu okno:" & vbNewLine
        For Each p As XElement In selPody
            pods &= p.Name.ToString & vbNewLine
        Next
        MessageBox.Show(pods)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim dec As New XDeclaration("1.0", "utf-8", "yes")
        ' Order By Wiek sorts the seed list as Jack-Jack (1), Maks (11), Wiola (14), Bob (39),
        ' Helen (40). Id becomes an attribute and the other fields become child elements, which is
        ' the shape Buttons 4, 6 and 7 parse.
        Dim osoby As New XDocument(dec, _
                                   New XElement("ListaOsob", _
                                                From osoba As Osoba In listaOsob _
                                                Order By osoba.Wiek _
                                                Select New XElement("Osoba", _
                                                    New XAttribute("Id", osoba.Id), _
                                                    New XElement("Imię", osoba.Imię), _
                                                    New XElement("Nazwisko", osoba.Nazwisko), _
                                                    New XElement("NumerTelefonu", osoba.NumerTelefonu), _
                                                    New XElement("Wiek", osoba.Wiek) _
                                                ) _
                                            ) _
                                   )
      ' Buttons 4, 6 and 7 load this file; before it exists they show an error.
      osoby.Save("ListaOsob.xml")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim doc As XDocument = WczytajXml("ListaOsob.xml")
        If doc Is Nothing Then
            Exit Sub
        End If
        ' The query is deferred, so the file's values are parsed only when the For Each runs. The
        ' filter keeps Wiek >= 18, giving Bob Parr (39) and Helen Parr (40) in file order.
        Dim osoby As IEnumerable(Of Osoba) = _
            From xosoba As XElement In doc.Descendants("Osoba") _
            Where Integer.Parse(xosoba.Element("Wiek").Value) >= 18 _
            Select New Osoba With {.Id = Integer.Parse(xosoba.Attribute("Id").Value), _
                                   .Imię = xosoba.Element("Imię").Value, _
                                   .Nazwisko = xosoba.Element("Nazwisko").Value, _
                                   .NumerTelefonu = Integer.Parse(xosoba.Element("NumerTelefonu").Value), _
                                   .Wiek = Integer.Parse(xosoba.Element("Wiek").Value)}
  
       Dim lista As String = "Lista osób pełnoletnich:" & vbNewLine
        For Each Osoba As Osoba In osoby
            lista &= Osoba.Imię & " " & Osoba.Nazwisko & " (" & Osoba.Wiek & ")" & vbNewLine
        Next
        MessageBox.Show(lista)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim doc As XDocument = WczytajXml("Ustawienia.xml")
        If doc Is Nothing Then
            Exit Sub
        End If
        ' This matches elements named X at any depth. A settings file written by this form has
        ' exactly one.
        Dim elementy As IEnumerable(Of XElement) = _
            From element In doc.Descendants _
            Where element.Name = "X" _
            Select element
        Dim liczba As Integer
        ' Count runs the deferred query once and the For Each runs it again, each pass over the
        ' same in-memory document.
        liczba = elementy.Count
        MessageBox.Show(liczba.ToString)
        Dim wartości As String = "Wartości elementów:" & vbNewLine
        ' The values are joined with no separator, so two X values of 10 and 20 would show as
        ' 1020.
        For Each el As XElement In elementy
            wartości &= el.Value
        Next
        MessageBox.Show(wartości)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim doc As XDocument = WczytajXml("ListaOsob.xml")
        If doc Is Nothing Then
            Exit Sub
        End If
        ' This builds display strings straight from the XML text instead of Osoba objects, sorted
        ' by first name rather than by file order. With the seed data it gives the same two lines
        ' as Button4.
        Dim imiona As IEnumerable(Of String) = _
            From osoba As XElement In doc.Descendants("Osoba") _
            Where Integer.Parse(osoba.Element("Wiek").Value) >= 18 _
            Order By osoba.Element("Imię").Value _
            Select osoba.Element("Imię").Value & " " & _
                   osoba.Element("Nazwisko").Value & " (" & _
                   osoba.Element("Wiek").Value & ")"
        Dim lista As String = "Lista osób pełnoletnich:" & vbNewLine
        For Each s As String In imiona
            lista &= s & vbNewLine
        Next
        MessageBox.Show(lista)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim doc As XDocument = WczytajXml("ListaOsob.xml")
        If doc Is Nothing Then
            Exit Sub
        End If
        ' The name match is exact and case-sensitive.
        Dim selelem As IEnumerable(Of XElement) = _
        From Osoba As XElement In doc.Descendants("Osoba") _
        Where Osoba.Element("Imię").Value = "Maks" AndAlso _
              Osoba.Element("Nazwisko").Value = "Parr"
        ' Only the first match is changed, even if several people share the name. Each click adds
        ' one, so Maks goes 11, then 12, then 13 across clicks.
        If selelem.Count > 0 Then
            selelem.First.Element("Wiek").Value = (Integer.Parse(selelem.First.Element("Wiek").Value) + 1).ToString
        Else
            MessageBox.Show("Brak osób o podanym imieniu i nazwisku")
            Exit Sub
        End If
        ' Saving happens only after a match, so an unsuccessful search leaves the file untouched.
        doc.Save("ListaOsob.xml")
    End Sub

    ' Reads one of the form's XML files. One that is missing (Ustawienia.xml until the form has
    ' closed once, ListaOsob.xml until Button2 writes it) or isn't XML gives a message and Nothing.
    Private Function WczytajXml(ByVal plik As String) As XDocument
        Try
            Return XDocument.Load(plik)
        Catch ex As Exception
            MessageBox.Show("Błąd podczas odczytywania pliku XML:" & vbNewLine & ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A plain holder with public fields. It carries both the seed list and the records parsed back
    ''' from ListaOsob.xml, and it does no validation.
    ''' </summary>
    Public Class Osoba
        Public Id As Integer
        Public Imię As String
        Public Nazwisko As String
        Public NumerTelefonu As Integer
        Public Wiek As Integer
    End Class
End Class
