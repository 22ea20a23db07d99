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
        Me.components = New System.ComponentModel.Container
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ImięDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NazwiskoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmailDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MiastoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UlicaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NumerDomuDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NumerMieszkaniaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OsobyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AdresyDataSet = New AdoNet_SqlServer.AdresyDataSet
        Me.OsobyTableAdapter = New AdoNet_SqlServer.AdresyDataSetTableAdapters.OsobyTableAdapter
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        ' OsobyBindingSource gets no BeginInit: Mono's BindingSource refuses a Sort while it initializes.
        CType(Me.AdresyDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ImięDataGridViewTextBoxColumn, Me.NazwiskoDataGridViewTextBoxColumn, Me.EmailDataGridViewTextBoxColumn, Me.MiastoDataGridViewTextBoxColumn, Me.UlicaDataGridViewTextBoxColumn, Me.NumerDomuDataGridViewTextBoxColumn, Me.NumerMieszkaniaDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.OsobyBindingSource
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(777, 209)
        Me.DataGridView1.TabIndex = 0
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
        'EmailDataGridViewTextBoxColumn
        '
        Me.EmailDataGridViewTextBoxColumn.DataPropertyName = "Email"
        Me.EmailDataGridViewTextBoxColumn.HeaderText = "Email"
        Me.EmailDataGridViewTextBoxColumn.Name = "EmailDataGridViewTextBoxColumn"
        '
        'MiastoDataGridViewTextBoxColumn
        '
        Me.MiastoDataGridViewTextBoxColumn.DataPropertyName = "Miasto"
        Me.MiastoDataGridViewTextBoxColumn.HeaderText = "Miasto"
        Me.MiastoDataGridViewTextBoxColumn.Name = "MiastoDataGridViewTextBoxColumn"
        '
        'UlicaDataGridViewTextBoxColumn
        '
        Me.UlicaDataGridViewTextBoxColumn.DataPropertyName = "Ulica"
        Me.UlicaDataGridViewTextBoxColumn.HeaderText = "Ulica"
        Me.UlicaDataGridViewTextBoxColumn.Name = "UlicaDataGridViewTextBoxColumn"
        '
        'NumerDomuDataGridViewTextBoxColumn
        '
        Me.NumerDomuDataGridViewTextBoxColumn.DataPropertyName = "NumerDomu"
        Me.NumerDomuDataGridViewTextBoxColumn.HeaderText = "NumerDomu"
        Me.NumerDomuDataGridViewTextBoxColumn.Name = "NumerDomuDataGridViewTextBoxColumn"
        '
        'NumerMieszkaniaDataGridViewTextBoxColumn
        '
        Me.NumerMieszkaniaDataGridViewTextBoxColumn.DataPropertyName = "NumerMieszkania"
        Me.NumerMieszkaniaDataGridViewTextBoxColumn.HeaderText = "NumerMieszkania"
        Me.NumerMieszkaniaDataGridViewTextBoxColumn.Name = "NumerMieszkaniaDataGridViewTextBoxColumn"
        '
        'OsobyBindingSource
        '
        Me.OsobyBindingSource.DataMember = "Osoby"
        Me.OsobyBindingSource.DataSource = Me.AdresyDataSet
        Me.OsobyBindingSource.Filter = ""
        Me.OsobyBindingSource.Sort = "Nazwisko"
        '
        'AdresyDataSet
        '
        Me.AdresyDataSet.DataSetName = "AdresyDataSet"
        Me.AdresyDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'OsobyTableAdapter
        '
        Me.OsobyTableAdapter.ClearBeforeFill = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(777, 209)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OsobyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdresyDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents AdresyDataSet As AdoNet_SqlServer.AdresyDataSet
    Friend WithEvents OsobyBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents OsobyTableAdapter As AdoNet_SqlServer.AdresyDataSetTableAdapters.OsobyTableAdapter
    Friend WithEvents ImięDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NazwiskoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmailDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MiastoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UlicaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumerDomuDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumerMieszkaniaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
