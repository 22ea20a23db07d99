''' <summary>
''' Creates the data context, then, once InitializeComponent has built ListaOsobBindingSource, binds
''' it to ListaOsobs.
''' </summary>
Public Class Form3

    Private bazaDanychTelefony As TelefonyDataContext

    Public Sub New()

        bazaDanychTelefony = New TelefonyDataContext

        InitializeComponent()

        Me.ListaOsobBindingSource.DataSource = bazaDanychTelefony.ListaOsobs

    End Sub

End Class
