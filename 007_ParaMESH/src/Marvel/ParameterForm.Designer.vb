Namespace Marvel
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
        Me.StandardSplitContainer1 = New Marvel.StandardSplitContainer
        Me.VerticalStackPanel1 = New Marvel.VerticalStackPanel
        Me.VerticalStackPanel5 = New Marvel.VerticalStackPanel
        Me.ToggleGroupBox2 = New Marvel.ToggleGroupBox
        Me.VerticalStackPanel3 = New Marvel.VerticalStackPanel
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel12 = New Marvel.MarginedLabel
        Me.EnhancedComboBox3 = New Marvel.EnhancedComboBox
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel14 = New Marvel.MarginedLabel
        Me.EnhancedTextBox8 = New Marvel.EnhancedTextBox
        Me.MarginedLabel15 = New Marvel.MarginedLabel
        Me.EnhancedTextBox9 = New Marvel.EnhancedTextBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel11 = New Marvel.MarginedLabel
        Me.EnhancedComboBox4 = New Marvel.EnhancedComboBox
        Me.MarginedLabel5 = New Marvel.MarginedLabel
        Me.EnhancedCheckbox3 = New Marvel.EnhancedCheckBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.EnhancedTextBox4 = New Marvel.EnhancedTextBox
        Me.MarginedLabel8 = New Marvel.MarginedLabel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.EnhancedTextBox7 = New Marvel.EnhancedTextBox
        Me.MarginedLabel13 = New Marvel.MarginedLabel
        Me.EnhancedTextBox3 = New Marvel.EnhancedTextBox
        Me.MarginedLabel6 = New Marvel.MarginedLabel
        Me.ToggleGroupBox1 = New Marvel.ToggleGroupBox
        Me.VerticalStackPanel2 = New Marvel.VerticalStackPanel
        Me.EnhancedCheckBox5 = New Marvel.EnhancedCheckBox
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel9 = New Marvel.MarginedLabel
        Me.EnhancedTextBox5 = New Marvel.EnhancedTextBox
        Me.MarginedLabel10 = New Marvel.MarginedLabel
        Me.EnhancedComboBox2 = New Marvel.EnhancedComboBox
        Me.EnhancedCheckbox4 = New Marvel.EnhancedCheckBox
        Me.EnhancedCheckbox2 = New Marvel.EnhancedCheckBox
        Me.EnhancedCheckbox1 = New Marvel.EnhancedCheckBox
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel7 = New Marvel.MarginedLabel
        Me.EnhancedComboBox1 = New Marvel.EnhancedComboBox
        Me.MarginedLabel4 = New Marvel.MarginedLabel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel2 = New Marvel.MarginedLabel
        Me.EnhancedTextBox1 = New Marvel.EnhancedTextBox
        Me.MarginedLabel3 = New Marvel.MarginedLabel
        Me.EnhancedTextBox2 = New Marvel.EnhancedTextBox
        Me.MarginedLabel1 = New Marvel.MarginedLabel
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout()
        Me.VerticalStackPanel1.SuspendLayout()
        Me.VerticalStackPanel5.SuspendLayout()
        Me.ToggleGroupBox2.SuspendLayout()
        Me.VerticalStackPanel3.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.ToggleGroupBox1.SuspendLayout()
        Me.VerticalStackPanel2.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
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
        Me.StandardSplitContainer1.TabIndex = 4
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoScroll = True
        Me.VerticalStackPanel1.Controls.Add(Me.VerticalStackPanel5)
        Me.VerticalStackPanel1.Controls.Add(Me.ToggleGroupBox1)
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedCheckbox2)
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedCheckbox1)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel6)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel4)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(5, 5)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(474, 209)
        Me.VerticalStackPanel1.TabIndex = 2
        '
        'VerticalStackPanel5
        '
        Me.VerticalStackPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VerticalStackPanel5.AutoSize = True
        Me.VerticalStackPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel5.Controls.Add(Me.ToggleGroupBox2)
        Me.VerticalStackPanel5.Controls.Add(Me.TableLayoutPanel10)
        Me.VerticalStackPanel5.Controls.Add(Me.TableLayoutPanel2)
        Me.VerticalStackPanel5.Controls.Add(Me.MarginedLabel5)
        Me.VerticalStackPanel5.Controls.Add(Me.EnhancedCheckbox3)
        Me.VerticalStackPanel5.Controls.Add(Me.TableLayoutPanel4)
        Me.VerticalStackPanel5.Controls.Add(Me.TableLayoutPanel3)
        Me.VerticalStackPanel5.Location = New System.Drawing.Point(5, 290)
        Me.VerticalStackPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel5.Name = "VerticalStackPanel5"
        Me.VerticalStackPanel5.Padding = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel5.Size = New System.Drawing.Size(437, 277)
        Me.VerticalStackPanel5.TabIndex = 6
        Me.VerticalStackPanel5.Visible = False
        '
        'ToggleGroupBox2
        '
        Me.ToggleGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ToggleGroupBox2.Collapsible = False
        Me.ToggleGroupBox2.Controls.Add(Me.VerticalStackPanel3)
        Me.ToggleGroupBox2.Location = New System.Drawing.Point(5, 206)
        Me.ToggleGroupBox2.MinimumSize = New System.Drawing.Size(163, 23)
        Me.ToggleGroupBox2.Name = "ToggleGroupBox2"
        Me.ToggleGroupBox2.Size = New System.Drawing.Size(427, 66)
        Me.ToggleGroupBox2.TabIndex = 6
        Me.ToggleGroupBox2.TabStop = False
        Me.ToggleGroupBox2.Text = "Field Information"
        '
        'VerticalStackPanel3
        '
        Me.VerticalStackPanel3.AutoSize = True
        Me.VerticalStackPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel3.Controls.Add(Me.TableLayoutPanel9)
        Me.VerticalStackPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel3.Location = New System.Drawing.Point(5, 18)
        Me.VerticalStackPanel3.Name = "VerticalStackPanel3"
        Me.VerticalStackPanel3.Size = New System.Drawing.Size(417, 43)
        Me.VerticalStackPanel3.TabIndex = 8
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel9.AutoSize = True
        Me.TableLayoutPanel9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.MarginedLabel12, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.EnhancedComboBox3, 1, 0)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(8, 10)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(391, 25)
        Me.TableLayoutPanel9.TabIndex = 0
        '
        'MarginedLabel12
        '
        Me.MarginedLabel12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel12.AutoSize = True
        Me.MarginedLabel12.Location = New System.Drawing.Point(2, 6)
        Me.MarginedLabel12.Name = "MarginedLabel12"
        Me.MarginedLabel12.Size = New System.Drawing.Size(47, 13)
        Me.MarginedLabel12.TabIndex = 0
        Me.MarginedLabel12.Text = "Position:"
        '
        'EnhancedComboBox3
        '
        Me.EnhancedComboBox3.AllowContextMenu = False
        Me.EnhancedComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox3.Bound = ""
        Me.EnhancedComboBox3.BoundName = ""
        Me.EnhancedComboBox3.DefaultValue = "Automatic"
        Me.EnhancedComboBox3.Description = "The relative position of the popup to the field."
        Me.EnhancedComboBox3.FormattingEnabled = True
        Me.EnhancedComboBox3.ID = "&_1114544166"
        Me.EnhancedComboBox3.Items.AddRange(New Object() {"Automatic", "Bottom", "Left", "Right", "Top"})
        Me.EnhancedComboBox3.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedComboBox3.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox3.Name = "EnhancedComboBox3"
        Me.EnhancedComboBox3.Range = "Automatic:Bottom:Left:Right:Top"
        Me.EnhancedComboBox3.RangeType = Marvel.Enum.Range.Discrete
        Me.EnhancedComboBox3.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox3.TabIndex = 1
        Me.EnhancedComboBox3.Text = "Automatic"
        Me.EnhancedComboBox3.VariableType = Marvel.Enum.Type.String
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.AutoSize = True
        Me.TableLayoutPanel10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.MarginedLabel14, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.EnhancedTextBox8, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.MarginedLabel15, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.EnhancedTextBox9, 1, 1)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(3, 131)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(431, 48)
        Me.TableLayoutPanel10.TabIndex = 4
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
        Me.EnhancedTextBox8.Bound = ""
        Me.EnhancedTextBox8.BoundName = ""
        Me.EnhancedTextBox8.Description = "A bound name to identify the field if it is in a set of fields that share simila" & _
            "r properties, such as a name or description.  Multiple bounds should be separate" & _
            "d by colons (i.e., 'HRU:Canopy')."
        Me.EnhancedTextBox8.ID = "&_1353519382"
        Me.EnhancedTextBox8.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedTextBox8.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox8.Name = "EnhancedTextBox8"
        Me.EnhancedTextBox8.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox8.TabIndex = 1
        Me.EnhancedTextBox8.VariableType = Marvel.Enum.Type.String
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
        Me.EnhancedTextBox9.Bound = ""
        Me.EnhancedTextBox9.BoundName = ""
        Me.EnhancedTextBox9.Description = "An actual reference corresponding to the bound name.  The number of bounds should" & _
            " be the same as the number of bound names.  Considering a bound name of 'HRU:Can" & _
            "opy', the bound might be '1:2'."
        Me.EnhancedTextBox9.ID = "&_1002147491"
        Me.EnhancedTextBox9.Location = New System.Drawing.Point(82, 26)
        Me.EnhancedTextBox9.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox9.Name = "EnhancedTextBox9"
        Me.EnhancedTextBox9.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox9.TabIndex = 3
        Me.EnhancedTextBox9.VariableType = Marvel.Enum.Type.String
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
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel11, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedComboBox4, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 103)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(431, 25)
        Me.TableLayoutPanel2.TabIndex = 3
        '
        'MarginedLabel11
        '
        Me.MarginedLabel11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel11.AutoSize = True
        Me.MarginedLabel11.Location = New System.Drawing.Point(2, 6)
        Me.MarginedLabel11.Name = "MarginedLabel11"
        Me.MarginedLabel11.Size = New System.Drawing.Size(56, 13)
        Me.MarginedLabel11.TabIndex = 0
        Me.MarginedLabel11.Text = "Alignment:"
        '
        'EnhancedComboBox4
        '
        Me.EnhancedComboBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox4.Bound = ""
        Me.EnhancedComboBox4.BoundName = ""
        Me.EnhancedComboBox4.DefaultValue = "Not Set"
        Me.EnhancedComboBox4.Description = "The alignment of the value for fixed-length fields."
        Me.EnhancedComboBox4.FormattingEnabled = True
        Me.EnhancedComboBox4.ID = "&_1961276858"
        Me.EnhancedComboBox4.Items.AddRange(New Object() {"Left", "Right", "Not Set"})
        Me.EnhancedComboBox4.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedComboBox4.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox4.Name = "EnhancedComboBox4"
        Me.EnhancedComboBox4.Range = "Left:Right:Not Set"
        Me.EnhancedComboBox4.RangeType = Marvel.Enum.Range.Discrete
        Me.EnhancedComboBox4.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox4.TabIndex = 1
        Me.EnhancedComboBox4.Text = "Not Set"
        Me.EnhancedComboBox4.VariableType = Marvel.Enum.Type.String
        '
        'MarginedLabel5
        '
        Me.MarginedLabel5.AutoSize = True
        Me.MarginedLabel5.Header = True
        Me.MarginedLabel5.Location = New System.Drawing.Point(8, 4)
        Me.MarginedLabel5.Name = "MarginedLabel5"
        Me.MarginedLabel5.PrivateForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel5.Size = New System.Drawing.Size(95, 13)
        Me.MarginedLabel5.TabIndex = 0
        Me.MarginedLabel5.Text = "Advanced Options"
        '
        'EnhancedCheckbox3
        '
        Me.EnhancedCheckbox3.AutoSize = True
        Me.EnhancedCheckbox3.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox3.Checked = True
        Me.EnhancedCheckbox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnhancedCheckbox3.Description = "Check this box to allow the field to show its name, description, and units in a " & _
            "popup similar to this box."
        Me.EnhancedCheckbox3.ID = "&_344016238"
        Me.EnhancedCheckbox3.Location = New System.Drawing.Point(5, 184)
        Me.EnhancedCheckbox3.Name = "EnhancedCheckbox3"
        Me.EnhancedCheckbox3.Size = New System.Drawing.Size(261, 17)
        Me.EnhancedCheckbox3.TabIndex = 5
        Me.EnhancedCheckbox3.Text = "Allow a popup to show information about this field."
        Me.EnhancedCheckbox3.UseVisualStyleBackColor = True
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
        Me.TableLayoutPanel4.Controls.Add(Me.EnhancedTextBox4, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.MarginedLabel8, 0, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 76)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(431, 24)
        Me.TableLayoutPanel4.TabIndex = 2
        '
        'EnhancedTextBox4
        '
        Me.EnhancedTextBox4.AllowContextMenu = False
        Me.EnhancedTextBox4.AllowNothing = True
        Me.EnhancedTextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox4.Bound = ""
        Me.EnhancedTextBox4.BoundName = ""
        Me.EnhancedTextBox4.ID = "&_1653187811"
        Me.EnhancedTextBox4.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedTextBox4.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox4.Name = "EnhancedTextBox4"
        Me.EnhancedTextBox4.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox4.TabIndex = 1
        Me.EnhancedTextBox4.VariableType = Marvel.Enum.Type.String
        '
        'MarginedLabel8
        '
        Me.MarginedLabel8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel8.AutoSize = True
        Me.MarginedLabel8.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel8.Name = "MarginedLabel8"
        Me.MarginedLabel8.Size = New System.Drawing.Size(34, 13)
        Me.MarginedLabel8.TabIndex = 0
        Me.MarginedLabel8.Text = "Units:"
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
        Me.TableLayoutPanel3.Controls.Add(Me.EnhancedTextBox7, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.MarginedLabel13, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.EnhancedTextBox3, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.MarginedLabel6, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 25)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(431, 48)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'EnhancedTextBox7
        '
        Me.EnhancedTextBox7.AllowContextMenu = False
        Me.EnhancedTextBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox7.Bound = ""
        Me.EnhancedTextBox7.BoundName = ""
        Me.EnhancedTextBox7.Description = "The maximum number of characters allowed in the field.  This value might alter th" & _
            "e appearance of the field."
        Me.EnhancedTextBox7.ID = "&_2072343848"
        Me.EnhancedTextBox7.Location = New System.Drawing.Point(82, 26)
        Me.EnhancedTextBox7.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox7.Name = "EnhancedTextBox7"
        Me.EnhancedTextBox7.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox7.TabIndex = 3
        Me.EnhancedTextBox7.VariableType = Marvel.Enum.Type.Integer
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
        'EnhancedTextBox3
        '
        Me.EnhancedTextBox3.AllowContextMenu = False
        Me.EnhancedTextBox3.AllowNothing = True
        Me.EnhancedTextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox3.Bound = ""
        Me.EnhancedTextBox3.BoundName = ""
        Me.EnhancedTextBox3.ID = "&_695388129"
        Me.EnhancedTextBox3.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedTextBox3.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox3.Name = "EnhancedTextBox3"
        Me.EnhancedTextBox3.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox3.TabIndex = 1
        Me.EnhancedTextBox3.VariableType = Marvel.Enum.Type.String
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
        'ToggleGroupBox1
        '
        Me.ToggleGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleGroupBox1.Collapsible = False
        Me.ToggleGroupBox1.Controls.Add(Me.VerticalStackPanel2)
        Me.ToggleGroupBox1.Location = New System.Drawing.Point(10, 151)
        Me.ToggleGroupBox1.MinimumSize = New System.Drawing.Size(112, 23)
        Me.ToggleGroupBox1.Name = "ToggleGroupBox1"
        Me.ToggleGroupBox1.Size = New System.Drawing.Size(427, 134)
        Me.ToggleGroupBox1.TabIndex = 5
        Me.ToggleGroupBox1.TabStop = False
        Me.ToggleGroupBox1.Text = "Verify"
        '
        'VerticalStackPanel2
        '
        Me.VerticalStackPanel2.AutoSize = True
        Me.VerticalStackPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel2.Controls.Add(Me.EnhancedCheckBox5)
        Me.VerticalStackPanel2.Controls.Add(Me.TableLayoutPanel7)
        Me.VerticalStackPanel2.Controls.Add(Me.EnhancedCheckbox4)
        Me.VerticalStackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel2.Location = New System.Drawing.Point(5, 18)
        Me.VerticalStackPanel2.Name = "VerticalStackPanel2"
        Me.VerticalStackPanel2.Size = New System.Drawing.Size(417, 111)
        Me.VerticalStackPanel2.TabIndex = 1
        '
        'EnhancedCheckBox5
        '
        Me.EnhancedCheckBox5.AutoSize = True
        Me.EnhancedCheckBox5.Checked = True
        Me.EnhancedCheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnhancedCheckBox5.ID = "&_418503306"
        Me.EnhancedCheckBox5.Location = New System.Drawing.Point(10, 32)
        Me.EnhancedCheckBox5.Name = "EnhancedCheckBox5"
        Me.EnhancedCheckBox5.Size = New System.Drawing.Size(116, 17)
        Me.EnhancedCheckBox5.TabIndex = 1
        Me.EnhancedCheckBox5.Text = "Use range checks."
        Me.EnhancedCheckBox5.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel7.AutoSize = True
        Me.TableLayoutPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.MarginedLabel9, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.EnhancedTextBox5, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.MarginedLabel10, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.EnhancedComboBox2, 1, 1)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(8, 54)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(391, 49)
        Me.TableLayoutPanel7.TabIndex = 2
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
        Me.EnhancedTextBox5.Bound = ""
        Me.EnhancedTextBox5.BoundName = ""
        Me.EnhancedTextBox5.Description = "The range of values allowed, separated by colons (i.e., '1:2')."
        Me.EnhancedTextBox5.ID = "&_156744484"
        Me.EnhancedTextBox5.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedTextBox5.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox5.Name = "EnhancedTextBox5"
        Me.EnhancedTextBox5.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox5.TabIndex = 1
        Me.EnhancedTextBox5.VariableType = Marvel.Enum.Type.String
        '
        'MarginedLabel10
        '
        Me.MarginedLabel10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel10.AutoSize = True
        Me.MarginedLabel10.Location = New System.Drawing.Point(2, 30)
        Me.MarginedLabel10.Name = "MarginedLabel10"
        Me.MarginedLabel10.Size = New System.Drawing.Size(34, 13)
        Me.MarginedLabel10.TabIndex = 2
        Me.MarginedLabel10.Text = "Type:"
        '
        'EnhancedComboBox2
        '
        Me.EnhancedComboBox2.AllowContextMenu = False
        Me.EnhancedComboBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox2.Bound = ""
        Me.EnhancedComboBox2.BoundName = ""
        Me.EnhancedComboBox2.DefaultValue = "No Range Set"
        Me.EnhancedComboBox2.Description = resources.GetString("EnhancedComboBox2.Description")
        Me.EnhancedComboBox2.FormattingEnabled = True
        Me.EnhancedComboBox2.ID = "&_1952856240"
        Me.EnhancedComboBox2.Items.AddRange(New Object() {"Continuous", "Discrete", "Greater Than or Equal To", "Less Than or Equal To", "No Range Set"})
        Me.EnhancedComboBox2.Location = New System.Drawing.Point(82, 26)
        Me.EnhancedComboBox2.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox2.Name = "EnhancedComboBox2"
        Me.EnhancedComboBox2.Range = "Continuous:Discrete:Greater Than or Equal To:Less Than or Equal To:No Range Set"
        Me.EnhancedComboBox2.RangeType = Marvel.Enum.Range.Discrete
        Me.EnhancedComboBox2.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox2.TabIndex = 3
        Me.EnhancedComboBox2.Text = "No Range Set"
        Me.EnhancedComboBox2.VariableType = Marvel.Enum.Type.String
        '
        'EnhancedCheckbox4
        '
        Me.EnhancedCheckbox4.AutoSize = True
        Me.EnhancedCheckbox4.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox4.ID = "&_575900521"
        Me.EnhancedCheckbox4.Location = New System.Drawing.Point(10, 10)
        Me.EnhancedCheckbox4.Name = "EnhancedCheckbox4"
        Me.EnhancedCheckbox4.Size = New System.Drawing.Size(192, 17)
        Me.EnhancedCheckbox4.TabIndex = 0
        Me.EnhancedCheckbox4.Text = "Allow blank, null, or nothing values."
        Me.EnhancedCheckbox4.UseVisualStyleBackColor = True
        '
        'EnhancedCheckbox2
        '
        Me.EnhancedCheckbox2.AutoSize = True
        Me.EnhancedCheckbox2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox2.Checked = True
        Me.EnhancedCheckbox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnhancedCheckbox2.ID = "&_1765584486"
        Me.EnhancedCheckbox2.Location = New System.Drawing.Point(10, 129)
        Me.EnhancedCheckbox2.Name = "EnhancedCheckbox2"
        Me.EnhancedCheckbox2.Size = New System.Drawing.Size(103, 17)
        Me.EnhancedCheckbox2.TabIndex = 4
        Me.EnhancedCheckbox2.Text = "Verify this value."
        Me.EnhancedCheckbox2.UseVisualStyleBackColor = True
        '
        'EnhancedCheckbox1
        '
        Me.EnhancedCheckbox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox1.AutoSize = True
        Me.EnhancedCheckbox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox1.ID = "&_1414212595"
        Me.EnhancedCheckbox1.Location = New System.Drawing.Point(328, 572)
        Me.EnhancedCheckbox1.Name = "EnhancedCheckbox1"
        Me.EnhancedCheckbox1.Size = New System.Drawing.Size(119, 17)
        Me.EnhancedCheckbox1.TabIndex = 7
        Me.EnhancedCheckbox1.Text = "Show More Options"
        Me.EnhancedCheckbox1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.MarginedLabel7, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.EnhancedComboBox1, 1, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(8, 99)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(431, 25)
        Me.TableLayoutPanel6.TabIndex = 3
        '
        'MarginedLabel7
        '
        Me.MarginedLabel7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel7.AutoSize = True
        Me.MarginedLabel7.Location = New System.Drawing.Point(2, 6)
        Me.MarginedLabel7.Name = "MarginedLabel7"
        Me.MarginedLabel7.Size = New System.Drawing.Size(34, 13)
        Me.MarginedLabel7.TabIndex = 0
        Me.MarginedLabel7.Text = "Type:"
        '
        'EnhancedComboBox1
        '
        Me.EnhancedComboBox1.AllowContextMenu = False
        Me.EnhancedComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox1.Bound = ""
        Me.EnhancedComboBox1.BoundName = ""
        Me.EnhancedComboBox1.DefaultValue = "String"
        Me.EnhancedComboBox1.FormattingEnabled = True
        Me.EnhancedComboBox1.ID = "&_37256876"
        Me.EnhancedComboBox1.Items.AddRange(New Object() {"Boolean", "Char", "Integer", "Real", "String"})
        Me.EnhancedComboBox1.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedComboBox1.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox1.Name = "EnhancedComboBox1"
        Me.EnhancedComboBox1.Range = "Boolean:Char:Integer:Real:String"
        Me.EnhancedComboBox1.RangeType = Marvel.Enum.Range.Discrete
        Me.EnhancedComboBox1.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox1.TabIndex = 1
        Me.EnhancedComboBox1.Text = "String"
        Me.EnhancedComboBox1.VariableType = Marvel.Enum.Type.String
        '
        'MarginedLabel4
        '
        Me.MarginedLabel4.AutoSize = True
        Me.MarginedLabel4.Header = True
        Me.MarginedLabel4.Location = New System.Drawing.Point(13, 27)
        Me.MarginedLabel4.Name = "MarginedLabel4"
        Me.MarginedLabel4.PrivateForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel4.Size = New System.Drawing.Size(99, 13)
        Me.MarginedLabel4.TabIndex = 1
        Me.MarginedLabel4.Text = "General Information"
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
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox2, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 48)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(431, 48)
        Me.TableLayoutPanel1.TabIndex = 2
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
        Me.EnhancedTextBox1.AllowNothing = True
        Me.EnhancedTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox1.Bound = ""
        Me.EnhancedTextBox1.BoundName = ""
        Me.EnhancedTextBox1.Description = "The name of this value should be unique."
        Me.EnhancedTextBox1.ID = "&_456412913"
        Me.EnhancedTextBox1.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedTextBox1.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.Name = "EnhancedTextBox1"
        Me.EnhancedTextBox1.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.TabIndex = 1
        Me.EnhancedTextBox1.VariableType = Marvel.Enum.Type.String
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
        Me.EnhancedTextBox2.Bound = ""
        Me.EnhancedTextBox2.BoundName = ""
        Me.EnhancedTextBox2.ID = "&_1226940841"
        Me.EnhancedTextBox2.Location = New System.Drawing.Point(82, 26)
        Me.EnhancedTextBox2.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox2.Name = "EnhancedTextBox2"
        Me.EnhancedTextBox2.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox2.TabIndex = 3
        Me.EnhancedTextBox2.VariableType = Marvel.Enum.Type.String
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
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configure the field..."
        Me.StandardSplitContainer1.Panel1.ResumeLayout(False)
        Me.StandardSplitContainer1.ResumeLayout(False)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.VerticalStackPanel1.PerformLayout()
        Me.VerticalStackPanel5.ResumeLayout(False)
        Me.VerticalStackPanel5.PerformLayout()
        Me.ToggleGroupBox2.ResumeLayout(False)
        Me.ToggleGroupBox2.PerformLayout()
        Me.VerticalStackPanel3.ResumeLayout(False)
        Me.VerticalStackPanel3.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ToggleGroupBox1.ResumeLayout(False)
        Me.ToggleGroupBox1.PerformLayout()
        Me.VerticalStackPanel2.ResumeLayout(False)
        Me.VerticalStackPanel2.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StandardSplitContainer1 As Marvel.StandardSplitContainer
    Friend WithEvents VerticalStackPanel1 As Marvel.VerticalStackPanel
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel14 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox8 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel15 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox9 As Marvel.EnhancedTextBox
    Friend WithEvents EnhancedCheckbox3 As Marvel.EnhancedCheckBox
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel12 As Marvel.MarginedLabel
    Friend WithEvents EnhancedComboBox3 As Marvel.EnhancedComboBox
    Friend WithEvents ToggleGroupBox1 As Marvel.ToggleGroupBox
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel9 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox5 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel10 As Marvel.MarginedLabel
    Friend WithEvents EnhancedComboBox2 As Marvel.EnhancedComboBox
    Friend WithEvents EnhancedCheckbox2 As Marvel.EnhancedCheckBox
    Friend WithEvents EnhancedCheckbox1 As Marvel.EnhancedCheckBox
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel7 As Marvel.MarginedLabel
    Friend WithEvents EnhancedComboBox1 As Marvel.EnhancedComboBox
    Friend WithEvents MarginedLabel6 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox3 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel8 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox4 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel13 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox7 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel5 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel4 As Marvel.MarginedLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel2 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox1 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel3 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox2 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel1 As Marvel.MarginedLabel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents EnhancedCheckbox4 As Marvel.EnhancedCheckBox
    Friend WithEvents VerticalStackPanel2 As Marvel.VerticalStackPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents EnhancedCheckBox5 As Marvel.EnhancedCheckBox
    Friend WithEvents VerticalStackPanel5 As Marvel.VerticalStackPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel11 As Marvel.MarginedLabel
    Friend WithEvents EnhancedComboBox4 As Marvel.EnhancedComboBox
    Friend WithEvents ToggleGroupBox2 As Marvel.ToggleGroupBox
    Friend WithEvents VerticalStackPanel3 As Marvel.VerticalStackPanel
End Class
End Namespace
