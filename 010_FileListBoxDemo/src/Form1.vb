''' <summary>
''' Puts the file list's current folder into the window title after each folder change, and shows a
''' double-clicked file's name in a message box.
''' </summary>
Public Class Form1

    Private Sub FileListBox1_ZmianaKatalogu(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileListBox1.ZmianaKatalogu
        Me.Text = FileListBox1.ŚcieżkaKatalogu
    End Sub

    Private Sub FileListBox1_DwukrotneKliknieciePliku(ByVal sender As Object, ByVal e As System.EventArgs, ByVal nazwaPliku As String) Handles FileListBox1.DwukrotneKliknieciePliku
        MessageBox.Show(nazwaPliku)
    End Sub
End Class
