Namespace Marvel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParameterForm
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParameterForm))
        Me.StandardSplitContainer1 = New Marvel.StandardSplitContainer()
        Me.VerticalStackPanel1 = New Marvel.VerticalStackPanel()
        Me.VerticalStackPanel3 = New Marvel.VerticalStackPanel()
        Me.MarginedLabel11 = New Marvel.MarginedLabel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel8 = New Marvel.MarginedLabel()
        Me.EnhancedComboBox2 = New Marvel.EnhancedComboBox()
        Me.MarginedLabel9 = New Marvel.MarginedLabel()
        Me.EnhancedComboBox3 = New Marvel.EnhancedComboBox()
        Me.ToggleGroupBox1 = New Marvel.ToggleGroupBox()
        Me.VerticalStackPanel2 = New Marvel.VerticalStackPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel5 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox3 = New Marvel.EnhancedTextBox()
        Me.EnhancedTextBox4 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel6 = New Marvel.MarginedLabel()
        Me.MarginedLabel10 = New Marvel.MarginedLabel()
        Me.EnhancedCheckbox2 = New Marvel.EnhancedCheckBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel7 = New Marvel.MarginedLabel()
        Me.EnhancedComboBox1 = New Marvel.EnhancedComboBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel4 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox2 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel3 = New Marvel.MarginedLabel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel2 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox1 = New Marvel.EnhancedTextBox()
        Me.EnhancedCheckbox1 = New Marvel.EnhancedCheckBox()
        Me.MarginedLabel1 = New Marvel.MarginedLabel()
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout()
        Me.VerticalStackPanel1.SuspendLayout()
        Me.VerticalStackPanel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ToggleGroupBox1.SuspendLayout()
        Me.VerticalStackPanel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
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
        Me.StandardSplitContainer1.Size = New System.Drawing.Size(484, 262)
        Me.StandardSplitContainer1.SplitterDistance = 219
        Me.StandardSplitContainer1.TabIndex = 0
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoScroll = True
        Me.VerticalStackPanel1.AutoSize = True
        Me.VerticalStackPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel1.Controls.Add(Me.VerticalStackPanel3)
        Me.VerticalStackPanel1.Controls.Add(Me.ToggleGroupBox1)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel10)
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedCheckbox2)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel5)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel4)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel3)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel3)
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedCheckbox1)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(5, 5)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(474, 209)
        Me.VerticalStackPanel1.TabIndex = 4
        '
        'VerticalStackPanel3
        '
        Me.VerticalStackPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VerticalStackPanel3.AutoSize = True
        Me.VerticalStackPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel3.Controls.Add(Me.MarginedLabel11)
        Me.VerticalStackPanel3.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel3.Location = New System.Drawing.Point(5, 260)
        Me.VerticalStackPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel3.Name = "VerticalStackPanel3"
        Me.VerticalStackPanel3.Padding = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel3.Size = New System.Drawing.Size(437, 74)
        Me.VerticalStackPanel3.TabIndex = 8
        Me.VerticalStackPanel3.Visible = False
        '
        'MarginedLabel11
        '
        Me.MarginedLabel11.AutoSize = True
        Me.MarginedLabel11.Header = True
        Me.MarginedLabel11.HeaderMargin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.MarginedLabel11.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel11.Name = "MarginedLabel11"
        Me.MarginedLabel11.PrivateForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel11.Size = New System.Drawing.Size(108, 13)
        Me.MarginedLabel11.TabIndex = 0
        Me.MarginedLabel11.Text = "Additional Transforms"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel8, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedComboBox2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel9, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedComboBox3, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 21)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(431, 50)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'MarginedLabel8
        '
        Me.MarginedLabel8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel8.AutoSize = True
        Me.MarginedLabel8.Location = New System.Drawing.Point(2, 6)
        Me.MarginedLabel8.Name = "MarginedLabel8"
        Me.MarginedLabel8.Size = New System.Drawing.Size(34, 13)
        Me.MarginedLabel8.TabIndex = 0
        Me.MarginedLabel8.Text = "Input:"
        '
        'EnhancedComboBox2
        '
        Me.EnhancedComboBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox2.Bound = ""
        Me.EnhancedComboBox2.BoundName = ""
        Me.EnhancedComboBox2.DefaultValue = "No Transformation (None)"
        Me.EnhancedComboBox2.Description = resources.GetString("EnhancedComboBox2.Description")
        Me.EnhancedComboBox2.FormattingEnabled = True
        Me.EnhancedComboBox2.ID = "&_1372930008"
        Me.EnhancedComboBox2.Items.AddRange(New Object() {"No Transformation (None)", "Natural Logarithmic Transform (Ln)", "Log Base 10 Transform (Log10)"})
        Me.EnhancedComboBox2.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedComboBox2.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox2.Name = "EnhancedComboBox2"
        Me.EnhancedComboBox2.Range = "No Transformation (None):Natural Logarithmic Transform (Ln):Log Base 10 Transform" & _
            " (Log10)"
        Me.EnhancedComboBox2.RangeType = [Enum].Range.Discrete
        Me.EnhancedComboBox2.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox2.TabIndex = 1
        Me.EnhancedComboBox2.Text = "No Transformation (None)"
        Me.EnhancedComboBox2.VariableType = [Enum].Type.String
        '
        'MarginedLabel9
        '
        Me.MarginedLabel9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel9.AutoSize = True
        Me.MarginedLabel9.Location = New System.Drawing.Point(2, 31)
        Me.MarginedLabel9.Name = "MarginedLabel9"
        Me.MarginedLabel9.Size = New System.Drawing.Size(42, 13)
        Me.MarginedLabel9.TabIndex = 2
        Me.MarginedLabel9.Text = "Output:"
        '
        'EnhancedComboBox3
        '
        Me.EnhancedComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox3.Bound = ""
        Me.EnhancedComboBox3.BoundName = ""
        Me.EnhancedComboBox3.DefaultValue = "No Transformation (None)"
        Me.EnhancedComboBox3.Description = "Transformation is sometimes useful when analyzing and graphing OSTRICH results."
        Me.EnhancedComboBox3.FormattingEnabled = True
        Me.EnhancedComboBox3.ID = "&_415130326"
        Me.EnhancedComboBox3.Items.AddRange(New Object() {"No Transformation (None)", "Natural Logarithmic Transform (Ln)", "Log Base 10 Transform (Log10)"})
        Me.EnhancedComboBox3.Location = New System.Drawing.Point(82, 27)
        Me.EnhancedComboBox3.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox3.Name = "EnhancedComboBox3"
        Me.EnhancedComboBox3.Range = "No Transformation (None):Natural Logarithmic Transform (Ln):Log Base 10 Transform" & _
            " (Log10)"
        Me.EnhancedComboBox3.RangeType = [Enum].Range.Discrete
        Me.EnhancedComboBox3.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox3.TabIndex = 3
        Me.EnhancedComboBox3.Text = "No Transformation (None)"
        Me.EnhancedComboBox3.VariableType = [Enum].Type.String
        '
        'ToggleGroupBox1
        '
        Me.ToggleGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox1.Controls.Add(Me.VerticalStackPanel2)
        Me.ToggleGroupBox1.Location = New System.Drawing.Point(10, 122)
        Me.ToggleGroupBox1.MinimumSize = New System.Drawing.Size(122, 23)
        Me.ToggleGroupBox1.Name = "ToggleGroupBox1"
        Me.ToggleGroupBox1.Size = New System.Drawing.Size(427, 89)
        Me.ToggleGroupBox1.TabIndex = 5
        Me.ToggleGroupBox1.TabStop = False
        Me.ToggleGroupBox1.Text = "Bounds"
        '
        'VerticalStackPanel2
        '
        Me.VerticalStackPanel2.AutoSize = True
        Me.VerticalStackPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel2.Controls.Add(Me.TableLayoutPanel2)
        Me.VerticalStackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel2.Location = New System.Drawing.Point(5, 18)
        Me.VerticalStackPanel2.Name = "VerticalStackPanel2"
        Me.VerticalStackPanel2.Size = New System.Drawing.Size(417, 66)
        Me.VerticalStackPanel2.TabIndex = 7
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel5, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedTextBox3, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedTextBox4, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel6, 0, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 10)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(391, 48)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'MarginedLabel5
        '
        Me.MarginedLabel5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel5.AutoSize = True
        Me.MarginedLabel5.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel5.Name = "MarginedLabel5"
        Me.MarginedLabel5.Size = New System.Drawing.Size(39, 13)
        Me.MarginedLabel5.TabIndex = 2
        Me.MarginedLabel5.Text = "Lower:"
        '
        'EnhancedTextBox3
        '
        Me.EnhancedTextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox3.Bound = ""
        Me.EnhancedTextBox3.BoundName = ""
        Me.EnhancedTextBox3.Description = resources.GetString("EnhancedTextBox3.Description")
        Me.EnhancedTextBox3.ID = "&_834286363"
        Me.EnhancedTextBox3.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedTextBox3.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox3.Name = "EnhancedTextBox3"
        Me.EnhancedTextBox3.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox3.TabIndex = 3
        Me.EnhancedTextBox3.VariableType = [Enum].Type.Real
        '
        'EnhancedTextBox4
        '
        Me.EnhancedTextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox4.Bound = ""
        Me.EnhancedTextBox4.BoundName = ""
        Me.EnhancedTextBox4.Description = resources.GetString("EnhancedTextBox4.Description")
        Me.EnhancedTextBox4.ID = "&_1672598437"
        Me.EnhancedTextBox4.Location = New System.Drawing.Point(82, 26)
        Me.EnhancedTextBox4.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox4.Name = "EnhancedTextBox4"
        Me.EnhancedTextBox4.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox4.TabIndex = 5
        Me.EnhancedTextBox4.VariableType = [Enum].Type.Real
        '
        'MarginedLabel6
        '
        Me.MarginedLabel6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel6.AutoSize = True
        Me.MarginedLabel6.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel6.Name = "MarginedLabel6"
        Me.MarginedLabel6.Size = New System.Drawing.Size(39, 13)
        Me.MarginedLabel6.TabIndex = 4
        Me.MarginedLabel6.Text = "Upper:"
        '
        'MarginedLabel10
        '
        Me.MarginedLabel10.AutoSize = True
        Me.MarginedLabel10.Header = True
        Me.MarginedLabel10.HeaderMargin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.MarginedLabel10.Location = New System.Drawing.Point(7, 216)
        Me.MarginedLabel10.Name = "MarginedLabel10"
        Me.MarginedLabel10.PrivateForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel10.Size = New System.Drawing.Size(54, 13)
        Me.MarginedLabel10.TabIndex = 6
        Me.MarginedLabel10.Text = "Transform"
        '
        'EnhancedCheckbox2
        '
        Me.EnhancedCheckbox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox2.AutoSize = True
        Me.EnhancedCheckbox2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox2.ID = "&_295642718"
        Me.EnhancedCheckbox2.Location = New System.Drawing.Point(328, 339)
        Me.EnhancedCheckbox2.Name = "EnhancedCheckbox2"
        Me.EnhancedCheckbox2.Size = New System.Drawing.Size(119, 17)
        Me.EnhancedCheckbox2.TabIndex = 9
        Me.EnhancedCheckbox2.Text = "Show More Options"
        Me.EnhancedCheckbox2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.MarginedLabel7, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.EnhancedComboBox1, 1, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(8, 232)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(431, 25)
        Me.TableLayoutPanel5.TabIndex = 7
        '
        'MarginedLabel7
        '
        Me.MarginedLabel7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel7.AutoSize = True
        Me.MarginedLabel7.Location = New System.Drawing.Point(2, 6)
        Me.MarginedLabel7.Name = "MarginedLabel7"
        Me.MarginedLabel7.Size = New System.Drawing.Size(57, 13)
        Me.MarginedLabel7.TabIndex = 0
        Me.MarginedLabel7.Text = "Transform:"
        '
        'EnhancedComboBox1
        '
        Me.EnhancedComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox1.Bound = ""
        Me.EnhancedComboBox1.BoundName = ""
        Me.EnhancedComboBox1.DefaultValue = "No Transformation (None)"
        Me.EnhancedComboBox1.Description = resources.GetString("EnhancedComboBox1.Description")
        Me.EnhancedComboBox1.FormattingEnabled = True
        Me.EnhancedComboBox1.ID = "&_2091754474"
        Me.EnhancedComboBox1.Items.AddRange(New Object() {"No Transformation (None)", "Natural Logarithmic Transform (Ln)", "Log Base 10 Transform (Log10)"})
        Me.EnhancedComboBox1.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedComboBox1.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox1.Name = "EnhancedComboBox1"
        Me.EnhancedComboBox1.Range = "No Transformation (None):Natural Logarithmic Transform (Ln):Log Base 10 Transform" & _
            " (Log10)"
        Me.EnhancedComboBox1.RangeType = [Enum].Range.Discrete
        Me.EnhancedComboBox1.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox1.TabIndex = 1
        Me.EnhancedComboBox1.Text = "No Transformation (None)"
        Me.EnhancedComboBox1.VariableType = [Enum].Type.String
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.MarginedLabel4, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.EnhancedTextBox2, 1, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(8, 93)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(431, 24)
        Me.TableLayoutPanel4.TabIndex = 4
        '
        'MarginedLabel4
        '
        Me.MarginedLabel4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel4.AutoSize = True
        Me.MarginedLabel4.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel4.Name = "MarginedLabel4"
        Me.MarginedLabel4.Size = New System.Drawing.Size(64, 13)
        Me.MarginedLabel4.TabIndex = 0
        Me.MarginedLabel4.Text = "Initial Value:"
        '
        'EnhancedTextBox2
        '
        Me.EnhancedTextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox2.Bound = ""
        Me.EnhancedTextBox2.BoundName = ""
        Me.EnhancedTextBox2.Description = resources.GetString("EnhancedTextBox2.Description")
        Me.EnhancedTextBox2.ID = "&_714798755"
        Me.EnhancedTextBox2.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedTextBox2.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox2.Name = "EnhancedTextBox2"
        Me.EnhancedTextBox2.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox2.TabIndex = 1
        Me.EnhancedTextBox2.VariableType = [Enum].Type.Real
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.AutoSize = True
        Me.MarginedLabel3.Header = True
        Me.MarginedLabel3.HeaderMargin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.MarginedLabel3.Location = New System.Drawing.Point(7, 77)
        Me.MarginedLabel3.Name = "MarginedLabel3"
        Me.MarginedLabel3.PrivateForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel3.Size = New System.Drawing.Size(110, 13)
        Me.MarginedLabel3.TabIndex = 3
        Me.MarginedLabel3.Text = "Parameter Information"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.MarginedLabel2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.EnhancedTextBox1, 1, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(8, 26)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(431, 24)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel2.AutoSize = True
        Me.MarginedLabel2.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(38, 13)
        Me.MarginedLabel2.TabIndex = 0
        Me.MarginedLabel2.Text = "Name:"
        '
        'EnhancedTextBox1
        '
        Me.EnhancedTextBox1.AllowContextMenu = False
        Me.EnhancedTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox1.Bound = ""
        Me.EnhancedTextBox1.BoundName = ""
        Me.EnhancedTextBox1.Description = "The name should be unique."
        Me.EnhancedTextBox1.ID = "&_1133954792"
        Me.EnhancedTextBox1.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedTextBox1.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.Name = "EnhancedTextBox1"
        Me.EnhancedTextBox1.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.TabIndex = 1
        Me.EnhancedTextBox1.VariableType = [Enum].Type.String
        Me.EnhancedTextBox1.Verify = False
        '
        'EnhancedCheckbox1
        '
        Me.EnhancedCheckbox1.AutoSize = True
        Me.EnhancedCheckbox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox1.Checked = True
        Me.EnhancedCheckbox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnhancedCheckbox1.ID = "&_1904482720"
        Me.EnhancedCheckbox1.Location = New System.Drawing.Point(10, 55)
        Me.EnhancedCheckbox1.Name = "EnhancedCheckbox1"
        Me.EnhancedCheckbox1.Size = New System.Drawing.Size(117, 17)
        Me.EnhancedCheckbox1.TabIndex = 2
        Me.EnhancedCheckbox1.Text = "Optimize this value."
        Me.EnhancedCheckbox1.UseVisualStyleBackColor = True
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel1.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(433, 13)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = "Use these settings to set this field for OSTRICH."
        '
        'ParameterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 262)
        Me.Controls.Add(Me.StandardSplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(500, 600)
        Me.MinimumSize = New System.Drawing.Size(500, 300)
        Me.Name = "ParameterForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configure OSTRICH..."
        Me.StandardSplitContainer1.Panel1.ResumeLayout(False)
        Me.StandardSplitContainer1.Panel1.PerformLayout()
        Me.StandardSplitContainer1.ResumeLayout(False)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.VerticalStackPanel1.PerformLayout()
        Me.VerticalStackPanel3.ResumeLayout(False)
        Me.VerticalStackPanel3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ToggleGroupBox1.ResumeLayout(False)
        Me.ToggleGroupBox1.PerformLayout()
        Me.VerticalStackPanel2.ResumeLayout(False)
        Me.VerticalStackPanel2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StandardSplitContainer1 As Marvel.StandardSplitContainer
    Friend WithEvents VerticalStackPanel1 As Marvel.VerticalStackPanel
    Friend WithEvents EnhancedCheckbox2 As Marvel.EnhancedCheckBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel7 As Marvel.MarginedLabel
    Friend WithEvents EnhancedComboBox1 As Marvel.EnhancedComboBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel4 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox2 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel5 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox3 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel6 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox4 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel3 As Marvel.MarginedLabel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel2 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox1 As Marvel.EnhancedTextBox
    Friend WithEvents EnhancedCheckbox1 As Marvel.EnhancedCheckBox
    Friend WithEvents MarginedLabel1 As Marvel.MarginedLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel8 As Marvel.MarginedLabel
    Friend WithEvents EnhancedComboBox2 As Marvel.EnhancedComboBox
    Friend WithEvents MarginedLabel9 As Marvel.MarginedLabel
    Friend WithEvents EnhancedComboBox3 As Marvel.EnhancedComboBox
    Friend WithEvents MarginedLabel10 As Marvel.MarginedLabel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel11 As Marvel.MarginedLabel
    Friend WithEvents ToggleGroupBox1 As Marvel.ToggleGroupBox
    Friend WithEvents VerticalStackPanel2 As Marvel.VerticalStackPanel
    Friend WithEvents VerticalStackPanel3 As Marvel.VerticalStackPanel

End Class
End Namespace
