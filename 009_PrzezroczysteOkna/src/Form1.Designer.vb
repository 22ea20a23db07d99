<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.StronaVelmelioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.StronaAutoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
    Me.ZawszeWidoczneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.PrzezroczystośćToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.UsuńZPaskaZadańToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
    Me.UkryjToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ZamknijToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ContextMenuStrip1.SuspendLayout()
    Me.SuspendLayout()
    '
    'ContextMenuStrip1
    '
    Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StronaVelmelioToolStripMenuItem, Me.StronaAutoraToolStripMenuItem, Me.ToolStripMenuItem1, Me.ZawszeWidoczneToolStripMenuItem, Me.PrzezroczystośćToolStripMenuItem, Me.UsuńZPaskaZadańToolStripMenuItem, Me.ToolStripMenuItem2, Me.UkryjToolStripMenuItem, Me.ZamknijToolStripMenuItem})
    Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
    Me.ContextMenuStrip1.Size = New System.Drawing.Size(216, 192)
    '
    'StronaVelmelioToolStripMenuItem
    '
    Me.StronaVelmelioToolStripMenuItem.Name = "StronaVelmelioToolStripMenuItem"
    Me.StronaVelmelioToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
    Me.StronaVelmelioToolStripMenuItem.Text = "Strona Velmelio"
    '
    'StronaAutoraToolStripMenuItem
    '
    Me.StronaAutoraToolStripMenuItem.Name = "StronaAutoraToolStripMenuItem"
    Me.StronaAutoraToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
    Me.StronaAutoraToolStripMenuItem.Text = "Strona autora"
    '
    'ToolStripMenuItem1
    '
    Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
    Me.ToolStripMenuItem1.Size = New System.Drawing.Size(212, 6)
    '
    'ZawszeWidoczneToolStripMenuItem
    '
    Me.ZawszeWidoczneToolStripMenuItem.Name = "ZawszeWidoczneToolStripMenuItem"
    Me.ZawszeWidoczneToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
    Me.ZawszeWidoczneToolStripMenuItem.Text = "Zawsze widoczne"
    '
    'PrzezroczystośćToolStripMenuItem
    '
    Me.PrzezroczystośćToolStripMenuItem.Checked = True
    Me.PrzezroczystośćToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
    Me.PrzezroczystośćToolStripMenuItem.Name = "PrzezroczystośćToolStripMenuItem"
    Me.PrzezroczystośćToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
    Me.PrzezroczystośćToolStripMenuItem.Text = "Przezroczystość"
    '
    'UsuńZPaskaZadańToolStripMenuItem
    '
    Me.UsuńZPaskaZadańToolStripMenuItem.Checked = True
    Me.UsuńZPaskaZadańToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
    Me.UsuńZPaskaZadańToolStripMenuItem.Name = "UsuńZPaskaZadańToolStripMenuItem"
    Me.UsuńZPaskaZadańToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
    Me.UsuńZPaskaZadańToolStripMenuItem.Text = "Usuń z paska zadań"
    '
    'ToolStripMenuItem2
    '
    Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
    Me.ToolStripMenuItem2.Size = New System.Drawing.Size(212, 6)
    '
    'UkryjToolStripMenuItem
    '
    Me.UkryjToolStripMenuItem.Name = "UkryjToolStripMenuItem"
    Me.UkryjToolStripMenuItem.ShortcutKeyDisplayString = "Spacja"
    Me.UkryjToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
    Me.UkryjToolStripMenuItem.Text = "Ukryj"
    '
    'ZamknijToolStripMenuItem
    '
    Me.ZamknijToolStripMenuItem.Name = "ZamknijToolStripMenuItem"
    Me.ZamknijToolStripMenuItem.ShortcutKeyDisplayString = "Esc"
    Me.ZamknijToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
    Me.ZamknijToolStripMenuItem.Text = "Zamknij"
    '
    'Form1
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.Red
    Me.ClientSize = New System.Drawing.Size(292, 267)
    Me.ContextMenuStrip = Me.ContextMenuStrip1
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.KeyPreview = True
    Me.Name = "Form1"
    Me.Opacity = 0.5R
    Me.ShowInTaskbar = False
    Me.Text = "Form1"
    Me.TransparencyKey = System.Drawing.Color.Red
    Me.ContextMenuStrip1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents StronaVelmelioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents StronaAutoraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ZawszeWidoczneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents UsuńZPaskaZadańToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents PrzezroczystośćToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents UkryjToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ZamknijToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
