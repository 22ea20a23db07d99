' Mono's open dialog shows the working folder (".") or the chosen file's folder and, closing, can
' deadlock with its thread making thumbnails of the images there (the tests' folder holds 009's
' bitmap): so each test works in an empty folder of its own, on copies of the assemblies.
Public Class AssemblyExplorerTests
    Implements IDisposable

    Private ReadOnly folder As New FolderRoboczy
    Private ReadOnly okno As New AssemblyExplorer.Form1

    Public Sub Dispose() Implements IDisposable.Dispose
        okno.Dispose()
        folder.Dispose()
    End Sub

    Private Function Menu(nazwa As String) As ToolStripMenuItem
        Return DirectCast(Pole(okno, nazwa), ToolStripMenuItem)
    End Function

    ' File > Open an Assembly, with the file chosen in the dialog.
    Private Function Otworz(plik As String) As Komunikaty
        DirectCast(Pole(okno, "openFileDialog1"), OpenFileDialog).FileName = plik
        Return Kliknij(okno, Menu("openAnAssemblyToolStripMenuItem"), DialogResult.OK)
    End Function

    Private Function Kopia(zestaw As Reflection.Assembly) As String
        Dim plik = Path.Combine(folder.Sciezka, Path.GetFileName(zestaw.Location))
        File.Copy(zestaw.Location, plik)
        Return plik
    End Function

    Private Function Drzewo() As TreeView
        Return Kontrolka(Of TreeView)(okno, "treeView1")
    End Function

    <Fact>
    Public Sub OtwarcieZestawu_ListujeTypyIWypelniaDrzewoPierwszego()
        Dim plik = Kopia(GetType(Metody.Form1).Assembly)
        Assert.Empty(Otworz(plik).Teksty)
        Dim typy = Kontrolka(Of ListBox)(okno, "listBox1")
        Dim program = Reflection.Assembly.LoadFrom(plik)
        Assert.Equal(program.GetTypes(), typy.Items.Cast(Of Type)())
        Assert.Equal({"Info", "Fields", "Constructors", "Methods", "Properties", "Events", "Interfaces", "Nested Types"},
                     Drzewo().Nodes.Cast(Of TreeNode).Select(Function(w) w.Text))
        Assert.Equal("Name: " & typy.Items(0).FullName, Drzewo().Nodes(0).Nodes(0).Text)

        typy.SelectedItem = program.GetType("Metody.Form1")
        Assert.Equal("Name: Metody.Form1", Drzewo().Nodes(0).Nodes(0).Text)
        Assert.Contains("Form1()", Drzewo().Nodes(2).Nodes.Cast(Of TreeNode).Select(Function(w) w.Text))
        Assert.Contains("Uchwyt", Drzewo().Nodes(7).Nodes.Cast(Of TreeNode).Select(Function(w) w.Text))
        ' No type selected, as after clearing the list for the next assembly on Windows (Mono's Clear
        ' raises no SelectedIndexChanged): the tree stays.
        typy.SelectedIndex = -1
        Assert.Equal("Name: Metody.Form1", Drzewo().Nodes(0).Nodes(0).Text)
        Assert.Equal(".NET Assembly Explorer - " & program.Location, okno.Text)
    End Sub

    <Fact>
    Public Sub AssemblyInfo_PrzedWczytaniemIPo()
        ' The item is disabled until a load; enabled, it says so.
        Menu("assemblyInfoToolStripMenuItem").Enabled = True
        Assert.Equal({"Choose the assembly first"}, Kliknij(okno, Menu("assemblyInfoToolStripMenuItem")).Teksty)

        Dim plik = Kopia(GetType(Metody.Form1).Assembly)
        Otworz(plik)
        Dim program = Reflection.Assembly.LoadFrom(plik)
        Assert.Equal({"Name:   " & program.FullName & vbNewLine & "File:   " & program.Location & vbNewLine &
                      "Entry point:   " & program.EntryPoint.ToString() & vbNewLine & "Version:   " & program.ImageRuntimeVersion & vbNewLine},
                     Kliknij(okno, Menu("assemblyInfoToolStripMenuItem")).Teksty)

        Otworz(Kopia(GetType(FileListBox.FileListBox).Assembly))
        Assert.Contains("Entry point:   none" & vbNewLine, Kliknij(okno, Menu("assemblyInfoToolStripMenuItem")).Teksty.Single())
    End Sub

    <Fact>
    Public Sub PlikNieBedacyZestawem_PokazujeBlad()
        Dim plik = Path.Combine(folder.Sciezka, "tekst.dll")
        File.WriteAllText(plik, "To nie jest zestaw.")
        Assert.StartsWith("Error: ", Otworz(plik).Teksty.Single())
    End Sub

    ' Zalezny.dll's type has a field of a type from Brak.dll, which isn't saved.
    <Fact>
    Public Sub TypZBrakujacymZestawem_PokazujeBladIKonczyDrzewo()
        Dim brak = AppDomain.CurrentDomain.DefineDynamicAssembly(New Reflection.AssemblyName("Brak"), Reflection.Emit.AssemblyBuilderAccess.Save, folder.Sciezka)
        Dim typBrak = brak.DefineDynamicModule("Brak", "Brak.dll").DefineType("Brak.Typ", Reflection.TypeAttributes.Public).CreateType()
        Dim zalezny = AppDomain.CurrentDomain.DefineDynamicAssembly(New Reflection.AssemblyName("Zalezny"), Reflection.Emit.AssemblyBuilderAccess.Save, folder.Sciezka)
        Dim typ = zalezny.DefineDynamicModule("Zalezny", "Zalezny.dll").DefineType("Zalezny.Typ", Reflection.TypeAttributes.Public)
        typ.DefineField("pole", typBrak, Reflection.FieldAttributes.Public)
        typ.CreateType()
        zalezny.Save("Zalezny.dll")

        Assert.StartsWith("Error: ", Otworz(Path.Combine(folder.Sciezka, "Zalezny.dll")).Teksty.Single())
        Assert.Equal(Cursors.Default, okno.Cursor)
        Assert.Equal("Name: Zalezny.Typ", Drzewo().Nodes(0).Nodes(0).Text)
        Assert.True(Menu("assemblyInfoToolStripMenuItem").Enabled)
    End Sub

    <Fact>
    Public Sub NetInfoIAbout()
        Assert.Contains(".NET Framework version: " & Environment.Version.ToString(), Kliknij(okno, Menu("nETInfoToolStripMenuItem")).Teksty.Single())
        Assert.StartsWith(".NET Assembly Explorer (version 1.0.0 VB)", Kliknij(okno, Menu("aboutToolStripMenuItem")).Teksty.Single())
    End Sub
End Class
