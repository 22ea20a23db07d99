''' <summary>
''' Plain record with public mutable fields and no validation or behavior.
''' </summary>
Friend Class Osoba
    Public Id As Integer
    Public Imię As String
    Public Nazwisko As String
    Public NumerTelefonu As Integer
    Public Wiek As Integer
End Class
