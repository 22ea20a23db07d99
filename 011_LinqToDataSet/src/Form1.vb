''' <summary>
''' Fills the typed ListaOsob table into a grid, then answers four buttons with LINQ queries over
''' it. Button1 and Button2 each build a table named ListaOsobPelnoletnich of people with Wiek of 18
''' or more, sorted by Nazwisko then Imię. Button1 copies the typed rows, while Button2 projects
''' them into Osoba objects and builds the columns and rows itself. Both pass the table to
''' DodajTabele and then point the binding source's DataMember at it, so the grid switches to it.
''' Button3 and Button4 change no data and report their results in message boxes.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' A plain holder for one row's values, used as the output type of Button2's query; its public
    ''' fields let the object initializer set them.
    ''' </summary>
    Public Class Osoba
        Public Id As Integer
        Public Imię, Nazwisko As String
        Public NumerTelefonu, Wiek As Integer
    End Class

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Mono's DataGridView loses rows filled into the list it is bound to, so it is bound again
        ' after the Fill.
        Me.DataGridView1.DataSource = Nothing
        ' Every button reads ListaOsob, so their queries see only the rows this Fill loaded.
        Me.ListaOsobTableAdapter.Fill(Me.TelefonyDataSet.ListaOsob)
        Me.DataGridView1.DataSource = Me.TelefonyDataSetBindingSource

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The query yields the typed rows themselves, which CopyToDataTable needs; it runs again
        ' on each enumeration, once for Any and once for the copy.
        Dim ListaOsobPelnoletnich = (From osoba In Me.TelefonyDataSet.ListaOsob Where osoba.Wiek >= 18
                                    Order By osoba.Nazwisko, osoba.Imię Select osoba)
        ' CopyToDataTable throws when no row has Wiek of 18 or more, so an empty copy of ListaOsob
        ' stands for it then; both keep the ListaOsob column names, which the grid's fixed columns
        ' bind to.
        Dim tableLINQ = If(ListaOsobPelnoletnich.Any(), ListaOsobPelnoletnich.CopyToDataTable(), Me.TelefonyDataSet.ListaOsob.Clone())
        ' Clone keeps the name ListaOsob, so without this rename DodajTabele would find ListaOsob
        ' itself and clear it.
        tableLINQ.TableName = "ListaOsobPelnoletnich"

        Dim tekst As String = "Kolumny tabeli:" & vbNewLine
        ' A DataColumn's ToString gives its ColumnName.
        For Each column In tableLINQ.Columns
            tekst &= column.ToString & vbNewLine
        Next
        MessageBox.Show(tekst)

        ' As in Form1_Load, the grid is bound again after its list changes.
        Me.DataGridView1.DataSource = Nothing
        DodajTabele(tableLINQ)
        tekst = "Nazwy tabel:" & vbNewLine
        For Each table In Me.TelefonyDataSet.Tables
            tekst &= table.ToString & vbNewLine
        Next
        MessageBox.Show(tekst)
        ' DodajTabele must run first, so that a table of this name is in the data set when the
        ' binding source looks it up.
        TelefonyDataSetBindingSource.DataMember = tableLINQ.TableName
        Me.DataGridView1.DataSource = Me.TelefonyDataSetBindingSource
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        ' ToArray runs the query once, so FirstOrDefault and the row loop below see the same
        ' people.
        Dim ListaOsobPelnoletnich = (From osoba In Me.TelefonyDataSet.ListaOsob Where osoba.Wiek >= 18
                                    Order By osoba.Nazwisko, osoba.Imię
                                    Select New Osoba() With
                                           {
                                           .Id = osoba.Id,
                                           .Imię = osoba.Imię,
                                           .Nazwisko = osoba.Nazwisko,
                                           .NumerTelefonu = osoba.NumerTelefonu,
                                           .Wiek = osoba.Wiek
                                           }).ToArray()
        Dim dt = New DataTable("ListaOsobPelnoletnich")
        ' Column types are taken from the first adult, or from an empty Osoba when there are none.
        Dim pierwszy = If(ListaOsobPelnoletnich.FirstOrDefault(), New Osoba With {.Imię = "", .Nazwisko = ""})
        Dim KolId = New DataColumn("Id")
        KolId.AllowDBNull = False
        KolId.DataType = pierwszy.Id.GetType
        Dim KolImię = New DataColumn("Imię")
        ' GetType on a Nothing string would throw, which the "" values of the empty Osoba avoid.
        KolImię.DataType = pierwszy.Imię.GetType
        Dim KolNazwisko = New DataColumn("Nazwisko")
        KolNazwisko.DataType = pierwszy.Nazwisko.GetType
        Dim KolNumerTelefonu = New DataColumn("NumerTelefonu")
        KolNumerTelefonu.DataType = pierwszy.NumerTelefonu.GetType
        Dim KolWiek = New DataColumn("Wiek")
        KolWiek.DataType = pierwszy.Wiek.GetType
        dt.Columns.Add(KolId)
        dt.Columns.Add(KolImię)
        dt.Columns.Add(KolNazwisko)
        dt.Columns.Add(KolNumerTelefonu)
        dt.Columns.Add(KolWiek)

        Dim nowyRekord As DataRow
        For Each osoba In ListaOsobPelnoletnich
            ' NewRow gives a row with dt's columns, detached until Rows.Add.
            nowyRekord = dt.NewRow()
            nowyRekord("Id") = osoba.Id
            nowyRekord("Imię") = osoba.Imię
            nowyRekord("Nazwisko") = osoba.Nazwisko
            nowyRekord("NumerTelefonu") = osoba.NumerTelefonu
            nowyRekord("Wiek") = osoba.Wiek
            dt.Rows.Add(nowyRekord)
        Next


        Dim tekst As String = "Kolumny tabeli:" & vbNewLine
        For Each column In dt.Columns
            tekst &= column.ToString & vbNewLine
        Next
        MessageBox.Show(tekst)

        Me.DataGridView1.DataSource = Nothing
        DodajTabele(dt)
        tekst = "Nazwy tabel:" & vbNewLine
        For Each table In Me.TelefonyDataSet.Tables
            tekst &= table.ToString & vbNewLine
        Next
        MessageBox.Show(tekst)
        TelefonyDataSetBindingSource.DataMember = dt.TableName
        Me.DataGridView1.DataSource = Me.TelefonyDataSetBindingSource
    End Sub

    ' Tables.Add needs a name not yet in the data set, so the table of an earlier click (Button1's
    ' or Button2's), which the grid shows, takes the new rows instead.
    Private Sub DodajTabele(ByVal tabela As DataTable)
        ' With no primary key, Merge appends the rows into the existing table, so Clear comes
        ' first; for example, a Button2 click after Button1 leaves only Button2's rows. The passed
        ' table itself is then not added.
        If Me.TelefonyDataSet.Tables.Contains(tabela.TableName) Then
            Me.TelefonyDataSet.Tables(tabela.TableName).Clear()
            Me.TelefonyDataSet.Tables(tabela.TableName).Merge(tabela)
        Else
            Me.TelefonyDataSet.Tables.Add(tabela)
        End If
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim tabela = Me.TelefonyDataSet.ListaOsob
        ' Field reads Wiek from the untyped row; ages 17, 18 and 40 give a count of 2.
        Dim ilośćPelnoletnich = tabela.AsEnumerable.Count(Function(dr) dr.Field(Of Int32)("Wiek") >= 18)
        MessageBox.Show("Ilość osób pełnoletnich: " & ilośćPelnoletnich.ToString())

        ' Average over Int32 returns a Double, so ages 17, 18 and 40 give 25; on an empty table
        ' Average throws InvalidOperationException.
        Dim średniWiek = tabela.AsEnumerable.Average(Function(osoba) osoba.Field(Of Int32)("Wiek"))
        MessageBox.Show("Średni wiek: " & średniWiek.ToString())
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' EndsWith compares by case and culture, so "Anna" matches but "ANNA" does not. Negating
        ' the length sorts the longest Nazwisko first, so "Kowalska" (8) comes before "Nowak" (5),
        ' and ties keep table order.
        Dim imionaZANazwiskaMalejącoPoDługości = (From osoba In Me.TelefonyDataSet.ListaOsob Where osoba.Imię.EndsWith("a")
                                            Order By -osoba.Nazwisko.Length
                                            Select New With
                                                  {osoba.Id, osoba.Imię,
                                                  osoba.Nazwisko,
                                                  osoba.NumerTelefonu,
                                                  osoba.Wiek})
        Dim tekst As String = "Lista kobiet:" + vbNewLine
        For Each osoba In imionaZANazwiskaMalejącoPoDługości
            tekst += osoba.Imię + " " + osoba.Nazwisko + vbNewLine
        Next
        MessageBox.Show(tekst)
    End Sub
End Class
