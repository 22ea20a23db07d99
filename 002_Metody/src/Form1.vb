' Shows ways to define and call methods on a form, with each button click running one example.
' Button1 uses an overload with an optional title, Button2 a function that returns a value, and
' Button3 ByRef parameters that write back into the caller's variables. Button4 reaches one
' message method directly, through a delegate and through an event. Button5 turns lambdas into
' custom delegates and into Func and Action, and passes one to LINQ Min.
Option Strict On

Public Class Form1

    Sub Metoda()
        MessageBox.Show("Hello World!")
    End Sub
    Sub Metoda(ByVal tekst As String, Optional ByVal tytuł As String = "Komunikat")
        MessageBox.Show(tekst, tytuł)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Metoda()
        ' This title equals the optional parameter's default, so the call matches one that leaves
        ' the title out.
        Metoda("Witaj świecie!", "Komunikat")
        Metoda("Witaj świecie!", "Powitanie")
    End Sub

    Private Function Kwadrat(ByVal arg As Byte) As Integer
        Return arg * arg
    End Function
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Kwadrat(2) returns 4, which is shown as a string.
        MessageBox.Show(Kwadrat(2).ToString)
    End Sub

    Private Sub zakresDouble(ByRef min As Double, ByRef max As Double)
        min = Double.MinValue
        max = Double.MaxValue
        MessageBox.Show("Liczby double mogą należeć do przedziału (" & min & "," & max & ")")
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The 0.0 literal makes both variables Double, matching the ByRef parameters, so
        ' zakresDouble's assignments come back here.
        Dim min = 0.0
        Dim max = 0.0
        zakresDouble(min, max)
        MessageBox.Show("Liczby double mogą należeć do przedziału (" & min & "," & max & ")")
    End Sub

    Private Sub ShowMessage(ByVal tekst As String) 'Podobna do Metoda(ByVal tekst As String)
        MessageBox.Show(tekst, "Komunikat!", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    '1 - deklaracja uchwytu
    Public Delegate Sub Uchwyt(ByVal tekst As String) 'zablokuj generację kodu w ustawieniach
    '2 - deklaracja zdarzenia
    Public Event Zdarzenie As Uchwyt
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ShowMessage("Wywołanie metody bezpośrednio")
        '3 - deklaracja instancji uchwytu
        Dim uchwyt As New Uchwyt(AddressOf ShowMessage)
        '4 - wywołanie uchwytu jak metody
        uchwyt.Invoke("Wywołanie metody via uchwyt")
        '5 - dodanie uchwytu do listy odbiorców zdarzenia (wywoła powyższą metodę we wszystkich uchwytach)
        AddHandler Zdarzenie, uchwyt
        '6 - sprawdzenie stanu i zgłaszanie zdarzenia
        RaiseEvent Zdarzenie("Wywołanie metody via zdarzenie")
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        '1 - TYPOWANIE Delegate
        Dim inc As New DInc(Function(n) n + 1)
        Dim incFunc As Func(Of Integer, Integer) = Function(n) n + 1
        ' inc(1) adds one, so this shows 2.
        ShowMessage(inc(1).ToString)
        Dim isEqual As New DIsEqual(Function(x, y) x = y)
        Dim isEqualFunc As Func(Of Integer, Integer, Boolean) = Function(x, y) x = y
        MessageBox.Show(isEqual(1.0, 1.0).ToString)
        Dim show As New DShow(Sub(o) MessageBox.Show(o.ToString))
        Dim showAction As Action(Of Object) = Sub(o) MessageBox.Show(o.ToString)
        show("Komunikat")
        ' DShow takes Object, so it accepts both the string and the boxed Integer 1 and shows each
        ' through ToString.
        show(1)
        '2 - UŻYCIE
        Dim tab As String() = {"czereśnia", "jabłko", "borówka", "wiśnia", "jagoda"}
        ' Min maps each word to its length and returns the smallest length, not the word: lengths
        ' 9, 6, 7, 6 and 6 give 6.
        Dim res = tab.Min(Function(slowo) slowo.Length)
        MessageBox.Show(res.ToString)
    End Sub

    Public Delegate Function DInc(ByVal n As Integer) As Integer
    Public Delegate Function DIsEqual(ByVal x As Double, ByVal y As Double) As Boolean
    Public Delegate Sub DShow(ByVal o As Object)
End Class
