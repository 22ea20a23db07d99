using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace DragAndDrop
{
	public partial class Form1
	{
		/// <summary>
		/// Holds the list a drag started from while DoDragDrop runs, so DragOver can refuse a drop
		/// back onto it; null whenever no drag is in progress.
		/// </summary>
		private object dragDropSource; //przechowuje źródło danych, inicjuje w konstruktorze

		public Form1() : base()
		{
			this.dragDropSource = null;
			//This call is required by the designer.
			this.InitializeComponent();
			int i = 1;
			do
			{
				ListBox1.Items.Add("lista 1, pozycja " + Conversions.ToString(i));
				ListBox2.Items.Add("lista 2, pozycja " + Conversions.ToString(i));
				ListBox3.Items.Add("lista 3, pozycja " + Conversions.ToString(i));
				i = checked(i + 1);
			}
			while (i <= 10);
		}
		//obsługa zdarzenia MouseDown
		private void ListBox1_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			ListBox lb = (ListBox)sender;
			int index = lb.IndexFromPoint(e.X, e.Y);
			dragDropSource = RuntimeHelpers.GetObjectValue(sender);
			if ((e.Button == MouseButtons.Left) && (index != -1))
			{
				// DoDragDrop blocks until the drop ends, and the item is removed only after the
				// target reports Move, so Ctrl-copy or a cancelled drag leaves the source intact.
				System.Windows.Forms.DragDropEffects effect = lb.DoDragDrop(RuntimeHelpers.GetObjectValue(lb.Items[index]), System.Windows.Forms.DragDropEffects.Copy | System.Windows.Forms.DragDropEffects.Move);
				if (effect == System.Windows.Forms.DragDropEffects.Move)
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
				e.Effect = System.Windows.Forms.DragDropEffects.None;
			else if ((e.KeyState & 8) == 8) // na jakim "obiekcie" postawiono kursor przeciągający i czy użytkownik przytrzymuje klawisz CTRL i myszą we wnętrzu listy wskazany element zostanie skopiowany
				e.Effect = System.Windows.Forms.DragDropEffects.Copy;
			else
				e.Effect = System.Windows.Forms.DragDropEffects.Move;
		}
		//obsługa zdarzenia DragDrop
		private void ListBox1_DragDrop(object sender, DragEventArgs e)
		{
			int index;
			ListBox lb = (ListBox)sender;
			object text = e.Data.GetData(System.Windows.Forms.DataFormats.Text);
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
