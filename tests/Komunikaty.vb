' Under Mono a message box or a common dialog is a modal form in Application.OpenForms. While a
' test clicks, Komunikaty reads each box's text and title and answers it (OK unless told otherwise),
' so that the click returns.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend NotInheritable Class Komunikaty
    Implements IDisposable

    Public ReadOnly Teksty As New List(Of String)
    Public ReadOnly Tytuly As New List(Of String)
    Private ReadOnly odpowiedzi As New Queue(Of DialogResult)
    Private ReadOnly obsluzone As New HashSet(Of Form)
    Private WithEvents zegar As New Timer With {.Interval = 10}

    Public Sub New(ParamArray odpowiedzi() As DialogResult)
        For Each odpowiedz In odpowiedzi
            Me.odpowiedzi.Enqueue(odpowiedz)
        Next
        zegar.Start()
    End Sub

    Private Sub zegar_Tick(sender As Object, e As EventArgs) Handles zegar.Tick
        For Each okno In Application.OpenForms.Cast(Of Form).ToList()
            If okno.Modal AndAlso okno.GetType().Assembly Is GetType(Form).Assembly AndAlso obsluzone.Add(okno) Then
                Dim tekst = okno.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Dim odpowiedz = If(odpowiedzi.Count > 0, odpowiedzi.Dequeue(), DialogResult.OK)
                If tekst IsNot Nothing Then
                    Teksty.Add(CStr(tekst.GetValue(okno)))
                    Tytuly.Add(okno.Text)
                    okno.DialogResult = odpowiedz
                ElseIf odpowiedz = DialogResult.OK Then
                    ' A file dialog takes OK from its own button only: Open, with the file name set before.
                    okno.AcceptButton.PerformClick()
                Else
                    okno.DialogResult = odpowiedz
                End If
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        zegar.Dispose()
    End Sub
End Class

Friend Module Pomoc
    Private Const Wszystkie = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance

    ' A Friend or Private member of an object, such as a form's menu item, read by name.
    Public Function Pole(obiekt As Object, nazwa As String) As Object
        Dim wlasciwosc = obiekt.GetType().GetProperty(nazwa, Wszystkie)
        Return If(wlasciwosc IsNot Nothing, wlasciwosc.GetValue(obiekt), obiekt.GetType().GetField(nazwa, Wszystkie).GetValue(obiekt))
    End Function

    ' Calls a control's protected On… or Process… method, as Windows Forms does for the user's input.
    Public Sub Zdarzenie(kontrolka As Control, metoda As String, argumenty As Object)
        kontrolka.GetType().GetMethod(metoda, Wszystkie, Nothing, {argumenty.GetType()}, Nothing).Invoke(kontrolka, {argumenty})
    End Sub

    Public Function Kontrolka(Of T As Control)(okno As Control, nazwa As String) As T
        Return DirectCast(okno.Controls.Find(nazwa, True).Single(), T)
    End Function

    ' Shows a form, with the messages its Load shows read and answered.
    Public Function Pokaz(okno As Form) As Komunikaty
        Using komunikaty As New Komunikaty
            okno.Show()
            Return komunikaty
        End Using
    End Function

    ' A button clicks only on a form that is shown; the messages it shows are read and answered.
    Public Function Kliknij(okno As Form, przycisk As String, ParamArray odpowiedzi() As DialogResult) As Komunikaty
        If Not okno.Visible Then Pokaz(okno)
        Using komunikaty As New Komunikaty(odpowiedzi)
            Kontrolka(Of Button)(okno, przycisk).PerformClick()
            Return komunikaty
        End Using
    End Function

    Public Function Kliknij(okno As Form, element As ToolStripItem, ParamArray odpowiedzi() As DialogResult) As Komunikaty
        If Not okno.Visible Then Pokaz(okno)
        Using komunikaty As New Komunikaty(odpowiedzi)
            element.PerformClick()
            Return komunikaty
        End Using
    End Function

    ' Closes every form a test left open, such as those a form opens beside itself.
    Public Sub ZamknijOkna()
        For Each okno In Application.OpenForms.Cast(Of Form).ToList()
            okno.Dispose()
        Next
    End Sub

    ' A database file of the program's folder is made anew from its script at the next connection.
    Public Sub SwiezaBaza(nazwa As String)
        File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, nazwa & ".db"))
    End Sub
End Module

' An empty folder of a test's own, the working folder while the test runs; deleted after it.
Friend NotInheritable Class FolderRoboczy
    Implements IDisposable

    Private ReadOnly poprzedni As String = Directory.GetCurrentDirectory()
    Public ReadOnly Sciezka As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    Public Sub New()
        Directory.SetCurrentDirectory(Sciezka)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.SetCurrentDirectory(poprzedni)
        Directory.Delete(Sciezka, True)
    End Sub
End Class
