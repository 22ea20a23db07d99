''' <summary>
''' A form class whose code body declares no members or handlers.
''' </summary>
Public Class Formularz

End Class
