Namespace ParaMESH
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParameterForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParameterForm))
        Me.StandardSplitContainer1 = New ParaMESH.StandardSplitContainer
        Me.VerticalStackPanel1 = New ParaMESH.VerticalStackPanel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel8 = New ParaMESH.MarginedLabel
        Me.EnhancedComboBox2 = New ParaMESH.EnhancedComboBox
        Me.MarginedLabel9 = New ParaMESH.MarginedLabel
        Me.EnhancedComboBox3 = New ParaMESH.EnhancedComboBox
        Me.MarginedLabel11 = New ParaMESH.MarginedLabel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel5 = New ParaMESH.MarginedLabel
        Me.EnhancedTextBox3 = New ParaMESH.EnhancedTextBox
        Me.EnhancedTextBox4 = New ParaMESH.EnhancedTextBox
        Me.MarginedLabel6 = New ParaMESH.MarginedLabel
        Me.MarginedLabel10 = New ParaMESH.MarginedLabel
        Me.EnhancedCheckbox2 = New ParaMESH.EnhancedCheckbox
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel7 = New ParaMESH.MarginedLabel
        Me.EnhancedComboBox1 = New ParaMESH.EnhancedComboBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel4 = New ParaMESH.MarginedLabel
        Me.EnhancedTextBox2 = New ParaMESH.EnhancedTextBox
        Me.MarginedLabel3 = New ParaMESH.MarginedLabel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel2 = New ParaMESH.MarginedLabel
        Me.EnhancedTextBox1 = New ParaMESH.EnhancedTextBox
        Me.EnhancedCheckbox1 = New ParaMESH.EnhancedCheckbox
        Me.MarginedLabel1 = New ParaMESH.MarginedLabel
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout()
        Me.VerticalStackPanel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'StandardSplitContainer1
        '
        Me.StandardSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StandardSplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.StandardSplitContainer1.FormSize = True
        Me.StandardSplitContainer1.IsSplitterFixed = True
        Me.StandardSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.StandardSplitContainer1.Name = "StandardSplitContainer1"
        Me.StandardSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'StandardSplitContainer1.Panel1
        '
        Me.StandardSplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.StandardSplitContainer1.Panel1.Controls.Add(Me.VerticalStackPanel1)
        Me.StandardSplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.StandardSplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.StandardSplitContainer1.Panel2MinSize = 42
        Me.StandardSplitContainer1.Size = New System.Drawing.Size(490, 368)
        Me.StandardSplitContainer1.SplitterDistance = 325
        Me.StandardSplitContainer1.SplitterWidth = 1
        Me.StandardSplitContainer1.TabIndex = 0
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoScroll = True
        Me.VerticalStackPanel1.AutoSize = True
        Me.VerticalStackPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel11)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel2)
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
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(480, 315)
        Me.VerticalStackPanel1.TabIndex = 4
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel8, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedComboBox2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel9, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedComboBox3, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 247)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(447, 50)
        Me.TableLayoutPanel1.TabIndex = 9
        Me.TableLayoutPanel1.Visible = False
        '
        'MarginedLabel8
        '
        Me.MarginedLabel8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel8.AutoSize = True
        Me.MarginedLabel8.Location = New System.Drawing.Point(2, 6)
        Me.MarginedLabel8.Name = "MarginedLabel8"
        Me.MarginedLabel8.Size = New System.Drawing.Size(84, 13)
        Me.MarginedLabel8.TabIndex = 0
        Me.MarginedLabel8.Text = "Input Transform:"
        '
        'EnhancedComboBox2
        '
        Me.EnhancedComboBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox2.BackupValue = "No Transformation (NONE)"
        Me.EnhancedComboBox2.DefaultValue = "No Transformation (NONE)"
        Me.EnhancedComboBox2.Description = resources.GetString("EnhancedComboBox2.Description")
        Me.EnhancedComboBox2.FormattingEnabled = True
        Me.EnhancedComboBox2.Items.AddRange(New Object() {"No Transformation (NONE)", "Natural Logarithm Transformation (LN)", "Log Base 10 Transformation (LOG10)"})
        Me.EnhancedComboBox2.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedComboBox2.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox2.Name = "EnhancedComboBox2"
        Me.EnhancedComboBox2.Range = "No Transformation (NONE):Natural Logarithm Transformation (LN):Log Base 10 Transf" & _
            "ormation (LOG10)"
        Me.EnhancedComboBox2.RangeType = ParaMESH.Definitions.RangeType.Continuous_List
        Me.EnhancedComboBox2.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox2.TabIndex = 1
        Me.EnhancedComboBox2.Text = "No Transformation (NONE)"
        Me.EnhancedComboBox2.Value = "No Transformation (NONE)"
        '
        'MarginedLabel9
        '
        Me.MarginedLabel9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel9.AutoSize = True
        Me.MarginedLabel9.Location = New System.Drawing.Point(2, 31)
        Me.MarginedLabel9.Name = "MarginedLabel9"
        Me.MarginedLabel9.Size = New System.Drawing.Size(92, 13)
        Me.MarginedLabel9.TabIndex = 2
        Me.MarginedLabel9.Text = "Output Transform:"
        '
        'EnhancedComboBox3
        '
        Me.EnhancedComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox3.BackupValue = "No Transformation (NONE)"
        Me.EnhancedComboBox3.DefaultValue = "No Transformation (NONE)"
        Me.EnhancedComboBox3.Description = "The type of transformation that OSTRICH should apply when writing parameter values" & _
            " to output files.  Transformed output is sometimes helpful when analyzing and gr" & _
            "aphing OSTRICH results."
        Me.EnhancedComboBox3.FormattingEnabled = True
        Me.EnhancedComboBox3.Items.AddRange(New Object() {"No Transformation (NONE)", "Natural Logarithm Transformation (LN)", "Log Base 10 Transformation (LOG10)"})
        Me.EnhancedComboBox3.Location = New System.Drawing.Point(122, 27)
        Me.EnhancedComboBox3.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox3.Name = "EnhancedComboBox3"
        Me.EnhancedComboBox3.Range = "No Transformation (NONE):Natural Logarithm Transformation (LN):Log Base 10 Transf" & _
            "ormation (LOG10)"
        Me.EnhancedComboBox3.RangeType = ParaMESH.Definitions.RangeType.Continuous_List
        Me.EnhancedComboBox3.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox3.TabIndex = 3
        Me.EnhancedComboBox3.Text = "No Transformation (NONE)"
        Me.EnhancedComboBox3.Value = "No Transformation (NONE)"
        '
        'MarginedLabel11
        '
        Me.MarginedLabel11.AutoSize = True
        Me.MarginedLabel11.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel11.Header = True
        Me.MarginedLabel11.Location = New System.Drawing.Point(7, 229)
        Me.MarginedLabel11.Margin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.MarginedLabel11.Name = "MarginedLabel11"
        Me.MarginedLabel11.Size = New System.Drawing.Size(95, 13)
        Me.MarginedLabel11.TabIndex = 8
        Me.MarginedLabel11.Text = "Advanced Options"
        Me.MarginedLabel11.Visible = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel5, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedTextBox3, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedTextBox4, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel6, 0, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 128)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(447, 48)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'MarginedLabel5
        '
        Me.MarginedLabel5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel5.AutoSize = True
        Me.MarginedLabel5.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel5.Name = "MarginedLabel5"
        Me.MarginedLabel5.Size = New System.Drawing.Size(73, 13)
        Me.MarginedLabel5.TabIndex = 2
        Me.MarginedLabel5.Text = "Lower Bound:"
        '
        'EnhancedTextBox3
        '
        Me.EnhancedTextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox3.Description = resources.GetString("EnhancedTextBox3.Description")
        Me.EnhancedTextBox3.FieldType = ParaMESH.Definitions.FieldType.Floating_point
        Me.EnhancedTextBox3.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox3.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox3.Name = "EnhancedTextBox3"
        Me.EnhancedTextBox3.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox3.TabIndex = 3
        Me.EnhancedTextBox3.VariableType = ParaMESH.Definitions.VariableType.Double
        '
        'EnhancedTextBox4
        '
        Me.EnhancedTextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox4.Description = resources.GetString("EnhancedTextBox4.Description")
        Me.EnhancedTextBox4.FieldType = ParaMESH.Definitions.FieldType.Floating_point
        Me.EnhancedTextBox4.Location = New System.Drawing.Point(122, 26)
        Me.EnhancedTextBox4.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox4.Name = "EnhancedTextBox4"
        Me.EnhancedTextBox4.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox4.TabIndex = 5
        Me.EnhancedTextBox4.VariableType = ParaMESH.Definitions.VariableType.Double
        '
        'MarginedLabel6
        '
        Me.MarginedLabel6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel6.AutoSize = True
        Me.MarginedLabel6.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel6.Name = "MarginedLabel6"
        Me.MarginedLabel6.Size = New System.Drawing.Size(73, 13)
        Me.MarginedLabel6.TabIndex = 4
        Me.MarginedLabel6.Text = "Upper Bound:"
        '
        'MarginedLabel10
        '
        Me.MarginedLabel10.AutoSize = True
        Me.MarginedLabel10.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel10.Header = True
        Me.MarginedLabel10.Location = New System.Drawing.Point(7, 181)
        Me.MarginedLabel10.Margin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.MarginedLabel10.Name = "MarginedLabel10"
        Me.MarginedLabel10.Size = New System.Drawing.Size(54, 13)
        Me.MarginedLabel10.TabIndex = 6
        Me.MarginedLabel10.Text = "Transform"
        '
        'EnhancedCheckbox2
        '
        Me.EnhancedCheckbox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox2.AutoSize = True
        Me.EnhancedCheckbox2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox2.Location = New System.Drawing.Point(309, 302)
        Me.EnhancedCheckbox2.Name = "EnhancedCheckbox2"
        Me.EnhancedCheckbox2.Size = New System.Drawing.Size(144, 17)
        Me.EnhancedCheckbox2.TabIndex = 10
        Me.EnhancedCheckbox2.Text = "Show Advanced Options"
        Me.EnhancedCheckbox2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.MarginedLabel7, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.EnhancedComboBox1, 1, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(8, 199)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(447, 25)
        Me.TableLayoutPanel5.TabIndex = 7
        '
        'MarginedLabel7
        '
        Me.MarginedLabel7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel7.AutoSize = True
        Me.MarginedLabel7.Location = New System.Drawing.Point(2, 6)
        Me.MarginedLabel7.Name = "MarginedLabel7"
        Me.MarginedLabel7.Size = New System.Drawing.Size(108, 13)
        Me.MarginedLabel7.TabIndex = 0
        Me.MarginedLabel7.Text = "OSTRICH Transform:"
        '
        'EnhancedComboBox1
        '
        Me.EnhancedComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox1.BackupValue = "No Transformation (NONE)"
        Me.EnhancedComboBox1.DefaultValue = "No Transformation (NONE)"
        Me.EnhancedComboBox1.Description = resources.GetString("EnhancedComboBox1.Description")
        Me.EnhancedComboBox1.FormattingEnabled = True
        Me.EnhancedComboBox1.Items.AddRange(New Object() {"No Transformation (NONE)", "Natural Logarithm Transformation (LN)", "Log Base 10 Transformation (LOG10)"})
        Me.EnhancedComboBox1.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedComboBox1.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox1.Name = "EnhancedComboBox1"
        Me.EnhancedComboBox1.Range = "No Transformation (NONE):Natural Logarithm Transformation (LN):Log Base 10 Transf" & _
            "ormation (LOG10)"
        Me.EnhancedComboBox1.RangeType = ParaMESH.Definitions.RangeType.Continuous_List
        Me.EnhancedComboBox1.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox1.TabIndex = 1
        Me.EnhancedComboBox1.Text = "No Transformation (NONE)"
        Me.EnhancedComboBox1.Value = "No Transformation (NONE)"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.MarginedLabel4, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.EnhancedTextBox2, 1, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(8, 99)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(447, 24)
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
        Me.EnhancedTextBox2.Description = resources.GetString("EnhancedTextBox2.Description")
        Me.EnhancedTextBox2.FieldType = ParaMESH.Definitions.FieldType.Floating_point
        Me.EnhancedTextBox2.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox2.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox2.Name = "EnhancedTextBox2"
        Me.EnhancedTextBox2.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox2.TabIndex = 1
        Me.EnhancedTextBox2.VariableType = ParaMESH.Definitions.VariableType.Double
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.AutoSize = True
        Me.MarginedLabel3.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel3.Header = True
        Me.MarginedLabel3.Location = New System.Drawing.Point(7, 81)
        Me.MarginedLabel3.Margin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.MarginedLabel3.Name = "MarginedLabel3"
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
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.MarginedLabel2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.EnhancedTextBox1, 1, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(8, 30)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(447, 24)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel2.AutoSize = True
        Me.MarginedLabel2.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(87, 13)
        Me.MarginedLabel2.TabIndex = 0
        Me.MarginedLabel2.Text = "Field-Specific ID:"
        '
        'EnhancedTextBox1
        '
        Me.EnhancedTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox1.Description = "The field-specific ID is an important reference and cannot be changed."
        Me.EnhancedTextBox1.FieldType = ParaMESH.Definitions.FieldType.Floating_point
        Me.EnhancedTextBox1.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.EnhancedTextBox1.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox1.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.Name = "EnhancedTextBox1"
        Me.EnhancedTextBox1.ReadOnly = True
        Me.EnhancedTextBox1.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.TabIndex = 1
        Me.EnhancedTextBox1.Verify = False
        '
        'EnhancedCheckbox1
        '
        Me.EnhancedCheckbox1.AutoSize = True
        Me.EnhancedCheckbox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox1.Checked = True
        Me.EnhancedCheckbox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnhancedCheckbox1.Location = New System.Drawing.Point(10, 59)
        Me.EnhancedCheckbox1.Name = "EnhancedCheckbox1"
        Me.EnhancedCheckbox1.Size = New System.Drawing.Size(221, 17)
        Me.EnhancedCheckbox1.TabIndex = 2
        Me.EnhancedCheckbox1.Text = "Check this box to optimize this parameter."
        Me.EnhancedCheckbox1.UseVisualStyleBackColor = True
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel1.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(449, 15)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = "Use these settings to configure this parameter for the OSTRICH optimization toolk" & _
            "it."
        '
        'ParameterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 368)
        Me.Controls.Add(Me.StandardSplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ParameterForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configure OSTRICH..."
        Me.StandardSplitContainer1.Panel1.ResumeLayout(False)
        Me.StandardSplitContainer1.Panel1.PerformLayout()
        Me.StandardSplitContainer1.ResumeLayout(False)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.VerticalStackPanel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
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
    Friend WithEvents StandardSplitContainer1 As ParaMESH.StandardSplitContainer
    Friend WithEvents VerticalStackPanel1 As ParaMESH.VerticalStackPanel
    Friend WithEvents EnhancedCheckbox2 As ParaMESH.EnhancedCheckbox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel7 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedComboBox1 As ParaMESH.EnhancedComboBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel4 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox2 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel5 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox3 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel6 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox4 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel3 As ParaMESH.MarginedLabel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel2 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox1 As ParaMESH.EnhancedTextBox
    Friend WithEvents EnhancedCheckbox1 As ParaMESH.EnhancedCheckbox
    Friend WithEvents MarginedLabel1 As ParaMESH.MarginedLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel8 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedComboBox2 As ParaMESH.EnhancedComboBox
    Friend WithEvents MarginedLabel9 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedComboBox3 As ParaMESH.EnhancedComboBox
    Friend WithEvents MarginedLabel10 As ParaMESH.MarginedLabel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel11 As ParaMESH.MarginedLabel
End Class
End Namespace
