' Form1 reads KsztaltFormy.bmp from the working folder: the program's own, as the README starts it.
' Xvfb has no window manager to minimize a shown window, so minimizing is seen on a form not shown.
Public Class PrzezroczysteOknaTests
    Implements IDisposable

    Private ReadOnly poprzedni As String = Directory.GetCurrentDirectory()
    Private ReadOnly okno As PrzezroczysteOkna.Form1

    Public Sub New()
        ' Form1 reads its bitmap as soon as it is constructed, so the folder must be switched
        ' before New. Dispose restores it afterwards.
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        okno = New PrzezroczysteOkna.Form1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        okno.Dispose()
        Directory.SetCurrentDirectory(poprzedni)
    End Sub

    Private Function Menu(nazwa As String) As ToolStripMenuItem
        Return DirectCast(Pole(okno, nazwa), ToolStripMenuItem)
    End Function

    <Fact>
    Public Sub Start_OknoBezRamkiWielkosciBitmapyPolprzezroczyste()
        ' At start the form is expected to be 300×200, borderless, half opaque, and to have its
        ' transparency item checked.
        Assert.Equal(New Drawing.Size(300, 200), okno.Size)
        Assert.Equal(FormBorderStyle.None, okno.FormBorderStyle)
        Assert.Equal(0.5, okno.Opacity)
        Assert.True(Menu("PrzezroczystośćToolStripMenuItem").Checked)
    End Sub

    <Fact>
    Public Sub PrzeciaganieLewymPrzyciskiem_PrzesuwaOknoODrogeMyszy()
        Dim start = okno.Location
        ' The mouse is pressed at (10,10) and moved to (15,12) with the left button held, so the
        ' window must move by (5,2). The later move to (30,30), made with no button held after the
        ' release, must not move it again.
        Zdarzenie(okno, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Zdarzenie(okno, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 15, 12, 0))
        Zdarzenie(okno, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 15, 12, 0))
        Zdarzenie(okno, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 30, 30, 0))
        Assert.Equal(New Drawing.Point(start.X + 5, start.Y + 2), okno.Location)

        ' A drag with the right button must leave the location where the left drag put it.
        Zdarzenie(okno, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 10, 10, 0))
        Zdarzenie(okno, "OnMouseMove", New MouseEventArgs(MouseButtons.Right, 0, 20, 20, 0))
        Assert.Equal(New Drawing.Point(start.X + 5, start.Y + 2), okno.Location)
    End Sub

    <Fact>
    Public Sub MenuKontekstowe_PrzelaczaUstawieniaOkna()
        Menu("ZawszeWidoczneToolStripMenuItem").PerformClick()
        Assert.True(okno.TopMost)
        Menu("PrzezroczystośćToolStripMenuItem").PerformClick()
        Assert.Equal(1.0, okno.Opacity)
        Menu("PrzezroczystośćToolStripMenuItem").PerformClick()
        Assert.Equal(0.5, okno.Opacity)
        ' The value is compared with its own earlier state, not a fixed value, and the item's
        ' Checked state must then be its opposite.
        Dim naPasku = okno.ShowInTaskbar
        Menu("UsuńZPaskaZadańToolStripMenuItem").PerformClick()
        Assert.NotEqual(naPasku, okno.ShowInTaskbar)
        Assert.Equal(Not Menu("UsuńZPaskaZadańToolStripMenuItem").Checked, okno.ShowInTaskbar)
        Menu("UkryjToolStripMenuItem").PerformClick()
        Assert.Equal(FormWindowState.Minimized, okno.WindowState)
        ' The form is shown only after the minimize check, so that the Close item closes a shown
        ' form, which disposes it.
        okno.Show()
        Menu("ZamknijToolStripMenuItem").PerformClick()
        Assert.True(okno.IsDisposed)
    End Sub

    <Fact>
    Public Sub Spacja_Minimalizuje()
        Zdarzenie(okno, "OnKeyPress", New KeyPressEventArgs(" "c))
        Assert.Equal(FormWindowState.Minimized, okno.WindowState)
    End Sub

    <Fact>
    Public Sub Escape_Zamyka()
        okno.Show()
        ' ChrW(Keys.Escape) is the Escape character that a key press would deliver.
        Zdarzenie(okno, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Escape)))
        Assert.True(okno.IsDisposed)
        ' The third argument compares Opacity to two decimal places.
        Assert.Equal(0.0, okno.Opacity, 2)
    End Sub
End Class
