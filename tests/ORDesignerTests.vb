' Each test starts on a fresh copy of the Telefony database, made anew from Telefony.sql.
Public Class ORDesignerTests
    Implements IDisposable

    ''' <summary>
    ''' The two adults' lines, shared by the Button1 and Button4 checks and used as the start of the
    ''' full list.
    ''' </summary>
    Private Const Dorosli = "Bob Parr (39)" & vbNewLine & "Helena Parr (40)" & vbNewLine

    Public Sub New()
        SwiezaBaza("Telefony")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ZamknijOkna()
    End Sub

    <Fact>
    Public Sub Start_PokazujeFormularze()
        Dim okno As New ORDesigner.Form1
        ' Form1 is only constructed and not shown, so it is absent from OpenForms. Constructing it
        ' must already leave exactly Form2 and Form3 open, and Dispose's ZamknijOkna closes them.
        Assert.Equal({"Form2", "Form3"}, Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name))
        Kliknij(okno, "ZamknijButton")
        Assert.True(okno.IsDisposed)
    End Sub

    <Fact>
    Public Sub PobieranieDanych_PelnoletniIchLiczbaSumaIPelnaLista()
        Dim k = Kliknij(New ORDesigner.Form1, "Button1")
        Assert.Equal("Lista osób pełnoletnich:" & vbNewLine & Dorosli, k.Teksty(0))
        ' The second message shows the query's runtime type, so only its generic type prefix is
        ' checked.
        Assert.StartsWith("Typ: System.Data.Linq.DataQuery`1[[ORDesigner.ListaOsob", k.Teksty(1))
        ' The sum is the two adults' 39 + 40 = 79.
        Assert.Equal({"Ilość pobranych rekordów: 2", "Suma wieku wybranych osób: 79", "Imię pierwszej osoby: Bob",
                      "Pełna lista osób:" & vbNewLine & Dorosli & "Wiola Parr (14)" & vbNewLine & "Maks Parr (11)" & vbNewLine & "Jack-Jack Parr (1)" & vbNewLine},
                     k.Teksty.Skip(2))
    End Sub

    <Fact>
    Public Sub LaczenieJoin_RozmowyDluzszeNiz10Minut()
        ' Splitting with empty entries removed drops the trailing line breaks, which leaves a
        ' heading followed by one line per call.
        Dim rozmowy = Kliknij(New ORDesigner.Form1, "Button2").Teksty.Single().Split({vbNewLine}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal("Lista rozmów trwających dłużej niż 10 min:", rozmowy(0))
        Assert.Equal({"Bob Parr, 2012-03-01 10:00:00 (15)", "Helena Parr, 2012-03-04 20:15:00 (25)"}, rozmowy.Skip(1))
    End Sub

    <Fact>
    Public Sub LaczenieRelacja_RozmowyIRozmowcyBoba()
        Dim k = Kliknij(New ORDesigner.Form1, "Button3")
        Assert.Equal({"Lista rozmów trwających dłużej niż 10 min:", "Bob Parr, 2012-03-01 10:00:00 (15)", "Helena Parr, 2012-03-04 20:15:00 (25)"},
                     k.Teksty(0).Split({vbNewLine}, StringSplitOptions.RemoveEmptyEntries))
        Dim rozmowcy = "Lista rozmówca Boba Parra:" & vbNewLine & "Lucjusz Best" & vbNewLine & "Edna Mode" & vbNewLine
        Assert.Equal({rozmowcy, rozmowcy}, k.Teksty.Skip(1))
    End Sub

    <Fact>
    Public Sub ProceduraPobieranie_Pelnoletni()
        Assert.Equal({"Lista osób pełnoletnich (procedura składowana):" & vbNewLine & Dorosli}, Kliknij(New ORDesigner.Form1, "Button4").Teksty)
    End Sub

    <Fact>
    Public Sub ProceduraModyfikacja_KazdyORokStarszy()
        Dim okno As New ORDesigner.Form1
        ' Button5 runs the procedure once. The next Button1 reads the database again, so the
        ' adults' sum becomes 40 + 41 = 81 (Teksty(3)) and the full list (Teksty(5)) ends with the
        ' ages 12 and 2.
        Kliknij(okno, "Button5")
        Dim k = Kliknij(okno, "Button1")
        Assert.Equal("Suma wieku wybranych osób: 81", k.Teksty(3))
        Assert.EndsWith("Maks Parr (12)" & vbNewLine & "Jack-Jack Parr (2)" & vbNewLine, k.Teksty(5))
    End Sub

    <Fact>
    Public Sub Form3_SiatkaIPolaPokazujaOsoby_NawigatorPrzesuwa()
        Using okno As New ORDesigner.Form3
            okno.Show()
            ' RowCount includes the placeholder row for new entries when AllowUserToAddRows is
            ' set, so one is subtracted then to count the five records.
            Assert.Equal(5, Kontrolka(Of DataGridView)(okno, "ListaOsobDataGridView").RowCount - If(Kontrolka(Of DataGridView)(okno, "ListaOsobDataGridView").AllowUserToAddRows, 1, 0))
            Assert.Equal({"1", "Bob", "Parr", "7272024", "39"}, {"Id", "Imię", "Nazwisko", "NumerTelefonu", "Wiek"}.Select(Function(n) Kontrolka(Of TextBox)(okno, n & "TextBox").Text))
            ' The navigator's Next item is not public, so it is read by name through Pole.
            DirectCast(Pole(okno, "BindingNavigatorMoveNextItem"), ToolStripItem).PerformClick()
            Assert.Equal("Helena", Kontrolka(Of TextBox)(okno, "ImięTextBox").Text)
        End Using
    End Sub
End Class
