Public Class MetodyTests

    Private Shared Function Kliknij(przycisk As String) As Komunikaty
        Using okno As New Metody.Form1, komunikaty As New Komunikaty
            Komunikaty.Kliknij(okno, przycisk)
            Return komunikaty
        End Using
    End Function

    <Fact>
    Public Sub Metoda_PokazujeTrzyKomunikaty()
        Dim k = Kliknij("Button1")
        Assert.Equal({"Hello World!", "Witaj świecie!", "Witaj świecie!"}, k.Teksty)
        Assert.Equal({"", "Komunikat", "Powitanie"}, k.Tytuly)
    End Sub
End Class
