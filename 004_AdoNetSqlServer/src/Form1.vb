Public Class Form1
    Private daneZmienione As Boolean = False

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono's DataGridView loses rows filled into the list it is bound to, so it is bound again
        ' after the Fill.
        Me.DataGridView1.DataSource = Nothing
        Me.OsobyTableAdapter.Fill(Me.AdresyDataSet.Osoby)
        Me.DataGridView1.DataSource = Me.OsobyBindingSource
        ' Cleared after Fill so that loaded rows don't count as user edits.
        daneZmienione = False

        Dim f As New Formularz
        f.Show()
    End Sub

    Private Sub DataGridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        daneZmienione = True
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A row deleted in the grid changes no cell value, but the data set has it.
        If daneZmienione = False And Not Me.AdresyDataSet.HasChanges() Then
            Exit Sub
        End If

        Select Case MessageBox.Show("Czy zapisać zmiany do bazy danych?", "Adresy", MessageBoxButtons.YesNoCancel)
            Case Windows.Forms.DialogResult.Cancel
                ' Cancel keeps the form open with its edits.
                e.Cancel = True
            Case Windows.Forms.DialogResult.Yes
                Try
                    Me.Validate()
                    ' EndEdit commits the pending row edit to the table first; without it, Update
                    ' would skip the row still being edited.
                    Me.OsobyBindingSource.EndEdit()
                    Me.OsobyTableAdapter.Update(Me.AdresyDataSet.Osoby)
                Catch ex As Exception
                    MessageBox.Show("Zapisanie danych nie powiodło się (" & ex.Message & ")")
                    ' The form stays open, so that the edits that weren't saved aren't lost.
                    e.Cancel = True
                End Try
            ' No closes without saving.
            Case Windows.Forms.DialogResult.No
        End Select
    End Sub
End Class
