<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form14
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
        Dim CompanyPartLabel As System.Windows.Forms.Label
        Dim MSDSIDLabel As System.Windows.Forms.Label
        Dim ProductNameLabel As System.Windows.Forms.Label
        Dim SupplierLabel As System.Windows.Forms.Label
        Dim DateEnteredLabel As System.Windows.Forms.Label
        Dim PreparationDateLabel As System.Windows.Forms.Label
        Dim FacilityLabel As System.Windows.Forms.Label
        Dim ActiveLabel As System.Windows.Forms.Label
        Dim SupplierPartLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form14))
        Me.MSDSInfoBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton
        Me.MSDSInfoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.WHMISTrainingDataSet = New MSDSManagement.WHMISTrainingDataSet
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.MSDSInfoBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.MSDSIDTextBox = New System.Windows.Forms.TextBox
        Me.ProductNameTextBox = New System.Windows.Forms.TextBox
        Me.DateEnteredDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.PreparationDateDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.FillByOverdueToolStrip = New System.Windows.Forms.ToolStrip
        Me.FillByOverdueToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.FillByProductNameToolStrip = New System.Windows.Forms.ToolStrip
        Me.ParameterNameToolStripLabel = New System.Windows.Forms.ToolStripLabel
        Me.ProductParameterNameToolStripTextBox = New System.Windows.Forms.ToolStripTextBox
        Me.FillByProductNameToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.FillByCompanyToolStrip = New System.Windows.Forms.ToolStrip
        Me.ParameterNameToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.CompanyParameterNameToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox
        Me.FillByCompanyToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SupplierTextBox = New System.Windows.Forms.TextBox
        Me.FacilityTextBox = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.ActiveComboBox = New System.Windows.Forms.ComboBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.MSDSInfoTableAdapter = New MSDSManagement.WHMISTrainingDataSetTableAdapters.MSDSInfoTableAdapter
        Me.CompanyPartTextBox = New System.Windows.Forms.TextBox
        Me.SupplierPartTextBox = New System.Windows.Forms.TextBox
        CompanyPartLabel = New System.Windows.Forms.Label
        MSDSIDLabel = New System.Windows.Forms.Label
        ProductNameLabel = New System.Windows.Forms.Label
        SupplierLabel = New System.Windows.Forms.Label
        DateEnteredLabel = New System.Windows.Forms.Label
        PreparationDateLabel = New System.Windows.Forms.Label
        FacilityLabel = New System.Windows.Forms.Label
        ActiveLabel = New System.Windows.Forms.Label
        SupplierPartLabel = New System.Windows.Forms.Label
        CType(Me.MSDSInfoBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MSDSInfoBindingNavigator.SuspendLayout()
        CType(Me.MSDSInfoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WHMISTrainingDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FillByOverdueToolStrip.SuspendLayout()
        Me.FillByProductNameToolStrip.SuspendLayout()
        Me.FillByCompanyToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MSDSIDLabel
        '
        MSDSIDLabel.AutoSize = True
        MSDSIDLabel.Location = New System.Drawing.Point(12, 53)
        MSDSIDLabel.Name = "MSDSIDLabel"
        MSDSIDLabel.Size = New System.Drawing.Size(62, 13)
        MSDSIDLabel.TabIndex = 1
        MSDSIDLabel.Text = "MSDS ID#:"
        '
        'ProductNameLabel
        '
        ProductNameLabel.AutoSize = True
        ProductNameLabel.Location = New System.Drawing.Point(10, 130)
        ProductNameLabel.Name = "ProductNameLabel"
        ProductNameLabel.Size = New System.Drawing.Size(78, 13)
        ProductNameLabel.TabIndex = 3
        ProductNameLabel.Text = "Product Name:"
        '
        'SupplierLabel
        '
        SupplierLabel.AutoSize = True
        SupplierLabel.Location = New System.Drawing.Point(10, 160)
        SupplierLabel.Name = "SupplierLabel"
        SupplierLabel.Size = New System.Drawing.Size(48, 13)
        SupplierLabel.TabIndex = 5
        SupplierLabel.Text = "Supplier:"
        '
        'DateEnteredLabel
        '
        DateEnteredLabel.AutoSize = True
        DateEnteredLabel.Location = New System.Drawing.Point(189, 47)
        DateEnteredLabel.Name = "DateEnteredLabel"
        DateEnteredLabel.Size = New System.Drawing.Size(47, 26)
        DateEnteredLabel.TabIndex = 7
        DateEnteredLabel.Text = "Date " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Entered:"
        '
        'PreparationDateLabel
        '
        PreparationDateLabel.AutoSize = True
        PreparationDateLabel.Location = New System.Drawing.Point(10, 212)
        PreparationDateLabel.Name = "PreparationDateLabel"
        PreparationDateLabel.Size = New System.Drawing.Size(90, 13)
        PreparationDateLabel.TabIndex = 9
        PreparationDateLabel.Text = "Preparation Date:"
        '
        'FacilityLabel
        '
        FacilityLabel.AutoSize = True
        FacilityLabel.Location = New System.Drawing.Point(13, 237)
        FacilityLabel.Name = "FacilityLabel"
        FacilityLabel.Size = New System.Drawing.Size(42, 13)
        FacilityLabel.TabIndex = 20
        FacilityLabel.Text = "Facility:"
        '
        'ActiveLabel
        '
        ActiveLabel.AutoSize = True
        ActiveLabel.Location = New System.Drawing.Point(249, 234)
        ActiveLabel.Name = "ActiveLabel"
        ActiveLabel.Size = New System.Drawing.Size(40, 13)
        ActiveLabel.TabIndex = 22
        ActiveLabel.Text = "Active:"
        '
        'CompanyPartLabel
        '
        CompanyPartLabel.AutoSize = True
        CompanyPartLabel.Location = New System.Drawing.Point(10, 91)
        CompanyPartLabel.Name = "CompanyPartLabel"
        CompanyPartLabel.Size = New System.Drawing.Size(86, 13)
        CompanyPartLabel.TabIndex = 30
        CompanyPartLabel.Text = "Company Part #:"
        '
        'SupplierPartLabel
        '
        SupplierPartLabel.AutoSize = True
        SupplierPartLabel.Location = New System.Drawing.Point(254, 91)
        SupplierPartLabel.Name = "SupplierPartLabel"
        SupplierPartLabel.Size = New System.Drawing.Size(80, 13)
        SupplierPartLabel.TabIndex = 31
        SupplierPartLabel.Text = "Supplier Part #:"
        '
        'MSDSInfoBindingNavigator
        '
        Me.MSDSInfoBindingNavigator.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.MSDSInfoBindingNavigator.BindingSource = Me.MSDSInfoBindingSource
        Me.MSDSInfoBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.MSDSInfoBindingNavigator.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.MSDSInfoBindingNavigator.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MSDSInfoBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.MSDSInfoBindingNavigatorSaveItem, Me.ToolStripButton1})
        Me.MSDSInfoBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.MSDSInfoBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.MSDSInfoBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.MSDSInfoBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.MSDSInfoBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.MSDSInfoBindingNavigator.Name = "MSDSInfoBindingNavigator"
        Me.MSDSInfoBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.MSDSInfoBindingNavigator.Size = New System.Drawing.Size(485, 25)
        Me.MSDSInfoBindingNavigator.TabIndex = 0
        Me.MSDSInfoBindingNavigator.Text = "BindingNavigator1"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Enabled = False
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Add new"
        Me.BindingNavigatorAddNewItem.Visible = False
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
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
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
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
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
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'MSDSInfoBindingNavigatorSaveItem
        '
        Me.MSDSInfoBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MSDSInfoBindingNavigatorSaveItem.Image = CType(resources.GetObject("MSDSInfoBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.MSDSInfoBindingNavigatorSaveItem.Name = "MSDSInfoBindingNavigatorSaveItem"
        Me.MSDSInfoBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.MSDSInfoBindingNavigatorSaveItem.Text = "Save Data"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(76, 22)
        Me.ToolStripButton1.Text = "Clear Search"
        Me.ToolStripButton1.Visible = False
        '
        'MSDSIDTextBox
        '
        Me.MSDSIDTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MSDSInfoBindingSource, "MSDSID", True))
        Me.MSDSIDTextBox.Location = New System.Drawing.Point(106, 49)
        Me.MSDSIDTextBox.Name = "MSDSIDTextBox"
        Me.MSDSIDTextBox.ReadOnly = True
        Me.MSDSIDTextBox.Size = New System.Drawing.Size(41, 20)
        Me.MSDSIDTextBox.TabIndex = 1
        Me.MSDSIDTextBox.TabStop = False
        '
        'ProductNameTextBox
        '
        Me.ProductNameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MSDSInfoBindingSource, "ProductName", True))
        Me.ProductNameTextBox.Location = New System.Drawing.Point(106, 127)
        Me.ProductNameTextBox.Name = "ProductNameTextBox"
        Me.ProductNameTextBox.Size = New System.Drawing.Size(260, 20)
        Me.ProductNameTextBox.TabIndex = 3
        '
        'DateEnteredDateTimePicker
        '
        Me.DateEnteredDateTimePicker.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.MSDSInfoBindingSource, "DateEntered", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "d"))
        Me.DateEnteredDateTimePicker.Location = New System.Drawing.Point(242, 49)
        Me.DateEnteredDateTimePicker.Name = "DateEnteredDateTimePicker"
        Me.DateEnteredDateTimePicker.Size = New System.Drawing.Size(188, 20)
        Me.DateEnteredDateTimePicker.TabIndex = 2
        Me.DateEnteredDateTimePicker.Value = New Date(2007, 1, 6, 0, 0, 0, 0)
        '
        'PreparationDateDateTimePicker
        '
        Me.PreparationDateDateTimePicker.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.MSDSInfoBindingSource, "PreparationDate", True))
        Me.PreparationDateDateTimePicker.Location = New System.Drawing.Point(106, 207)
        Me.PreparationDateDateTimePicker.Name = "PreparationDateDateTimePicker"
        Me.PreparationDateDateTimePicker.Size = New System.Drawing.Size(200, 20)
        Me.PreparationDateDateTimePicker.TabIndex = 5
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(252, 314)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "View MSDS"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(357, 360)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(73, 285)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(359, 23)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Select MSDS Folder"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(73, 314)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(149, 23)
        Me.Button4.TabIndex = 14
        Me.Button4.Text = "Show Outdated"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'FillByOverdueToolStrip
        '
        Me.FillByOverdueToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FillByOverdueToolStripButton})
        Me.FillByOverdueToolStrip.Location = New System.Drawing.Point(0, 25)
        Me.FillByOverdueToolStrip.Name = "FillByOverdueToolStrip"
        Me.FillByOverdueToolStrip.Size = New System.Drawing.Size(440, 25)
        Me.FillByOverdueToolStrip.TabIndex = 15
        Me.FillByOverdueToolStrip.Text = "FillByOverdueToolStrip"
        Me.FillByOverdueToolStrip.Visible = False
        '
        'FillByOverdueToolStripButton
        '
        Me.FillByOverdueToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FillByOverdueToolStripButton.Name = "FillByOverdueToolStripButton"
        Me.FillByOverdueToolStripButton.Size = New System.Drawing.Size(84, 22)
        Me.FillByOverdueToolStripButton.Text = "FillByOverdue"
        '
        'FillByProductNameToolStrip
        '
        Me.FillByProductNameToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParameterNameToolStripLabel, Me.ProductParameterNameToolStripTextBox, Me.FillByProductNameToolStripButton})
        Me.FillByProductNameToolStrip.Location = New System.Drawing.Point(0, 25)
        Me.FillByProductNameToolStrip.Name = "FillByProductNameToolStrip"
        Me.FillByProductNameToolStrip.Size = New System.Drawing.Size(440, 25)
        Me.FillByProductNameToolStrip.TabIndex = 16
        Me.FillByProductNameToolStrip.Text = "FillByProductNameToolStrip"
        Me.FillByProductNameToolStrip.Visible = False
        '
        'ParameterNameToolStripLabel
        '
        Me.ParameterNameToolStripLabel.Name = "ParameterNameToolStripLabel"
        Me.ParameterNameToolStripLabel.Size = New System.Drawing.Size(96, 22)
        Me.ParameterNameToolStripLabel.Text = "ParameterName:"
        '
        'ProductParameterNameToolStripTextBox
        '
        Me.ProductParameterNameToolStripTextBox.Name = "ProductParameterNameToolStripTextBox"
        Me.ProductParameterNameToolStripTextBox.Size = New System.Drawing.Size(100, 25)
        '
        'FillByProductNameToolStripButton
        '
        Me.FillByProductNameToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FillByProductNameToolStripButton.Name = "FillByProductNameToolStripButton"
        Me.FillByProductNameToolStripButton.Size = New System.Drawing.Size(113, 22)
        Me.FillByProductNameToolStripButton.Text = "FillByProductName"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(372, 127)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(58, 23)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "Search"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(372, 155)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(58, 23)
        Me.Button6.TabIndex = 7
        Me.Button6.Text = "Search"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'FillByCompanyToolStrip
        '
        Me.FillByCompanyToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParameterNameToolStripLabel1, Me.CompanyParameterNameToolStripTextBox1, Me.FillByCompanyToolStripButton})
        Me.FillByCompanyToolStrip.Location = New System.Drawing.Point(0, 25)
        Me.FillByCompanyToolStrip.Name = "FillByCompanyToolStrip"
        Me.FillByCompanyToolStrip.Size = New System.Drawing.Size(440, 25)
        Me.FillByCompanyToolStrip.TabIndex = 20
        Me.FillByCompanyToolStrip.Text = "FillByCompanyToolStrip"
        Me.FillByCompanyToolStrip.Visible = False
        '
        'ParameterNameToolStripLabel1
        '
        Me.ParameterNameToolStripLabel1.Name = "ParameterNameToolStripLabel1"
        Me.ParameterNameToolStripLabel1.Size = New System.Drawing.Size(96, 22)
        Me.ParameterNameToolStripLabel1.Text = "parameterName:"
        '
        'CompanyParameterNameToolStripTextBox1
        '
        Me.CompanyParameterNameToolStripTextBox1.Name = "CompanyParameterNameToolStripTextBox1"
        Me.CompanyParameterNameToolStripTextBox1.Size = New System.Drawing.Size(100, 25)
        '
        'FillByCompanyToolStripButton
        '
        Me.FillByCompanyToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FillByCompanyToolStripButton.Name = "FillByCompanyToolStripButton"
        Me.FillByCompanyToolStripButton.Size = New System.Drawing.Size(91, 22)
        Me.FillByCompanyToolStripButton.Text = "FillByCompany"
        '
        'SupplierTextBox
        '
        Me.SupplierTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MSDSInfoBindingSource, "Supplier", True))
        Me.SupplierTextBox.Location = New System.Drawing.Point(106, 157)
        Me.SupplierTextBox.Name = "SupplierTextBox"
        Me.SupplierTextBox.Size = New System.Drawing.Size(260, 20)
        Me.SupplierTextBox.TabIndex = 25
        '
        'FacilityTextBox
        '
        Me.FacilityTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MSDSInfoBindingSource, "Facility", True))
        Me.FacilityTextBox.Location = New System.Drawing.Point(106, 234)
        Me.FacilityTextBox.Name = "FacilityTextBox"
        Me.FacilityTextBox.Size = New System.Drawing.Size(100, 20)
        Me.FacilityTextBox.TabIndex = 26
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(252, 285)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(180, 23)
        Me.Button7.TabIndex = 27
        Me.Button7.Text = "Find Supplier Web Page"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'ActiveComboBox
        '
        Me.ActiveComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MSDSInfoBindingSource, "Active", True))
        Me.ActiveComboBox.FormattingEnabled = True
        Me.ActiveComboBox.Items.AddRange(New Object() {"Yes", "No"})
        Me.ActiveComboBox.Location = New System.Drawing.Point(295, 233)
        Me.ActiveComboBox.Name = "ActiveComboBox"
        Me.ActiveComboBox.Size = New System.Drawing.Size(71, 21)
        Me.ActiveComboBox.TabIndex = 29
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(357, 314)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 23)
        Me.Button8.TabIndex = 30
        Me.Button8.Text = "View List"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Visible = False
        '
        'MSDSInfoTableAdapter
        '
        Me.MSDSInfoTableAdapter.ClearBeforeFill = True
        '
        'CompanyPartTextBox
        '
        Me.CompanyPartTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MSDSInfoBindingSource, "CompanyPart", True))
        Me.CompanyPartTextBox.Location = New System.Drawing.Point(106, 88)
        Me.CompanyPartTextBox.Name = "CompanyPartTextBox"
        Me.CompanyPartTextBox.Size = New System.Drawing.Size(100, 20)
        Me.CompanyPartTextBox.TabIndex = 31
        '
        'SupplierPartTextBox
        '
        Me.SupplierPartTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.MSDSInfoBindingSource, "SupplierPart", True))
        Me.SupplierPartTextBox.Location = New System.Drawing.Point(340, 88)
        Me.SupplierPartTextBox.Name = "SupplierPartTextBox"
        Me.SupplierPartTextBox.Size = New System.Drawing.Size(90, 20)
        Me.SupplierPartTextBox.TabIndex = 32
        '
        'Form14
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(485, 411)
        Me.Controls.Add(SupplierPartLabel)
        Me.Controls.Add(Me.SupplierPartTextBox)
        Me.Controls.Add(CompanyPartLabel)
        Me.Controls.Add(Me.CompanyPartTextBox)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.ActiveComboBox)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.FacilityTextBox)
        Me.Controls.Add(Me.SupplierTextBox)
        Me.Controls.Add(ActiveLabel)
        Me.Controls.Add(FacilityLabel)
        Me.Controls.Add(Me.FillByCompanyToolStrip)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.FillByProductNameToolStrip)
        Me.Controls.Add(Me.FillByOverdueToolStrip)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(MSDSIDLabel)
        Me.Controls.Add(Me.MSDSIDTextBox)
        Me.Controls.Add(ProductNameLabel)
        Me.Controls.Add(Me.ProductNameTextBox)
        Me.Controls.Add(SupplierLabel)
        Me.Controls.Add(DateEnteredLabel)
        Me.Controls.Add(Me.DateEnteredDateTimePicker)
        Me.Controls.Add(PreparationDateLabel)
        Me.Controls.Add(Me.PreparationDateDateTimePicker)
        Me.Controls.Add(Me.MSDSInfoBindingNavigator)
        Me.Name = "Form14"
        Me.Text = "Material Safety Data Sheets"
        CType(Me.MSDSInfoBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MSDSInfoBindingNavigator.ResumeLayout(False)
        Me.MSDSInfoBindingNavigator.PerformLayout()
        CType(Me.MSDSInfoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WHMISTrainingDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FillByOverdueToolStrip.ResumeLayout(False)
        Me.FillByOverdueToolStrip.PerformLayout()
        Me.FillByProductNameToolStrip.ResumeLayout(False)
        Me.FillByProductNameToolStrip.PerformLayout()
        Me.FillByCompanyToolStrip.ResumeLayout(False)
        Me.FillByCompanyToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WHMISTrainingDataSet As MSDSManagement.WHMISTrainingDataSet
    Friend WithEvents MSDSInfoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MSDSInfoTableAdapter As MSDSManagement.WHMISTrainingDataSetTableAdapters.MSDSInfoTableAdapter
    Friend WithEvents MSDSInfoBindingNavigator As System.Windows.Forms.BindingNavigator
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
    Friend WithEvents MSDSInfoBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents MSDSIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ProductNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DateEnteredDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents PreparationDateDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents FillByOverdueToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents FillByOverdueToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FillByProductNameToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ParameterNameToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ProductParameterNameToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents FillByProductNameToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents FillByCompanyToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ParameterNameToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CompanyParameterNameToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents FillByCompanyToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SupplierTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FacilityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents ActiveComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents CompanyPartTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SupplierPartTextBox As System.Windows.Forms.TextBox
End Class
