<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MSDSList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MSDSList))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.MSDSIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProductNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CompanyPart = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SupplierDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SupplierPart = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DateEnteredDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PreparationDateDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FacilityDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ActiveDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MSDSInfoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.WHMISTrainingDataSet = New MSDSManagement.WHMISTrainingDataSet
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.MSDSInfoTableAdapter = New MSDSManagement.WHMISTrainingDataSetTableAdapters.MSDSInfoTableAdapter
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MSDSInfoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WHMISTrainingDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MSDSIDDataGridViewTextBoxColumn, Me.ProductNameDataGridViewTextBoxColumn, Me.CompanyPart, Me.SupplierDataGridViewTextBoxColumn, Me.SupplierPart, Me.DateEnteredDataGridViewTextBoxColumn, Me.PreparationDateDataGridViewTextBoxColumn, Me.FacilityDataGridViewTextBoxColumn, Me.ActiveDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.MSDSInfoBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(12, 42)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(742, 695)
        Me.DataGridView1.TabIndex = 0
        '
        'MSDSIDDataGridViewTextBoxColumn
        '
        Me.MSDSIDDataGridViewTextBoxColumn.DataPropertyName = "MSDSID"
        Me.MSDSIDDataGridViewTextBoxColumn.FillWeight = 80.0!
        Me.MSDSIDDataGridViewTextBoxColumn.HeaderText = "MSDS Data #"
        Me.MSDSIDDataGridViewTextBoxColumn.Name = "MSDSIDDataGridViewTextBoxColumn"
        Me.MSDSIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.MSDSIDDataGridViewTextBoxColumn.Width = 80
        '
        'ProductNameDataGridViewTextBoxColumn
        '
        Me.ProductNameDataGridViewTextBoxColumn.DataPropertyName = "ProductName"
        Me.ProductNameDataGridViewTextBoxColumn.HeaderText = "Product Name"
        Me.ProductNameDataGridViewTextBoxColumn.Name = "ProductNameDataGridViewTextBoxColumn"
        Me.ProductNameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'CompanyPart
        '
        Me.CompanyPart.DataPropertyName = "CompanyPart"
        Me.CompanyPart.FillWeight = 80.0!
        Me.CompanyPart.HeaderText = "Company Part #"
        Me.CompanyPart.Name = "CompanyPart"
        Me.CompanyPart.ReadOnly = True
        Me.CompanyPart.Width = 80
        '
        'SupplierDataGridViewTextBoxColumn
        '
        Me.SupplierDataGridViewTextBoxColumn.DataPropertyName = "Supplier"
        Me.SupplierDataGridViewTextBoxColumn.HeaderText = "Supplier"
        Me.SupplierDataGridViewTextBoxColumn.Name = "SupplierDataGridViewTextBoxColumn"
        Me.SupplierDataGridViewTextBoxColumn.ReadOnly = True
        '
        'SupplierPart
        '
        Me.SupplierPart.DataPropertyName = "SupplierPart"
        Me.SupplierPart.FillWeight = 80.0!
        Me.SupplierPart.HeaderText = "Supplier Part #"
        Me.SupplierPart.Name = "SupplierPart"
        Me.SupplierPart.ReadOnly = True
        Me.SupplierPart.Width = 80
        '
        'DateEnteredDataGridViewTextBoxColumn
        '
        Me.DateEnteredDataGridViewTextBoxColumn.DataPropertyName = "DateEntered"
        Me.DateEnteredDataGridViewTextBoxColumn.FillWeight = 70.0!
        Me.DateEnteredDataGridViewTextBoxColumn.HeaderText = "Date Entered"
        Me.DateEnteredDataGridViewTextBoxColumn.Name = "DateEnteredDataGridViewTextBoxColumn"
        Me.DateEnteredDataGridViewTextBoxColumn.ReadOnly = True
        Me.DateEnteredDataGridViewTextBoxColumn.Width = 70
        '
        'PreparationDateDataGridViewTextBoxColumn
        '
        Me.PreparationDateDataGridViewTextBoxColumn.DataPropertyName = "PreparationDate"
        Me.PreparationDateDataGridViewTextBoxColumn.FillWeight = 70.0!
        Me.PreparationDateDataGridViewTextBoxColumn.HeaderText = "Preparation Date"
        Me.PreparationDateDataGridViewTextBoxColumn.Name = "PreparationDateDataGridViewTextBoxColumn"
        Me.PreparationDateDataGridViewTextBoxColumn.ReadOnly = True
        Me.PreparationDateDataGridViewTextBoxColumn.Width = 70
        '
        'FacilityDataGridViewTextBoxColumn
        '
        Me.FacilityDataGridViewTextBoxColumn.DataPropertyName = "Facility"
        Me.FacilityDataGridViewTextBoxColumn.HeaderText = "Facility"
        Me.FacilityDataGridViewTextBoxColumn.Name = "FacilityDataGridViewTextBoxColumn"
        Me.FacilityDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ActiveDataGridViewTextBoxColumn
        '
        Me.ActiveDataGridViewTextBoxColumn.DataPropertyName = "Active"
        Me.ActiveDataGridViewTextBoxColumn.FillWeight = 60.0!
        Me.ActiveDataGridViewTextBoxColumn.HeaderText = "Active"
        Me.ActiveDataGridViewTextBoxColumn.Name = "ActiveDataGridViewTextBoxColumn"
        Me.ActiveDataGridViewTextBoxColumn.ReadOnly = True
        Me.ActiveDataGridViewTextBoxColumn.Width = 60
        '
        'MSDSInfoBindingSource
        '
        Me.MSDSInfoBindingSource.DataMember = "MSDSInfo"
        Me.MSDSInfoBindingSource.DataSource = Me.WHMISTrainingDataSet
        '
        'WHMISTrainingDataSet
        '
        Me.WHMISTrainingDataSet.DataSetName = "WHMISTrainingDataSet"
        Me.WHMISTrainingDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(47, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Print"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(158, 13)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(102, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Export to Excel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'MSDSInfoTableAdapter
        '
        Me.MSDSInfoTableAdapter.ClearBeforeFill = True
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'MSDSList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(766, 746)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "MSDSList"
        Me.Text = "Current MSDS' on file"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MSDSInfoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WHMISTrainingDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents WHMISTrainingDataSet As MSDSManagement.WHMISTrainingDataSet
    Friend WithEvents MSDSInfoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MSDSInfoTableAdapter As MSDSManagement.WHMISTrainingDataSetTableAdapters.MSDSInfoTableAdapter
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MSDSIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompanyPart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SupplierDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SupplierPart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateEnteredDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PreparationDateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FacilityDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ActiveDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
End Class
