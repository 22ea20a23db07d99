''' <summary>
''' Shows a bitmap loaded from a file as the window's content, with the form sized to fit it.
''' Dragging with the left mouse button moves the window: MouseDown records the grab point and
''' raises a flag, MouseMove reads that flag, and MouseUp clears it. Keys and menu items can close
''' or minimize the window, toggle always-on-top, half opacity and taskbar presence, or open web
''' pages. On close, opacity is lowered step by step to zero.
''' </summary>
Public Class Form1

  ' Bitmapa z kształtem naszej formy
  Private obraz As Bitmap = Nothing

  ' Zmienne pomocnicze do przesuwania formy bez ramki z wykorzystaniem myszy
  Private czyPrzenoszenie As Boolean = False, x0, y0 As Integer

  ' Konstruktor formy
  Public Sub New()

    ' To wywołanie jest wymagane przez Projektanta.
    InitializeComponent()

    ' The relative path is resolved against the current working directory, so a missing file makes
    ' the constructor fail.
    obraz = New Bitmap("KsztaltFormy.bmp")

    ' Makijaż bitmapy tj. zasłonięcie tła konkretnym kolorem
    obraz.MakeTransparent(Me.BackColor)

    ' Dopasowanie formy do rozmiarów bitmapy
    Me.Bounds = New Rectangle(0, 0, obraz.Width, obraz.Height)

  End Sub

  Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    ' The bitmap is drawn at its own size at the origin, which matches the bounds set in the
    ' constructor.
    e.Graphics.DrawImage(obraz, 0, 0)
  End Sub

  ' Rytuał pożegnalny formy
  Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    ' Pobieramy bieżącą wartość przezroczystości
    Dim wart As Double = Me.Opacity

    ' Powoli zmniejszamy
    While wart >= 0.0

      Me.Opacity = wart
      ' Starting from 1.0, this takes about 1000 assignments to reach zero. With half opacity set
      ' from the menu, it takes about 500.
      wart -= 0.001

    End While

  End Sub

  ' Obsługa klawiatury
  Private Sub Form1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    ' Jest to klawisz ESC
    If e.KeyChar = ChrW(Keys.Escape) Then
      ' Closing raises FormClosed, which runs the fade-out.
      Me.Close()
    End If

    ' Jest to klawisz spacji lub Enter
    If e.KeyChar = " " Or e.KeyChar = ChrW(Keys.Enter) Then
      ' This does the same as the hide menu item.
      Me.WindowState = FormWindowState.Minimized
    End If

  End Sub

  Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

    ' Rok na myszy
    If e.Button = Windows.Forms.MouseButtons.Left Then

      Cursor.Current = Cursors.Hand
      czyPrzenoszenie = True

      ' Zamrażamy współrzędne względne myszy wewnątrz okna
      x0 = e.X
      ' These are client coordinates, so they mark the grab offset inside the window.
      y0 = e.Y

    End If

  End Sub

  Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

    If czyPrzenoszenie Then

      ' Przenosimy formę o różnicę współrzędnych
      Me.Left += (e.X - x0)
      ' Example: the grab is at x0=10 and the mouse reaches client x=15, so Left grows by 5 and
      ' the cursor is again at client x=10. The offset therefore stays fixed while dragging.
      Me.Top += (e.Y - y0)

    End If

  End Sub

  Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

    If czyPrzenoszenie Then

      Cursor.Current = Cursors.Default
      ' The reset runs only when a drag was actually in progress.
      czyPrzenoszenie = False

    End If

  End Sub

  Private Sub ZawszeWidoczneToolStripMenuItem_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs _
    ) Handles ZawszeWidoczneToolStripMenuItem.Click

    ZawszeWidoczneToolStripMenuItem.Checked = Not ZawszeWidoczneToolStripMenuItem.Checked
    ' The check mark is the single source for TopMost, so the menu and the window stay in step.
    Me.TopMost = ZawszeWidoczneToolStripMenuItem.Checked

  End Sub

  Private Sub PrzezroczystośćToolStripMenuItem_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs _
    ) Handles PrzezroczystośćToolStripMenuItem.Click

    PrzezroczystośćToolStripMenuItem.Checked = Not PrzezroczystośćToolStripMenuItem.Checked
    ' Checked means 0.5 opacity. This value is also where the closing fade starts.
    Me.Opacity = If(PrzezroczystośćToolStripMenuItem.Checked, 0.5, 1.0)

  End Sub

  Private Sub UsuńZPaskaZadańToolStripMenuItem_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs _
    ) Handles UsuńZPaskaZadańToolStripMenuItem.Click

    UsuńZPaskaZadańToolStripMenuItem.Checked = Not UsuńZPaskaZadańToolStripMenuItem.Checked
    ' The setting is inverted: checked means the window is hidden from the taskbar.
    Me.ShowInTaskbar = Not UsuńZPaskaZadańToolStripMenuItem.Checked

  End Sub

  Private Sub StronaVelmelioToolStripMenuItem_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs _
    ) Handles StronaVelmelioToolStripMenuItem.Click

    Process.Start("http://wydawnictwo.example")

  End Sub

  Private Sub StronaAutoraToolStripMenuItem_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs _
    ) Handles StronaAutoraToolStripMenuItem.Click

    Process.Start("http://www.strona-autora.example/~autor")

  End Sub

  Private Sub UkryjToolStripMenuItem_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs _
    ) Handles UkryjToolStripMenuItem.Click

    Me.WindowState = FormWindowState.Minimized

  End Sub

  Private Sub ZamknijToolStripMenuItem_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs _
    ) Handles ZamknijToolStripMenuItem.Click

    ' This takes the same close path as ESC, including the fade.
    Me.Close()

  End Sub

End Class
