' The tests make their own file types in Mono's registry and remove them afterwards.
Public Class TypyPlikowTests
    Implements IDisposable

    ''' <summary>
    ''' A per-user choice stored under this path is expected to take precedence over the class's own
    ''' command, and to be shown as "moj-edytor (prywatne)" for .zztf.
    ''' </summary>
    Private Const Wybory = "Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\"
    Private ReadOnly klasy As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot

    Public Sub New()
        ' One key setup per case. .zzta has a description and an open command. .zztb's shell
        ' default names "edit", so its edit command must win over open. .zztc's class key is
        ' empty. .zztd names a class key that is never made. .zzte has no default value. ._zzt and
        ' .zztf both point at zztypa.
        klasy.CreateSubKey(".zzta").SetValue("", "zztypa")
        klasy.CreateSubKey("zztypa").SetValue("", "Opis A")
        klasy.CreateSubKey("zztypa\shell\open\command").SetValue("", "edytor-a %1")
        klasy.CreateSubKey(".zztb").SetValue("", "zztypb")
        klasy.CreateSubKey("zztypb\shell").SetValue("", "edit")
        klasy.CreateSubKey("zztypb\shell\edit\command").SetValue("", "edytor-b %1")
        klasy.CreateSubKey("zztypb\shell\open\command").SetValue("", "nie-ten %1")
        klasy.CreateSubKey(".zztc").SetValue("", "zztypc")
        klasy.CreateSubKey("zztypc")
        klasy.CreateSubKey(".zztd").SetValue("", "zztypd")
        klasy.CreateSubKey(".zzte")
        klasy.CreateSubKey("._zzt").SetValue("", "zztypa")
        klasy.CreateSubKey(".zztf").SetValue("", "zztypa")
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Wybory & ".zztf").SetValue("Application", "moj-edytor")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The list must name every key New creates; DeleteSubKeyTree removes their subkeys too.
        For Each klucz In {".zzta", "zztypa", ".zztb", "zztypb", ".zztc", "zztypc", ".zztd", ".zzte", "._zzt", ".zztf"}
            klasy.DeleteSubKeyTree(klucz)
        Next
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(Wybory & ".zztf")
    End Sub

    <Fact>
    Public Sub Lista_PosortowanaBezNazwBezTypu_PierwszaWybrana()
        Using okno As New TypyPlikow.Form1
            Dim lista = Kontrolka(Of ComboBox)(okno, "ComboBox1")
            Dim nazwy = lista.Items.Cast(Of String).ToList()
            ' The list is compared with a copy of itself sorted by current culture, so its order
            ' is checked without naming every item.
            Assert.Equal(nazwy.OrderBy(Function(n) n, StringComparer.CurrentCulture), nazwy)
            ' Of the test keys, only .zzte and ._zzt are expected to be left out.
            Assert.Equal({".zzta", ".zztb", ".zztc", ".zztd", ".zztf"}, nazwy.Where(Function(n) n.Contains("zzt")))
            Assert.Equal(0, lista.SelectedIndex)
        End Using
    End Sub

    <Theory>
    <InlineData(".zzta", "zztypa", "Opis A", "edytor-a %1")>
    <InlineData(".zztb", "zztypb", "Brak opisu dla typu zztypb", "edytor-b %1")>
    <InlineData(".zztc", "zztypc", "Brak opisu dla typu zztypc", "Brak informacji o domyślnym edytorze dla typu zztypc")>
    <InlineData(".zztd", "zztypd", "", "Klucz o wskazanej przez kod nazwie nie istnieje")>
    <InlineData(".zztf", "zztypa", "Opis A", "moj-edytor (prywatne)")>
    Public Sub Wybor_PokazujeTypOpisIPolecenie(rozszerzenie As String, typ As String, opis As String, polecenie As String)
        Using okno As New TypyPlikow.Form1
            ' Setting SelectedItem must fill the three boxes. For .zztd, whose class key is
            ' missing, the description is expected to be empty and the command box to show a
            ' message.
            Kontrolka(Of ComboBox)(okno, "ComboBox1").SelectedItem = rozszerzenie
            Assert.Equal({typ, opis, polecenie}, {"TextBox1", "TextBox2", "TextBox3"}.Select(Function(n) Kontrolka(Of TextBox)(okno, n).Text))
        End Using
    End Sub
End Class
