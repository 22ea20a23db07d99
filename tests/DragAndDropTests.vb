''' <summary>
''' Drives the drag-and-drop form's three lists by calling their protected drag and mouse handlers
''' through Zdarzenie instead of doing a real drag. Each test gets its own form, shown in the
''' constructor and disposed afterwards. Efekt builds a DragOver with a given key state and returns
''' the effect the form chose, and Upusc builds a DragDrop at a point given in the list's own
''' coordinates. The form's private dragDropSource field stands for the list a drag began in and is
''' set or read by reflection.
''' </summary>
Public Class DragAndDropTests
    Implements IDisposable

    Private ReadOnly okno As New DragAndDrop.Form1

    Public Sub New()
        okno.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        okno.Dispose()
    End Sub

    Private Function Lista(numer As Integer) As ListBox
        Return Kontrolka(Of ListBox)(okno, "ListBox" & numer)
    End Function

    ' DragOver as Windows Forms raises it over a list, with the keys held.
    Private Function Efekt(cel As ListBox, klawisze As Integer) As DragDropEffects
        ' Key state 8 is the Ctrl bit; Copy and Move are both allowed, and the effect starts as
        ' None so the handler's choice shows.
        Dim e As New DragEventArgs(New DataObject("x"), klawisze, 0, 0, DragDropEffects.Copy Or DragDropEffects.Move, DragDropEffects.None)
        Zdarzenie(cel, "OnDragOver", e)
        Return e.Effect
    End Function

    ' DragDrop on a list at a point of its own, given as the screen point Windows Forms passes.
    Private Sub Upusc(cel As ListBox, dane As IDataObject, punkt As Drawing.Point)
        Dim ekran = cel.PointToScreen(punkt)
        ' DragEventArgs carries screen coordinates, so the point in the list is converted first.
        Zdarzenie(cel, "OnDragDrop", New DragEventArgs(dane, 0, ekran.X, ekran.Y, DragDropEffects.Move, DragDropEffects.Move))
    End Sub

    <Fact>
    Public Sub Start_TrzyListyPoDziesiecPozycji()
        For numer = 1 To 3
            Assert.Equal(Enumerable.Range(1, 10).Select(Function(m) "lista " & numer & ", pozycja " & m), Lista(numer).Items.Cast(Of String)())
        Next
    End Sub

    <Fact>
    Public Sub DragOver_WlasnaListaOdmawia_CtrlKopiuje_InaczejPrzenosi()
        ' Marks list 1 as the drag's source, as a drag begun there would.
        okno.GetType().GetField("dragDropSource", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(okno, Lista(1))
        Assert.Equal(DragDropEffects.None, Efekt(Lista(1), 8))
        Assert.Equal(DragDropEffects.Copy, Efekt(Lista(2), 8))
        Assert.Equal(DragDropEffects.Move, Efekt(Lista(3), 0))
    End Sub

    <Fact>
    Public Sub DragDrop_WstawiaWMiejscuUpuszczenia()
        Dim cel = Lista(2)
        ' A point just inside item 2 inserts there: the old third item moves to index 3 and the
        ' count goes from 10 to 11.
        Upusc(cel, New DataObject("lista 1, pozycja 1"), cel.GetItemRectangle(2).Location + New Drawing.Size(1, 1))
        Assert.Equal("lista 1, pozycja 1", cel.Items(2))
        Assert.Equal("lista 2, pozycja 3", cel.Items(3))
        Assert.Equal(11, cel.Items.Count)
    End Sub

    <Fact>
    Public Sub DragDrop_ZaOstatniaPozycjaDopisujeNaKoncu()
        Dim cel = Lista(3)
        ' The bottom edge of the client area lies past the items, so the text is appended at index
        ' 10, after the ten starting items.
        Upusc(cel, New DataObject("lista 1, pozycja 1"), New Drawing.Point(1, cel.ClientSize.Height - 1))
        Assert.Equal("lista 1, pozycja 1", cel.Items(10))
    End Sub

    <Fact>
    Public Sub DragDrop_BezTekstuNicNieRobi()
        Dim cel = Lista(2)
        Upusc(cel, New DataObject(DataFormats.Bitmap, New Drawing.Bitmap(1, 1)), New Drawing.Point(1, 1))
        Assert.Equal(10, cel.Items.Count)
    End Sub

    <Fact>
    Public Sub MouseDownNaPustymMiejscu_NieZaczynaPrzeciagania()
        Dim zrodlo = Lista(1)
        ' No item lies at the bottom edge, so no drag starts: the list keeps its ten items and the
        ' source field stays Nothing.
        Zdarzenie(zrodlo, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, zrodlo.ClientSize.Height - 1, 0))
        Assert.Equal(10, zrodlo.Items.Count)
        Assert.Null(Pole(okno, "dragDropSource"))
    End Sub
End Class
