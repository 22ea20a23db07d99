''' <summary>
''' Checks what the Metody form's five buttons show: three greetings with their titles (the first
''' has an empty title), the square of two, the double range twice, and the lambda results. The
''' event test clicks Button4 three times. Each Kliknij returns a new capture, so only the third
''' click is compared, and it must show three "via zdarzenie" lines.
''' </summary>
Public Class MetodyTests
    Implements IDisposable

    Private ReadOnly okno As New Metody.Form1

    Public Sub Dispose() Implements IDisposable.Dispose
        okno.Dispose()
    End Sub

    <Fact>
    Public Sub Metoda_PokazujeTrzyKomunikaty()
        Dim k = Kliknij(okno, "Button1")
        Assert.Equal({"Hello World!", "Witaj świecie!", "Witaj świecie!"}, k.Teksty)
        Assert.Equal({"", "Komunikat", "Powitanie"}, k.Tytuly)
    End Sub

    <Fact>
    Public Sub Kwadrat_Dwoch()
        Assert.Equal({"4"}, Kliknij(okno, "Button2").Teksty)
    End Sub

    <Fact>
    Public Sub ByRef_ZwracaZakresDouble()
        Dim zakres = "Liczby double mogą należeć do przedziału (" & Double.MinValue & "," & Double.MaxValue & ")"
        Assert.Equal({zakres, zakres}, Kliknij(okno, "Button3").Teksty)
    End Sub

    <Fact>
    Public Sub Zdarzenie_ZaKazdymKliknieciemMaJednegoOdbiorceWiecej()
        Kliknij(okno, "Button4")
        Kliknij(okno, "Button4")
        Assert.Equal({"Wywołanie metody bezpośrednio", "Wywołanie metody via uchwyt",
                      "Wywołanie metody via zdarzenie", "Wywołanie metody via zdarzenie", "Wywołanie metody via zdarzenie"},
                     Kliknij(okno, "Button4").Teksty)
    End Sub

    <Fact>
    Public Sub WyrazeniaLambda()
        Assert.Equal({"2", "True", "Komunikat", "1", "6"}, Kliknij(okno, "Button5").Teksty)
    End Sub
End Class
