Namespace Marvel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreferenceForm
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreferenceForm))
        Me.StandardSplitContainer1 = New Marvel.StandardSplitContainer()
        Me.VerticalStackPanel1 = New Marvel.VerticalStackPanel()
        Me.VerticalStackPanel2 = New Marvel.VerticalStackPanel()
        Me.VerticalStackPanel3 = New Marvel.VerticalStackPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel3 = New Marvel.MarginedLabel()
        Me.EnhancedComboBox1 = New Marvel.EnhancedComboBox()
        Me.MarginedLabel9 = New Marvel.MarginedLabel()
        Me.EnhancedCheckbox3 = New Marvel.EnhancedCheckBox()
        Me.EnhancedCheckbox2 = New Marvel.EnhancedCheckBox()
        Me.EnhancedCheckbox1 = New Marvel.EnhancedCheckBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel6 = New Marvel.MarginedLabel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.MarginedLabel2 = New Marvel.MarginedLabel()
        Me.MarginedLabel10 = New Marvel.MarginedLabel()
        Me.CustomDataGridView1 = New Marvel.CustomDataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel8 = New Marvel.MarginedLabel()
        Me.EnhancedCheckbox5 = New Marvel.EnhancedCheckBox()
        Me.EnhancedCheckbox6 = New Marvel.EnhancedCheckBox()
        Me.MarginedLabel7 = New Marvel.MarginedLabel()
        Me.EnhancedCheckbox4 = New Marvel.EnhancedCheckBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel5 = New Marvel.MarginedLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MarginedLabel4 = New Marvel.MarginedLabel()
        Me.MarginedLabel1 = New Marvel.MarginedLabel()
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout()
        Me.VerticalStackPanel1.SuspendLayout()
        Me.VerticalStackPanel2.SuspendLayout()
        Me.VerticalStackPanel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.CustomDataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'StandardSplitContainer1
        '
        Me.StandardSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StandardSplitContainer1.FormSize = True
        Me.StandardSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.StandardSplitContainer1.MinimumSize = New System.Drawing.Size(0, 42)
        Me.StandardSplitContainer1.Name = "StandardSplitContainer1"
        '
        'StandardSplitContainer1.Panel1
        '
        Me.StandardSplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.StandardSplitContainer1.Panel1.Controls.Add(Me.VerticalStackPanel1)
        Me.StandardSplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(5)
        '
        'StandardSplitContainer1.Panel2
        '
        Me.StandardSplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.StandardSplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.StandardSplitContainer1.Panel2MinSize = 42
        Me.StandardSplitContainer1.Size = New System.Drawing.Size(584, 362)
        Me.StandardSplitContainer1.SplitterDistance = 319
        Me.StandardSplitContainer1.TabIndex = 0
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoScroll = True
        Me.VerticalStackPanel1.Controls.Add(Me.VerticalStackPanel2)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel10)
        Me.VerticalStackPanel1.Controls.Add(Me.CustomDataGridView1)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel6)
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedCheckbox6)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel7)
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedCheckbox4)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel2)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel4)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(5, 5)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(574, 309)
        Me.VerticalStackPanel1.TabIndex = 0
        '
        'VerticalStackPanel2
        '
        Me.VerticalStackPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VerticalStackPanel2.AutoSize = True
        Me.VerticalStackPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel2.Controls.Add(Me.VerticalStackPanel3)
        Me.VerticalStackPanel2.Controls.Add(Me.MarginedLabel9)
        Me.VerticalStackPanel2.Controls.Add(Me.EnhancedCheckbox3)
        Me.VerticalStackPanel2.Controls.Add(Me.EnhancedCheckbox2)
        Me.VerticalStackPanel2.Controls.Add(Me.EnhancedCheckbox1)
        Me.VerticalStackPanel2.Controls.Add(Me.TableLayoutPanel3)
        Me.VerticalStackPanel2.Controls.Add(Me.MarginedLabel2)
        Me.VerticalStackPanel2.Location = New System.Drawing.Point(5, 239)
        Me.VerticalStackPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel2.Name = "VerticalStackPanel2"
        Me.VerticalStackPanel2.Padding = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel2.Size = New System.Drawing.Size(537, 176)
        Me.VerticalStackPanel2.TabIndex = 8
        Me.VerticalStackPanel2.Visible = False
        '
        'VerticalStackPanel3
        '
        Me.VerticalStackPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VerticalStackPanel3.AutoSize = True
        Me.VerticalStackPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel3.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel3.Location = New System.Drawing.Point(0, 69)
        Me.VerticalStackPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel3.Name = "VerticalStackPanel3"
        Me.VerticalStackPanel3.Padding = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel3.Size = New System.Drawing.Size(537, 31)
        Me.VerticalStackPanel3.TabIndex = 3
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedComboBox1, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(20, 3)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(20, 3, 3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(514, 25)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel3.AutoSize = True
        Me.MarginedLabel3.Location = New System.Drawing.Point(2, 6)
        Me.MarginedLabel3.Name = "MarginedLabel3"
        Me.MarginedLabel3.Size = New System.Drawing.Size(116, 13)
        Me.MarginedLabel3.TabIndex = 0
        Me.MarginedLabel3.Text = "Optimization Extension:"
        '
        'EnhancedComboBox1
        '
        Me.EnhancedComboBox1.AllowContextMenu = False
        Me.EnhancedComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.EnhancedComboBox1.Bound = ""
        Me.EnhancedComboBox1.BoundName = ""
        Me.EnhancedComboBox1.DynamicHelp = False
        Me.EnhancedComboBox1.FormattingEnabled = True
        Me.EnhancedComboBox1.ID = "&_618133499"
        Me.EnhancedComboBox1.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedComboBox1.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox1.Name = "EnhancedComboBox1"
        Me.EnhancedComboBox1.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox1.TabIndex = 1
        Me.EnhancedComboBox1.VariableType = [Enum].Type.String
        Me.EnhancedComboBox1.Verify = False
        '
        'MarginedLabel9
        '
        Me.MarginedLabel9.AutoSize = True
        Me.MarginedLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarginedLabel9.Location = New System.Drawing.Point(20, 102)
        Me.MarginedLabel9.Name = "MarginedLabel9"
        Me.MarginedLabel9.PrivateForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MarginedLabel9.PrivateMargin = New System.Windows.Forms.Padding(20, 2, 2, 2)
        Me.MarginedLabel9.Size = New System.Drawing.Size(372, 13)
        Me.MarginedLabel9.TabIndex = 4
        Me.MarginedLabel9.Text = "You must install an optimization extension to enable this feature."
        Me.MarginedLabel9.Visible = False
        '
        'EnhancedCheckbox3
        '
        Me.EnhancedCheckbox3.AutoSize = True
        Me.EnhancedCheckbox3.Checked = True
        Me.EnhancedCheckbox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnhancedCheckbox3.ID = "&_969505390"
        Me.EnhancedCheckbox3.Location = New System.Drawing.Point(5, 25)
        Me.EnhancedCheckbox3.Name = "EnhancedCheckbox3"
        Me.EnhancedCheckbox3.Size = New System.Drawing.Size(256, 17)
        Me.EnhancedCheckbox3.TabIndex = 1
        Me.EnhancedCheckbox3.Text = "Allow popups to show information about controls."
        Me.EnhancedCheckbox3.UseVisualStyleBackColor = True
        '
        'EnhancedCheckbox2
        '
        Me.EnhancedCheckbox2.AutoSize = True
        Me.EnhancedCheckbox2.Checked = True
        Me.EnhancedCheckbox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnhancedCheckbox2.ID = "&_1037289536"
        Me.EnhancedCheckbox2.Location = New System.Drawing.Point(5, 47)
        Me.EnhancedCheckbox2.Name = "EnhancedCheckbox2"
        Me.EnhancedCheckbox2.Size = New System.Drawing.Size(250, 17)
        Me.EnhancedCheckbox2.TabIndex = 2
        Me.EnhancedCheckbox2.Text = "Allow optimization using the following extension:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.EnhancedCheckbox2.UseVisualStyleBackColor = True
        '
        'EnhancedCheckbox1
        '
        Me.EnhancedCheckbox1.AutoSize = True
        Me.EnhancedCheckbox1.Checked = True
        Me.EnhancedCheckbox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnhancedCheckbox1.ID = "&_2095423644"
        Me.EnhancedCheckbox1.Location = New System.Drawing.Point(5, 120)
        Me.EnhancedCheckbox1.Name = "EnhancedCheckbox1"
        Me.EnhancedCheckbox1.Size = New System.Drawing.Size(89, 17)
        Me.EnhancedCheckbox1.TabIndex = 5
        Me.EnhancedCheckbox1.Text = "Verify values."
        Me.EnhancedCheckbox1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.Controls.Add(Me.MarginedLabel6, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Button2, 1, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(20, 142)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(20, 3, 3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(514, 31)
        Me.TableLayoutPanel3.TabIndex = 6
        '
        'MarginedLabel6
        '
        Me.MarginedLabel6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel6.AutoSize = True
        Me.MarginedLabel6.Location = New System.Drawing.Point(2, 2)
        Me.MarginedLabel6.Name = "MarginedLabel6"
        Me.MarginedLabel6.Size = New System.Drawing.Size(349, 26)
        Me.MarginedLabel6.TabIndex = 0
        Me.MarginedLabel6.Text = "Reset all errors that have been ignored and reset all warning messages.  Existing" & _
            " values will not be changed."
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(391, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 25)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Reset All"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.AutoSize = True
        Me.MarginedLabel2.Header = True
        Me.MarginedLabel2.Location = New System.Drawing.Point(8, 4)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.PrivateForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel2.Size = New System.Drawing.Size(95, 13)
        Me.MarginedLabel2.TabIndex = 0
        Me.MarginedLabel2.Text = "Advanced Options"
        '
        'MarginedLabel10
        '
        Me.MarginedLabel10.AutoSize = True
        Me.MarginedLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarginedLabel10.Location = New System.Drawing.Point(7, 224)
        Me.MarginedLabel10.Name = "MarginedLabel10"
        Me.MarginedLabel10.PrivateForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MarginedLabel10.Size = New System.Drawing.Size(200, 13)
        Me.MarginedLabel10.TabIndex = 7
        Me.MarginedLabel10.Text = "No preferences have been saved."
        '
        'CustomDataGridView1
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        Me.CustomDataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.CustomDataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CustomDataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.CustomDataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.CustomDataGridView1.Location = New System.Drawing.Point(8, 170)
        Me.CustomDataGridView1.MultiSelect = False
        Me.CustomDataGridView1.Name = "CustomDataGridView1"
        Me.CustomDataGridView1.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.CustomDataGridView1.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(2)
        Me.CustomDataGridView1.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CustomDataGridView1.Size = New System.Drawing.Size(531, 51)
        Me.CustomDataGridView1.TabIndex = 6
        Me.CustomDataGridView1.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Saved"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column2.HeaderText = "Message"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "Preference"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "ID"
        Me.Column4.Name = "Column4"
        Me.Column4.Visible = False
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.Controls.Add(Me.MarginedLabel8, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.EnhancedCheckbox5, 1, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(8, 140)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(531, 27)
        Me.TableLayoutPanel6.TabIndex = 5
        '
        'MarginedLabel8
        '
        Me.MarginedLabel8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel8.AutoSize = True
        Me.MarginedLabel8.Location = New System.Drawing.Point(2, 7)
        Me.MarginedLabel8.Name = "MarginedLabel8"
        Me.MarginedLabel8.Size = New System.Drawing.Size(283, 13)
        Me.MarginedLabel8.TabIndex = 0
        Me.MarginedLabel8.Text = "Reset preferences by unchecking them from the list below."
        '
        'EnhancedCheckbox5
        '
        Me.EnhancedCheckbox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox5.AutoSize = True
        Me.EnhancedCheckbox5.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox5.Checked = True
        Me.EnhancedCheckbox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnhancedCheckbox5.Enabled = False
        Me.EnhancedCheckbox5.ID = "&_318465070"
        Me.EnhancedCheckbox5.Location = New System.Drawing.Point(455, 5)
        Me.EnhancedCheckbox5.Name = "EnhancedCheckbox5"
        Me.EnhancedCheckbox5.Size = New System.Drawing.Size(71, 17)
        Me.EnhancedCheckbox5.TabIndex = 1
        Me.EnhancedCheckbox5.Text = "Check All"
        Me.EnhancedCheckbox5.UseVisualStyleBackColor = True
        '
        'EnhancedCheckbox6
        '
        Me.EnhancedCheckbox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox6.AutoSize = True
        Me.EnhancedCheckbox6.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox6.ID = "&_1508149035"
        Me.EnhancedCheckbox6.Location = New System.Drawing.Point(428, 420)
        Me.EnhancedCheckbox6.Name = "EnhancedCheckbox6"
        Me.EnhancedCheckbox6.Size = New System.Drawing.Size(119, 17)
        Me.EnhancedCheckbox6.TabIndex = 9
        Me.EnhancedCheckbox6.Text = "Show More Options"
        Me.EnhancedCheckbox6.UseVisualStyleBackColor = True
        '
        'MarginedLabel7
        '
        Me.MarginedLabel7.AutoSize = True
        Me.MarginedLabel7.Header = True
        Me.MarginedLabel7.Location = New System.Drawing.Point(13, 119)
        Me.MarginedLabel7.Name = "MarginedLabel7"
        Me.MarginedLabel7.PrivateForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel7.Size = New System.Drawing.Size(64, 13)
        Me.MarginedLabel7.TabIndex = 4
        Me.MarginedLabel7.Text = "Preferences"
        '
        'EnhancedCheckbox4
        '
        Me.EnhancedCheckbox4.AutoSize = True
        Me.EnhancedCheckbox4.Checked = True
        Me.EnhancedCheckbox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnhancedCheckbox4.Description = "Information is not collected and the updates are anonymous.  A connection to the" & _
            " internet is required."
        Me.EnhancedCheckbox4.ID = "&_1156777144"
        Me.EnhancedCheckbox4.Location = New System.Drawing.Point(10, 97)
        Me.EnhancedCheckbox4.Name = "EnhancedCheckbox4"
        Me.EnhancedCheckbox4.Size = New System.Drawing.Size(266, 17)
        Me.EnhancedCheckbox4.TabIndex = 3
        Me.EnhancedCheckbox4.Text = "Allow ParaMESH to periodically check for updates."
        Me.EnhancedCheckbox4.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel5, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Button1, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 61)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(531, 31)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'MarginedLabel5
        '
        Me.MarginedLabel5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel5.AutoSize = True
        Me.MarginedLabel5.Location = New System.Drawing.Point(2, 9)
        Me.MarginedLabel5.Name = "MarginedLabel5"
        Me.MarginedLabel5.Size = New System.Drawing.Size(325, 13)
        Me.MarginedLabel5.TabIndex = 0
        Me.MarginedLabel5.Text = "Clear your directory history.  Existing session files will not be deleted."
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(408, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 25)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Reset History"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'MarginedLabel4
        '
        Me.MarginedLabel4.AutoSize = True
        Me.MarginedLabel4.Header = True
        Me.MarginedLabel4.Location = New System.Drawing.Point(13, 40)
        Me.MarginedLabel4.Name = "MarginedLabel4"
        Me.MarginedLabel4.PrivateForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel4.Size = New System.Drawing.Size(110, 13)
        Me.MarginedLabel4.TabIndex = 1
        Me.MarginedLabel4.Text = "Configuration Settings"
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel1.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(533, 26)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = "Use these settings to manage your preferences and configure ParaMESH.  These sett" & _
            "ings will be saved and take effect every time ParaMESH is run."
        '
        'PreferenceForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 362)
        Me.Controls.Add(Me.StandardSplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(600, 400)
        Me.MinimumSize = New System.Drawing.Size(600, 300)
        Me.Name = "PreferenceForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Preferences..."
        Me.StandardSplitContainer1.Panel1.ResumeLayout(False)
        Me.StandardSplitContainer1.ResumeLayout(False)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.VerticalStackPanel1.PerformLayout()
        Me.VerticalStackPanel2.ResumeLayout(False)
        Me.VerticalStackPanel2.PerformLayout()
        Me.VerticalStackPanel3.ResumeLayout(False)
        Me.VerticalStackPanel3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.CustomDataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StandardSplitContainer1 As Marvel.StandardSplitContainer
    Friend WithEvents VerticalStackPanel1 As Marvel.VerticalStackPanel
    Friend WithEvents MarginedLabel1 As Marvel.MarginedLabel
    Friend WithEvents EnhancedCheckbox1 As Marvel.EnhancedCheckBox
    Friend WithEvents MarginedLabel2 As Marvel.MarginedLabel
    Friend WithEvents EnhancedCheckbox2 As Marvel.EnhancedCheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel3 As Marvel.MarginedLabel
    Friend WithEvents EnhancedComboBox1 As Marvel.EnhancedComboBox
    Friend WithEvents EnhancedCheckbox3 As Marvel.EnhancedCheckBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel4 As Marvel.MarginedLabel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel5 As Marvel.MarginedLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MarginedLabel6 As Marvel.MarginedLabel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents EnhancedCheckbox4 As Marvel.EnhancedCheckBox
    Friend WithEvents MarginedLabel7 As Marvel.MarginedLabel
    Friend WithEvents EnhancedCheckbox5 As Marvel.EnhancedCheckBox
    Friend WithEvents MarginedLabel8 As Marvel.MarginedLabel
    Friend WithEvents EnhancedCheckbox6 As Marvel.EnhancedCheckBox
    Friend WithEvents MarginedLabel9 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel10 As Marvel.MarginedLabel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CustomDataGridView1 As Marvel.CustomDataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VerticalStackPanel2 As Marvel.VerticalStackPanel
    Friend WithEvents VerticalStackPanel3 As Marvel.VerticalStackPanel
End Class
End Namespace
