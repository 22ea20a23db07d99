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
                If tekst IsNot Nothing Then
                    Teksty.Add(CStr(tekst.GetValue(okno)))
                    Tytuly.Add(okno.Text)
                End If
                okno.DialogResult = If(odpowiedzi.Count > 0, odpowiedzi.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

    ' A Friend member of a form, such as a menu item, read by name.
    Public Shared Function Pole(Of T)(obiekt As Object, nazwa As String) As T
        Return CType(obiekt.GetType().GetProperty(nazwa, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(obiekt), T)
    End Function

    ' A button clicks only on a form that is shown.
    Public Shared Sub Kliknij(okno As Form, nazwa As String)
        okno.Show()
        DirectCast(okno.Controls.Find(nazwa, True).Single(), Button).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        zegar.Dispose()
    End Sub
End Class
