Namespace ParaMESH
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParameterOneForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParameterOneForm))
        Me.StandardSplitContainer1 = New ParaMESH.StandardSplitContainer()
        Me.Tab_Parameters = New System.Windows.Forms.TabControl()
        Me.Tab_ParaMESH = New System.Windows.Forms.TabPage()
        Me.VerticalStackPanel1 = New ParaMESH.VerticalStackPanel()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel16 = New ParaMESH.MarginedLabel()
        Me.EnhancedTextBox10 = New ParaMESH.EnhancedTextBox()
        Me.MarginedLabel17 = New ParaMESH.MarginedLabel()
        Me.EnhancedTextBox11 = New ParaMESH.EnhancedTextBox()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel14 = New ParaMESH.MarginedLabel()
        Me.EnhancedTextBox8 = New ParaMESH.EnhancedTextBox()
        Me.MarginedLabel15 = New ParaMESH.MarginedLabel()
        Me.EnhancedTextBox9 = New ParaMESH.EnhancedTextBox()
        Me.EnhancedCheckbox3 = New ParaMESH.EnhancedCheckbox()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel12 = New ParaMESH.MarginedLabel()
        Me.EnhancedComboBox3 = New ParaMESH.EnhancedComboBox()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel11 = New ParaMESH.MarginedLabel()
        Me.EnhancedTextBox6 = New ParaMESH.EnhancedTextBox()
        Me.ToggleGroupBox1 = New ParaMESH.ToggleGroupBox()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel9 = New ParaMESH.MarginedLabel()
        Me.EnhancedTextBox5 = New ParaMESH.EnhancedTextBox()
        Me.MarginedLabel10 = New ParaMESH.MarginedLabel()
        Me.EnhancedComboBox2 = New ParaMESH.EnhancedComboBox()
        Me.EnhancedCheckbox2 = New ParaMESH.EnhancedCheckbox()
        Me.EnhancedCheckbox1 = New ParaMESH.EnhancedCheckbox()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel7 = New ParaMESH.MarginedLabel()
        Me.EnhancedComboBox1 = New ParaMESH.EnhancedComboBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel6 = New ParaMESH.MarginedLabel()
        Me.EnhancedTextBox3 = New ParaMESH.EnhancedTextBox()
        Me.MarginedLabel8 = New ParaMESH.MarginedLabel()
        Me.EnhancedTextBox4 = New ParaMESH.EnhancedTextBox()
        Me.MarginedLabel13 = New ParaMESH.MarginedLabel()
        Me.EnhancedTextBox7 = New ParaMESH.EnhancedTextBox()
        Me.MarginedLabel5 = New ParaMESH.MarginedLabel()
        Me.MarginedLabel4 = New ParaMESH.MarginedLabel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel2 = New ParaMESH.MarginedLabel()
        Me.EnhancedTextBox1 = New ParaMESH.EnhancedTextBox()
        Me.MarginedLabel3 = New ParaMESH.MarginedLabel()
        Me.EnhancedTextBox2 = New ParaMESH.EnhancedTextBox()
        Me.MarginedLabel1 = New ParaMESH.MarginedLabel()
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout()
        Me.Tab_Parameters.SuspendLayout()
        Me.Tab_ParaMESH.SuspendLayout()
        Me.VerticalStackPanel1.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.ToggleGroupBox1.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StandardSplitContainer1
        '
        Me.StandardSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StandardSplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.StandardSplitContainer1.IsSplitterFixed = True
        Me.StandardSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.StandardSplitContainer1.Name = "StandardSplitContainer1"
        Me.StandardSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'StandardSplitContainer1.Panel1
        '
        Me.StandardSplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.StandardSplitContainer1.Panel1.Controls.Add(Me.Tab_Parameters)
        Me.StandardSplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.StandardSplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.StandardSplitContainer1.Panel2MinSize = 42
        Me.StandardSplitContainer1.Size = New System.Drawing.Size(394, 372)
        Me.StandardSplitContainer1.SplitterDistance = 329
        Me.StandardSplitContainer1.SplitterWidth = 1
        Me.StandardSplitContainer1.TabIndex = 4
        '
        'Tab_Parameters
        '
        Me.Tab_Parameters.Controls.Add(Me.Tab_ParaMESH)
        Me.Tab_Parameters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab_Parameters.Location = New System.Drawing.Point(5, 5)
        Me.Tab_Parameters.Name = "Tab_Parameters"
        Me.Tab_Parameters.SelectedIndex = 0
        Me.Tab_Parameters.Size = New System.Drawing.Size(384, 319)
        Me.Tab_Parameters.TabIndex = 3
        '
        'Tab_ParaMESH
        '
        Me.Tab_ParaMESH.Controls.Add(Me.VerticalStackPanel1)
        Me.Tab_ParaMESH.Location = New System.Drawing.Point(4, 22)
        Me.Tab_ParaMESH.Name = "Tab_ParaMESH"
        Me.Tab_ParaMESH.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_ParaMESH.Size = New System.Drawing.Size(376, 293)
        Me.Tab_ParaMESH.TabIndex = 0
        Me.Tab_ParaMESH.Text = "ParaMESH"
        Me.Tab_ParaMESH.UseVisualStyleBackColor = True
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoScroll = True
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel11)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel10)
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedCheckbox3)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel9)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel8)
        Me.VerticalStackPanel1.Controls.Add(Me.ToggleGroupBox1)
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedCheckbox2)
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedCheckbox1)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel6)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel2)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel5)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel4)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(3, 3)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(370, 287)
        Me.VerticalStackPanel1.TabIndex = 2
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel11.AutoSize = True
        Me.TableLayoutPanel11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel11.ColumnCount = 2
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.MarginedLabel16, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.EnhancedTextBox10, 1, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.MarginedLabel17, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.EnhancedTextBox11, 1, 1)
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(8, 407)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 2
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(337, 48)
        Me.TableLayoutPanel11.TabIndex = 10
        Me.TableLayoutPanel11.Visible = False
        '
        'MarginedLabel16
        '
        Me.MarginedLabel16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel16.AutoSize = True
        Me.MarginedLabel16.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel16.Name = "MarginedLabel16"
        Me.MarginedLabel16.Size = New System.Drawing.Size(63, 13)
        Me.MarginedLabel16.TabIndex = 0
        Me.MarginedLabel16.Text = "Field Name:"
        '
        'EnhancedTextBox10
        '
        Me.EnhancedTextBox10.AllowContextMenu = False
        Me.EnhancedTextBox10.AllowNothing = True
        Me.EnhancedTextBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox10.FieldType = ParaMESH.Definitions.FieldType.General
        Me.EnhancedTextBox10.Location = New System.Drawing.Point(102, 2)
        Me.EnhancedTextBox10.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox10.Name = "EnhancedTextBox10"
        Me.EnhancedTextBox10.Size = New System.Drawing.Size(233, 20)
        Me.EnhancedTextBox10.TabIndex = 1
        '
        'MarginedLabel17
        '
        Me.MarginedLabel17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel17.AutoSize = True
        Me.MarginedLabel17.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel17.Name = "MarginedLabel17"
        Me.MarginedLabel17.Size = New System.Drawing.Size(32, 13)
        Me.MarginedLabel17.TabIndex = 2
        Me.MarginedLabel17.Text = "Field:"
        '
        'EnhancedTextBox11
        '
        Me.EnhancedTextBox11.AllowContextMenu = False
        Me.EnhancedTextBox11.AllowNothing = True
        Me.EnhancedTextBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox11.FieldType = ParaMESH.Definitions.FieldType.General
        Me.EnhancedTextBox11.Location = New System.Drawing.Point(102, 26)
        Me.EnhancedTextBox11.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox11.Name = "EnhancedTextBox11"
        Me.EnhancedTextBox11.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox11.TabIndex = 3
        Me.EnhancedTextBox11.VariableType = ParaMESH.Definitions.VariableType.[Integer]
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.AutoSize = True
        Me.TableLayoutPanel10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.MarginedLabel14, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.EnhancedTextBox8, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.MarginedLabel15, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.EnhancedTextBox9, 1, 1)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(8, 354)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(337, 48)
        Me.TableLayoutPanel10.TabIndex = 9
        Me.TableLayoutPanel10.Visible = False
        '
        'MarginedLabel14
        '
        Me.MarginedLabel14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel14.AutoSize = True
        Me.MarginedLabel14.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel14.Name = "MarginedLabel14"
        Me.MarginedLabel14.Size = New System.Drawing.Size(72, 13)
        Me.MarginedLabel14.TabIndex = 0
        Me.MarginedLabel14.Text = "Bound Name:"
        '
        'EnhancedTextBox8
        '
        Me.EnhancedTextBox8.AllowContextMenu = False
        Me.EnhancedTextBox8.AllowNothing = True
        Me.EnhancedTextBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox8.FieldType = ParaMESH.Definitions.FieldType.General
        Me.EnhancedTextBox8.Location = New System.Drawing.Point(102, 2)
        Me.EnhancedTextBox8.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox8.Name = "EnhancedTextBox8"
        Me.EnhancedTextBox8.Size = New System.Drawing.Size(233, 20)
        Me.EnhancedTextBox8.TabIndex = 1
        '
        'MarginedLabel15
        '
        Me.MarginedLabel15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel15.AutoSize = True
        Me.MarginedLabel15.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel15.Name = "MarginedLabel15"
        Me.MarginedLabel15.Size = New System.Drawing.Size(41, 13)
        Me.MarginedLabel15.TabIndex = 2
        Me.MarginedLabel15.Text = "Bound:"
        '
        'EnhancedTextBox9
        '
        Me.EnhancedTextBox9.AllowContextMenu = False
        Me.EnhancedTextBox9.AllowNothing = True
        Me.EnhancedTextBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox9.FieldType = ParaMESH.Definitions.FieldType.General
        Me.EnhancedTextBox9.Location = New System.Drawing.Point(102, 26)
        Me.EnhancedTextBox9.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox9.Name = "EnhancedTextBox9"
        Me.EnhancedTextBox9.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox9.TabIndex = 3
        Me.EnhancedTextBox9.VariableType = ParaMESH.Definitions.VariableType.[Integer]
        '
        'EnhancedCheckbox3
        '
        Me.EnhancedCheckbox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox3.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox3.Checked = True
        Me.EnhancedCheckbox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnhancedCheckbox3.Description = "DynamicHelp is this box.  It shows parameter information when the user is modifyi" & _
            "ng the field."
        Me.EnhancedCheckbox3.DynamicHelp = True
        Me.EnhancedCheckbox3.Location = New System.Drawing.Point(10, 460)
        Me.EnhancedCheckbox3.Name = "EnhancedCheckbox3"
        Me.EnhancedCheckbox3.Size = New System.Drawing.Size(313, 32)
        Me.EnhancedCheckbox3.TabIndex = 11
        Me.EnhancedCheckbox3.Text = "Check this box to use DynamicHelp to display this field's information."
        Me.EnhancedCheckbox3.UseVisualStyleBackColor = True
        Me.EnhancedCheckbox3.Visible = False
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel9.AutoSize = True
        Me.TableLayoutPanel9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.MarginedLabel12, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.EnhancedComboBox3, 1, 0)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(8, 497)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(337, 30)
        Me.TableLayoutPanel9.TabIndex = 12
        Me.TableLayoutPanel9.Visible = False
        '
        'MarginedLabel12
        '
        Me.MarginedLabel12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel12.AutoSize = True
        Me.MarginedLabel12.Location = New System.Drawing.Point(2, 2)
        Me.MarginedLabel12.Name = "MarginedLabel12"
        Me.MarginedLabel12.Size = New System.Drawing.Size(96, 26)
        Me.MarginedLabel12.TabIndex = 0
        Me.MarginedLabel12.Text = "DynamicHelp Form Position:"
        '
        'EnhancedComboBox3
        '
        Me.EnhancedComboBox3.AllowContextMenu = False
        Me.EnhancedComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox3.BackupValue = "Automatic"
        Me.EnhancedComboBox3.DefaultValue = "Automatic"
        Me.EnhancedComboBox3.FormattingEnabled = True
        Me.EnhancedComboBox3.Items.AddRange(New Object() {"Automatic", "Bottom", "Left", "Right", "Top"})
        Me.EnhancedComboBox3.Location = New System.Drawing.Point(102, 4)
        Me.EnhancedComboBox3.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox3.Name = "EnhancedComboBox3"
        Me.EnhancedComboBox3.Range = "Automatic:Bottom:Left:Right:Top"
        Me.EnhancedComboBox3.RangeType = ParaMESH.Definitions.RangeType.Discontinuous
        Me.EnhancedComboBox3.Size = New System.Drawing.Size(233, 21)
        Me.EnhancedComboBox3.TabIndex = 1
        Me.EnhancedComboBox3.Text = "Automatic"
        Me.EnhancedComboBox3.Value = "Automatic"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel8.AutoSize = True
        Me.TableLayoutPanel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.MarginedLabel11, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.EnhancedTextBox6, 1, 0)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(8, 28)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(337, 24)
        Me.TableLayoutPanel8.TabIndex = 1
        '
        'MarginedLabel11
        '
        Me.MarginedLabel11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel11.AutoSize = True
        Me.MarginedLabel11.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel11.Name = "MarginedLabel11"
        Me.MarginedLabel11.Size = New System.Drawing.Size(21, 13)
        Me.MarginedLabel11.TabIndex = 0
        Me.MarginedLabel11.Text = "ID:"
        '
        'EnhancedTextBox6
        '
        Me.EnhancedTextBox6.AllowContextMenu = False
        Me.EnhancedTextBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox6.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox6.FieldType = ParaMESH.Definitions.FieldType.General
        Me.EnhancedTextBox6.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.EnhancedTextBox6.Location = New System.Drawing.Point(32, 2)
        Me.EnhancedTextBox6.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox6.Name = "EnhancedTextBox6"
        Me.EnhancedTextBox6.ReadOnly = True
        Me.EnhancedTextBox6.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox6.TabIndex = 1
        Me.EnhancedTextBox6.Verify = False
        '
        'ToggleGroupBox1
        '
        Me.ToggleGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox1.Controls.Add(Me.TableLayoutPanel7)
        Me.ToggleGroupBox1.Location = New System.Drawing.Point(10, 182)
        Me.ToggleGroupBox1.Name = "ToggleGroupBox1"
        Me.ToggleGroupBox1.Shrinkable = False
        Me.ToggleGroupBox1.Size = New System.Drawing.Size(333, 72)
        Me.ToggleGroupBox1.TabIndex = 6
        Me.ToggleGroupBox1.TabStop = False
        Me.ToggleGroupBox1.Text = "ParaCheck"
        Me.ToggleGroupBox1.Visible = False
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSize = True
        Me.TableLayoutPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.MarginedLabel9, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.EnhancedTextBox5, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.MarginedLabel10, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.EnhancedComboBox2, 1, 1)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(5, 18)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(323, 49)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'MarginedLabel9
        '
        Me.MarginedLabel9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel9.AutoSize = True
        Me.MarginedLabel9.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel9.Name = "MarginedLabel9"
        Me.MarginedLabel9.Size = New System.Drawing.Size(42, 13)
        Me.MarginedLabel9.TabIndex = 0
        Me.MarginedLabel9.Text = "Range:"
        '
        'EnhancedTextBox5
        '
        Me.EnhancedTextBox5.AllowContextMenu = False
        Me.EnhancedTextBox5.AllowNothing = True
        Me.EnhancedTextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox5.FieldType = ParaMESH.Definitions.FieldType.General
        Me.EnhancedTextBox5.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedTextBox5.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox5.Name = "EnhancedTextBox5"
        Me.EnhancedTextBox5.Size = New System.Drawing.Size(239, 20)
        Me.EnhancedTextBox5.TabIndex = 1
        '
        'MarginedLabel10
        '
        Me.MarginedLabel10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel10.AutoSize = True
        Me.MarginedLabel10.Location = New System.Drawing.Point(2, 30)
        Me.MarginedLabel10.Name = "MarginedLabel10"
        Me.MarginedLabel10.Size = New System.Drawing.Size(69, 13)
        Me.MarginedLabel10.TabIndex = 2
        Me.MarginedLabel10.Text = "Range Type:"
        '
        'EnhancedComboBox2
        '
        Me.EnhancedComboBox2.AllowContextMenu = False
        Me.EnhancedComboBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox2.BackupValue = "No Range Set"
        Me.EnhancedComboBox2.DefaultValue = "No Range Set"
        Me.EnhancedComboBox2.FormattingEnabled = True
        Me.EnhancedComboBox2.Items.AddRange(New Object() {"Continuous", "Discontinuous", "Greater Than Or Equal To", "Less Than Or Equal To", "No Range Set"})
        Me.EnhancedComboBox2.Location = New System.Drawing.Point(82, 26)
        Me.EnhancedComboBox2.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox2.Name = "EnhancedComboBox2"
        Me.EnhancedComboBox2.Range = "Continuous:Discontinuous:Greater Than Or Equal To:Less Than Or Equal To:No Range S" & _
            "et"
        Me.EnhancedComboBox2.RangeType = ParaMESH.Definitions.RangeType.Discontinuous
        Me.EnhancedComboBox2.Size = New System.Drawing.Size(239, 21)
        Me.EnhancedComboBox2.TabIndex = 3
        Me.EnhancedComboBox2.Text = "No Range Set"
        Me.EnhancedComboBox2.Value = "No Range Set"
        '
        'EnhancedCheckbox2
        '
        Me.EnhancedCheckbox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox2.Description = "ParaCheck checks if numbers are numbers and will use the following range definiti" & _
            "on, if it's set, to verify the field's value."
        Me.EnhancedCheckbox2.DynamicHelp = True
        Me.EnhancedCheckbox2.Location = New System.Drawing.Point(10, 158)
        Me.EnhancedCheckbox2.Name = "EnhancedCheckbox2"
        Me.EnhancedCheckbox2.Size = New System.Drawing.Size(333, 19)
        Me.EnhancedCheckbox2.TabIndex = 5
        Me.EnhancedCheckbox2.Text = "Check this box to use ParaCheck to verify this field's values."
        Me.EnhancedCheckbox2.UseVisualStyleBackColor = True
        '
        'EnhancedCheckbox1
        '
        Me.EnhancedCheckbox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox1.AutoSize = True
        Me.EnhancedCheckbox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox1.Location = New System.Drawing.Point(199, 532)
        Me.EnhancedCheckbox1.Name = "EnhancedCheckbox1"
        Me.EnhancedCheckbox1.Size = New System.Drawing.Size(144, 17)
        Me.EnhancedCheckbox1.TabIndex = 13
        Me.EnhancedCheckbox1.Text = "Show Advanced Options"
        Me.EnhancedCheckbox1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.MarginedLabel7, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.EnhancedComboBox1, 1, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(8, 128)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(337, 25)
        Me.TableLayoutPanel6.TabIndex = 4
        '
        'MarginedLabel7
        '
        Me.MarginedLabel7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel7.AutoSize = True
        Me.MarginedLabel7.Location = New System.Drawing.Point(2, 6)
        Me.MarginedLabel7.Name = "MarginedLabel7"
        Me.MarginedLabel7.Size = New System.Drawing.Size(75, 13)
        Me.MarginedLabel7.TabIndex = 2
        Me.MarginedLabel7.Text = "Variable Type:"
        '
        'EnhancedComboBox1
        '
        Me.EnhancedComboBox1.AllowContextMenu = False
        Me.EnhancedComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox1.BackupValue = "String:String (i.e., <default>)"
        Me.EnhancedComboBox1.DefaultValue = "String"
        Me.EnhancedComboBox1.FormattingEnabled = True
        Me.EnhancedComboBox1.Items.AddRange(New Object() {"Integer", "Real", "String"})
        Me.EnhancedComboBox1.Location = New System.Drawing.Point(102, 2)
        Me.EnhancedComboBox1.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox1.Name = "EnhancedComboBox1"
        Me.EnhancedComboBox1.Range = "Integer:Real:String"
        Me.EnhancedComboBox1.RangeType = ParaMESH.Definitions.RangeType.Discontinuous
        Me.EnhancedComboBox1.Size = New System.Drawing.Size(233, 21)
        Me.EnhancedComboBox1.TabIndex = 3
        Me.EnhancedComboBox1.Text = "String (i.e., <default>)"
        Me.EnhancedComboBox1.Value = "String (i.e., <default>)"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel6, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedTextBox3, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel8, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedTextBox4, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel13, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedTextBox7, 1, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 277)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(337, 72)
        Me.TableLayoutPanel2.TabIndex = 8
        Me.TableLayoutPanel2.Visible = False
        '
        'MarginedLabel6
        '
        Me.MarginedLabel6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel6.AutoSize = True
        Me.MarginedLabel6.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel6.Name = "MarginedLabel6"
        Me.MarginedLabel6.Size = New System.Drawing.Size(74, 13)
        Me.MarginedLabel6.TabIndex = 0
        Me.MarginedLabel6.Text = "Default Value:"
        '
        'EnhancedTextBox3
        '
        Me.EnhancedTextBox3.AllowContextMenu = False
        Me.EnhancedTextBox3.AllowNothing = True
        Me.EnhancedTextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox3.FieldType = ParaMESH.Definitions.FieldType.General
        Me.EnhancedTextBox3.Location = New System.Drawing.Point(102, 2)
        Me.EnhancedTextBox3.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox3.Name = "EnhancedTextBox3"
        Me.EnhancedTextBox3.Size = New System.Drawing.Size(233, 20)
        Me.EnhancedTextBox3.TabIndex = 1
        '
        'MarginedLabel8
        '
        Me.MarginedLabel8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel8.AutoSize = True
        Me.MarginedLabel8.Location = New System.Drawing.Point(2, 53)
        Me.MarginedLabel8.Name = "MarginedLabel8"
        Me.MarginedLabel8.Size = New System.Drawing.Size(34, 13)
        Me.MarginedLabel8.TabIndex = 4
        Me.MarginedLabel8.Text = "Units:"
        '
        'EnhancedTextBox4
        '
        Me.EnhancedTextBox4.AllowContextMenu = False
        Me.EnhancedTextBox4.AllowNothing = True
        Me.EnhancedTextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox4.FieldType = ParaMESH.Definitions.FieldType.General
        Me.EnhancedTextBox4.Location = New System.Drawing.Point(102, 50)
        Me.EnhancedTextBox4.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox4.Name = "EnhancedTextBox4"
        Me.EnhancedTextBox4.Size = New System.Drawing.Size(233, 20)
        Me.EnhancedTextBox4.TabIndex = 5
        '
        'MarginedLabel13
        '
        Me.MarginedLabel13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel13.AutoSize = True
        Me.MarginedLabel13.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel13.Name = "MarginedLabel13"
        Me.MarginedLabel13.Size = New System.Drawing.Size(69, 13)
        Me.MarginedLabel13.TabIndex = 2
        Me.MarginedLabel13.Text = "Max. Length:"
        '
        'EnhancedTextBox7
        '
        Me.EnhancedTextBox7.AllowContextMenu = False
        Me.EnhancedTextBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox7.FieldType = ParaMESH.Definitions.FieldType.General
        Me.EnhancedTextBox7.Location = New System.Drawing.Point(102, 26)
        Me.EnhancedTextBox7.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox7.Name = "EnhancedTextBox7"
        Me.EnhancedTextBox7.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox7.TabIndex = 3
        Me.EnhancedTextBox7.VariableType = ParaMESH.Definitions.VariableType.[Integer]
        '
        'MarginedLabel5
        '
        Me.MarginedLabel5.AutoSize = True
        Me.MarginedLabel5.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel5.Header = True
        Me.MarginedLabel5.Location = New System.Drawing.Point(7, 259)
        Me.MarginedLabel5.Margin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.MarginedLabel5.Name = "MarginedLabel5"
        Me.MarginedLabel5.Size = New System.Drawing.Size(95, 13)
        Me.MarginedLabel5.TabIndex = 7
        Me.MarginedLabel5.Text = "Advanced Options"
        Me.MarginedLabel5.Visible = False
        '
        'MarginedLabel4
        '
        Me.MarginedLabel4.AutoSize = True
        Me.MarginedLabel4.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel4.Header = True
        Me.MarginedLabel4.Location = New System.Drawing.Point(7, 57)
        Me.MarginedLabel4.Margin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.MarginedLabel4.Name = "MarginedLabel4"
        Me.MarginedLabel4.Size = New System.Drawing.Size(99, 13)
        Me.MarginedLabel4.TabIndex = 2
        Me.MarginedLabel4.Text = "General Information"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox2, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 75)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(337, 48)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel2.AutoSize = True
        Me.MarginedLabel2.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(75, 13)
        Me.MarginedLabel2.TabIndex = 0
        Me.MarginedLabel2.Text = "Display Name:"
        '
        'EnhancedTextBox1
        '
        Me.EnhancedTextBox1.AllowContextMenu = False
        Me.EnhancedTextBox1.AllowNothing = True
        Me.EnhancedTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox1.FieldType = ParaMESH.Definitions.FieldType.General
        Me.EnhancedTextBox1.Location = New System.Drawing.Point(102, 2)
        Me.EnhancedTextBox1.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.Name = "EnhancedTextBox1"
        Me.EnhancedTextBox1.Size = New System.Drawing.Size(233, 20)
        Me.EnhancedTextBox1.TabIndex = 1
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel3.AutoSize = True
        Me.MarginedLabel3.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel3.Name = "MarginedLabel3"
        Me.MarginedLabel3.Size = New System.Drawing.Size(63, 13)
        Me.MarginedLabel3.TabIndex = 2
        Me.MarginedLabel3.Text = "Description:"
        '
        'EnhancedTextBox2
        '
        Me.EnhancedTextBox2.AllowContextMenu = False
        Me.EnhancedTextBox2.AllowNothing = True
        Me.EnhancedTextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox2.FieldType = ParaMESH.Definitions.FieldType.General
        Me.EnhancedTextBox2.Location = New System.Drawing.Point(102, 26)
        Me.EnhancedTextBox2.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox2.Name = "EnhancedTextBox2"
        Me.EnhancedTextBox2.Size = New System.Drawing.Size(233, 20)
        Me.EnhancedTextBox2.TabIndex = 3
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.AutoSize = True
        Me.MarginedLabel1.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(224, 13)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = "Use these settings to configure the parameter."
        '
        'ParameterOneForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 372)
        Me.Controls.Add(Me.StandardSplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(400, 400)
        Me.Name = "ParameterOneForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parameter Settings..."
        Me.StandardSplitContainer1.Panel1.ResumeLayout(False)
        Me.StandardSplitContainer1.ResumeLayout(False)
        Me.Tab_Parameters.ResumeLayout(False)
        Me.Tab_ParaMESH.ResumeLayout(False)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.VerticalStackPanel1.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.ToggleGroupBox1.ResumeLayout(False)
        Me.ToggleGroupBox1.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StandardSplitContainer1 As ParaMESH.StandardSplitContainer
    Friend WithEvents Tab_Parameters As System.Windows.Forms.TabControl
    Friend WithEvents Tab_ParaMESH As System.Windows.Forms.TabPage
    Friend WithEvents VerticalStackPanel1 As ParaMESH.VerticalStackPanel
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel16 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox10 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel17 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox11 As ParaMESH.EnhancedTextBox
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel14 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox8 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel15 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox9 As ParaMESH.EnhancedTextBox
    Friend WithEvents EnhancedCheckbox3 As ParaMESH.EnhancedCheckbox
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel12 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedComboBox3 As ParaMESH.EnhancedComboBox
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel11 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox6 As ParaMESH.EnhancedTextBox
    Friend WithEvents ToggleGroupBox1 As ParaMESH.ToggleGroupBox
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel9 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox5 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel10 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedComboBox2 As ParaMESH.EnhancedComboBox
    Friend WithEvents EnhancedCheckbox2 As ParaMESH.EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox1 As ParaMESH.EnhancedCheckbox
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel7 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedComboBox1 As ParaMESH.EnhancedComboBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel6 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox3 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel8 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox4 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel13 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox7 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel5 As ParaMESH.MarginedLabel
    Friend WithEvents MarginedLabel4 As ParaMESH.MarginedLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel2 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox1 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel3 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox2 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel1 As ParaMESH.MarginedLabel
End Class
End Namespace
