<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
        Dim IdLabel As System.Windows.Forms.Label
        Dim ImięLabel As System.Windows.Forms.Label
        Dim NazwiskoLabel As System.Windows.Forms.Label
        Dim NumerTelefonuLabel As System.Windows.Forms.Label
        Dim WiekLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.ListaOsobBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.ListaOsobBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.ListaOsobDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ListaOsobBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.IdTextBox = New System.Windows.Forms.TextBox()
        Me.ImięTextBox = New System.Windows.Forms.TextBox()
        Me.NazwiskoTextBox = New System.Windows.Forms.TextBox()
        Me.NumerTelefonuTextBox = New System.Windows.Forms.TextBox()
        Me.WiekTextBox = New System.Windows.Forms.TextBox()
        IdLabel = New System.Windows.Forms.Label()
        ImięLabel = New System.Windows.Forms.Label()
        NazwiskoLabel = New System.Windows.Forms.Label()
        NumerTelefonuLabel = New System.Windows.Forms.Label()
        WiekLabel = New System.Windows.Forms.Label()
        CType(Me.ListaOsobBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ListaOsobBindingNavigator.SuspendLayout()
        CType(Me.ListaOsobDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListaOsobBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListaOsobBindingNavigator
        '
        Me.ListaOsobBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.ListaOsobBindingNavigator.BindingSource = Me.ListaOsobBindingSource
        Me.ListaOsobBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.ListaOsobBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.ListaOsobBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.ListaOsobBindingNavigatorSaveItem})
        Me.ListaOsobBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.ListaOsobBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.ListaOsobBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.ListaOsobBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.ListaOsobBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.ListaOsobBindingNavigator.Name = "ListaOsobBindingNavigator"
        Me.ListaOsobBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.ListaOsobBindingNavigator.Size = New System.Drawing.Size(733, 25)
        Me.ListaOsobBindingNavigator.TabIndex = 0
        Me.ListaOsobBindingNavigator.Text = "BindingNavigator1"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(43, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Add new"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Delete"
        '
        'ListaOsobBindingNavigatorSaveItem
        '
        Me.ListaOsobBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ListaOsobBindingNavigatorSaveItem.Enabled = False
        Me.ListaOsobBindingNavigatorSaveItem.Image = CType(resources.GetObject("ListaOsobBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.ListaOsobBindingNavigatorSaveItem.Name = "ListaOsobBindingNavigatorSaveItem"
        Me.ListaOsobBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.ListaOsobBindingNavigatorSaveItem.Text = "Save Data"
        '
        'ListaOsobDataGridView
        '
        Me.ListaOsobDataGridView.AutoGenerateColumns = False
        Me.ListaOsobDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ListaOsobDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.ListaOsobDataGridView.DataSource = Me.ListaOsobBindingSource
        Me.ListaOsobDataGridView.Location = New System.Drawing.Point(254, 36)
        Me.ListaOsobDataGridView.Name = "ListaOsobDataGridView"
        Me.ListaOsobDataGridView.RowTemplate.Height = 24
        Me.ListaOsobDataGridView.Size = New System.Drawing.Size(467, 149)
        Me.ListaOsobDataGridView.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Id"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Imię"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Imię"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Nazwisko"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Nazwisko"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "NumerTelefonu"
        Me.DataGridViewTextBoxColumn4.HeaderText = "NumerTelefonu"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Wiek"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Wiek"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'ListaOsobBindingSource
        '
        Me.ListaOsobBindingSource.DataSource = GetType(ORDesigner.ListaOsob)
        '
        'IdLabel
        '
        IdLabel.AutoSize = True
        IdLabel.Location = New System.Drawing.Point(12, 39)
        IdLabel.Name = "IdLabel"
        IdLabel.Size = New System.Drawing.Size(23, 17)
        IdLabel.TabIndex = 2
        IdLabel.Text = "Id:"
        '
        'IdTextBox
        '
        Me.IdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ListaOsobBindingSource, "Id", True))
        Me.IdTextBox.Location = New System.Drawing.Point(132, 36)
        Me.IdTextBox.Name = "IdTextBox"
        Me.IdTextBox.Size = New System.Drawing.Size(100, 22)
        Me.IdTextBox.TabIndex = 3
        '
        'ImięLabel
        '
        ImięLabel.AutoSize = True
        ImięLabel.Location = New System.Drawing.Point(12, 72)
        ImięLabel.Name = "ImięLabel"
        ImięLabel.Size = New System.Drawing.Size(37, 17)
        ImięLabel.TabIndex = 4
        ImięLabel.Text = "Imię:"
        '
        'ImięTextBox
        '
        Me.ImięTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ListaOsobBindingSource, "Imię", True))
        Me.ImięTextBox.Location = New System.Drawing.Point(132, 69)
        Me.ImięTextBox.Name = "ImięTextBox"
        Me.ImięTextBox.Size = New System.Drawing.Size(100, 22)
        Me.ImięTextBox.TabIndex = 5
        '
        'NazwiskoLabel
        '
        NazwiskoLabel.AutoSize = True
        NazwiskoLabel.Location = New System.Drawing.Point(12, 104)
        NazwiskoLabel.Name = "NazwiskoLabel"
        NazwiskoLabel.Size = New System.Drawing.Size(71, 17)
        NazwiskoLabel.TabIndex = 6
        NazwiskoLabel.Text = "Nazwisko:"
        '
        'NazwiskoTextBox
        '
        Me.NazwiskoTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ListaOsobBindingSource, "Nazwisko", True))
        Me.NazwiskoTextBox.Location = New System.Drawing.Point(132, 101)
        Me.NazwiskoTextBox.Name = "NazwiskoTextBox"
        Me.NazwiskoTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NazwiskoTextBox.TabIndex = 7
        '
        'NumerTelefonuLabel
        '
        NumerTelefonuLabel.AutoSize = True
        NumerTelefonuLabel.Location = New System.Drawing.Point(12, 136)
        NumerTelefonuLabel.Name = "NumerTelefonuLabel"
        NumerTelefonuLabel.Size = New System.Drawing.Size(114, 17)
        NumerTelefonuLabel.TabIndex = 8
        NumerTelefonuLabel.Text = "Numer Telefonu:"
        '
        'NumerTelefonuTextBox
        '
        Me.NumerTelefonuTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ListaOsobBindingSource, "NumerTelefonu", True))
        Me.NumerTelefonuTextBox.Location = New System.Drawing.Point(132, 133)
        Me.NumerTelefonuTextBox.Name = "NumerTelefonuTextBox"
        Me.NumerTelefonuTextBox.Size = New System.Drawing.Size(100, 22)
        Me.NumerTelefonuTextBox.TabIndex = 9
        '
        'WiekLabel
        '
        WiekLabel.AutoSize = True
        WiekLabel.Location = New System.Drawing.Point(12, 166)
        WiekLabel.Name = "WiekLabel"
        WiekLabel.Size = New System.Drawing.Size(43, 17)
        WiekLabel.TabIndex = 10
        WiekLabel.Text = "Wiek:"
        '
        'WiekTextBox
        '
        Me.WiekTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ListaOsobBindingSource, "Wiek", True))
        Me.WiekTextBox.Location = New System.Drawing.Point(132, 163)
        Me.WiekTextBox.Name = "WiekTextBox"
        Me.WiekTextBox.Size = New System.Drawing.Size(100, 22)
        Me.WiekTextBox.TabIndex = 11
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(733, 206)
        Me.Controls.Add(WiekLabel)
        Me.Controls.Add(Me.WiekTextBox)
        Me.Controls.Add(NumerTelefonuLabel)
        Me.Controls.Add(Me.NumerTelefonuTextBox)
        Me.Controls.Add(NazwiskoLabel)
        Me.Controls.Add(Me.NazwiskoTextBox)
        Me.Controls.Add(ImięLabel)
        Me.Controls.Add(Me.ImięTextBox)
        Me.Controls.Add(IdLabel)
        Me.Controls.Add(Me.IdTextBox)
        Me.Controls.Add(Me.ListaOsobDataGridView)
        Me.Controls.Add(Me.ListaOsobBindingNavigator)
        Me.Name = "Form3"
        Me.Text = "Form3"
        CType(Me.ListaOsobBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ListaOsobBindingNavigator.ResumeLayout(False)
        Me.ListaOsobBindingNavigator.PerformLayout()
        CType(Me.ListaOsobDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListaOsobBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListaOsobBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ListaOsobBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListaOsobBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListaOsobDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ImięTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NazwiskoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NumerTelefonuTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WiekTextBox As System.Windows.Forms.TextBox
End Class
