Namespace ParaMESH
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.StandardSplitContainer1 = New StandardSplitContainer
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.VerticalStackPanel1 = New VerticalStackPanel
        Me.MarginedLabel24 = New MarginedLabel
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.CustomDataGridView1 = New CustomDataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.MarginedLabel1 = New MarginedLabel
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.VerticalStackPanel2 = New VerticalStackPanel
        Me.ToggleGroupBox10 = New ToggleGroupBox
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel19 = New MarginedLabel
        Me.EnhancedComboBox4 = New EnhancedComboBox
        Me.MarginedLabel20 = New MarginedLabel
        Me.EnhancedComboBox5 = New EnhancedComboBox
        Me.MarginedLabel21 = New MarginedLabel
        Me.EnhancedTextBox10 = New EnhancedTextBox
        Me.MarginedLabel18 = New MarginedLabel
        Me.EnhancedCheckbox3 = New EnhancedCheckbox
        Me.ToggleGroupBox5 = New ToggleGroupBox
        Me.VerticalStackPanel3 = New VerticalStackPanel
        Me.EnhancedCheckbox13 = New EnhancedCheckbox
        Me.EnhancedCheckbox12 = New EnhancedCheckbox
        Me.EnhancedCheckbox11 = New EnhancedCheckbox
        Me.EnhancedCheckbox10 = New EnhancedCheckbox
        Me.EnhancedCheckbox9 = New EnhancedCheckbox
        Me.EnhancedCheckbox8 = New EnhancedCheckbox
        Me.EnhancedCheckbox7 = New EnhancedCheckbox
        Me.EnhancedCheckbox6 = New EnhancedCheckbox
        Me.EnhancedCheckbox5 = New EnhancedCheckbox
        Me.EnhancedCheckbox4 = New EnhancedCheckbox
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel9 = New MarginedLabel
        Me.EnhancedTextBox4 = New EnhancedTextBox
        Me.ToggleGroupBox4 = New ToggleGroupBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel8 = New MarginedLabel
        Me.EnhancedTextBox3 = New EnhancedTextBox
        Me.EnhancedCheckbox2 = New EnhancedCheckbox
        Me.EnhancedCheckbox1 = New EnhancedCheckbox
        Me.ToggleGroupBox3 = New ToggleGroupBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel6 = New MarginedLabel
        Me.EnhancedTextBox2 = New EnhancedTextBox
        Me.MarginedLabel7 = New MarginedLabel
        Me.EnhancedComboBox3 = New EnhancedComboBox
        Me.ToggleGroupBox2 = New ToggleGroupBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel4 = New MarginedLabel
        Me.EnhancedTextBox1 = New EnhancedTextBox
        Me.MarginedLabel5 = New MarginedLabel
        Me.EnhancedComboBox2 = New EnhancedComboBox
        Me.ToggleGroupBox1 = New ToggleGroupBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel3 = New MarginedLabel
        Me.EnhancedComboBox1 = New EnhancedComboBox
        Me.MarginedLabel2 = New MarginedLabel
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.VerticalStackPanel6 = New VerticalStackPanel
        Me.MarginedLabel23 = New MarginedLabel
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.MarginedLabel22 = New MarginedLabel
        Me.CustomDataGridView3 = New CustomDataGridView
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.VerticalStackPanel4 = New VerticalStackPanel
        Me.ToggleGroupBox9 = New ToggleGroupBox
        Me.VerticalStackPanel5 = New VerticalStackPanel
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel16 = New MarginedLabel
        Me.EnhancedTextBox8 = New EnhancedTextBox
        Me.MarginedLabel17 = New MarginedLabel
        Me.EnhancedTextBox9 = New EnhancedTextBox
        Me.MarginedLabel15 = New MarginedLabel
        Me.MarginedLabel12 = New MarginedLabel
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel13 = New MarginedLabel
        Me.EnhancedTextBox6 = New EnhancedTextBox
        Me.MarginedLabel14 = New MarginedLabel
        Me.EnhancedTextBox7 = New EnhancedTextBox
        Me.ToggleGroupBox8 = New ToggleGroupBox
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.ToggleGroupBox7 = New ToggleGroupBox
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.CustomDataGridView2 = New CustomDataGridView
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToggleGroupBox6 = New ToggleGroupBox
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel11 = New MarginedLabel
        Me.EnhancedTextBox5 = New EnhancedTextBox
        Me.MarginedLabel10 = New MarginedLabel
        Me.ToolStrip1.SuspendLayout()
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.VerticalStackPanel1.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        CType(Me.CustomDataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.VerticalStackPanel2.SuspendLayout()
        Me.ToggleGroupBox10.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.ToggleGroupBox5.SuspendLayout()
        Me.VerticalStackPanel3.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.ToggleGroupBox4.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.ToggleGroupBox2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.VerticalStackPanel6.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        CType(Me.CustomDataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.VerticalStackPanel4.SuspendLayout()
        Me.ToggleGroupBox9.SuspendLayout()
        Me.VerticalStackPanel5.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.ToggleGroupBox8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToggleGroupBox7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        CType(Me.CustomDataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToggleGroupBox6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(584, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripButton2.Text = "Run Model"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripButton1.Text = "Save Configuration"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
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
        Me.ToolStripLabel1.Visible = False
        '
        'StandardSplitContainer1
        '
        Me.StandardSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StandardSplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.StandardSplitContainer1.IsSplitterFixed = True
        Me.StandardSplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.StandardSplitContainer1.Name = "StandardSplitContainer1"
        Me.StandardSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'StandardSplitContainer1.Panel1
        '
        Me.StandardSplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.StandardSplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        Me.StandardSplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(5)
        '
        'StandardSplitContainer1.Panel2
        '
        Me.StandardSplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.StandardSplitContainer1.Panel2MinSize = 42
        Me.StandardSplitContainer1.Size = New System.Drawing.Size(584, 337)
        Me.StandardSplitContainer1.SplitterDistance = 294
        Me.StandardSplitContainer1.SplitterWidth = 1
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
        Me.TabControl1.Size = New System.Drawing.Size(574, 284)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.VerticalStackPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(566, 258)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Parameters"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoScroll = True
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel24)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel14)
        Me.VerticalStackPanel1.Controls.Add(Me.CustomDataGridView1)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(3, 3)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(560, 252)
        Me.VerticalStackPanel1.TabIndex = 0
        '
        'MarginedLabel24
        '
        Me.MarginedLabel24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarginedLabel24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MarginedLabel24.Location = New System.Drawing.Point(7, 78)
        Me.MarginedLabel24.Name = "MarginedLabel24"
        Me.MarginedLabel24.Size = New System.Drawing.Size(546, 29)
        Me.MarginedLabel24.TabIndex = 2
        Me.MarginedLabel24.Text = "The red parameters are not associated with a transform.  Select a transform from " & _
            "the drop-down list or remove the parameters to correct this error."
        Me.MarginedLabel24.Visible = False
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel14.AutoSize = True
        Me.TableLayoutPanel14.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel14.ColumnCount = 3
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel14.Controls.Add(Me.Button3, 2, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Button4, 0, 0)
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(8, 44)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 1
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(544, 29)
        Me.TableLayoutPanel14.TabIndex = 1
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(407, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Padding = New System.Windows.Forms.Padding(13, 0, 13, 0)
        Me.Button3.Size = New System.Drawing.Size(134, 23)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "Remove Parameter"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button4.Location = New System.Drawing.Point(3, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Padding = New System.Windows.Forms.Padding(13, 0, 13, 0)
        Me.Button4.Size = New System.Drawing.Size(113, 23)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "Add Parameter"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'CustomDataGridView1
        '
        Me.CustomDataGridView1.AllowUserToAddRows = False
        Me.CustomDataGridView1.AllowUserToDeleteRows = False
        Me.CustomDataGridView1.AllowUserToResizeColumns = False
        Me.CustomDataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        Me.CustomDataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.CustomDataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CustomDataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.CustomDataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.CustomDataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomDataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.CustomDataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CustomDataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6})
        Me.CustomDataGridView1.Location = New System.Drawing.Point(8, 112)
        Me.CustomDataGridView1.MultiSelect = False
        Me.CustomDataGridView1.Name = "CustomDataGridView1"
        Me.CustomDataGridView1.RowHeadersVisible = False
        Me.CustomDataGridView1.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.CustomDataGridView1.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(2)
        Me.CustomDataGridView1.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CustomDataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CustomDataGridView1.ShowCellToolTips = False
        Me.CustomDataGridView1.Size = New System.Drawing.Size(544, 31)
        Me.CustomDataGridView1.TabIndex = 3
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column1.HeaderText = "Name"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 60
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column2.HeaderText = "InitialValue"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column3.HeaderText = "Lower Bound"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 88
        '
        'Column4
        '
        Me.Column4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column4.HeaderText = "Upper Bound"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 88
        '
        'Column5
        '
        Me.Column5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column5.HeaderText = "Discrete Values"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column6.HeaderText = "Transform"
        Me.Column6.Items.AddRange(New Object() {"Natural Logarithm Transformation (LN)", "Log Base 10 Transformation (LOG10)", "No Transformation (NONE)"})
        Me.Column6.Name = "Column6"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel1.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(546, 29)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = resources.GetString("MarginedLabel1.Text")
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.VerticalStackPanel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(566, 258)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Options"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'VerticalStackPanel2
        '
        Me.VerticalStackPanel2.AutoScroll = True
        Me.VerticalStackPanel2.Controls.Add(Me.ToggleGroupBox10)
        Me.VerticalStackPanel2.Controls.Add(Me.MarginedLabel18)
        Me.VerticalStackPanel2.Controls.Add(Me.EnhancedCheckbox3)
        Me.VerticalStackPanel2.Controls.Add(Me.ToggleGroupBox5)
        Me.VerticalStackPanel2.Controls.Add(Me.TableLayoutPanel5)
        Me.VerticalStackPanel2.Controls.Add(Me.ToggleGroupBox4)
        Me.VerticalStackPanel2.Controls.Add(Me.EnhancedCheckbox2)
        Me.VerticalStackPanel2.Controls.Add(Me.EnhancedCheckbox1)
        Me.VerticalStackPanel2.Controls.Add(Me.ToggleGroupBox3)
        Me.VerticalStackPanel2.Controls.Add(Me.TableLayoutPanel3)
        Me.VerticalStackPanel2.Controls.Add(Me.ToggleGroupBox2)
        Me.VerticalStackPanel2.Controls.Add(Me.ToggleGroupBox1)
        Me.VerticalStackPanel2.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel2.Controls.Add(Me.MarginedLabel2)
        Me.VerticalStackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel2.Location = New System.Drawing.Point(3, 3)
        Me.VerticalStackPanel2.Name = "VerticalStackPanel2"
        Me.VerticalStackPanel2.Size = New System.Drawing.Size(560, 252)
        Me.VerticalStackPanel2.TabIndex = 0
        '
        'ToggleGroupBox10
        '
        Me.ToggleGroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox10.Controls.Add(Me.TableLayoutPanel12)
        Me.ToggleGroupBox10.Location = New System.Drawing.Point(10, 362)
        Me.ToggleGroupBox10.Name = "ToggleGroupBox10"
        Me.ToggleGroupBox10.Shrinkable = False
        Me.ToggleGroupBox10.Size = New System.Drawing.Size(523, 97)
        Me.ToggleGroupBox10.TabIndex = 11
        Me.ToggleGroupBox10.TabStop = False
        Me.ToggleGroupBox10.Text = "Finite Difference Analysis"
        Me.ToggleGroupBox10.Visible = False
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.AutoSize = True
        Me.TableLayoutPanel12.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel12.ColumnCount = 2
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.MarginedLabel19, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.EnhancedComboBox4, 1, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.MarginedLabel20, 0, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.EnhancedComboBox5, 1, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.MarginedLabel21, 0, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.EnhancedTextBox10, 1, 2)
        Me.TableLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(5, 18)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 3
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(513, 74)
        Me.TableLayoutPanel12.TabIndex = 12
        '
        'MarginedLabel19
        '
        Me.MarginedLabel19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel19.AutoSize = True
        Me.MarginedLabel19.Location = New System.Drawing.Point(2, 6)
        Me.MarginedLabel19.Name = "MarginedLabel19"
        Me.MarginedLabel19.Size = New System.Drawing.Size(46, 13)
        Me.MarginedLabel19.TabIndex = 0
        Me.MarginedLabel19.Text = "Method:"
        '
        'EnhancedComboBox4
        '
        Me.EnhancedComboBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox4.BackupValue = "Forward"
        Me.EnhancedComboBox4.DefaultValue = "Forward"
        Me.EnhancedComboBox4.Description = resources.GetString("EnhancedComboBox4.Description")
        Me.EnhancedComboBox4.FormattingEnabled = True
        Me.EnhancedComboBox4.Items.AddRange(New Object() {"Forward", "Central (Best-Fit)", "Central (Outside)", "Central (Parabolic)"})
        Me.EnhancedComboBox4.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedComboBox4.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox4.Name = "EnhancedComboBox4"
        Me.EnhancedComboBox4.Range = "Forward:Central (Best-Fit):Central (Outside):Central (Parabolic)"
        Me.EnhancedComboBox4.RangeType = Definitions.RangeType.List
        Me.EnhancedComboBox4.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox4.TabIndex = 1
        Me.EnhancedComboBox4.Text = "Forward"
        Me.EnhancedComboBox4.Value = "Forward"
        '
        'MarginedLabel20
        '
        Me.MarginedLabel20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel20.AutoSize = True
        Me.MarginedLabel20.Location = New System.Drawing.Point(2, 31)
        Me.MarginedLabel20.Name = "MarginedLabel20"
        Me.MarginedLabel20.Size = New System.Drawing.Size(96, 13)
        Me.MarginedLabel20.TabIndex = 2
        Me.MarginedLabel20.Text = "Increment Method:"
        '
        'EnhancedComboBox5
        '
        Me.EnhancedComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox5.BackupValue = "Relative to Parameter Value"
        Me.EnhancedComboBox5.DefaultValue = "Relative to Parameter Value"
        Me.EnhancedComboBox5.Description = resources.GetString("EnhancedComboBox5.Description")
        Me.EnhancedComboBox5.FormattingEnabled = True
        Me.EnhancedComboBox5.Items.AddRange(New Object() {"Absolute Step Size", "Compute ‘Optimal’ Step Size", "Relative to Parameter Range", "Relative to Parameter Value"})
        Me.EnhancedComboBox5.Location = New System.Drawing.Point(122, 27)
        Me.EnhancedComboBox5.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox5.Name = "EnhancedComboBox5"
        Me.EnhancedComboBox5.Range = "Absolute Step Size:Compute ‘Optimal’ Step Size:Relative to Parameter Range:Relati" & _
            "ve to Parameter Value"
        Me.EnhancedComboBox5.RangeType = Definitions.RangeType.List
        Me.EnhancedComboBox5.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox5.TabIndex = 3
        Me.EnhancedComboBox5.Text = "Relative to Parameter Value"
        Me.EnhancedComboBox5.Value = "Relative to Parameter Value"
        '
        'MarginedLabel21
        '
        Me.MarginedLabel21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel21.AutoSize = True
        Me.MarginedLabel21.Location = New System.Drawing.Point(2, 55)
        Me.MarginedLabel21.Name = "MarginedLabel21"
        Me.MarginedLabel21.Size = New System.Drawing.Size(57, 13)
        Me.MarginedLabel21.TabIndex = 4
        Me.MarginedLabel21.Text = "Increment:"
        '
        'EnhancedTextBox10
        '
        Me.EnhancedTextBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox10.BackupValue = "0.01"
        Me.EnhancedTextBox10.DefaultValue = "0.01"
        Me.EnhancedTextBox10.Description = resources.GetString("EnhancedTextBox10.Description")
        Me.EnhancedTextBox10.FieldType = Definitions.FieldType.Double
        Me.EnhancedTextBox10.Location = New System.Drawing.Point(122, 52)
        Me.EnhancedTextBox10.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox10.Name = "EnhancedTextBox10"
        Me.EnhancedTextBox10.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox10.TabIndex = 5
        Me.EnhancedTextBox10.Text = "0.01"
        Me.EnhancedTextBox10.Value = "0.01"
        Me.EnhancedTextBox10.VariableType = Definitions.VariableType.Number
        '
        'MarginedLabel18
        '
        Me.MarginedLabel18.AutoSize = True
        Me.MarginedLabel18.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel18.Header = True
        Me.MarginedLabel18.Location = New System.Drawing.Point(7, 344)
        Me.MarginedLabel18.Margin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.MarginedLabel18.Name = "MarginedLabel18"
        Me.MarginedLabel18.Size = New System.Drawing.Size(95, 13)
        Me.MarginedLabel18.TabIndex = 10
        Me.MarginedLabel18.Text = "Advanced Options"
        Me.MarginedLabel18.Visible = False
        '
        'EnhancedCheckbox3
        '
        Me.EnhancedCheckbox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox3.AutoSize = True
        Me.EnhancedCheckbox3.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox3.Location = New System.Drawing.Point(389, 727)
        Me.EnhancedCheckbox3.Name = "EnhancedCheckbox3"
        Me.EnhancedCheckbox3.Size = New System.Drawing.Size(144, 17)
        Me.EnhancedCheckbox3.TabIndex = 13
        Me.EnhancedCheckbox3.Text = "Show Advanced Options"
        Me.EnhancedCheckbox3.UseVisualStyleBackColor = True
        '
        'ToggleGroupBox5
        '
        Me.ToggleGroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox5.Controls.Add(Me.VerticalStackPanel3)
        Me.ToggleGroupBox5.Location = New System.Drawing.Point(10, 464)
        Me.ToggleGroupBox5.Name = "ToggleGroupBox5"
        Me.ToggleGroupBox5.Shrinkable = False
        Me.ToggleGroupBox5.Size = New System.Drawing.Size(523, 258)
        Me.ToggleGroupBox5.TabIndex = 12
        Me.ToggleGroupBox5.TabStop = False
        Me.ToggleGroupBox5.Text = "Regression Statistics"
        Me.ToggleGroupBox5.Visible = False
        '
        'VerticalStackPanel3
        '
        Me.VerticalStackPanel3.AutoSize = True
        Me.VerticalStackPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel3.Controls.Add(Me.EnhancedCheckbox13)
        Me.VerticalStackPanel3.Controls.Add(Me.EnhancedCheckbox12)
        Me.VerticalStackPanel3.Controls.Add(Me.EnhancedCheckbox11)
        Me.VerticalStackPanel3.Controls.Add(Me.EnhancedCheckbox10)
        Me.VerticalStackPanel3.Controls.Add(Me.EnhancedCheckbox9)
        Me.VerticalStackPanel3.Controls.Add(Me.EnhancedCheckbox8)
        Me.VerticalStackPanel3.Controls.Add(Me.EnhancedCheckbox7)
        Me.VerticalStackPanel3.Controls.Add(Me.EnhancedCheckbox6)
        Me.VerticalStackPanel3.Controls.Add(Me.EnhancedCheckbox5)
        Me.VerticalStackPanel3.Controls.Add(Me.EnhancedCheckbox4)
        Me.VerticalStackPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel3.Location = New System.Drawing.Point(5, 18)
        Me.VerticalStackPanel3.Name = "VerticalStackPanel3"
        Me.VerticalStackPanel3.Size = New System.Drawing.Size(513, 235)
        Me.VerticalStackPanel3.TabIndex = 0
        '
        'EnhancedCheckbox13
        '
        Me.EnhancedCheckbox13.AllowContextMenu = True
        Me.EnhancedCheckbox13.AutoSize = True
        Me.EnhancedCheckbox13.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox13.Description = resources.GetString("EnhancedCheckbox13.Description")
        Me.EnhancedCheckbox13.DynamicHelp = True
        Me.EnhancedCheckbox13.Location = New System.Drawing.Point(10, 208)
        Me.EnhancedCheckbox13.Name = "EnhancedCheckbox13"
        Me.EnhancedCheckbox13.Size = New System.Drawing.Size(214, 17)
        Me.EnhancedCheckbox13.TabIndex = 9
        Me.EnhancedCheckbox13.Text = "Temporarily Hold Insensitive Parameters"
        Me.EnhancedCheckbox13.UseVisualStyleBackColor = True
        '
        'EnhancedCheckbox12
        '
        Me.EnhancedCheckbox12.AllowContextMenu = True
        Me.EnhancedCheckbox12.AutoSize = True
        Me.EnhancedCheckbox12.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox12.Description = resources.GetString("EnhancedCheckbox12.Description")
        Me.EnhancedCheckbox12.DynamicHelp = True
        Me.EnhancedCheckbox12.Location = New System.Drawing.Point(10, 186)
        Me.EnhancedCheckbox12.Name = "EnhancedCheckbox12"
        Me.EnhancedCheckbox12.Size = New System.Drawing.Size(223, 17)
        Me.EnhancedCheckbox12.TabIndex = 8
        Me.EnhancedCheckbox12.Text = "Temporarily Hold Insensitive Observations"
        Me.EnhancedCheckbox12.UseVisualStyleBackColor = True
        '
        'EnhancedCheckbox11
        '
        Me.EnhancedCheckbox11.AllowContextMenu = True
        Me.EnhancedCheckbox11.AutoSize = True
        Me.EnhancedCheckbox11.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox11.Description = "Choosing this option will tell OSTRICH to compute information-theoretic measures" & _
            " (e.g. AICc, KIC, etc.) suitable for comparing multiple calibrated models."
        Me.EnhancedCheckbox11.DynamicHelp = True
        Me.EnhancedCheckbox11.Location = New System.Drawing.Point(10, 164)
        Me.EnhancedCheckbox11.Name = "EnhancedCheckbox11"
        Me.EnhancedCheckbox11.Size = New System.Drawing.Size(207, 17)
        Me.EnhancedCheckbox11.TabIndex = 7
        Me.EnhancedCheckbox11.Text = "Information Criteria for Model Selection"
        Me.EnhancedCheckbox11.UseVisualStyleBackColor = True
        '
        'EnhancedCheckbox10
        '
        Me.EnhancedCheckbox10.AllowContextMenu = True
        Me.EnhancedCheckbox10.AutoSize = True
        Me.EnhancedCheckbox10.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox10.Description = "Choosing this option will tell OSTRICH to compute various tests for determining w" & _
            "hether ordered residuals are serially correlated."
        Me.EnhancedCheckbox10.DynamicHelp = True
        Me.EnhancedCheckbox10.Location = New System.Drawing.Point(10, 142)
        Me.EnhancedCheckbox10.Name = "EnhancedCheckbox10"
        Me.EnhancedCheckbox10.Size = New System.Drawing.Size(158, 17)
        Me.EnhancedCheckbox10.TabIndex = 6
        Me.EnhancedCheckbox10.Text = "Autocorrelation of Residuals"
        Me.EnhancedCheckbox10.UseVisualStyleBackColor = True
        '
        'EnhancedCheckbox9
        '
        Me.EnhancedCheckbox9.AllowContextMenu = True
        Me.EnhancedCheckbox9.AutoSize = True
        Me.EnhancedCheckbox9.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox9.Description = "Choosing this option will tell OSTRICH to report various internal matrices, inclu" & _
            "ding the Jacobian matrix and the normal and inverse normal matrix."
        Me.EnhancedCheckbox9.DynamicHelp = True
        Me.EnhancedCheckbox9.Location = New System.Drawing.Point(10, 120)
        Me.EnhancedCheckbox9.Name = "EnhancedCheckbox9"
        Me.EnhancedCheckbox9.Size = New System.Drawing.Size(104, 17)
        Me.EnhancedCheckbox9.TabIndex = 5
        Me.EnhancedCheckbox9.Text = "Internal Matrices"
        Me.EnhancedCheckbox9.UseVisualStyleBackColor = True
        '
        'EnhancedCheckbox8
        '
        Me.EnhancedCheckbox8.AllowContextMenu = True
        Me.EnhancedCheckbox8.AutoSize = True
        Me.EnhancedCheckbox8.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox8.Description = "Choosing this option will tell OSTRICH to compute various measures for determinin" & _
            "g which observations had the most influence on the estimated parameter values."
        Me.EnhancedCheckbox8.DynamicHelp = True
        Me.EnhancedCheckbox8.Location = New System.Drawing.Point(10, 98)
        Me.EnhancedCheckbox8.Name = "EnhancedCheckbox8"
        Me.EnhancedCheckbox8.Size = New System.Drawing.Size(191, 17)
        Me.EnhancedCheckbox8.TabIndex = 4
        Me.EnhancedCheckbox8.Text = "Measures of Observation Influence"
        Me.EnhancedCheckbox8.UseVisualStyleBackColor = True
        '
        'EnhancedCheckbox7
        '
        Me.EnhancedCheckbox7.AllowContextMenu = True
        Me.EnhancedCheckbox7.AutoSize = True
        Me.EnhancedCheckbox7.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox7.Description = "Choosing this option will tell OSTRICH to compute various measures for testing th" & _
            "e assumption of approximate objective function linearity near the optimal parame" & _
            "ter set."
        Me.EnhancedCheckbox7.DynamicHelp = True
        Me.EnhancedCheckbox7.Location = New System.Drawing.Point(10, 76)
        Me.EnhancedCheckbox7.Name = "EnhancedCheckbox7"
        Me.EnhancedCheckbox7.Size = New System.Drawing.Size(193, 17)
        Me.EnhancedCheckbox7.TabIndex = 3
        Me.EnhancedCheckbox7.Text = "Measures of Linearity/Non-Linearity"
        Me.EnhancedCheckbox7.UseVisualStyleBackColor = True
        '
        'EnhancedCheckbox6
        '
        Me.EnhancedCheckbox6.AllowContextMenu = True
        Me.EnhancedCheckbox6.AutoSize = True
        Me.EnhancedCheckbox6.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox6.DefaultValue = True
        Me.EnhancedCheckbox6.Description = "Choosing this option will tell OSTRICH to report statistics about the normality o" & _
            "f the residuals.  OSTRICH will also output data that can be graphed to form a no" & _
            "rmal probability plot."
        Me.EnhancedCheckbox6.DynamicHelp = True
        Me.EnhancedCheckbox6.Location = New System.Drawing.Point(10, 54)
        Me.EnhancedCheckbox6.Name = "EnhancedCheckbox6"
        Me.EnhancedCheckbox6.Size = New System.Drawing.Size(130, 17)
        Me.EnhancedCheckbox6.TabIndex = 2
        Me.EnhancedCheckbox6.Text = "Normality of Residuals"
        Me.EnhancedCheckbox6.UseVisualStyleBackColor = True
        '
        'EnhancedCheckbox5
        '
        Me.EnhancedCheckbox5.AllowContextMenu = True
        Me.EnhancedCheckbox5.AutoSize = True
        Me.EnhancedCheckbox5.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox5.DefaultValue = True
        Me.EnhancedCheckbox5.Description = "Choosing this option will tell OSTRICH to report various parameter statistics, in" & _
            "cluding 95% confidence intervals, correlation coefficients, and parameter sensit" & _
            "ivities."
        Me.EnhancedCheckbox5.DynamicHelp = True
        Me.EnhancedCheckbox5.Location = New System.Drawing.Point(10, 32)
        Me.EnhancedCheckbox5.Name = "EnhancedCheckbox5"
        Me.EnhancedCheckbox5.Size = New System.Drawing.Size(119, 17)
        Me.EnhancedCheckbox5.TabIndex = 1
        Me.EnhancedCheckbox5.Text = "Parameter Statistics"
        Me.EnhancedCheckbox5.UseVisualStyleBackColor = True
        '
        'EnhancedCheckbox4
        '
        Me.EnhancedCheckbox4.AllowContextMenu = True
        Me.EnhancedCheckbox4.AutoSize = True
        Me.EnhancedCheckbox4.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox4.DefaultValue = True
        Me.EnhancedCheckbox4.Description = "Choosing this option will tell OSTRICH to report basic standard error statistics " & _
            "for the regression and also to output a list of residuals."
        Me.EnhancedCheckbox4.DynamicHelp = True
        Me.EnhancedCheckbox4.Location = New System.Drawing.Point(10, 10)
        Me.EnhancedCheckbox4.Name = "EnhancedCheckbox4"
        Me.EnhancedCheckbox4.Size = New System.Drawing.Size(180, 17)
        Me.EnhancedCheckbox4.TabIndex = 0
        Me.EnhancedCheckbox4.Text = "Standard Error of the Regression"
        Me.EnhancedCheckbox4.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.MarginedLabel9, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.EnhancedTextBox4, 1, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(8, 315)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(527, 24)
        Me.TableLayoutPanel5.TabIndex = 9
        Me.TableLayoutPanel5.Visible = False
        '
        'MarginedLabel9
        '
        Me.MarginedLabel9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel9.AutoSize = True
        Me.MarginedLabel9.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel9.Name = "MarginedLabel9"
        Me.MarginedLabel9.Size = New System.Drawing.Size(118, 13)
        Me.MarginedLabel9.TabIndex = 0
        Me.MarginedLabel9.Text = "Random Number Seed:"
        '
        'EnhancedTextBox4
        '
        Me.EnhancedTextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox4.Description = resources.GetString("EnhancedTextBox4.Description")
        Me.EnhancedTextBox4.FieldType = Definitions.FieldType.Double
        Me.EnhancedTextBox4.Location = New System.Drawing.Point(152, 2)
        Me.EnhancedTextBox4.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox4.Name = "EnhancedTextBox4"
        Me.EnhancedTextBox4.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox4.TabIndex = 1
        Me.EnhancedTextBox4.VariableType = Definitions.VariableType.Number
        '
        'ToggleGroupBox4
        '
        Me.ToggleGroupBox4.Controls.Add(Me.TableLayoutPanel4)
        Me.ToggleGroupBox4.Location = New System.Drawing.Point(10, 263)
        Me.ToggleGroupBox4.Name = "ToggleGroupBox4"
        Me.ToggleGroupBox4.Shrinkable = False
        Me.ToggleGroupBox4.Size = New System.Drawing.Size(523, 47)
        Me.ToggleGroupBox4.TabIndex = 8
        Me.ToggleGroupBox4.TabStop = False
        Me.ToggleGroupBox4.Text = "Parallel Model Execution Options"
        Me.ToggleGroupBox4.Visible = False
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.MarginedLabel8, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.EnhancedTextBox3, 1, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(5, 18)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(513, 24)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'MarginedLabel8
        '
        Me.MarginedLabel8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel8.AutoSize = True
        Me.MarginedLabel8.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel8.Name = "MarginedLabel8"
        Me.MarginedLabel8.Size = New System.Drawing.Size(106, 13)
        Me.MarginedLabel8.TabIndex = 0
        Me.MarginedLabel8.Text = "Default Subdirectory:"
        '
        'EnhancedTextBox3
        '
        Me.EnhancedTextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox3.BackupValue = "."
        Me.EnhancedTextBox3.DefaultValue = "."
        Me.EnhancedTextBox3.Description = resources.GetString("EnhancedTextBox3.Description")
        Me.EnhancedTextBox3.FieldType = Definitions.FieldType.Double
        Me.EnhancedTextBox3.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox3.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox3.Name = "EnhancedTextBox3"
        Me.EnhancedTextBox3.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox3.TabIndex = 1
        Me.EnhancedTextBox3.Text = "."
        Me.EnhancedTextBox3.Value = "."
        '
        'EnhancedCheckbox2
        '
        Me.EnhancedCheckbox2.AutoSize = True
        Me.EnhancedCheckbox2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox2.Location = New System.Drawing.Point(10, 241)
        Me.EnhancedCheckbox2.Name = "EnhancedCheckbox2"
        Me.EnhancedCheckbox2.Size = New System.Drawing.Size(142, 17)
        Me.EnhancedCheckbox2.TabIndex = 7
        Me.EnhancedCheckbox2.Text = "Parallel Model Execution"
        Me.EnhancedCheckbox2.UseVisualStyleBackColor = True
        Me.EnhancedCheckbox2.Visible = False
        '
        'EnhancedCheckbox1
        '
        Me.EnhancedCheckbox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox1.Location = New System.Drawing.Point(10, 217)
        Me.EnhancedCheckbox1.Name = "EnhancedCheckbox1"
        Me.EnhancedCheckbox1.Size = New System.Drawing.Size(115, 19)
        Me.EnhancedCheckbox1.TabIndex = 6
        Me.EnhancedCheckbox1.Text = "Check Sensitivies"
        Me.EnhancedCheckbox1.UseVisualStyleBackColor = True
        Me.EnhancedCheckbox1.Visible = False
        '
        'ToggleGroupBox3
        '
        Me.ToggleGroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox3.Location = New System.Drawing.Point(10, 203)
        Me.ToggleGroupBox3.Name = "ToggleGroupBox3"
        Me.ToggleGroupBox3.Shrinkable = False
        Me.ToggleGroupBox3.Size = New System.Drawing.Size(523, 9)
        Me.ToggleGroupBox3.TabIndex = 5
        Me.ToggleGroupBox3.TabStop = False
        Me.ToggleGroupBox3.Text = "Objective Function Options"
        Me.ToggleGroupBox3.Visible = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.MarginedLabel6, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.EnhancedTextBox2, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.MarginedLabel7, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.EnhancedComboBox3, 1, 1)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(8, 149)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(527, 49)
        Me.TableLayoutPanel3.TabIndex = 4
        '
        'MarginedLabel6
        '
        Me.MarginedLabel6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel6.AutoSize = True
        Me.MarginedLabel6.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel6.Name = "MarginedLabel6"
        Me.MarginedLabel6.Size = New System.Drawing.Size(120, 13)
        Me.MarginedLabel6.TabIndex = 0
        Me.MarginedLabel6.Text = "Model Executable Path:"
        '
        'EnhancedTextBox2
        '
        Me.EnhancedTextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox2.Description = "Enter the full path and filename of the model executable to be calibrated or opti" & _
            "mized."
        Me.EnhancedTextBox2.FieldType = Definitions.FieldType.Double
        Me.EnhancedTextBox2.Location = New System.Drawing.Point(152, 2)
        Me.EnhancedTextBox2.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox2.Name = "EnhancedTextBox2"
        Me.EnhancedTextBox2.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox2.TabIndex = 1
        '
        'MarginedLabel7
        '
        Me.MarginedLabel7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel7.AutoSize = True
        Me.MarginedLabel7.Location = New System.Drawing.Point(2, 30)
        Me.MarginedLabel7.Name = "MarginedLabel7"
        Me.MarginedLabel7.Size = New System.Drawing.Size(99, 13)
        Me.MarginedLabel7.TabIndex = 2
        Me.MarginedLabel7.Text = "Objective Function:"
        '
        'EnhancedComboBox3
        '
        Me.EnhancedComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.EnhancedComboBox3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.EnhancedComboBox3.BackupValue = "Weighted Sum of Squared Error (WSSE)"
        Me.EnhancedComboBox3.DefaultValue = "Weighted Sum of Squared Error (WSSE)"
        Me.EnhancedComboBox3.Description = "Please select from the list of available objective functions."
        Me.EnhancedComboBox3.FormattingEnabled = True
        Me.EnhancedComboBox3.Items.AddRange(New Object() {"Weighted Sum of Squared Error (WSSE)"})
        Me.EnhancedComboBox3.Location = New System.Drawing.Point(152, 26)
        Me.EnhancedComboBox3.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox3.Name = "EnhancedComboBox3"
        Me.EnhancedComboBox3.Range = "Weighted Sum of Squared Error (WSSE)"
        Me.EnhancedComboBox3.RangeType = Definitions.RangeType.List
        Me.EnhancedComboBox3.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox3.TabIndex = 3
        Me.EnhancedComboBox3.Text = "Weighted Sum of Squared Error (WSSE)"
        Me.EnhancedComboBox3.Value = "Weighted Sum of Squared Error (WSSE)"
        '
        'ToggleGroupBox2
        '
        Me.ToggleGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox2.Controls.Add(Me.TableLayoutPanel2)
        Me.ToggleGroupBox2.Location = New System.Drawing.Point(10, 72)
        Me.ToggleGroupBox2.Name = "ToggleGroupBox2"
        Me.ToggleGroupBox2.Shrinkable = False
        Me.ToggleGroupBox2.Size = New System.Drawing.Size(523, 72)
        Me.ToggleGroupBox2.TabIndex = 3
        Me.ToggleGroupBox2.TabStop = False
        Me.ToggleGroupBox2.Text = "1D Search Options"
        Me.ToggleGroupBox2.Visible = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel4, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedTextBox1, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel5, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedComboBox2, 1, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(5, 18)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(513, 49)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'MarginedLabel4
        '
        Me.MarginedLabel4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel4.AutoSize = True
        Me.MarginedLabel4.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel4.Name = "MarginedLabel4"
        Me.MarginedLabel4.Size = New System.Drawing.Size(104, 13)
        Me.MarginedLabel4.TabIndex = 0
        Me.MarginedLabel4.Text = "Convergence Value:"
        '
        'EnhancedTextBox1
        '
        Me.EnhancedTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox1.BackupValue = "0.0001"
        Me.EnhancedTextBox1.DefaultValue = "0.0001"
        Me.EnhancedTextBox1.Description = "Enter the convergence value for one-dimensional searches (also known as line searc" & _
            "h)."
        Me.EnhancedTextBox1.FieldType = Definitions.FieldType.Double
        Me.EnhancedTextBox1.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox1.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox1.Name = "EnhancedTextBox1"
        Me.EnhancedTextBox1.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox1.TabIndex = 1
        Me.EnhancedTextBox1.Text = "0.0001"
        Me.EnhancedTextBox1.Value = "0.0001"
        Me.EnhancedTextBox1.VariableType = Definitions.VariableType.Number
        '
        'MarginedLabel5
        '
        Me.MarginedLabel5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel5.AutoSize = True
        Me.MarginedLabel5.Location = New System.Drawing.Point(2, 30)
        Me.MarginedLabel5.Name = "MarginedLabel5"
        Me.MarginedLabel5.Size = New System.Drawing.Size(83, 13)
        Me.MarginedLabel5.TabIndex = 2
        Me.MarginedLabel5.Text = "Search Method:"
        '
        'EnhancedComboBox2
        '
        Me.EnhancedComboBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.EnhancedComboBox2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.EnhancedComboBox2.BackupValue = "Brent"
        Me.EnhancedComboBox2.DefaultValue = "Brent"
        Me.EnhancedComboBox2.Description = resources.GetString("EnhancedComboBox2.Description")
        Me.EnhancedComboBox2.FormattingEnabled = True
        Me.EnhancedComboBox2.Items.AddRange(New Object() {"Brent", "Golden Section"})
        Me.EnhancedComboBox2.Location = New System.Drawing.Point(122, 26)
        Me.EnhancedComboBox2.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox2.Name = "EnhancedComboBox2"
        Me.EnhancedComboBox2.Range = "Brent:Golden Section"
        Me.EnhancedComboBox2.RangeType = Definitions.RangeType.List
        Me.EnhancedComboBox2.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox2.TabIndex = 3
        Me.EnhancedComboBox2.Text = "Brent"
        Me.EnhancedComboBox2.Value = "Brent"
        '
        'ToggleGroupBox1
        '
        Me.ToggleGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox1.Location = New System.Drawing.Point(10, 58)
        Me.ToggleGroupBox1.Name = "ToggleGroupBox1"
        Me.ToggleGroupBox1.Shrinkable = False
        Me.ToggleGroupBox1.Size = New System.Drawing.Size(523, 9)
        Me.ToggleGroupBox1.TabIndex = 2
        Me.ToggleGroupBox1.TabStop = False
        Me.ToggleGroupBox1.Text = "Algorithm Options"
        Me.ToggleGroupBox1.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedComboBox1, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 28)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(527, 25)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel3.AutoSize = True
        Me.MarginedLabel3.Location = New System.Drawing.Point(2, 6)
        Me.MarginedLabel3.Name = "MarginedLabel3"
        Me.MarginedLabel3.Size = New System.Drawing.Size(113, 13)
        Me.MarginedLabel3.TabIndex = 0
        Me.MarginedLabel3.Text = "Optimization Algorithm:"
        '
        'EnhancedComboBox1
        '
        Me.EnhancedComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.EnhancedComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.EnhancedComboBox1.BackupValue = "GML - Gauss-Marquardt-Levenberg:Powell's Method (POWL):Genetic Algorithm - Real-c" & _
            "oded (RGA)"
        Me.EnhancedComboBox1.DefaultValue = "GML - Gauss-Marquardt-Levenberg"
        Me.EnhancedComboBox1.Description = "Please select from the list of available optimization and calibration algorithms." & _
            ""
        Me.EnhancedComboBox1.FormattingEnabled = True
        Me.EnhancedComboBox1.Items.AddRange(New Object() {"Bisection Algorithm (BISECT)", "Dynamically Dimensioned Search (DDS)", "Fletcher-Reeves Algorithm (FLRV)", "GML - Gauss-Marquardt-Levenberg", "GML with Multi-Starts (MSTR-GML)", "Powell's Method (POWL)", "Regression Statistics (STATS)", "Steepest-Descent Algorithm (STEEP)"})
        Me.EnhancedComboBox1.Location = New System.Drawing.Point(152, 2)
        Me.EnhancedComboBox1.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox1.Name = "EnhancedComboBox1"
        Me.EnhancedComboBox1.Range = resources.GetString("EnhancedComboBox1.Range")
        Me.EnhancedComboBox1.RangeType = Definitions.RangeType.List
        Me.EnhancedComboBox1.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox1.TabIndex = 1
        Me.EnhancedComboBox1.Text = "GML - Gauss-Marquardt-Levenberg"
        Me.EnhancedComboBox1.Value = "GML - Gauss-Marquardt-Levenberg"
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.AutoSize = True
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
        Me.TabPage3.Size = New System.Drawing.Size(566, 258)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Observations"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'VerticalStackPanel6
        '
        Me.VerticalStackPanel6.AutoScroll = True
        Me.VerticalStackPanel6.Controls.Add(Me.MarginedLabel23)
        Me.VerticalStackPanel6.Controls.Add(Me.TableLayoutPanel13)
        Me.VerticalStackPanel6.Controls.Add(Me.MarginedLabel22)
        Me.VerticalStackPanel6.Controls.Add(Me.CustomDataGridView3)
        Me.VerticalStackPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel6.Location = New System.Drawing.Point(3, 3)
        Me.VerticalStackPanel6.Name = "VerticalStackPanel6"
        Me.VerticalStackPanel6.Size = New System.Drawing.Size(560, 252)
        Me.VerticalStackPanel6.TabIndex = 4
        '
        'MarginedLabel23
        '
        Me.MarginedLabel23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel23.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel23.Name = "MarginedLabel23"
        Me.MarginedLabel23.Size = New System.Drawing.Size(546, 29)
        Me.MarginedLabel23.TabIndex = 0
        Me.MarginedLabel23.Text = "Click ""Add Observations"" to add a new set of observations.  A new window will ope" & _
            "n.  Click ""Remove Observations"" to remove the selected observations from the li" & _
            "st."
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel13.AutoSize = True
        Me.TableLayoutPanel13.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel13.ColumnCount = 3
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel13.Controls.Add(Me.Button2, 2, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.Button1, 0, 0)
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(8, 64)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(544, 29)
        Me.TableLayoutPanel13.TabIndex = 2
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(393, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Padding = New System.Windows.Forms.Padding(13, 0, 13, 0)
        Me.Button2.Size = New System.Drawing.Size(148, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Remove Observations"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Padding = New System.Windows.Forms.Padding(13, 0, 13, 0)
        Me.Button1.Size = New System.Drawing.Size(127, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Add Observations"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'MarginedLabel22
        '
        Me.MarginedLabel22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel22.Location = New System.Drawing.Point(7, 44)
        Me.MarginedLabel22.Name = "MarginedLabel22"
        Me.MarginedLabel22.Size = New System.Drawing.Size(546, 15)
        Me.MarginedLabel22.TabIndex = 1
        Me.MarginedLabel22.Text = "Observations are only required if the optimization objective is calibration."
        '
        'CustomDataGridView3
        '
        Me.CustomDataGridView3.AllowUserToAddRows = False
        Me.CustomDataGridView3.AllowUserToDeleteRows = False
        Me.CustomDataGridView3.AllowUserToResizeColumns = False
        Me.CustomDataGridView3.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        Me.CustomDataGridView3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.CustomDataGridView3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CustomDataGridView3.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.CustomDataGridView3.BackgroundColor = System.Drawing.SystemColors.Window
        Me.CustomDataGridView3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomDataGridView3.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.CustomDataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CustomDataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19, Me.Column20, Me.Column21})
        Me.CustomDataGridView3.Location = New System.Drawing.Point(8, 98)
        Me.CustomDataGridView3.Name = "CustomDataGridView3"
        Me.CustomDataGridView3.RowHeadersVisible = False
        Me.CustomDataGridView3.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.CustomDataGridView3.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(2)
        Me.CustomDataGridView3.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CustomDataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CustomDataGridView3.ShowCellToolTips = False
        Me.CustomDataGridView3.Size = New System.Drawing.Size(544, 31)
        Me.CustomDataGridView3.TabIndex = 3
        '
        'Column14
        '
        Me.Column14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column14.HeaderText = "Name"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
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
        Me.TabPage4.Size = New System.Drawing.Size(566, 258)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Results"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'VerticalStackPanel4
        '
        Me.VerticalStackPanel4.AutoScroll = True
        Me.VerticalStackPanel4.Controls.Add(Me.ToggleGroupBox9)
        Me.VerticalStackPanel4.Controls.Add(Me.ToggleGroupBox8)
        Me.VerticalStackPanel4.Controls.Add(Me.ToggleGroupBox7)
        Me.VerticalStackPanel4.Controls.Add(Me.ToggleGroupBox6)
        Me.VerticalStackPanel4.Controls.Add(Me.TableLayoutPanel6)
        Me.VerticalStackPanel4.Controls.Add(Me.MarginedLabel10)
        Me.VerticalStackPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel4.Location = New System.Drawing.Point(3, 3)
        Me.VerticalStackPanel4.Name = "VerticalStackPanel4"
        Me.VerticalStackPanel4.Size = New System.Drawing.Size(560, 252)
        Me.VerticalStackPanel4.TabIndex = 0
        '
        'ToggleGroupBox9
        '
        Me.ToggleGroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox9.Controls.Add(Me.VerticalStackPanel5)
        Me.ToggleGroupBox9.Location = New System.Drawing.Point(10, 819)
        Me.ToggleGroupBox9.Name = "ToggleGroupBox9"
        Me.ToggleGroupBox9.Size = New System.Drawing.Size(523, 178)
        Me.ToggleGroupBox9.TabIndex = 5
        Me.ToggleGroupBox9.TabStop = False
        Me.ToggleGroupBox9.Text = "Table of Model Statistics"
        Me.ToggleGroupBox9.Visible = False
        '
        'VerticalStackPanel5
        '
        Me.VerticalStackPanel5.AutoSize = True
        Me.VerticalStackPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel5.Controls.Add(Me.TableLayoutPanel11)
        Me.VerticalStackPanel5.Controls.Add(Me.MarginedLabel15)
        Me.VerticalStackPanel5.Controls.Add(Me.MarginedLabel12)
        Me.VerticalStackPanel5.Controls.Add(Me.TableLayoutPanel10)
        Me.VerticalStackPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel5.Location = New System.Drawing.Point(5, 18)
        Me.VerticalStackPanel5.Name = "VerticalStackPanel5"
        Me.VerticalStackPanel5.Size = New System.Drawing.Size(513, 155)
        Me.VerticalStackPanel5.TabIndex = 0
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel11.AutoSize = True
        Me.TableLayoutPanel11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel11.ColumnCount = 2
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.MarginedLabel16, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.EnhancedTextBox8, 1, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.MarginedLabel17, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.EnhancedTextBox9, 1, 1)
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(8, 99)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 2
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(497, 48)
        Me.TableLayoutPanel11.TabIndex = 3
        '
        'MarginedLabel16
        '
        Me.MarginedLabel16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel16.AutoSize = True
        Me.MarginedLabel16.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel16.Name = "MarginedLabel16"
        Me.MarginedLabel16.Size = New System.Drawing.Size(59, 13)
        Me.MarginedLabel16.TabIndex = 0
        Me.MarginedLabel16.Text = "S^2 Value:"
        '
        'EnhancedTextBox8
        '
        Me.EnhancedTextBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox8.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox8.Description = resources.GetString("EnhancedTextBox8.Description")
        Me.EnhancedTextBox8.FieldType = Definitions.FieldType.Double
        Me.EnhancedTextBox8.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.EnhancedTextBox8.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox8.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox8.Name = "EnhancedTextBox8"
        Me.EnhancedTextBox8.ReadOnly = True
        Me.EnhancedTextBox8.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox8.TabIndex = 1
        Me.EnhancedTextBox8.VariableType = Definitions.VariableType.Number
        Me.EnhancedTextBox8.Verify = False
        '
        'MarginedLabel17
        '
        Me.MarginedLabel17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel17.AutoSize = True
        Me.MarginedLabel17.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel17.Name = "MarginedLabel17"
        Me.MarginedLabel17.Size = New System.Drawing.Size(87, 13)
        Me.MarginedLabel17.TabIndex = 2
        Me.MarginedLabel17.Text = "S (RMSE) Value:"
        '
        'EnhancedTextBox9
        '
        Me.EnhancedTextBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox9.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox9.Description = resources.GetString("EnhancedTextBox9.Description")
        Me.EnhancedTextBox9.FieldType = Definitions.FieldType.Double
        Me.EnhancedTextBox9.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.EnhancedTextBox9.Location = New System.Drawing.Point(122, 26)
        Me.EnhancedTextBox9.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox9.Name = "EnhancedTextBox9"
        Me.EnhancedTextBox9.ReadOnly = True
        Me.EnhancedTextBox9.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox9.TabIndex = 3
        Me.EnhancedTextBox9.VariableType = Definitions.VariableType.Number
        Me.EnhancedTextBox9.Verify = False
        '
        'MarginedLabel15
        '
        Me.MarginedLabel15.AutoSize = True
        Me.MarginedLabel15.Location = New System.Drawing.Point(7, 81)
        Me.MarginedLabel15.Name = "MarginedLabel15"
        Me.MarginedLabel15.Size = New System.Drawing.Size(329, 13)
        Me.MarginedLabel15.TabIndex = 2
        Me.MarginedLabel15.Text = "Error Variance (S^2) and Standard Error (S, RMSE) of the Calibration"
        '
        'MarginedLabel12
        '
        Me.MarginedLabel12.AutoSize = True
        Me.MarginedLabel12.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel12.Name = "MarginedLabel12"
        Me.MarginedLabel12.Size = New System.Drawing.Size(339, 13)
        Me.MarginedLabel12.TabIndex = 0
        Me.MarginedLabel12.Text = "Correlation Coefficient (Ry) of the Simulated and Observed Model Data"
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.AutoSize = True
        Me.TableLayoutPanel10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.MarginedLabel13, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.EnhancedTextBox6, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.MarginedLabel14, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.EnhancedTextBox7, 1, 1)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(8, 28)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(497, 48)
        Me.TableLayoutPanel10.TabIndex = 1
        '
        'MarginedLabel13
        '
        Me.MarginedLabel13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel13.AutoSize = True
        Me.MarginedLabel13.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel13.Name = "MarginedLabel13"
        Me.MarginedLabel13.Size = New System.Drawing.Size(53, 13)
        Me.MarginedLabel13.TabIndex = 0
        Me.MarginedLabel13.Text = "Ry Value:"
        '
        'EnhancedTextBox6
        '
        Me.EnhancedTextBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox6.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox6.Description = "Ry is the correlation between measured and fitted observations.  Ry values range " & _
            "from 0.0 (no correlation) to 1.0 (perfect correlation); values close to 1.0 indi" & _
            "cate a good fit."
        Me.EnhancedTextBox6.FieldType = Definitions.FieldType.Double
        Me.EnhancedTextBox6.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.EnhancedTextBox6.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox6.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox6.Name = "EnhancedTextBox6"
        Me.EnhancedTextBox6.ReadOnly = True
        Me.EnhancedTextBox6.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox6.TabIndex = 1
        Me.EnhancedTextBox6.VariableType = Definitions.VariableType.Number
        Me.EnhancedTextBox6.Verify = False
        '
        'MarginedLabel14
        '
        Me.MarginedLabel14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel14.AutoSize = True
        Me.MarginedLabel14.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel14.Name = "MarginedLabel14"
        Me.MarginedLabel14.Size = New System.Drawing.Size(65, 13)
        Me.MarginedLabel14.TabIndex = 2
        Me.MarginedLabel14.Text = "Ry^2 Value:"
        '
        'EnhancedTextBox7
        '
        Me.EnhancedTextBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox7.Description = "Ry is the correlation between measured and fitted observations.  Ry values range " & _
            "from 0.0 (no correlation) to 1.0 (perfect correlation); values close to 1.0 indi" & _
            "cate a good fit."
        Me.EnhancedTextBox7.FieldType = Definitions.FieldType.Double
        Me.EnhancedTextBox7.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.EnhancedTextBox7.Location = New System.Drawing.Point(122, 26)
        Me.EnhancedTextBox7.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox7.Name = "EnhancedTextBox7"
        Me.EnhancedTextBox7.ReadOnly = True
        Me.EnhancedTextBox7.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox7.TabIndex = 3
        Me.EnhancedTextBox7.VariableType = Definitions.VariableType.Number
        Me.EnhancedTextBox7.Verify = False
        '
        'ToggleGroupBox8
        '
        Me.ToggleGroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox8.Controls.Add(Me.TableLayoutPanel9)
        Me.ToggleGroupBox8.Location = New System.Drawing.Point(10, 485)
        Me.ToggleGroupBox8.Name = "ToggleGroupBox8"
        Me.ToggleGroupBox8.Size = New System.Drawing.Size(523, 329)
        Me.ToggleGroupBox8.TabIndex = 4
        Me.ToggleGroupBox8.TabStop = False
        Me.ToggleGroupBox8.Text = "Plot of Model Statistics"
        Me.ToggleGroupBox8.Visible = False
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.AutoSize = True
        Me.TableLayoutPanel9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel9.ColumnCount = 1
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel9.Controls.Add(Me.Chart2, 0, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(5, 18)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(513, 306)
        Me.TableLayoutPanel9.TabIndex = 0
        '
        'Chart2
        '
        ChartArea2.AxisX.Interval = 10.0R
        ChartArea2.AxisX.Minimum = 0.0R
        ChartArea2.AxisX.Title = "Observation Number"
        ChartArea2.AxisY.Title = "Value"
        ChartArea2.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea2)
        Me.Chart2.Dock = System.Windows.Forms.DockStyle.Fill
        Legend2.DockedToChartArea = "ChartArea1"
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend2.IsDockedInsideChartArea = False
        Legend2.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend2)
        Me.Chart2.Location = New System.Drawing.Point(3, 3)
        Me.Chart2.MinimumSize = New System.Drawing.Size(500, 300)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Size = New System.Drawing.Size(513, 300)
        Me.Chart2.TabIndex = 16
        Me.Chart2.Text = "Simulated vs. Observed Model Values"
        '
        'ToggleGroupBox7
        '
        Me.ToggleGroupBox7.Controls.Add(Me.TableLayoutPanel8)
        Me.ToggleGroupBox7.Location = New System.Drawing.Point(10, 407)
        Me.ToggleGroupBox7.Name = "ToggleGroupBox7"
        Me.ToggleGroupBox7.Size = New System.Drawing.Size(523, 73)
        Me.ToggleGroupBox7.TabIndex = 3
        Me.ToggleGroupBox7.TabStop = False
        Me.ToggleGroupBox7.Text = "Table of Parameter Statistics"
        Me.ToggleGroupBox7.Visible = False
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.AutoSize = True
        Me.TableLayoutPanel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel8.Controls.Add(Me.CustomDataGridView2, 0, 0)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(5, 18)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(513, 50)
        Me.TableLayoutPanel8.TabIndex = 2
        '
        'CustomDataGridView2
        '
        Me.CustomDataGridView2.AllowUserToAddRows = False
        Me.CustomDataGridView2.AllowUserToDeleteRows = False
        Me.CustomDataGridView2.AllowUserToResizeColumns = False
        Me.CustomDataGridView2.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        Me.CustomDataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.CustomDataGridView2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.CustomDataGridView2.BackgroundColor = System.Drawing.SystemColors.Window
        Me.CustomDataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CustomDataGridView2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.CustomDataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CustomDataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13})
        Me.CustomDataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CustomDataGridView2.Location = New System.Drawing.Point(3, 3)
        Me.CustomDataGridView2.MultiSelect = False
        Me.CustomDataGridView2.Name = "CustomDataGridView2"
        Me.CustomDataGridView2.ReadOnly = True
        Me.CustomDataGridView2.RowHeadersVisible = False
        Me.CustomDataGridView2.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.CustomDataGridView2.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(2)
        Me.CustomDataGridView2.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CustomDataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CustomDataGridView2.ShowCellToolTips = False
        Me.CustomDataGridView2.Size = New System.Drawing.Size(513, 44)
        Me.CustomDataGridView2.TabIndex = 1
        '
        'Column7
        '
        Me.Column7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column7.HeaderText = "Name"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 60
        '
        'Column8
        '
        Me.Column8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column8.HeaderText = "Initial Value"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column9
        '
        Me.Column9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column9.HeaderText = "Optimal Value"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column10
        '
        Me.Column10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column10.HeaderText = "Upper Confidence Interval"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column11
        '
        Me.Column11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column11.HeaderText = "Lower Confidence Interval"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column12
        '
        Me.Column12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column12.HeaderText = "Standard Error"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        '
        'Column13
        '
        Me.Column13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column13.HeaderText = "Scaled Sensitivity"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'ToggleGroupBox6
        '
        Me.ToggleGroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox6.Controls.Add(Me.TableLayoutPanel7)
        Me.ToggleGroupBox6.Location = New System.Drawing.Point(10, 73)
        Me.ToggleGroupBox6.Name = "ToggleGroupBox6"
        Me.ToggleGroupBox6.Size = New System.Drawing.Size(523, 329)
        Me.ToggleGroupBox6.TabIndex = 2
        Me.ToggleGroupBox6.TabStop = False
        Me.ToggleGroupBox6.Text = "Plot of Parameter Statistics"
        Me.ToggleGroupBox6.Visible = False
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSize = True
        Me.TableLayoutPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.Controls.Add(Me.Chart1, 0, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(5, 18)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(513, 306)
        Me.TableLayoutPanel7.TabIndex = 18
        '
        'Chart1
        '
        ChartArea1.AxisX.Title = "Parameter"
        ChartArea1.AxisY.Crossing = -1.7976931348623157E+308
        ChartArea1.AxisY.MajorGrid.Interval = 10.0R
        ChartArea1.AxisY.Maximum = 100.0R
        ChartArea1.AxisY.Minimum = 0.0R
        ChartArea1.AxisY.MinorTickMark.Enabled = True
        ChartArea1.AxisY.MinorTickMark.Interval = 5.0R
        ChartArea1.AxisY.Title = "Relative Sensitivity"
        ChartArea1.AxisY2.Crossing = -1.7976931348623157E+308
        ChartArea1.AxisY2.MajorGrid.Interval = 0.2R
        ChartArea1.AxisY2.Maximum = 1.0R
        ChartArea1.AxisY2.Minimum = -1.0R
        ChartArea1.AxisY2.MinorTickMark.Enabled = True
        ChartArea1.AxisY2.MinorTickMark.Interval = 0.1R
        ChartArea1.AxisY2.Title = "Normalized Value"
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.DockedToChartArea = "ChartArea1"
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend1.IsDockedInsideChartArea = False
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(3, 3)
        Me.Chart1.MinimumSize = New System.Drawing.Size(500, 300)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(513, 300)
        Me.Chart1.TabIndex = 17
        Me.Chart1.Text = "Simulated vs. Observed Model Values"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.MarginedLabel11, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.EnhancedTextBox5, 1, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(8, 44)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(527, 24)
        Me.TableLayoutPanel6.TabIndex = 1
        Me.TableLayoutPanel6.Visible = False
        '
        'MarginedLabel11
        '
        Me.MarginedLabel11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel11.AutoSize = True
        Me.MarginedLabel11.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel11.Name = "MarginedLabel11"
        Me.MarginedLabel11.Size = New System.Drawing.Size(129, 13)
        Me.MarginedLabel11.TabIndex = 0
        Me.MarginedLabel11.Text = "Objective Function Value:"
        '
        'EnhancedTextBox5
        '
        Me.EnhancedTextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox5.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox5.FieldType = Definitions.FieldType.Double
        Me.EnhancedTextBox5.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.EnhancedTextBox5.Location = New System.Drawing.Point(152, 2)
        Me.EnhancedTextBox5.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox5.Name = "EnhancedTextBox5"
        Me.EnhancedTextBox5.ReadOnly = True
        Me.EnhancedTextBox5.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox5.TabIndex = 1
        Me.EnhancedTextBox5.VariableType = Definitions.VariableType.Number
        Me.EnhancedTextBox5.Verify = False
        '
        'MarginedLabel10
        '
        Me.MarginedLabel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarginedLabel10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MarginedLabel10.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel10.Name = "MarginedLabel10"
        Me.MarginedLabel10.Size = New System.Drawing.Size(529, 29)
        Me.MarginedLabel10.TabIndex = 0
        Me.MarginedLabel10.Text = "You must load an existing configuration or run the optimization toolkit before the" & _
            " results can be shown."
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 362)
        Me.Controls.Add(Me.StandardSplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configure OSTRICH..."
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StandardSplitContainer1.Panel1.ResumeLayout(False)
        Me.StandardSplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.VerticalStackPanel1.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        CType(Me.CustomDataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.VerticalStackPanel2.ResumeLayout(False)
        Me.VerticalStackPanel2.PerformLayout()
        Me.ToggleGroupBox10.ResumeLayout(False)
        Me.ToggleGroupBox10.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.ToggleGroupBox5.ResumeLayout(False)
        Me.ToggleGroupBox5.PerformLayout()
        Me.VerticalStackPanel3.ResumeLayout(False)
        Me.VerticalStackPanel3.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.ToggleGroupBox4.ResumeLayout(False)
        Me.ToggleGroupBox4.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ToggleGroupBox2.ResumeLayout(False)
        Me.ToggleGroupBox2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.VerticalStackPanel6.ResumeLayout(False)
        Me.VerticalStackPanel6.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        CType(Me.CustomDataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.VerticalStackPanel4.ResumeLayout(False)
        Me.VerticalStackPanel4.PerformLayout()
        Me.ToggleGroupBox9.ResumeLayout(False)
        Me.ToggleGroupBox9.PerformLayout()
        Me.VerticalStackPanel5.ResumeLayout(False)
        Me.VerticalStackPanel5.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.ToggleGroupBox8.ResumeLayout(False)
        Me.ToggleGroupBox8.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToggleGroupBox7.ResumeLayout(False)
        Me.ToggleGroupBox7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        CType(Me.CustomDataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToggleGroupBox6.ResumeLayout(False)
        Me.ToggleGroupBox6.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
