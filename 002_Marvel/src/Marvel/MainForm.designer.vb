Namespace Marvel
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.StandardSplitContainer1 = New Marvel.StandardSplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.VerticalStackPanel1 = New Marvel.VerticalStackPanel()
        Me.MarginedLabel24 = New Marvel.MarginedLabel()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CustomDataGridView1 = New Marvel.CustomDataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Parameter_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MarginedLabel1 = New Marvel.MarginedLabel()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.VerticalStackPanel2 = New Marvel.VerticalStackPanel()
        Me.VerticalStackPanel10 = New Marvel.VerticalStackPanel()
        Me.EnhancedCheckbox13 = New Marvel.EnhancedCheckBox()
        Me.MarginedLabel18 = New Marvel.MarginedLabel()
        Me.EnhancedCheckbox12 = New Marvel.EnhancedCheckBox()
        Me.MarginedLabel26 = New Marvel.MarginedLabel()
        Me.EnhancedCheckbox11 = New Marvel.EnhancedCheckBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel9 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox4 = New Marvel.EnhancedTextBox()
        Me.EnhancedTextBox2 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel6 = New Marvel.MarginedLabel()
        Me.EnhancedCheckbox10 = New Marvel.EnhancedCheckBox()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel19 = New Marvel.MarginedLabel()
        Me.EnhancedComboBox4 = New Marvel.EnhancedComboBox()
        Me.MarginedLabel20 = New Marvel.MarginedLabel()
        Me.EnhancedComboBox5 = New Marvel.EnhancedComboBox()
        Me.MarginedLabel21 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox10 = New Marvel.EnhancedTextBox()
        Me.EnhancedCheckbox9 = New Marvel.EnhancedCheckBox()
        Me.MarginedLabel5 = New Marvel.MarginedLabel()
        Me.EnhancedCheckbox8 = New Marvel.EnhancedCheckBox()
        Me.EnhancedCheckbox4 = New Marvel.EnhancedCheckBox()
        Me.EnhancedCheckbox7 = New Marvel.EnhancedCheckBox()
        Me.EnhancedCheckbox5 = New Marvel.EnhancedCheckBox()
        Me.EnhancedCheckbox6 = New Marvel.EnhancedCheckBox()
        Me.MarginedLabel4 = New Marvel.MarginedLabel()
        Me.MarginedLabel25 = New Marvel.MarginedLabel()
        Me.EnhancedCheckbox3 = New Marvel.EnhancedCheckBox()
        Me.ToggleGroupBox4 = New Marvel.ToggleGroupBox()
        Me.VerticalStackPanel9 = New Marvel.VerticalStackPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel8 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox3 = New Marvel.EnhancedTextBox()
        Me.EnhancedCheckbox2 = New Marvel.EnhancedCheckBox()
        Me.EnhancedCheckbox1 = New Marvel.EnhancedCheckBox()
        Me.ToggleGroupBox3 = New Marvel.ToggleGroupBox()
        Me.VerticalStackPanel8 = New Marvel.VerticalStackPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel7 = New Marvel.MarginedLabel()
        Me.EnhancedComboBox3 = New Marvel.EnhancedComboBox()
        Me.ToggleGroupBox1 = New Marvel.ToggleGroupBox()
        Me.VerticalStackPanel7 = New Marvel.VerticalStackPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel3 = New Marvel.MarginedLabel()
        Me.EnhancedComboBox1 = New Marvel.EnhancedComboBox()
        Me.MarginedLabel2 = New Marvel.MarginedLabel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.VerticalStackPanel6 = New Marvel.VerticalStackPanel()
        Me.MarginedLabel23 = New Marvel.MarginedLabel()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CustomDataGridView3 = New Marvel.CustomDataGridView()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.VerticalStackPanel4 = New Marvel.VerticalStackPanel()
        Me.ToggleGroupBox9 = New Marvel.ToggleGroupBox()
        Me.VerticalStackPanel5 = New Marvel.VerticalStackPanel()
        Me.MarginedLabel22 = New Marvel.MarginedLabel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel27 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox1 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel28 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox11 = New Marvel.EnhancedTextBox()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel16 = New Marvel.MarginedLabel()
        Me.MarginedLabel17 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox8 = New Marvel.EnhancedTextBox()
        Me.EnhancedTextBox9 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel15 = New Marvel.MarginedLabel()
        Me.MarginedLabel12 = New Marvel.MarginedLabel()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel13 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox6 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel14 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox7 = New Marvel.EnhancedTextBox()
        Me.ToggleGroupBox8 = New Marvel.ToggleGroupBox()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ToggleGroupBox7 = New Marvel.ToggleGroupBox()
        Me.VerticalStackPanel3 = New Marvel.VerticalStackPanel()
        Me.CustomDataGridView2 = New Marvel.CustomDataGridView()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToggleGroupBox6 = New Marvel.ToggleGroupBox()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel11 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox5 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel10 = New Marvel.MarginedLabel()
        Me.Obs_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout
        Me.TabControl1.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.VerticalStackPanel1.SuspendLayout
        Me.TableLayoutPanel14.SuspendLayout
        CType(Me.CustomDataGridView1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabPage2.SuspendLayout
        Me.VerticalStackPanel2.SuspendLayout
        Me.VerticalStackPanel10.SuspendLayout
        Me.TableLayoutPanel5.SuspendLayout
        Me.TableLayoutPanel12.SuspendLayout
        Me.ToggleGroupBox4.SuspendLayout
        Me.VerticalStackPanel9.SuspendLayout
        Me.TableLayoutPanel4.SuspendLayout
        Me.ToggleGroupBox3.SuspendLayout
        Me.TableLayoutPanel3.SuspendLayout
        Me.ToggleGroupBox1.SuspendLayout
        Me.TableLayoutPanel1.SuspendLayout
        Me.TabPage3.SuspendLayout
        Me.VerticalStackPanel6.SuspendLayout
        Me.TableLayoutPanel13.SuspendLayout
        CType(Me.CustomDataGridView3,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabPage4.SuspendLayout
        Me.VerticalStackPanel4.SuspendLayout
        Me.ToggleGroupBox9.SuspendLayout
        Me.VerticalStackPanel5.SuspendLayout
        Me.TableLayoutPanel2.SuspendLayout
        Me.TableLayoutPanel11.SuspendLayout
        Me.TableLayoutPanel10.SuspendLayout
        Me.ToggleGroupBox8.SuspendLayout
        Me.TableLayoutPanel9.SuspendLayout
        CType(Me.Chart2,System.ComponentModel.ISupportInitialize).BeginInit
        Me.ToggleGroupBox7.SuspendLayout
        Me.VerticalStackPanel3.SuspendLayout
        CType(Me.CustomDataGridView2,System.ComponentModel.ISupportInitialize).BeginInit
        Me.ToggleGroupBox6.SuspendLayout
        Me.TableLayoutPanel7.SuspendLayout
        CType(Me.Chart1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TableLayoutPanel6.SuspendLayout
        Me.SuspendLayout
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(684, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"),System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripButton2.Text = "Run Model"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"),System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripButton1.Text = "Save Configuration"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"),System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(157, 22)
        Me.ToolStripButton3.Text = "Load Existing Configuration"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(82, 22)
        Me.ToolStripLabel1.Text = "- Please wait..."
        Me.ToolStripLabel1.Visible = false
        '
        'StandardSplitContainer1
        '
        Me.StandardSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StandardSplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.StandardSplitContainer1.MinimumSize = New System.Drawing.Size(0, 42)
        Me.StandardSplitContainer1.Name = "StandardSplitContainer1"
        '
        'StandardSplitContainer1.Panel1
        '
        Me.StandardSplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.StandardSplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        Me.StandardSplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(5)
        '
        'StandardSplitContainer1.Panel2
        '
        Me.StandardSplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.StandardSplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.StandardSplitContainer1.Panel2MinSize = 42
        Me.StandardSplitContainer1.Size = New System.Drawing.Size(684, 337)
        Me.StandardSplitContainer1.SplitterDistance = 294
        Me.StandardSplitContainer1.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(5, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(674, 284)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.VerticalStackPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(666, 258)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Parameters"
        Me.TabPage1.UseVisualStyleBackColor = true
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoScroll = true
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel24)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel14)
        Me.VerticalStackPanel1.Controls.Add(Me.CustomDataGridView1)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(3, 3)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(660, 252)
        Me.VerticalStackPanel1.TabIndex = 0
        '
        'MarginedLabel24
        '
        Me.MarginedLabel24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.MarginedLabel24.Location = New System.Drawing.Point(7, 73)
        Me.MarginedLabel24.Name = "MarginedLabel24"
        Me.MarginedLabel24.PrivateForeColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.MarginedLabel24.Size = New System.Drawing.Size(636, 26)
        Me.MarginedLabel24.TabIndex = 2
        Me.MarginedLabel24.Text = "The red parameters do not have an associated transform. Select a transform from t"& _ 
            "he drop-down list or remove the red parameters from the list."
        Me.MarginedLabel24.Visible = false
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel14.AutoSize = true
        Me.TableLayoutPanel14.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel14.ColumnCount = 3
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel14.Controls.Add(Me.Button4, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Button3, 2, 0)
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(8, 39)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 1
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(634, 31)
        Me.TableLayoutPanel14.TabIndex = 1
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(3, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Padding = New System.Windows.Forms.Padding(13, 0, 13, 0)
        Me.Button4.Size = New System.Drawing.Size(150, 25)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "Add Parameter"
        Me.Button4.UseVisualStyleBackColor = true
        '
        'Button3
        '
        Me.Button3.Enabled = false
        Me.Button3.Location = New System.Drawing.Point(531, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Padding = New System.Windows.Forms.Padding(13, 0, 13, 0)
        Me.Button3.Size = New System.Drawing.Size(100, 25)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "Remove"
        Me.Button3.UseVisualStyleBackColor = true
        '
        'CustomDataGridView1
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        Me.CustomDataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.CustomDataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.CustomDataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.CustomDataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column6, Me.Parameter_ID})
        Me.CustomDataGridView1.Location = New System.Drawing.Point(8, 102)
        Me.CustomDataGridView1.MultiSelect = false
        Me.CustomDataGridView1.Name = "CustomDataGridView1"
        Me.CustomDataGridView1.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.CustomDataGridView1.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(2)
        Me.CustomDataGridView1.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CustomDataGridView1.Size = New System.Drawing.Size(634, 51)
        Me.CustomDataGridView1.TabIndex = 3
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column1.HeaderText = "Name"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = true
        Me.Column1.Width = 60
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column2.HeaderText = "Initial Value"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column3.HeaderText = "Lower Bound"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column4.HeaderText = "Upper Bound"
        Me.Column4.Name = "Column4"
        '
        'Column6
        '
        Me.Column6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column6.HeaderText = "Transform"
        Me.Column6.Items.AddRange(New Object() {"Natural Logarithmic Transform (Ln)", "Log Base 10 Transform (Log10)", "No Transformation (None)"})
        Me.Column6.Name = "Column6"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Parameter_ID
        '
        Me.Parameter_ID.HeaderText = "Parameter_ID"
        Me.Parameter_ID.Name = "Parameter_ID"
        Me.Parameter_ID.ReadOnly = true
        Me.Parameter_ID.Visible = false
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel1.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(636, 26)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = "Click ""Add Parameter"" to add a parameter to the list. Click ""Remove"" to remove the"& _ 
            " selected parameter from the list. Double-click to open the settings for the sele"& _ 
            "cted parameter."
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.VerticalStackPanel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(666, 255)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Options"
        Me.TabPage2.UseVisualStyleBackColor = true
        '
        'VerticalStackPanel2
        '
        Me.VerticalStackPanel2.AutoScroll = true
        Me.VerticalStackPanel2.Controls.Add(Me.VerticalStackPanel10)
        Me.VerticalStackPanel2.Controls.Add(Me.MarginedLabel4)
        Me.VerticalStackPanel2.Controls.Add(Me.MarginedLabel25)
        Me.VerticalStackPanel2.Controls.Add(Me.EnhancedCheckbox3)
        Me.VerticalStackPanel2.Controls.Add(Me.ToggleGroupBox4)
        Me.VerticalStackPanel2.Controls.Add(Me.EnhancedCheckbox2)
        Me.VerticalStackPanel2.Controls.Add(Me.EnhancedCheckbox1)
        Me.VerticalStackPanel2.Controls.Add(Me.ToggleGroupBox3)
        Me.VerticalStackPanel2.Controls.Add(Me.TableLayoutPanel3)
        Me.VerticalStackPanel2.Controls.Add(Me.ToggleGroupBox1)
        Me.VerticalStackPanel2.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel2.Controls.Add(Me.MarginedLabel2)
        Me.VerticalStackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel2.Location = New System.Drawing.Point(3, 3)
        Me.VerticalStackPanel2.Name = "VerticalStackPanel2"
        Me.VerticalStackPanel2.Size = New System.Drawing.Size(660, 249)
        Me.VerticalStackPanel2.TabIndex = 0
        '
        'VerticalStackPanel10
        '
        Me.VerticalStackPanel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.VerticalStackPanel10.AutoSize = true
        Me.VerticalStackPanel10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel10.Controls.Add(Me.EnhancedCheckbox13)
        Me.VerticalStackPanel10.Controls.Add(Me.MarginedLabel18)
        Me.VerticalStackPanel10.Controls.Add(Me.EnhancedCheckbox12)
        Me.VerticalStackPanel10.Controls.Add(Me.MarginedLabel26)
        Me.VerticalStackPanel10.Controls.Add(Me.EnhancedCheckbox11)
        Me.VerticalStackPanel10.Controls.Add(Me.TableLayoutPanel5)
        Me.VerticalStackPanel10.Controls.Add(Me.EnhancedCheckbox10)
        Me.VerticalStackPanel10.Controls.Add(Me.TableLayoutPanel12)
        Me.VerticalStackPanel10.Controls.Add(Me.EnhancedCheckbox9)
        Me.VerticalStackPanel10.Controls.Add(Me.MarginedLabel5)
        Me.VerticalStackPanel10.Controls.Add(Me.EnhancedCheckbox8)
        Me.VerticalStackPanel10.Controls.Add(Me.EnhancedCheckbox4)
        Me.VerticalStackPanel10.Controls.Add(Me.EnhancedCheckbox7)
        Me.VerticalStackPanel10.Controls.Add(Me.EnhancedCheckbox5)
        Me.VerticalStackPanel10.Controls.Add(Me.EnhancedCheckbox6)
        Me.VerticalStackPanel10.Location = New System.Drawing.Point(5, 319)
        Me.VerticalStackPanel10.Margin = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel10.Name = "VerticalStackPanel10"
        Me.VerticalStackPanel10.Padding = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel10.Size = New System.Drawing.Size(623, 413)
        Me.VerticalStackPanel10.TabIndex = 10
        Me.VerticalStackPanel10.Visible = false
        '
        'EnhancedCheckbox13
        '
        Me.EnhancedCheckbox13.AllowContextMenu = true
        Me.EnhancedCheckbox13.AutoSize = true
        Me.EnhancedCheckbox13.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox13.Description = resources.GetString("EnhancedCheckbox13.Description")
        Me.EnhancedCheckbox13.ID = "&_1354126921"
        Me.EnhancedCheckbox13.Location = New System.Drawing.Point(5, 391)
        Me.EnhancedCheckbox13.Name = "EnhancedCheckbox13"
        Me.EnhancedCheckbox13.Size = New System.Drawing.Size(214, 17)
        Me.EnhancedCheckbox13.TabIndex = 14
        Me.EnhancedCheckbox13.Text = "Temporarily Hold Insensitive Parameters"
        Me.EnhancedCheckbox13.UseVisualStyleBackColor = true
        '
        'MarginedLabel18
        '
        Me.MarginedLabel18.AutoSize = true
        Me.MarginedLabel18.Header = true
        Me.MarginedLabel18.HeaderMargin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.MarginedLabel18.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel18.Name = "MarginedLabel18"
        Me.MarginedLabel18.PrivateForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel18.Size = New System.Drawing.Size(97, 13)
        Me.MarginedLabel18.TabIndex = 0
        Me.MarginedLabel18.Text = "Advanced Settings"
        '
        'EnhancedCheckbox12
        '
        Me.EnhancedCheckbox12.AllowContextMenu = true
        Me.EnhancedCheckbox12.AutoSize = true
        Me.EnhancedCheckbox12.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox12.Description = resources.GetString("EnhancedCheckbox12.Description")
        Me.EnhancedCheckbox12.ID = "&_409197686"
        Me.EnhancedCheckbox12.Location = New System.Drawing.Point(5, 369)
        Me.EnhancedCheckbox12.Name = "EnhancedCheckbox12"
        Me.EnhancedCheckbox12.Size = New System.Drawing.Size(223, 17)
        Me.EnhancedCheckbox12.TabIndex = 13
        Me.EnhancedCheckbox12.Text = "Temporarily Hold Insensitive Observations"
        Me.EnhancedCheckbox12.UseVisualStyleBackColor = true
        '
        'MarginedLabel26
        '
        Me.MarginedLabel26.AutoSize = true
        Me.MarginedLabel26.Header = true
        Me.MarginedLabel26.Location = New System.Drawing.Point(8, 172)
        Me.MarginedLabel26.Name = "MarginedLabel26"
        Me.MarginedLabel26.Size = New System.Drawing.Size(105, 13)
        Me.MarginedLabel26.TabIndex = 4
        Me.MarginedLabel26.Text = "Regression Statistics"
        '
        'EnhancedCheckbox11
        '
        Me.EnhancedCheckbox11.AllowContextMenu = true
        Me.EnhancedCheckbox11.AutoSize = true
        Me.EnhancedCheckbox11.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox11.Description = "Compute information-theoretic measures (e.g. AICc, KIC, etc.) suitable for compar"& _ 
            "ing multiple calibrated models."
        Me.EnhancedCheckbox11.ID = "&_1116477618"
        Me.EnhancedCheckbox11.Location = New System.Drawing.Point(5, 347)
        Me.EnhancedCheckbox11.Name = "EnhancedCheckbox11"
        Me.EnhancedCheckbox11.Size = New System.Drawing.Size(207, 17)
        Me.EnhancedCheckbox11.TabIndex = 12
        Me.EnhancedCheckbox11.Text = "Information Criteria for Model Selection"
        Me.EnhancedCheckbox11.UseVisualStyleBackColor = true
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.AutoSize = true
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel5.Controls.Add(Me.MarginedLabel9, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.EnhancedTextBox4, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.EnhancedTextBox2, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.MarginedLabel6, 0, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 21)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(617, 48)
        Me.TableLayoutPanel5.TabIndex = 1
        '
        'MarginedLabel9
        '
        Me.MarginedLabel9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel9.AutoSize = true
        Me.MarginedLabel9.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel9.Name = "MarginedLabel9"
        Me.MarginedLabel9.Size = New System.Drawing.Size(78, 13)
        Me.MarginedLabel9.TabIndex = 2
        Me.MarginedLabel9.Text = "Random Seed:"
        '
        'EnhancedTextBox4
        '
        Me.EnhancedTextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox4.Bound = ""
        Me.EnhancedTextBox4.BoundName = ""
        Me.EnhancedTextBox4.Description = "Some search algorithms use random numbers. Experiments initiated using the same "& _ 
            "seed will generate identical results."
        Me.EnhancedTextBox4.ID = "&_1767460645"
        Me.EnhancedTextBox4.Location = New System.Drawing.Point(122, 26)
        Me.EnhancedTextBox4.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox4.Name = "EnhancedTextBox4"
        Me.EnhancedTextBox4.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox4.TabIndex = 3
        Me.EnhancedTextBox4.VariableType = [Enum].Type.Real
        '
        'EnhancedTextBox2
        '
        Me.EnhancedTextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox2.Bound = ""
        Me.EnhancedTextBox2.BoundName = ""
        Me.EnhancedTextBox2.Description = "The full relative path to the executable (i.e., 'model\model.exe'). A batch file"& _ 
            " can also be used (i.e., ('model.bat')."
        Me.EnhancedTextBox2.ID = "&_435335402"
        Me.EnhancedTextBox2.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox2.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox2.Name = "EnhancedTextBox2"
        Me.EnhancedTextBox2.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox2.TabIndex = 1
        Me.EnhancedTextBox2.VariableType = [Enum].Type.[String]
        '
        'MarginedLabel6
        '
        Me.MarginedLabel6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel6.AutoSize = true
        Me.MarginedLabel6.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel6.Name = "MarginedLabel6"
        Me.MarginedLabel6.Size = New System.Drawing.Size(95, 13)
        Me.MarginedLabel6.TabIndex = 0
        Me.MarginedLabel6.Text = "Model Executable:"
        '
        'EnhancedCheckbox10
        '
        Me.EnhancedCheckbox10.AllowContextMenu = true
        Me.EnhancedCheckbox10.AutoSize = true
        Me.EnhancedCheckbox10.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox10.Description = "Compute various tests for determining whether ordered residuals are serially corr"& _ 
            "elated."
        Me.EnhancedCheckbox10.ID = "&_783604266"
        Me.EnhancedCheckbox10.Location = New System.Drawing.Point(5, 325)
        Me.EnhancedCheckbox10.Name = "EnhancedCheckbox10"
        Me.EnhancedCheckbox10.Size = New System.Drawing.Size(158, 17)
        Me.EnhancedCheckbox10.TabIndex = 11
        Me.EnhancedCheckbox10.Text = "Autocorrelation of Residuals"
        Me.EnhancedCheckbox10.UseVisualStyleBackColor = true
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel12.AutoSize = true
        Me.TableLayoutPanel12.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel12.ColumnCount = 2
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel12.Controls.Add(Me.MarginedLabel19, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.EnhancedComboBox4, 1, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.MarginedLabel20, 0, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.EnhancedComboBox5, 1, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.MarginedLabel21, 0, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.EnhancedTextBox10, 1, 2)
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(3, 94)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 3
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(617, 74)
        Me.TableLayoutPanel12.TabIndex = 3
        '
        'MarginedLabel19
        '
        Me.MarginedLabel19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel19.AutoSize = true
        Me.MarginedLabel19.Location = New System.Drawing.Point(2, 6)
        Me.MarginedLabel19.Name = "MarginedLabel19"
        Me.MarginedLabel19.Size = New System.Drawing.Size(46, 13)
        Me.MarginedLabel19.TabIndex = 0
        Me.MarginedLabel19.Text = "Method:"
        '
        'EnhancedComboBox4
        '
        Me.EnhancedComboBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox4.Bound = ""
        Me.EnhancedComboBox4.BoundName = ""
        Me.EnhancedComboBox4.DefaultValue = "Forward"
        Me.EnhancedComboBox4.Description = resources.GetString("EnhancedComboBox4.Description")
        Me.EnhancedComboBox4.FormattingEnabled = true
        Me.EnhancedComboBox4.ID = "&_281910110"
        Me.EnhancedComboBox4.Items.AddRange(New Object() {"Forward", "Central (Best-Fit)", "Central (Outside)", "Central (Parabolic)"})
        Me.EnhancedComboBox4.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedComboBox4.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox4.Name = "EnhancedComboBox4"
        Me.EnhancedComboBox4.Range = "Forward:Central (Best-Fit):Central (Outside):Central (Parabolic)"
        Me.EnhancedComboBox4.RangeType = [Enum].Range.Discrete
        Me.EnhancedComboBox4.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox4.TabIndex = 1
        Me.EnhancedComboBox4.Text = "Forward"
        Me.EnhancedComboBox4.VariableType = [Enum].Type.[String]
        '
        'MarginedLabel20
        '
        Me.MarginedLabel20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel20.AutoSize = true
        Me.MarginedLabel20.Location = New System.Drawing.Point(2, 31)
        Me.MarginedLabel20.Name = "MarginedLabel20"
        Me.MarginedLabel20.Size = New System.Drawing.Size(96, 13)
        Me.MarginedLabel20.TabIndex = 2
        Me.MarginedLabel20.Text = "Increment Method:"
        '
        'EnhancedComboBox5
        '
        Me.EnhancedComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox5.Bound = ""
        Me.EnhancedComboBox5.BoundName = ""
        Me.EnhancedComboBox5.DefaultValue = "Relative to Parameter Value"
        Me.EnhancedComboBox5.Description = resources.GetString("EnhancedComboBox5.Description")
        Me.EnhancedComboBox5.FormattingEnabled = true
        Me.EnhancedComboBox5.ID = "&_2123638270"
        Me.EnhancedComboBox5.Items.AddRange(New Object() {"Absolute Step Size", "Compute ‘Optimal’ Step Size", "Relative to Parameter Range", "Relative to Parameter Value"})
        Me.EnhancedComboBox5.Location = New System.Drawing.Point(122, 27)
        Me.EnhancedComboBox5.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox5.Name = "EnhancedComboBox5"
        Me.EnhancedComboBox5.Range = "Absolute Step Size:Compute ‘Optimal’ Step Size:Relative to Parameter Range:Relati"& _ 
            "ve to Parameter Value"
        Me.EnhancedComboBox5.RangeType = [Enum].Range.Discrete
        Me.EnhancedComboBox5.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox5.TabIndex = 3
        Me.EnhancedComboBox5.Text = "Relative to Parameter Value"
        Me.EnhancedComboBox5.VariableType = [Enum].Type.[String]
        '
        'MarginedLabel21
        '
        Me.MarginedLabel21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel21.AutoSize = true
        Me.MarginedLabel21.Location = New System.Drawing.Point(2, 55)
        Me.MarginedLabel21.Name = "MarginedLabel21"
        Me.MarginedLabel21.Size = New System.Drawing.Size(57, 13)
        Me.MarginedLabel21.TabIndex = 4
        Me.MarginedLabel21.Text = "Increment:"
        '
        'EnhancedTextBox10
        '
        Me.EnhancedTextBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox10.Bound = ""
        Me.EnhancedTextBox10.BoundName = ""
        Me.EnhancedTextBox10.DefaultValue = "0.01"
        Me.EnhancedTextBox10.Description = resources.GetString("EnhancedTextBox10.Description")
        Me.EnhancedTextBox10.ID = "&_174550767"
        Me.EnhancedTextBox10.Location = New System.Drawing.Point(122, 52)
        Me.EnhancedTextBox10.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox10.Name = "EnhancedTextBox10"
        Me.EnhancedTextBox10.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox10.TabIndex = 5
        Me.EnhancedTextBox10.Text = "0.01"
        Me.EnhancedTextBox10.VariableType = [Enum].Type.Real
        '
        'EnhancedCheckbox9
        '
        Me.EnhancedCheckbox9.AllowContextMenu = true
        Me.EnhancedCheckbox9.AutoSize = true
        Me.EnhancedCheckbox9.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox9.Description = "Report various internal matrices, including the Jacobian matrix and the normal an"& _ 
            "d inverse normal matrix."
        Me.EnhancedCheckbox9.ID = "&_4787638"
        Me.EnhancedCheckbox9.Location = New System.Drawing.Point(5, 303)
        Me.EnhancedCheckbox9.Name = "EnhancedCheckbox9"
        Me.EnhancedCheckbox9.Size = New System.Drawing.Size(104, 17)
        Me.EnhancedCheckbox9.TabIndex = 10
        Me.EnhancedCheckbox9.Text = "Internal Matrices"
        Me.EnhancedCheckbox9.UseVisualStyleBackColor = true
        '
        'MarginedLabel5
        '
        Me.MarginedLabel5.AutoSize = true
        Me.MarginedLabel5.Header = true
        Me.MarginedLabel5.Location = New System.Drawing.Point(8, 73)
        Me.MarginedLabel5.Name = "MarginedLabel5"
        Me.MarginedLabel5.Size = New System.Drawing.Size(125, 13)
        Me.MarginedLabel5.TabIndex = 2
        Me.MarginedLabel5.Text = "Finite Difference Analysis"
        '
        'EnhancedCheckbox8
        '
        Me.EnhancedCheckbox8.AllowContextMenu = true
        Me.EnhancedCheckbox8.AutoSize = true
        Me.EnhancedCheckbox8.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox8.Description = "Compute various measures for determining which observations have the most influen"& _ 
            "ce on the estimated parameter values."
        Me.EnhancedCheckbox8.ID = "&_839011416"
        Me.EnhancedCheckbox8.Location = New System.Drawing.Point(5, 281)
        Me.EnhancedCheckbox8.Name = "EnhancedCheckbox8"
        Me.EnhancedCheckbox8.Size = New System.Drawing.Size(191, 17)
        Me.EnhancedCheckbox8.TabIndex = 9
        Me.EnhancedCheckbox8.Text = "Measures of Observation Influence"
        Me.EnhancedCheckbox8.UseVisualStyleBackColor = true
        '
        'EnhancedCheckbox4
        '
        Me.EnhancedCheckbox4.AllowContextMenu = true
        Me.EnhancedCheckbox4.AutoSize = true
        Me.EnhancedCheckbox4.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox4.DefaultValue = true
        Me.EnhancedCheckbox4.Description = "Report basic standard error statistics for the regression and also a list of resi"& _ 
            "duals."
        Me.EnhancedCheckbox4.ID = "&_2146563350"
        Me.EnhancedCheckbox4.Location = New System.Drawing.Point(5, 193)
        Me.EnhancedCheckbox4.Name = "EnhancedCheckbox4"
        Me.EnhancedCheckbox4.Size = New System.Drawing.Size(180, 17)
        Me.EnhancedCheckbox4.TabIndex = 5
        Me.EnhancedCheckbox4.Text = "Standard Error of the Regression"
        Me.EnhancedCheckbox4.UseVisualStyleBackColor = true
        '
        'EnhancedCheckbox7
        '
        Me.EnhancedCheckbox7.AllowContextMenu = true
        Me.EnhancedCheckbox7.AutoSize = true
        Me.EnhancedCheckbox7.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox7.Description = "Compute various measures for testing the assumption of approximate objective func"& _ 
            "tion linearity near the optimal parameter set."
        Me.EnhancedCheckbox7.ID = "&_805153420"
        Me.EnhancedCheckbox7.Location = New System.Drawing.Point(5, 259)
        Me.EnhancedCheckbox7.Name = "EnhancedCheckbox7"
        Me.EnhancedCheckbox7.Size = New System.Drawing.Size(193, 17)
        Me.EnhancedCheckbox7.TabIndex = 8
        Me.EnhancedCheckbox7.Text = "Measures of Linearity/Non-Linearity"
        Me.EnhancedCheckbox7.UseVisualStyleBackColor = true
        '
        'EnhancedCheckbox5
        '
        Me.EnhancedCheckbox5.AllowContextMenu = true
        Me.EnhancedCheckbox5.AutoSize = true
        Me.EnhancedCheckbox5.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox5.DefaultValue = true
        Me.EnhancedCheckbox5.Description = "Report various parameter statistics, including 95% confidence intervals, correla"& _ 
            "tion coefficients, and parameter sensitivities."
        Me.EnhancedCheckbox5.ID = "&_61924829"
        Me.EnhancedCheckbox5.Location = New System.Drawing.Point(5, 215)
        Me.EnhancedCheckbox5.Name = "EnhancedCheckbox5"
        Me.EnhancedCheckbox5.Size = New System.Drawing.Size(119, 17)
        Me.EnhancedCheckbox5.TabIndex = 6
        Me.EnhancedCheckbox5.Text = "Parameter Statistics"
        Me.EnhancedCheckbox5.UseVisualStyleBackColor = true
        '
        'EnhancedCheckbox6
        '
        Me.EnhancedCheckbox6.AllowContextMenu = true
        Me.EnhancedCheckbox6.AutoSize = true
        Me.EnhancedCheckbox6.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox6.DefaultValue = true
        Me.EnhancedCheckbox6.Description = "Choosing this option will tell OSTRICH to report statistics about the normality o"& _ 
            "f the residuals.  OSTRICH will also output data that can be graphed to form a no"& _ 
            "rmal probability plot."
        Me.EnhancedCheckbox6.ID = "&_1275759341"
        Me.EnhancedCheckbox6.Location = New System.Drawing.Point(5, 237)
        Me.EnhancedCheckbox6.Name = "EnhancedCheckbox6"
        Me.EnhancedCheckbox6.Size = New System.Drawing.Size(130, 17)
        Me.EnhancedCheckbox6.TabIndex = 7
        Me.EnhancedCheckbox6.Text = "Normality of Residuals"
        Me.EnhancedCheckbox6.UseVisualStyleBackColor = true
        '
        'MarginedLabel4
        '
        Me.MarginedLabel4.AutoSize = true
        Me.MarginedLabel4.Header = true
        Me.MarginedLabel4.Location = New System.Drawing.Point(13, 184)
        Me.MarginedLabel4.Name = "MarginedLabel4"
        Me.MarginedLabel4.Size = New System.Drawing.Size(43, 13)
        Me.MarginedLabel4.TabIndex = 6
        Me.MarginedLabel4.Text = "Options"
        '
        'MarginedLabel25
        '
        Me.MarginedLabel25.AutoSize = true
        Me.MarginedLabel25.Header = true
        Me.MarginedLabel25.Location = New System.Drawing.Point(13, 27)
        Me.MarginedLabel25.Name = "MarginedLabel25"
        Me.MarginedLabel25.Size = New System.Drawing.Size(74, 13)
        Me.MarginedLabel25.TabIndex = 1
        Me.MarginedLabel25.Text = "Basic Settings"
        '
        'EnhancedCheckbox3
        '
        Me.EnhancedCheckbox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox3.AutoSize = true
        Me.EnhancedCheckbox3.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox3.ID = "&_1271507064"
        Me.EnhancedCheckbox3.Location = New System.Drawing.Point(514, 737)
        Me.EnhancedCheckbox3.Name = "EnhancedCheckbox3"
        Me.EnhancedCheckbox3.Size = New System.Drawing.Size(119, 17)
        Me.EnhancedCheckbox3.TabIndex = 11
        Me.EnhancedCheckbox3.Text = "Show More Options"
        Me.EnhancedCheckbox3.UseVisualStyleBackColor = true
        '
        'ToggleGroupBox4
        '
        Me.ToggleGroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox4.Collapsible = false
        Me.ToggleGroupBox4.Controls.Add(Me.VerticalStackPanel9)
        Me.ToggleGroupBox4.Location = New System.Drawing.Point(10, 249)
        Me.ToggleGroupBox4.MinimumSize = New System.Drawing.Size(241, 23)
        Me.ToggleGroupBox4.Name = "ToggleGroupBox4"
        Me.ToggleGroupBox4.Size = New System.Drawing.Size(613, 65)
        Me.ToggleGroupBox4.TabIndex = 9
        Me.ToggleGroupBox4.TabStop = false
        Me.ToggleGroupBox4.Text = "Parallel Model Execution Options"
        Me.ToggleGroupBox4.Visible = false
        '
        'VerticalStackPanel9
        '
        Me.VerticalStackPanel9.AutoSize = true
        Me.VerticalStackPanel9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel9.Controls.Add(Me.TableLayoutPanel4)
        Me.VerticalStackPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel9.Location = New System.Drawing.Point(5, 18)
        Me.VerticalStackPanel9.Name = "VerticalStackPanel9"
        Me.VerticalStackPanel9.Size = New System.Drawing.Size(603, 42)
        Me.VerticalStackPanel9.TabIndex = 1
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel4.AutoSize = true
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel4.Controls.Add(Me.MarginedLabel8, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.EnhancedTextBox3, 1, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(8, 10)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(577, 24)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'MarginedLabel8
        '
        Me.MarginedLabel8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel8.AutoSize = true
        Me.MarginedLabel8.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel8.Name = "MarginedLabel8"
        Me.MarginedLabel8.Size = New System.Drawing.Size(106, 13)
        Me.MarginedLabel8.TabIndex = 0
        Me.MarginedLabel8.Text = "Default Subdirectory:"
        '
        'EnhancedTextBox3
        '
        Me.EnhancedTextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox3.Bound = ""
        Me.EnhancedTextBox3.BoundName = ""
        Me.EnhancedTextBox3.DefaultValue = "."
        Me.EnhancedTextBox3.Description = resources.GetString("EnhancedTextBox3.Description")
        Me.EnhancedTextBox3.ID = "&_1259892847"
        Me.EnhancedTextBox3.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox3.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox3.Name = "EnhancedTextBox3"
        Me.EnhancedTextBox3.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox3.TabIndex = 1
        Me.EnhancedTextBox3.Text = "."
        Me.EnhancedTextBox3.VariableType = [Enum].Type.[String]
        '
        'EnhancedCheckbox2
        '
        Me.EnhancedCheckbox2.AutoSize = true
        Me.EnhancedCheckbox2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox2.ID = "&_427476191"
        Me.EnhancedCheckbox2.Location = New System.Drawing.Point(10, 227)
        Me.EnhancedCheckbox2.Name = "EnhancedCheckbox2"
        Me.EnhancedCheckbox2.Size = New System.Drawing.Size(142, 17)
        Me.EnhancedCheckbox2.TabIndex = 8
        Me.EnhancedCheckbox2.Text = "Parallel Model Execution"
        Me.EnhancedCheckbox2.UseVisualStyleBackColor = true
        '
        'EnhancedCheckbox1
        '
        Me.EnhancedCheckbox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox1.ID = "&_2145686031"
        Me.EnhancedCheckbox1.Location = New System.Drawing.Point(10, 205)
        Me.EnhancedCheckbox1.Name = "EnhancedCheckbox1"
        Me.EnhancedCheckbox1.Size = New System.Drawing.Size(613, 17)
        Me.EnhancedCheckbox1.TabIndex = 7
        Me.EnhancedCheckbox1.Text = "Check Sensitivies"
        Me.EnhancedCheckbox1.UseVisualStyleBackColor = true
        '
        'ToggleGroupBox3
        '
        Me.ToggleGroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox3.Collapsible = false
        Me.ToggleGroupBox3.Controls.Add(Me.VerticalStackPanel8)
        Me.ToggleGroupBox3.Location = New System.Drawing.Point(10, 146)
        Me.ToggleGroupBox3.MinimumSize = New System.Drawing.Size(214, 23)
        Me.ToggleGroupBox3.Name = "ToggleGroupBox3"
        Me.ToggleGroupBox3.Size = New System.Drawing.Size(613, 33)
        Me.ToggleGroupBox3.TabIndex = 5
        Me.ToggleGroupBox3.TabStop = false
        Me.ToggleGroupBox3.Text = "Objective Function Options"
        Me.ToggleGroupBox3.Visible = false
        '
        'VerticalStackPanel8
        '
        Me.VerticalStackPanel8.AutoSize = true
        Me.VerticalStackPanel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel8.Location = New System.Drawing.Point(5, 18)
        Me.VerticalStackPanel8.Name = "VerticalStackPanel8"
        Me.VerticalStackPanel8.Size = New System.Drawing.Size(603, 10)
        Me.VerticalStackPanel8.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.AutoSize = true
        Me.TableLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel3.Controls.Add(Me.MarginedLabel7, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.EnhancedComboBox3, 1, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(8, 116)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(617, 25)
        Me.TableLayoutPanel3.TabIndex = 4
        '
        'MarginedLabel7
        '
        Me.MarginedLabel7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel7.AutoSize = true
        Me.MarginedLabel7.Location = New System.Drawing.Point(2, 6)
        Me.MarginedLabel7.Name = "MarginedLabel7"
        Me.MarginedLabel7.Size = New System.Drawing.Size(99, 13)
        Me.MarginedLabel7.TabIndex = 0
        Me.MarginedLabel7.Text = "Objective Function:"
        '
        'EnhancedComboBox3
        '
        Me.EnhancedComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.EnhancedComboBox3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.EnhancedComboBox3.Bound = ""
        Me.EnhancedComboBox3.BoundName = ""
        Me.EnhancedComboBox3.DefaultValue = "Weighted Sum of Squared Error (WSSE)"
        Me.EnhancedComboBox3.FormattingEnabled = true
        Me.EnhancedComboBox3.ID = "&_1313683543"
        Me.EnhancedComboBox3.Items.AddRange(New Object() {"Weighted Sum of Squared Error (WSSE)"})
        Me.EnhancedComboBox3.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedComboBox3.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox3.Name = "EnhancedComboBox3"
        Me.EnhancedComboBox3.Range = "Weighted Sum of Squared Error (WSSE)"
        Me.EnhancedComboBox3.RangeType = [Enum].Range.Discrete
        Me.EnhancedComboBox3.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox3.TabIndex = 1
        Me.EnhancedComboBox3.Text = "Weighted Sum of Squared Error (WSSE)"
        Me.EnhancedComboBox3.VariableType = [Enum].Type.[String]
        '
        'ToggleGroupBox1
        '
        Me.ToggleGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox1.Collapsible = false
        Me.ToggleGroupBox1.Controls.Add(Me.VerticalStackPanel7)
        Me.ToggleGroupBox1.Location = New System.Drawing.Point(10, 78)
        Me.ToggleGroupBox1.MinimumSize = New System.Drawing.Size(168, 23)
        Me.ToggleGroupBox1.Name = "ToggleGroupBox1"
        Me.ToggleGroupBox1.Size = New System.Drawing.Size(613, 33)
        Me.ToggleGroupBox1.TabIndex = 3
        Me.ToggleGroupBox1.TabStop = false
        Me.ToggleGroupBox1.Text = "Algorithm Options"
        Me.ToggleGroupBox1.Visible = false
        '
        'VerticalStackPanel7
        '
        Me.VerticalStackPanel7.AutoSize = true
        Me.VerticalStackPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel7.Location = New System.Drawing.Point(5, 18)
        Me.VerticalStackPanel7.Name = "VerticalStackPanel7"
        Me.VerticalStackPanel7.Size = New System.Drawing.Size(603, 10)
        Me.VerticalStackPanel7.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = true
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedComboBox1, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 48)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(617, 25)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel3.AutoSize = true
        Me.MarginedLabel3.Location = New System.Drawing.Point(2, 6)
        Me.MarginedLabel3.Name = "MarginedLabel3"
        Me.MarginedLabel3.Size = New System.Drawing.Size(53, 13)
        Me.MarginedLabel3.TabIndex = 0
        Me.MarginedLabel3.Text = "Algorithm:"
        '
        'EnhancedComboBox1
        '
        Me.EnhancedComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.EnhancedComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.EnhancedComboBox1.Bound = ""
        Me.EnhancedComboBox1.BoundName = ""
        Me.EnhancedComboBox1.DefaultValue = "GML - Gauss-Marquardt-Levenberg"
        Me.EnhancedComboBox1.FormattingEnabled = true
        Me.EnhancedComboBox1.ID = "&_1015196957"
        Me.EnhancedComboBox1.Items.AddRange(New Object() {"Bisection Algorithm (BISECT)", "Dynamically Dimensioned Search (DDS)", "Fletcher-Reeves Algorithm (FLRV)", "GML - Gauss-Marquardt-Levenberg", "GML with Multi-Starts (MSTR-GML)", "Powell's Method (POWL)", "Regression Statistics (STATS)", "Steepest-Descent Algorithm (STEEP)"})
        Me.EnhancedComboBox1.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedComboBox1.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox1.Name = "EnhancedComboBox1"
        Me.EnhancedComboBox1.Range = resources.GetString("EnhancedComboBox1.Range")
        Me.EnhancedComboBox1.RangeType = [Enum].Range.Discrete
        Me.EnhancedComboBox1.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox1.TabIndex = 1
        Me.EnhancedComboBox1.Text = "GML - Gauss-Marquardt-Levenberg"
        Me.EnhancedComboBox1.VariableType = [Enum].Type.[String]
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.AutoSize = true
        Me.MarginedLabel2.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(207, 13)
        Me.MarginedLabel2.TabIndex = 0
        Me.MarginedLabel2.Text = "Use these settings to configure OSTRICH."
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.VerticalStackPanel6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(666, 258)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Observations"
        Me.TabPage3.UseVisualStyleBackColor = true
        '
        'VerticalStackPanel6
        '
        Me.VerticalStackPanel6.AutoScroll = true
        Me.VerticalStackPanel6.Controls.Add(Me.MarginedLabel23)
        Me.VerticalStackPanel6.Controls.Add(Me.TableLayoutPanel13)
        Me.VerticalStackPanel6.Controls.Add(Me.CustomDataGridView3)
        Me.VerticalStackPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel6.Location = New System.Drawing.Point(3, 3)
        Me.VerticalStackPanel6.Name = "VerticalStackPanel6"
        Me.VerticalStackPanel6.Size = New System.Drawing.Size(660, 252)
        Me.VerticalStackPanel6.TabIndex = 4
        '
        'MarginedLabel23
        '
        Me.MarginedLabel23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel23.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel23.Name = "MarginedLabel23"
        Me.MarginedLabel23.Size = New System.Drawing.Size(636, 26)
        Me.MarginedLabel23.TabIndex = 0
        Me.MarginedLabel23.Text = "Observations are only required for calibration.  Click ""Add Observations"" to add "& _ 
            "a new set of observations.  Click ""Remove"" to remove the selected observations f"& _ 
            "rom the list."
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel13.AutoSize = true
        Me.TableLayoutPanel13.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel13.ColumnCount = 3
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel13.Controls.Add(Me.Button2, 2, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Button1, 0, 0)
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(8, 39)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(634, 31)
        Me.TableLayoutPanel13.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Enabled = false
        Me.Button2.Location = New System.Drawing.Point(531, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Padding = New System.Windows.Forms.Padding(13, 0, 13, 0)
        Me.Button2.Size = New System.Drawing.Size(100, 25)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Remove"
        Me.Button2.UseVisualStyleBackColor = true
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Padding = New System.Windows.Forms.Padding(13, 0, 13, 0)
        Me.Button1.Size = New System.Drawing.Size(150, 25)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Add Observations"
        Me.Button1.UseVisualStyleBackColor = true
        '
        'CustomDataGridView3
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        Me.CustomDataGridView3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.CustomDataGridView3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.CustomDataGridView3.BackgroundColor = System.Drawing.SystemColors.Window
        Me.CustomDataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19, Me.Column20, Me.Column21, Me.Obs_ID})
        Me.CustomDataGridView3.Location = New System.Drawing.Point(8, 73)
        Me.CustomDataGridView3.Name = "CustomDataGridView3"
        Me.CustomDataGridView3.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.CustomDataGridView3.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(2)
        Me.CustomDataGridView3.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CustomDataGridView3.Size = New System.Drawing.Size(634, 51)
        Me.CustomDataGridView3.TabIndex = 2
        '
        'Column14
        '
        Me.Column14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column14.HeaderText = "Name"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = true
        Me.Column14.Width = 60
        '
        'Column15
        '
        Me.Column15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column15.HeaderText = "Observation Value"
        Me.Column15.Name = "Column15"
        '
        'Column16
        '
        Me.Column16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column16.HeaderText = "Weight"
        Me.Column16.Name = "Column16"
        Me.Column16.Width = 66
        '
        'Column17
        '
        Me.Column17.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column17.HeaderText = "File"
        Me.Column17.Name = "Column17"
        '
        'Column18
        '
        Me.Column18.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column18.HeaderText = "Keyword"
        Me.Column18.Name = "Column18"
        Me.Column18.Width = 73
        '
        'Column19
        '
        Me.Column19.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column19.HeaderText = "Line"
        Me.Column19.Name = "Column19"
        Me.Column19.Width = 52
        '
        'Column20
        '
        Me.Column20.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column20.HeaderText = "Column"
        Me.Column20.Name = "Column20"
        Me.Column20.Width = 67
        '
        'Column21
        '
        Me.Column21.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column21.HeaderText = "Token"
        Me.Column21.Name = "Column21"
        Me.Column21.Width = 63
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.VerticalStackPanel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(666, 255)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Results"
        Me.TabPage4.UseVisualStyleBackColor = true
        '
        'VerticalStackPanel4
        '
        Me.VerticalStackPanel4.AutoScroll = true
        Me.VerticalStackPanel4.Controls.Add(Me.ToggleGroupBox9)
        Me.VerticalStackPanel4.Controls.Add(Me.ToggleGroupBox8)
        Me.VerticalStackPanel4.Controls.Add(Me.ToggleGroupBox7)
        Me.VerticalStackPanel4.Controls.Add(Me.ToggleGroupBox6)
        Me.VerticalStackPanel4.Controls.Add(Me.TableLayoutPanel6)
        Me.VerticalStackPanel4.Controls.Add(Me.MarginedLabel10)
        Me.VerticalStackPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel4.Location = New System.Drawing.Point(3, 3)
        Me.VerticalStackPanel4.Name = "VerticalStackPanel4"
        Me.VerticalStackPanel4.Size = New System.Drawing.Size(660, 249)
        Me.VerticalStackPanel4.TabIndex = 0
        '
        'ToggleGroupBox9
        '
        Me.ToggleGroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox9.Controls.Add(Me.VerticalStackPanel5)
        Me.ToggleGroupBox9.Location = New System.Drawing.Point(10, 846)
        Me.ToggleGroupBox9.MinimumSize = New System.Drawing.Size(202, 23)
        Me.ToggleGroupBox9.Name = "ToggleGroupBox9"
        Me.ToggleGroupBox9.Size = New System.Drawing.Size(613, 239)
        Me.ToggleGroupBox9.TabIndex = 5
        Me.ToggleGroupBox9.TabStop = false
        Me.ToggleGroupBox9.Text = "Table of Model Statistics"
        Me.ToggleGroupBox9.Visible = false
        '
        'VerticalStackPanel5
        '
        Me.VerticalStackPanel5.AutoSize = true
        Me.VerticalStackPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel5.Controls.Add(Me.MarginedLabel22)
        Me.VerticalStackPanel5.Controls.Add(Me.TableLayoutPanel2)
        Me.VerticalStackPanel5.Controls.Add(Me.TableLayoutPanel11)
        Me.VerticalStackPanel5.Controls.Add(Me.MarginedLabel15)
        Me.VerticalStackPanel5.Controls.Add(Me.MarginedLabel12)
        Me.VerticalStackPanel5.Controls.Add(Me.TableLayoutPanel10)
        Me.VerticalStackPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel5.Location = New System.Drawing.Point(5, 18)
        Me.VerticalStackPanel5.Name = "VerticalStackPanel5"
        Me.VerticalStackPanel5.Size = New System.Drawing.Size(603, 216)
        Me.VerticalStackPanel5.TabIndex = 0
        '
        'MarginedLabel22
        '
        Me.MarginedLabel22.AutoSize = true
        Me.MarginedLabel22.Location = New System.Drawing.Point(7, 77)
        Me.MarginedLabel22.Name = "MarginedLabel22"
        Me.MarginedLabel22.Size = New System.Drawing.Size(391, 13)
        Me.MarginedLabel22.TabIndex = 2
        Me.MarginedLabel22.Text = "Weighted Correlation Coefficient (Rw) of the Simulated and Observed Model Data"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.AutoSize = true
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel27, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedTextBox1, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel28, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedTextBox11, 1, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 26)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(577, 48)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'MarginedLabel27
        '
        Me.MarginedLabel27.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel27.AutoSize = true
        Me.MarginedLabel27.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel27.Name = "MarginedLabel27"
        Me.MarginedLabel27.Size = New System.Drawing.Size(53, 13)
        Me.MarginedLabel27.TabIndex = 0
        Me.MarginedLabel27.Text = "Ry Value:"
        '
        'EnhancedTextBox1
        '
        Me.EnhancedTextBox1.AllowContextMenu = false
        Me.EnhancedTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox1.Bound = ""
        Me.EnhancedTextBox1.BoundName = ""
        Me.EnhancedTextBox1.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.EnhancedTextBox1.ID = "&_543805666"
        Me.EnhancedTextBox1.Location = New System.Drawing.Point(102, 2)
        Me.EnhancedTextBox1.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox1.Name = "EnhancedTextBox1"
        Me.EnhancedTextBox1.ReadOnly = true
        Me.EnhancedTextBox1.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox1.TabIndex = 1
        Me.EnhancedTextBox1.VariableType = [Enum].Type.Real
        Me.EnhancedTextBox1.Verify = false
        '
        'MarginedLabel28
        '
        Me.MarginedLabel28.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel28.AutoSize = true
        Me.MarginedLabel28.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel28.Name = "MarginedLabel28"
        Me.MarginedLabel28.Size = New System.Drawing.Size(35, 13)
        Me.MarginedLabel28.TabIndex = 2
        Me.MarginedLabel28.Text = "Ry^2:"
        '
        'EnhancedTextBox11
        '
        Me.EnhancedTextBox11.AllowContextMenu = false
        Me.EnhancedTextBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox11.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox11.Bound = ""
        Me.EnhancedTextBox11.BoundName = ""
        Me.EnhancedTextBox11.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.EnhancedTextBox11.ID = "&_359624691"
        Me.EnhancedTextBox11.Location = New System.Drawing.Point(102, 26)
        Me.EnhancedTextBox11.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox11.Name = "EnhancedTextBox11"
        Me.EnhancedTextBox11.ReadOnly = true
        Me.EnhancedTextBox11.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox11.TabIndex = 3
        Me.EnhancedTextBox11.VariableType = [Enum].Type.Real
        Me.EnhancedTextBox11.Verify = false
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel11.AutoSize = true
        Me.TableLayoutPanel11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel11.ColumnCount = 2
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel11.Controls.Add(Me.MarginedLabel16, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.MarginedLabel17, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.EnhancedTextBox8, 1, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.EnhancedTextBox9, 1, 0)
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(8, 160)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 2
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(577, 48)
        Me.TableLayoutPanel11.TabIndex = 5
        '
        'MarginedLabel16
        '
        Me.MarginedLabel16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel16.AutoSize = true
        Me.MarginedLabel16.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel16.Name = "MarginedLabel16"
        Me.MarginedLabel16.Size = New System.Drawing.Size(59, 13)
        Me.MarginedLabel16.TabIndex = 2
        Me.MarginedLabel16.Text = "S^2 Value:"
        '
        'MarginedLabel17
        '
        Me.MarginedLabel17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel17.AutoSize = true
        Me.MarginedLabel17.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel17.Name = "MarginedLabel17"
        Me.MarginedLabel17.Size = New System.Drawing.Size(57, 13)
        Me.MarginedLabel17.TabIndex = 0
        Me.MarginedLabel17.Text = "S (RMSE):"
        '
        'EnhancedTextBox8
        '
        Me.EnhancedTextBox8.AllowContextMenu = false
        Me.EnhancedTextBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox8.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox8.Bound = ""
        Me.EnhancedTextBox8.BoundName = ""
        Me.EnhancedTextBox8.Description = resources.GetString("EnhancedTextBox8.Description")
        Me.EnhancedTextBox8.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.EnhancedTextBox8.ID = "&_823170762"
        Me.EnhancedTextBox8.Location = New System.Drawing.Point(102, 26)
        Me.EnhancedTextBox8.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox8.Name = "EnhancedTextBox8"
        Me.EnhancedTextBox8.ReadOnly = true
        Me.EnhancedTextBox8.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox8.TabIndex = 3
        Me.EnhancedTextBox8.VariableType = [Enum].Type.Real
        Me.EnhancedTextBox8.Verify = false
        '
        'EnhancedTextBox9
        '
        Me.EnhancedTextBox9.AllowContextMenu = false
        Me.EnhancedTextBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox9.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox9.Bound = ""
        Me.EnhancedTextBox9.BoundName = ""
        Me.EnhancedTextBox9.Description = resources.GetString("EnhancedTextBox9.Description")
        Me.EnhancedTextBox9.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.EnhancedTextBox9.ID = "&_519644124"
        Me.EnhancedTextBox9.Location = New System.Drawing.Point(102, 2)
        Me.EnhancedTextBox9.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox9.Name = "EnhancedTextBox9"
        Me.EnhancedTextBox9.ReadOnly = true
        Me.EnhancedTextBox9.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox9.TabIndex = 1
        Me.EnhancedTextBox9.VariableType = [Enum].Type.Real
        Me.EnhancedTextBox9.Verify = false
        '
        'MarginedLabel15
        '
        Me.MarginedLabel15.AutoSize = true
        Me.MarginedLabel15.Location = New System.Drawing.Point(7, 144)
        Me.MarginedLabel15.Name = "MarginedLabel15"
        Me.MarginedLabel15.Size = New System.Drawing.Size(329, 13)
        Me.MarginedLabel15.TabIndex = 4
        Me.MarginedLabel15.Text = "Error Variance (S^2) and Standard Error (S, RMSE) of the Calibration"
        '
        'MarginedLabel12
        '
        Me.MarginedLabel12.AutoSize = true
        Me.MarginedLabel12.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel12.Name = "MarginedLabel12"
        Me.MarginedLabel12.Size = New System.Drawing.Size(411, 13)
        Me.MarginedLabel12.TabIndex = 0
        Me.MarginedLabel12.Text = "Non-Weighted Correlation Coefficient (Ry) of the Simulated and Observed Model Dat"& _ 
            "a"
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.AutoSize = true
        Me.TableLayoutPanel10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel10.Controls.Add(Me.MarginedLabel13, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.EnhancedTextBox6, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.MarginedLabel14, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.EnhancedTextBox7, 1, 1)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(8, 93)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(577, 48)
        Me.TableLayoutPanel10.TabIndex = 3
        '
        'MarginedLabel13
        '
        Me.MarginedLabel13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel13.AutoSize = true
        Me.MarginedLabel13.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel13.Name = "MarginedLabel13"
        Me.MarginedLabel13.Size = New System.Drawing.Size(56, 13)
        Me.MarginedLabel13.TabIndex = 0
        Me.MarginedLabel13.Text = "Rw Value:"
        '
        'EnhancedTextBox6
        '
        Me.EnhancedTextBox6.AllowContextMenu = false
        Me.EnhancedTextBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox6.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox6.Bound = ""
        Me.EnhancedTextBox6.BoundName = ""
        Me.EnhancedTextBox6.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.EnhancedTextBox6.ID = "&_1749944036"
        Me.EnhancedTextBox6.Location = New System.Drawing.Point(102, 2)
        Me.EnhancedTextBox6.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox6.Name = "EnhancedTextBox6"
        Me.EnhancedTextBox6.ReadOnly = true
        Me.EnhancedTextBox6.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox6.TabIndex = 1
        Me.EnhancedTextBox6.VariableType = [Enum].Type.Real
        Me.EnhancedTextBox6.Verify = false
        '
        'MarginedLabel14
        '
        Me.MarginedLabel14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel14.AutoSize = true
        Me.MarginedLabel14.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel14.Name = "MarginedLabel14"
        Me.MarginedLabel14.Size = New System.Drawing.Size(38, 13)
        Me.MarginedLabel14.TabIndex = 2
        Me.MarginedLabel14.Text = "Rw^2:"
        '
        'EnhancedTextBox7
        '
        Me.EnhancedTextBox7.AllowContextMenu = false
        Me.EnhancedTextBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox7.Bound = ""
        Me.EnhancedTextBox7.BoundName = ""
        Me.EnhancedTextBox7.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.EnhancedTextBox7.ID = "&_1930675707"
        Me.EnhancedTextBox7.Location = New System.Drawing.Point(102, 26)
        Me.EnhancedTextBox7.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox7.Name = "EnhancedTextBox7"
        Me.EnhancedTextBox7.ReadOnly = true
        Me.EnhancedTextBox7.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox7.TabIndex = 3
        Me.EnhancedTextBox7.VariableType = [Enum].Type.Real
        Me.EnhancedTextBox7.Verify = false
        '
        'ToggleGroupBox8
        '
        Me.ToggleGroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox8.Controls.Add(Me.TableLayoutPanel9)
        Me.ToggleGroupBox8.Location = New System.Drawing.Point(10, 512)
        Me.ToggleGroupBox8.MinimumSize = New System.Drawing.Size(193, 23)
        Me.ToggleGroupBox8.Name = "ToggleGroupBox8"
        Me.ToggleGroupBox8.Size = New System.Drawing.Size(613, 329)
        Me.ToggleGroupBox8.TabIndex = 4
        Me.ToggleGroupBox8.TabStop = false
        Me.ToggleGroupBox8.Text = "Plot of Model Statistics"
        Me.ToggleGroupBox8.Visible = false
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.AutoSize = true
        Me.TableLayoutPanel9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel9.ColumnCount = 1
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel9.Controls.Add(Me.Chart2, 0, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(5, 18)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(603, 306)
        Me.TableLayoutPanel9.TabIndex = 0
        '
        'Chart2
        '
        ChartArea1.AxisX.Interval = 10R
        ChartArea1.AxisX.Minimum = 0R
        ChartArea1.AxisX.Title = "Observation Number"
        ChartArea1.AxisY.Title = "Value"
        ChartArea1.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea1)
        Me.Chart2.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.DockedToChartArea = "ChartArea1"
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend1.IsDockedInsideChartArea = false
        Legend1.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend1)
        Me.Chart2.Location = New System.Drawing.Point(3, 3)
        Me.Chart2.MinimumSize = New System.Drawing.Size(500, 300)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Size = New System.Drawing.Size(597, 300)
        Me.Chart2.TabIndex = 16
        Me.Chart2.Text = "Simulated vs. Observed Model Values"
        '
        'ToggleGroupBox7
        '
        Me.ToggleGroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox7.Controls.Add(Me.VerticalStackPanel3)
        Me.ToggleGroupBox7.Controls.Add(Me.TableLayoutPanel8)
        Me.ToggleGroupBox7.Location = New System.Drawing.Point(10, 389)
        Me.ToggleGroupBox7.MinimumSize = New System.Drawing.Size(221, 23)
        Me.ToggleGroupBox7.Name = "ToggleGroupBox7"
        Me.ToggleGroupBox7.Size = New System.Drawing.Size(613, 118)
        Me.ToggleGroupBox7.TabIndex = 3
        Me.ToggleGroupBox7.TabStop = false
        Me.ToggleGroupBox7.Text = "Table of Parameter Statistics"
        Me.ToggleGroupBox7.Visible = false
        '
        'VerticalStackPanel3
        '
        Me.VerticalStackPanel3.AutoSize = true
        Me.VerticalStackPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel3.Controls.Add(Me.CustomDataGridView2)
        Me.VerticalStackPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel3.Location = New System.Drawing.Point(5, 18)
        Me.VerticalStackPanel3.Name = "VerticalStackPanel3"
        Me.VerticalStackPanel3.Size = New System.Drawing.Size(603, 95)
        Me.VerticalStackPanel3.TabIndex = 3
        '
        'CustomDataGridView2
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        Me.CustomDataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.CustomDataGridView2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.CustomDataGridView2.BackgroundColor = System.Drawing.SystemColors.Window
        Me.CustomDataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13})
        Me.CustomDataGridView2.Location = New System.Drawing.Point(8, 10)
        Me.CustomDataGridView2.MultiSelect = false
        Me.CustomDataGridView2.Name = "CustomDataGridView2"
        Me.CustomDataGridView2.ReadOnly = true
        Me.CustomDataGridView2.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.CustomDataGridView2.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(2)
        Me.CustomDataGridView2.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CustomDataGridView2.Size = New System.Drawing.Size(577, 77)
        Me.CustomDataGridView2.TabIndex = 0
        '
        'Column7
        '
        Me.Column7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column7.HeaderText = "Name"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = true
        Me.Column7.Width = 60
        '
        'Column8
        '
        Me.Column8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column8.HeaderText = "Initial Value"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = true
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column9
        '
        Me.Column9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column9.HeaderText = "Optimal Value"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = true
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column10
        '
        Me.Column10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column10.HeaderText = "Upper Confidence Interval"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = true
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column11
        '
        Me.Column11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column11.HeaderText = "Lower Confidence Interval"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = true
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column12
        '
        Me.Column12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column12.HeaderText = "Standard Error"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = true
        '
        'Column13
        '
        Me.Column13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column13.HeaderText = "Scaled Sensitivity"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = true
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.AutoSize = true
        Me.TableLayoutPanel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(5, 18)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(603, 95)
        Me.TableLayoutPanel8.TabIndex = 2
        '
        'ToggleGroupBox6
        '
        Me.ToggleGroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox6.Controls.Add(Me.TableLayoutPanel7)
        Me.ToggleGroupBox6.Location = New System.Drawing.Point(10, 55)
        Me.ToggleGroupBox6.MinimumSize = New System.Drawing.Size(212, 23)
        Me.ToggleGroupBox6.Name = "ToggleGroupBox6"
        Me.ToggleGroupBox6.Size = New System.Drawing.Size(613, 329)
        Me.ToggleGroupBox6.TabIndex = 2
        Me.ToggleGroupBox6.TabStop = false
        Me.ToggleGroupBox6.Text = "Plot of Parameter Statistics"
        Me.ToggleGroupBox6.Visible = false
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSize = true
        Me.TableLayoutPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel7.Controls.Add(Me.Chart1, 0, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(5, 18)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(603, 306)
        Me.TableLayoutPanel7.TabIndex = 18
        '
        'Chart1
        '
        ChartArea2.AxisX.Title = "Parameter"
        ChartArea2.AxisY.Crossing = -1.7976931348623157E+308R
        ChartArea2.AxisY.MajorGrid.Interval = 10R
        ChartArea2.AxisY.Maximum = 100R
        ChartArea2.AxisY.Minimum = 0R
        ChartArea2.AxisY.MinorTickMark.Enabled = true
        ChartArea2.AxisY.MinorTickMark.Interval = 5R
        ChartArea2.AxisY.Title = "Relative Sensitivity"
        ChartArea2.AxisY2.Crossing = -1.7976931348623157E+308R
        ChartArea2.AxisY2.MajorGrid.Interval = 0.2R
        ChartArea2.AxisY2.Maximum = 1R
        ChartArea2.AxisY2.Minimum = -1R
        ChartArea2.AxisY2.MinorTickMark.Enabled = true
        ChartArea2.AxisY2.MinorTickMark.Interval = 0.1R
        ChartArea2.AxisY2.Title = "Normalized Value"
        ChartArea2.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea2)
        Legend2.DockedToChartArea = "ChartArea1"
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend2.IsDockedInsideChartArea = false
        Legend2.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend2)
        Me.Chart1.Location = New System.Drawing.Point(3, 3)
        Me.Chart1.MinimumSize = New System.Drawing.Size(500, 300)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(513, 300)
        Me.Chart1.TabIndex = 17
        Me.Chart1.Text = "Simulated vs. Observed Model Values"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.AutoSize = true
        Me.TableLayoutPanel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel6.Controls.Add(Me.MarginedLabel11, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.EnhancedTextBox5, 1, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(8, 26)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(617, 24)
        Me.TableLayoutPanel6.TabIndex = 1
        Me.TableLayoutPanel6.Visible = false
        '
        'MarginedLabel11
        '
        Me.MarginedLabel11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel11.AutoSize = true
        Me.MarginedLabel11.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel11.Name = "MarginedLabel11"
        Me.MarginedLabel11.Size = New System.Drawing.Size(129, 13)
        Me.MarginedLabel11.TabIndex = 0
        Me.MarginedLabel11.Text = "Objective Function Value:"
        '
        'EnhancedTextBox5
        '
        Me.EnhancedTextBox5.AllowContextMenu = false
        Me.EnhancedTextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox5.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox5.Bound = ""
        Me.EnhancedTextBox5.BoundName = ""
        Me.EnhancedTextBox5.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.EnhancedTextBox5.ID = "&_1759126598"
        Me.EnhancedTextBox5.Location = New System.Drawing.Point(152, 2)
        Me.EnhancedTextBox5.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox5.Name = "EnhancedTextBox5"
        Me.EnhancedTextBox5.ReadOnly = true
        Me.EnhancedTextBox5.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox5.TabIndex = 1
        Me.EnhancedTextBox5.VariableType = [Enum].Type.Real
        Me.EnhancedTextBox5.Verify = false
        '
        'MarginedLabel10
        '
        Me.MarginedLabel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.MarginedLabel10.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel10.Name = "MarginedLabel10"
        Me.MarginedLabel10.PrivateForeColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.MarginedLabel10.Size = New System.Drawing.Size(619, 13)
        Me.MarginedLabel10.TabIndex = 0
        Me.MarginedLabel10.Text = "You must load an existing configuration or run the optimization to show results."
        '
        'Obs_ID
        '
        Me.Obs_ID.HeaderText = "Obs_ID"
        Me.Obs_ID.Name = "Obs_ID"
        Me.Obs_ID.ReadOnly = true
        Me.Obs_ID.Visible = false
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 362)
        Me.Controls.Add(Me.StandardSplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(700, 400)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configure OSTRICH..."
        Me.ToolStrip1.ResumeLayout(false)
        Me.ToolStrip1.PerformLayout
        Me.StandardSplitContainer1.Panel1.ResumeLayout(false)
        Me.StandardSplitContainer1.ResumeLayout(false)
        Me.TabControl1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.VerticalStackPanel1.ResumeLayout(false)
        Me.VerticalStackPanel1.PerformLayout
        Me.TableLayoutPanel14.ResumeLayout(false)
        CType(Me.CustomDataGridView1,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage2.ResumeLayout(false)
        Me.VerticalStackPanel2.ResumeLayout(false)
        Me.VerticalStackPanel2.PerformLayout
        Me.VerticalStackPanel10.ResumeLayout(false)
        Me.VerticalStackPanel10.PerformLayout
        Me.TableLayoutPanel5.ResumeLayout(false)
        Me.TableLayoutPanel5.PerformLayout
        Me.TableLayoutPanel12.ResumeLayout(false)
        Me.TableLayoutPanel12.PerformLayout
        Me.ToggleGroupBox4.ResumeLayout(false)
        Me.ToggleGroupBox4.PerformLayout
        Me.VerticalStackPanel9.ResumeLayout(false)
        Me.VerticalStackPanel9.PerformLayout
        Me.TableLayoutPanel4.ResumeLayout(false)
        Me.TableLayoutPanel4.PerformLayout
        Me.ToggleGroupBox3.ResumeLayout(false)
        Me.ToggleGroupBox3.PerformLayout
        Me.TableLayoutPanel3.ResumeLayout(false)
        Me.TableLayoutPanel3.PerformLayout
        Me.ToggleGroupBox1.ResumeLayout(false)
        Me.ToggleGroupBox1.PerformLayout
        Me.TableLayoutPanel1.ResumeLayout(false)
        Me.TableLayoutPanel1.PerformLayout
        Me.TabPage3.ResumeLayout(false)
        Me.VerticalStackPanel6.ResumeLayout(false)
        Me.VerticalStackPanel6.PerformLayout
        Me.TableLayoutPanel13.ResumeLayout(false)
        CType(Me.CustomDataGridView3,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage4.ResumeLayout(false)
        Me.VerticalStackPanel4.ResumeLayout(false)
        Me.VerticalStackPanel4.PerformLayout
        Me.ToggleGroupBox9.ResumeLayout(false)
        Me.ToggleGroupBox9.PerformLayout
        Me.VerticalStackPanel5.ResumeLayout(false)
        Me.VerticalStackPanel5.PerformLayout
        Me.TableLayoutPanel2.ResumeLayout(false)
        Me.TableLayoutPanel2.PerformLayout
        Me.TableLayoutPanel11.ResumeLayout(false)
        Me.TableLayoutPanel11.PerformLayout
        Me.TableLayoutPanel10.ResumeLayout(false)
        Me.TableLayoutPanel10.PerformLayout
        Me.ToggleGroupBox8.ResumeLayout(false)
        Me.ToggleGroupBox8.PerformLayout
        Me.TableLayoutPanel9.ResumeLayout(false)
        CType(Me.Chart2,System.ComponentModel.ISupportInitialize).EndInit
        Me.ToggleGroupBox7.ResumeLayout(false)
        Me.ToggleGroupBox7.PerformLayout
        Me.VerticalStackPanel3.ResumeLayout(false)
        CType(Me.CustomDataGridView2,System.ComponentModel.ISupportInitialize).EndInit
        Me.ToggleGroupBox6.ResumeLayout(false)
        Me.ToggleGroupBox6.PerformLayout
        Me.TableLayoutPanel7.ResumeLayout(false)
        CType(Me.Chart1,System.ComponentModel.ISupportInitialize).EndInit
        Me.TableLayoutPanel6.ResumeLayout(false)
        Me.TableLayoutPanel6.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
End Namespace
