namespace DragAndDrop
{
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class Form1 : global::System.Windows.Forms.Form
	{
		global::System.ComponentModel.IContainer components;

		#region "Windows Form Designer generated code "

[global::System.Diagnostics.DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			try
			{
				if (disposing && components is object)
				{
					components.Dispose();
				}
			}
			finally
			{
				base.Dispose(disposing);
			}
		}
		
[global::System.Diagnostics.DebuggerStepThrough()]private void InitializeComponent()
		{
			this.SplitContainer1 = new global::System.Windows.Forms.SplitContainer();
			this.ListBox1 = new global::System.Windows.Forms.ListBox();
			this.SplitContainer2 = new global::System.Windows.Forms.SplitContainer();
			this.ListBox2 = new global::System.Windows.Forms.ListBox();
			this.ListBox3 = new global::System.Windows.Forms.ListBox();
			((global::System.ComponentModel.ISupportInitialize)this.SplitContainer1).BeginInit();
			this.SplitContainer1.Panel1.SuspendLayout();
			this.SplitContainer1.Panel2.SuspendLayout();
			this.SplitContainer1.SuspendLayout();
			((global::System.ComponentModel.ISupportInitialize)this.SplitContainer2).BeginInit();
			this.SplitContainer2.Panel1.SuspendLayout();
			this.SplitContainer2.Panel2.SuspendLayout();
			this.SplitContainer2.SuspendLayout();
			this.SuspendLayout();
			//
			//SplitContainer1
			//
			this.SplitContainer1.Dock = global::System.Windows.Forms.DockStyle.Fill;
			this.SplitContainer1.Location = new global::System.Drawing.Point(0, 0);
			this.SplitContainer1.Name = "SplitContainer1";
			//
			//SplitContainer1.Panel1
			//
			this.SplitContainer1.Panel1.Controls.Add(this.ListBox1);
			//
			//SplitContainer1.Panel2
			//
			this.SplitContainer1.Panel2.Controls.Add(this.SplitContainer2);
			this.SplitContainer1.Size = new global::System.Drawing.Size(436, 267);
			this.SplitContainer1.SplitterDistance = 140;
			this.SplitContainer1.TabIndex = 0;
			//
			//ListBox1
			//
			this.ListBox1.AllowDrop = true;
			this.ListBox1.Dock = global::System.Windows.Forms.DockStyle.Fill;
			this.ListBox1.FormattingEnabled = true;
			this.ListBox1.ItemHeight = 16;
			this.ListBox1.Location = new global::System.Drawing.Point(0, 0);
			this.ListBox1.Name = "ListBox1";
			this.ListBox1.Size = new global::System.Drawing.Size(140, 267);
			this.ListBox1.TabIndex = 0;
			//
			//SplitContainer2
			//
			this.SplitContainer2.Dock = global::System.Windows.Forms.DockStyle.Fill;
			this.SplitContainer2.Location = new global::System.Drawing.Point(0, 0);
			this.SplitContainer2.Name = "SplitContainer2";
			//
			//SplitContainer2.Panel1
			//
			this.SplitContainer2.Panel1.Controls.Add(this.ListBox2);
			//
			//SplitContainer2.Panel2
			//
			this.SplitContainer2.Panel2.Controls.Add(this.ListBox3);
			this.SplitContainer2.Size = new global::System.Drawing.Size(292, 267);
			this.SplitContainer2.SplitterDistance = 125;
			this.SplitContainer2.TabIndex = 0;
			//
			//ListBox2
			//
			this.ListBox2.AllowDrop = true;
			this.ListBox2.Dock = global::System.Windows.Forms.DockStyle.Fill;
			this.ListBox2.FormattingEnabled = true;
			this.ListBox2.ItemHeight = 16;
			this.ListBox2.Location = new global::System.Drawing.Point(0, 0);
			this.ListBox2.Name = "ListBox2";
			this.ListBox2.Size = new global::System.Drawing.Size(125, 267);
			this.ListBox2.TabIndex = 0;
			//
			//ListBox3
			//
			this.ListBox3.AllowDrop = true;
			this.ListBox3.Dock = global::System.Windows.Forms.DockStyle.Fill;
			this.ListBox3.FormattingEnabled = true;
			this.ListBox3.ItemHeight = 16;
			this.ListBox3.Location = new global::System.Drawing.Point(0, 0);
			this.ListBox3.Name = "ListBox3";
			this.ListBox3.Size = new global::System.Drawing.Size(163, 267);
			this.ListBox3.TabIndex = 0;
			//
			//Form1
			//
			this.AutoScaleDimensions = new global::System.Drawing.SizeF(8.0f, 16.0f);
			this.AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new global::System.Drawing.Size(436, 267);
			this.Controls.Add(this.SplitContainer1);
			this.Name = "Form1";
			this.StartPosition = global::System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Form1";
			this.SplitContainer1.Panel1.ResumeLayout(false);
			this.SplitContainer1.Panel2.ResumeLayout(false);
			((global::System.ComponentModel.ISupportInitialize)this.SplitContainer1).EndInit();
			this.SplitContainer1.ResumeLayout(false);
			this.SplitContainer2.Panel1.ResumeLayout(false);
			this.SplitContainer2.Panel2.ResumeLayout(false);
			((global::System.ComponentModel.ISupportInitialize)this.SplitContainer2).EndInit();
			this.SplitContainer2.ResumeLayout(false);
			this.ResumeLayout(false);
		}

		internal virtual global::System.Windows.Forms.SplitContainer SplitContainer1
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return withEventsField__SplitContainer1;
			}
			[global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				withEventsField__SplitContainer1 = value;
			}
		}
		private global::System.Windows.Forms.SplitContainer withEventsField__SplitContainer1;
		internal virtual global::System.Windows.Forms.ListBox ListBox1
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return withEventsField__ListBox1;
			}
			[global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.DragEventHandler DragDropEventHandler = new System.Windows.Forms.DragEventHandler(ListBox1_DragDrop);
				System.Windows.Forms.DragEventHandler DragOverEventHandler = new System.Windows.Forms.DragEventHandler(ListBox1_DragOver);
				System.Windows.Forms.MouseEventHandler MouseDownEventHandler = new System.Windows.Forms.MouseEventHandler(ListBox1_MouseDown);
				if (withEventsField__ListBox1 != null)
				{
					withEventsField__ListBox1.DragDrop -= DragDropEventHandler;
					withEventsField__ListBox1.DragOver -= DragOverEventHandler;
					withEventsField__ListBox1.MouseDown -= MouseDownEventHandler;
				}
				withEventsField__ListBox1 = value;
				if (withEventsField__ListBox1 != null)
				{
					withEventsField__ListBox1.DragDrop += DragDropEventHandler;
					withEventsField__ListBox1.DragOver += DragOverEventHandler;
					withEventsField__ListBox1.MouseDown += MouseDownEventHandler;
				}
			}
		}
		private global::System.Windows.Forms.ListBox withEventsField__ListBox1;
		internal virtual global::System.Windows.Forms.SplitContainer SplitContainer2
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return withEventsField__SplitContainer2;
			}
			[global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				withEventsField__SplitContainer2 = value;
			}
		}
		private global::System.Windows.Forms.SplitContainer withEventsField__SplitContainer2;
		internal virtual global::System.Windows.Forms.ListBox ListBox2
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return withEventsField__ListBox2;
			}
			[global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.DragEventHandler DragDropEventHandler = new System.Windows.Forms.DragEventHandler(ListBox1_DragDrop);
				System.Windows.Forms.DragEventHandler DragOverEventHandler = new System.Windows.Forms.DragEventHandler(ListBox1_DragOver);
				System.Windows.Forms.MouseEventHandler MouseDownEventHandler = new System.Windows.Forms.MouseEventHandler(ListBox1_MouseDown);
				if (withEventsField__ListBox2 != null)
				{
					withEventsField__ListBox2.DragDrop -= DragDropEventHandler;
					withEventsField__ListBox2.DragOver -= DragOverEventHandler;
					withEventsField__ListBox2.MouseDown -= MouseDownEventHandler;
				}
				withEventsField__ListBox2 = value;
				if (withEventsField__ListBox2 != null)
				{
					withEventsField__ListBox2.DragDrop += DragDropEventHandler;
					withEventsField__ListBox2.DragOver += DragOverEventHandler;
					withEventsField__ListBox2.MouseDown += MouseDownEventHandler;
				}
			}
		}
		private global::System.Windows.Forms.ListBox withEventsField__ListBox2;
		internal virtual global::System.Windows.Forms.ListBox ListBox3
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return withEventsField__ListBox3;
			}
			[global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.DragEventHandler DragDropEventHandler = new System.Windows.Forms.DragEventHandler(ListBox1_DragDrop);
				System.Windows.Forms.DragEventHandler DragOverEventHandler = new System.Windows.Forms.DragEventHandler(ListBox1_DragOver);
				System.Windows.Forms.MouseEventHandler MouseDownEventHandler = new System.Windows.Forms.MouseEventHandler(ListBox1_MouseDown);
				if (withEventsField__ListBox3 != null)
				{
					withEventsField__ListBox3.DragDrop -= DragDropEventHandler;
					withEventsField__ListBox3.DragOver -= DragOverEventHandler;
					withEventsField__ListBox3.MouseDown -= MouseDownEventHandler;
				}
				withEventsField__ListBox3 = value;
				if (withEventsField__ListBox3 != null)
				{
					withEventsField__ListBox3.DragDrop += DragDropEventHandler;
					withEventsField__ListBox3.DragOver += DragOverEventHandler;
					withEventsField__ListBox3.MouseDown += MouseDownEventHandler;
				}
			}
		}
		private global::System.Windows.Forms.ListBox withEventsField__ListBox3;
		#endregion
	}
}
