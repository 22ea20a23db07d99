<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Dispose overrides dispose to clean up the component list.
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.TelefonyDataSet = New LinqToDataSet.TelefonyDataSet()
        Me.TelefonyDataSetBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.IdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImięDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NazwiskoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumerTelefonuDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WiekDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ListaOsobTableAdapter = New LinqToDataSet.TelefonyDataSetTableAdapters.ListaOsobTableAdapter()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelefonyDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelefonyDataSetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDataGridViewTextBoxColumn, Me.ImięDataGridViewTextBoxColumn, Me.NazwiskoDataGridViewTextBoxColumn, Me.NumerTelefonuDataGridViewTextBoxColumn, Me.WiekDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.TelefonyDataSetBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(13, 13)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(631, 264)
        Me.DataGridView1.TabIndex = 0
        '
        'TelefonyDataSet
        '
        Me.TelefonyDataSet.DataSetName = "TelefonyDataSet"
        Me.TelefonyDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TelefonyDataSetBindingSource
        '
        Me.TelefonyDataSetBindingSource.DataMember = "ListaOsob"
        Me.TelefonyDataSetBindingSource.DataSource = Me.TelefonyDataSet
        Me.TelefonyDataSetBindingSource.Filter = ""
        Me.TelefonyDataSetBindingSource.Sort = ""
        '
        'IdDataGridViewTextBoxColumn
        '
        Me.IdDataGridViewTextBoxColumn.DataPropertyName = "Id"
        Me.IdDataGridViewTextBoxColumn.HeaderText = "Id"
        Me.IdDataGridViewTextBoxColumn.Name = "IdDataGridViewTextBoxColumn"
        '
        'ImięDataGridViewTextBoxColumn
        '
        Me.ImięDataGridViewTextBoxColumn.DataPropertyName = "Imię"
        Me.ImięDataGridViewTextBoxColumn.HeaderText = "Imię"
        Me.ImięDataGridViewTextBoxColumn.Name = "ImięDataGridViewTextBoxColumn"
        '
        'NazwiskoDataGridViewTextBoxColumn
        '
        Me.NazwiskoDataGridViewTextBoxColumn.DataPropertyName = "Nazwisko"
        Me.NazwiskoDataGridViewTextBoxColumn.HeaderText = "Nazwisko"
        Me.NazwiskoDataGridViewTextBoxColumn.Name = "NazwiskoDataGridViewTextBoxColumn"
        '
        'NumerTelefonuDataGridViewTextBoxColumn
        '
        Me.NumerTelefonuDataGridViewTextBoxColumn.DataPropertyName = "NumerTelefonu"
        Me.NumerTelefonuDataGridViewTextBoxColumn.HeaderText = "NumerTelefonu"
        Me.NumerTelefonuDataGridViewTextBoxColumn.Name = "NumerTelefonuDataGridViewTextBoxColumn"
        '
        'WiekDataGridViewTextBoxColumn
        '
        Me.WiekDataGridViewTextBoxColumn.DataPropertyName = "Wiek"
        Me.WiekDataGridViewTextBoxColumn.HeaderText = "Wiek"
        Me.WiekDataGridViewTextBoxColumn.Name = "WiekDataGridViewTextBoxColumn"
        '
        'ListaOsobTableAdapter
        '
        Me.ListaOsobTableAdapter.ClearBeforeFill = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 283)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(135, 30)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Tam i z powrotem"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(153, 283)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(184, 30)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Tam (Osoba) i z powrotem (ręcznie)"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(343, 283)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 30)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "AsEnumerable"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(469, 283)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(175, 30)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "Sortowanie i filtrowanie"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(656, 325)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelefonyDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelefonyDataSetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TelefonyDataSetBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TelefonyDataSet As LinqToDataSet.TelefonyDataSet
    Friend WithEvents IdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImięDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NazwiskoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumerTelefonuDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WiekDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ListaOsobTableAdapter As LinqToDataSet.TelefonyDataSetTableAdapters.ListaOsobTableAdapter
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button

End Class
