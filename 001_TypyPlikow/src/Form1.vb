''' <summary>
''' Lists the file extensions registered in HKEY_CLASSES_ROOT and shows, for the extension picked in
''' the combo box, its file type name, that type's description and the command behind its default
''' shell action. The constructor reads the extensions once into a sorted map. The selection handler
''' looks up the type, reads its class key, then checks the current user's Explorer FileExts key,
''' whose Application value replaces the command with a " (prywatne)" suffix.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Maps each extension to the type name in its default value, ordered by extension and filled
    ''' once at construction.
    ''' </summary>
    Private rozszerzenia As SortedList(Of String, String)

    Private Shared Function PobierzRozszerzeniaPlikow() As SortedList(Of String, String)
        Dim klucz As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot
        Dim rozszerzenia As New SortedList(Of String, String)
        Dim typ As String

        For Each nazwaKlucza As String In klucz.GetSubKeyNames()
            ' Only names such as ".txt" are kept; a lone "." or a name whose second character is
            ' "_" is skipped.
            If nazwaKlucza(0) = "." AndAlso nazwaKlucza.Length > 1 AndAlso nazwaKlucza(1) <> "_" Then
                ' A key with no default value makes GetValue return Nothing, so ToString throws
                ' and that extension is left out.
                Try
                    Using podklucz = klucz.OpenSubKey(nazwaKlucza)
                        typ = podklucz.GetValue("").ToString()
                    End Using
                    rozszerzenia.Add(nazwaKlucza, typ)
                Catch ex As NullReferenceException
                    Continue For
                End Try
            End If
        Next

        Return rozszerzenia
    End Function

    Private Shared Sub PobierzInformacjeOSkojarzonejAplikacji(ByVal kod As String, ByRef opis As String, ByRef polecenie As String, ByRef edytor As String)
        Dim klucz As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(kod)

        If klucz Is Nothing Then
            Throw New Exception("Klucz o wskazanej przez kod nazwie nie istnieje")
        End If

        Try
            opis = klucz.GetValue("").ToString()
        Catch
            opis = "Brak opisu dla typu " & kod
        End Try

        ' With no shell key, or no default value in it, the verb falls back to "open".
        Try
            Using powloka = klucz.OpenSubKey("shell")
                polecenie = powloka.GetValue("").ToString()
            End Using
        Catch
            polecenie = "open"
        End Try

        Try
            ' The command comes from shell\<verb>\command. A missing level throws, and the key is
            ' closed before the error is raised for the caller to display.
            Using powloka = klucz.OpenSubKey("shell"), czynnosc = powloka.OpenSubKey(polecenie), komenda = czynnosc.OpenSubKey("command")
                edytor = komenda.GetValue("").ToString()
            End Using
        Catch
            klucz.Close()
            Throw New Exception("Brak informacji o domyślnym edytorze dla typu " & kod)
        End Try

        klucz.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when the user's FileExts key exists and has an Application value;
    ''' otherwise edytor stays "".
    ''' </summary>
    Private Shared Function PobierzInformacjeOSkojarzonejAplikacjiUzytkownika(ByVal rozszerzenie As String, ByRef edytor As String) As Boolean
        Dim klucz As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & rozszerzenie)
        Dim poprawnyStatus As Boolean = True

        edytor = ""
        If klucz Is Nothing Then
            poprawnyStatus = False
        Else
            Try
                edytor = klucz.GetValue("Application").ToString()
            Catch
                poprawnyStatus = False
            Finally
                klucz.Close()
            End Try
        End If

        Return poprawnyStatus
    End Function

    Public Sub New()
        rozszerzenia = PobierzRozszerzeniaPlikow()

        InitializeComponent()
        ComboBox1.Items.AddRange(rozszerzenia.Keys.ToArray())
        ' Setting the index raises SelectedIndexChanged, so the first extension's details appear
        ' at startup. This needs at least one extension.
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim kod As String = ""
        Dim opis As String, polecenie As String, edytor As String, edytorUzytkownika As String
        Dim poprawnyStatus As Boolean

        If Not rozszerzenia.TryGetValue(ComboBox1.SelectedItem.ToString(), kod) Then
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            Return
        End If

        TextBox1.Text = kod

        opis = ""
        polecenie = ""
        edytor = ""
        edytorUzytkownika = ""

        Try
            PobierzInformacjeOSkojarzonejAplikacji(kod, opis, polecenie, edytor)
            poprawnyStatus = PobierzInformacjeOSkojarzonejAplikacjiUzytkownika(ComboBox1.SelectedItem.ToString(), edytorUzytkownika)
            If poprawnyStatus Then
                edytor = edytorUzytkownika & " (prywatne)"
            End If
            TextBox3.Text = edytor
        Catch ex As Exception
            TextBox3.Text = ex.Message
        End Try

        ' The description is shown even when the command lookup failed, because opis was already
        ' filled by reference before the exception.
        TextBox2.Text = opis
    End Sub
End Class
