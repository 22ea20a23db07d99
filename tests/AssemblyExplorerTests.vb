Public Class AssemblyExplorerTests
    Implements IDisposable

    Private ReadOnly okno As New AssemblyExplorer.Form1

    Public Sub Dispose() Implements IDisposable.Dispose
        okno.Dispose()
    End Sub

    Private Function Menu(nazwa As String) As ToolStripMenuItem
        Return DirectCast(Pole(okno, nazwa), ToolStripMenuItem)
    End Function

    ' File > Open an Assembly, with the file chosen in the dialog.
    Private Function Otworz(plik As String) As Komunikaty
        DirectCast(Pole(okno, "openFileDialog1"), OpenFileDialog).FileName = plik
        Return Kliknij(okno, Menu("openAnAssemblyToolStripMenuItem"), DialogResult.OK)
    End Function

    Private Function Drzewo() As TreeView
        Return Kontrolka(Of TreeView)(okno, "treeView1")
    End Function

    <Fact>
    Public Sub OtwarcieZestawu_ListujeTypyIWypelniaDrzewoPierwszego()
        Dim plik = GetType(Metody.Form1).Assembly.Location
        Assert.Empty(Otworz(plik).Teksty)
        Dim typy = Kontrolka(Of ListBox)(okno, "listBox1")
        Assert.Equal(GetType(Metody.Form1).Assembly.GetTypes(), typy.Items.Cast(Of Type)())
        Assert.Equal({"Info", "Fields", "Constructors", "Methods", "Properties", "Events", "Interfaces", "Nested Types"},
                     Drzewo().Nodes.Cast(Of TreeNode).Select(Function(w) w.Text))
        Assert.Equal("Name: " & typy.Items(0).FullName, Drzewo().Nodes(0).Nodes(0).Text)

        typy.SelectedItem = GetType(Metody.Form1)
        Assert.Equal("Name: Metody.Form1", Drzewo().Nodes(0).Nodes(0).Text)
        Assert.Contains("Form1()", Drzewo().Nodes(2).Nodes.Cast(Of TreeNode).Select(Function(w) w.Text))
        Assert.Contains("Uchwyt", Drzewo().Nodes(7).Nodes.Cast(Of TreeNode).Select(Function(w) w.Text))
        Assert.Equal(".NET Assembly Explorer - " & plik, okno.Text)
    End Sub

    <Fact>
    Public Sub AssemblyInfo_PrzedWczytaniemIPo()
        ' The item is disabled until a load; enabled, it says so.
        Menu("assemblyInfoToolStripMenuItem").Enabled = True
        Assert.Equal({"Choose the assembly first"}, Kliknij(okno, Menu("assemblyInfoToolStripMenuItem")).Teksty)

        Dim program = GetType(Metody.Form1).Assembly
        Otworz(program.Location)
        Assert.Equal({"Name:   " & program.FullName & vbNewLine & "File:   " & program.Location & vbNewLine &
                      "Entry point:   " & program.EntryPoint.ToString() & vbNewLine & "Version:   " & program.ImageRuntimeVersion & vbNewLine},
                     Kliknij(okno, Menu("assemblyInfoToolStripMenuItem")).Teksty)

        Otworz(GetType(FileListBox.FileListBox).Assembly.Location)
        Assert.Contains("Entry point:   none" & vbNewLine, Kliknij(okno, Menu("assemblyInfoToolStripMenuItem")).Teksty.Single())
    End Sub

    <Fact>
    Public Sub PlikNieBedacyZestawem_PokazujeBlad()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim plik = Path.Combine(folder, "tekst.dll")
        File.WriteAllText(plik, "To nie jest zestaw.")
        Assert.StartsWith("Error: ", Otworz(plik).Teksty.Single())
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub NetInfoIAbout()
        Assert.Contains(".NET Framework version: " & Environment.Version.ToString(), Kliknij(okno, Menu("nETInfoToolStripMenuItem")).Teksty.Single())
        Assert.StartsWith(".NET Assembly Explorer (version 1.0.0 VB)", Kliknij(okno, Menu("aboutToolStripMenuItem")).Teksty.Single())
    End Sub
End Class
