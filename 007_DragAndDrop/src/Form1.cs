using System.Windows.Forms;

namespace DragAndDrop
{
	public partial class Form1
	{
		/// <summary>
		/// Holds the list a drag started from while DoDragDrop runs, so DragOver can refuse a drop
		/// back onto it; null whenever no drag is in progress.
		/// </summary>
		private object dragDropSource; //przechowuje źródło danych, inicjuje w konstruktorze

		public Form1()
		{
			this.dragDropSource = null;
			//This call is required by the designer.
			this.InitializeComponent();
			for (int i = 1; i <= 10; i++)
			{
				ListBox1.Items.Add("lista 1, pozycja " + i);
				ListBox2.Items.Add("lista 2, pozycja " + i);
				ListBox3.Items.Add("lista 3, pozycja " + i);
			}
		}
		//obsługa zdarzenia MouseDown
		private void ListBox1_MouseDown(object sender, MouseEventArgs e)
		{
			ListBox lb = (ListBox)sender;
			int index = lb.IndexFromPoint(e.X, e.Y);
			dragDropSource = sender;
			if ((e.Button == MouseButtons.Left) && (index != -1))
			{
				// DoDragDrop blocks until the drop ends, and the item is removed only after the
				// target reports Move, so Ctrl-copy or a cancelled drag leaves the source intact.
				DragDropEffects effect = lb.DoDragDrop(lb.Items[index], DragDropEffects.Copy | DragDropEffects.Move);
				if (effect == DragDropEffects.Move)
					lb.Items.RemoveAt(index);
			}
			// Cleared after every press, including non-left buttons or a press on empty space
			// (index -1).
			dragDropSource = null;
		}
		//obsługa zdarzenia DragOver
		private void ListBox1_DragOver(object sender, DragEventArgs e)
		{
			// KeyState bit 8 is Ctrl.
			if (sender == dragDropSource)
				e.Effect = DragDropEffects.None;
			else if ((e.KeyState & 8) == 8) // na jakim "obiekcie" postawiono kursor przeciągający i czy użytkownik przytrzymuje klawisz CTRL i myszą we wnętrzu listy wskazany element zostanie skopiowany
				e.Effect = DragDropEffects.Copy;
			else
				e.Effect = DragDropEffects.Move;
		}
		//obsługa zdarzenia DragDrop
		private void ListBox1_DragDrop(object sender, DragEventArgs e)
		{
			int index;
			ListBox lb = (ListBox)sender;
			object text = e.Data.GetData(DataFormats.Text);
			if (text == null)
				return;
			// e.X and e.Y are screen coordinates; a point past the last item gives -1, which
			// appends.
			index = lb.IndexFromPoint(lb.PointToClient(new System.Drawing.Point(e.X, e.Y)));
			if (index == -1)
				index = lb.Items.Count;
			lb.Items.Insert(index, text.ToString());
		}
	}
}
