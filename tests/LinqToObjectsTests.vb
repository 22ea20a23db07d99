''' <summary>
''' Checks the message boxes that the LinqToObjects form shows for each button. Every test clicks
''' through Kliknij, which shows the form first and captures each box's text, and compares those
''' texts with fixed strings. The expected results cover the adults with the largest, average and
''' total age (39 and 40 give 79 and 39.5), a grouping by adulthood, the union, intersection and
''' difference of two queries, and phone numbers joined by id. The Lista constant holds all five
''' people in source order. One modification test expects its first entry renamed afterwards and the
''' other expects the list unchanged.
''' </summary>
Public Class LinqToObjectsTests
    Implements IDisposable

    Private ReadOnly okno As New LinqToObjects.Form1

    Public Sub Dispose() Implements IDisposable.Dispose
        okno.Dispose()
    End Sub

    <Fact>
    Public Sub Zapytania_PelnoletniIIchWiek()
        Assert.Equal({"Lista osób pełnoletnich:" & vbCrLf & "Bob Parr" & vbCrLf & "Helena Parr" & vbCrLf,
                      "Wiek najstarszej osoby: 40", "Średni wiek osób pełnoletnich: " & 39.5, "Suma lat osób pełnoletnich: 79",
                      "Najstarsza osoba: Helena Parr (40)"}, Kliknij(okno, "Button1").Teksty)
    End Sub

    <Fact>
    Public Sub Grupowanie_DwieGrupy()
        Assert.Equal({"Lista osób pogrupowanych w zależności od pełnoletności:" & vbCrLf & vbCrLf &
                      "Grupa osób pełnoletnich" & vbCrLf & "Bob Parr" & vbCrLf & "Helena Parr" & vbCrLf & vbCrLf &
                      "Grupa osób niepełnoletnich" & vbCrLf & "Wiola Parr" & vbCrLf & "Maks Parr" & vbCrLf & "Jack-Jack Parr" & vbCrLf & vbCrLf},
                     Kliknij(okno, "Button2").Teksty)
    End Sub

    ' Helena is in both queries.
    <Fact>
    Public Sub LaczenieSuma_SumaIloczynIRoznica()
        Assert.Equal({"Suma zbiorów:" & vbCrLf & "Bob Parr" & vbCrLf & "Helena Parr" & vbCrLf & "Wiola Parr" & vbCrLf,
                      "Iloczyn zbiorów:" & vbCrLf & "Helena Parr" & vbCrLf,
                      "Różnica zbiorów:" & vbCrLf & "Bob Parr" & vbCrLf}, Kliknij(okno, "Button3").Teksty)
    End Sub

    <Fact>
    Public Sub LaczenieIloczyn_TelefonyPoId()
        Assert.Equal({"Lista telefonów:" & vbCrLf & "1 Bob Parr 7272024" & vbCrLf & "2 Helena Parr 7272025" & vbCrLf &
                      "3 Wiola Parr 7272022" & vbCrLf & "4 Maks Parr 7272021" & vbCrLf & "5 Jack-Jack Parr 0" & vbCrLf},
                     Kliknij(okno, "Button4").Teksty)
    End Sub

    Private Const Lista = "Bob Parr" & vbCrLf & "Helena Parr" & vbCrLf & "Wiola Parr" & vbCrLf & "Maks Parr" & vbCrLf & "Jack-Jack Parr" & vbCrLf

    <Fact>
    Public Sub ModyfikacjaWZrodle_ZmieniaNajmlodszegoDoroslego()
        Assert.Equal({"Lista osób:" & vbCrLf & Lista, "Lista osób po modyfikacjach:" & vbCrLf & Lista.Replace("Bob Parr", "Bud-Buddy Pine")},
                     Kliknij(okno, "Button5").Teksty)
    End Sub

    <Fact>
    Public Sub ModyfikacjaKopii_NieZmieniaListy()
        Assert.Equal({"Lista osób:" & vbCrLf & Lista, "Lista osób po modyfikacjach:" & vbCrLf & Lista}, Kliknij(okno, "Button6").Teksty)
    End Sub
End Class
