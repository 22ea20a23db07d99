''' <summary>
''' Checks the demo form's two handlers against a real folder: setting the control's path puts it in
''' the title, double-clicking a folder entry moves the title there, and double-clicking a file
''' shows its full path in a message. Each test gets a new random temp folder, deleted with the form
''' in Dispose.
''' </summary>
Public Class FileListBoxDemoTests
    Implements IDisposable

    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly okno As New FileListBoxDemo.Form1

    Public Sub Dispose() Implements IDisposable.Dispose
        okno.Dispose()
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub TytulZaKatalogiem_PlikPokazujeSciezke()
        Directory.CreateDirectory(Path.Combine(folder, "a"))
        File.WriteAllText(Path.Combine(folder, "a", "x.txt"), "")
        Dim pliki = DirectCast(Pole(okno, "FileListBox1"), FileListBoxDemo.FileListBox)
        pliki.ŚcieżkaKatalogu = folder
        Assert.Equal(folder, okno.Text)

        Dim lista = Kontrolka(Of ListBox)(okno, "ListBox1")
        lista.SelectedItem = "[a]"
        Zdarzenie(lista, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal(Path.Combine(folder, "a"), okno.Text)

        lista.SelectedItem = "x.txt"
        Using komunikaty As New Komunikaty
            Zdarzenie(lista, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal({Path.Combine(folder, "a", "x.txt")}, komunikaty.Teksty)
        End Using
    End Sub
End Class
