Namespace Marvel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LevenbergMarquardtPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.VerticalStackPanel1 = New Marvel.VerticalStackPanel()
        Me.VerticalStackPanel2 = New Marvel.VerticalStackPanel()
        Me.MarginedLabel10 = New Marvel.MarginedLabel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.EnhancedTextBox9 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel9 = New Marvel.MarginedLabel()
        Me.MarginedLabel8 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox8 = New Marvel.EnhancedTextBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel7 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox7 = New Marvel.EnhancedTextBox()
        Me.EnhancedCheckbox1 = New Marvel.EnhancedCheckBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel5 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox5 = New Marvel.EnhancedTextBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.EnhancedTextBox6 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel6 = New Marvel.MarginedLabel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel3 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox3 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel4 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox4 = New Marvel.EnhancedTextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel1 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox1 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel2 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox2 = New Marvel.EnhancedTextBox()
        Me.VerticalStackPanel1.SuspendLayout()
        Me.VerticalStackPanel2.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoSize = True
        Me.VerticalStackPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel1.Controls.Add(Me.VerticalStackPanel2)
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedCheckbox1)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel4)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel3)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel2)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(0, 0)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(300, 297)
        Me.VerticalStackPanel1.TabIndex = 0
        '
        'VerticalStackPanel2
        '
        Me.VerticalStackPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VerticalStackPanel2.AutoSize = True
        Me.VerticalStackPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel2.Controls.Add(Me.MarginedLabel10)
        Me.VerticalStackPanel2.Controls.Add(Me.TableLayoutPanel6)
        Me.VerticalStackPanel2.Controls.Add(Me.TableLayoutPanel5)
        Me.VerticalStackPanel2.Location = New System.Drawing.Point(5, 166)
        Me.VerticalStackPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel2.Name = "VerticalStackPanel2"
        Me.VerticalStackPanel2.Padding = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel2.Size = New System.Drawing.Size(280, 99)
        Me.VerticalStackPanel2.TabIndex = 4
        Me.VerticalStackPanel2.Visible = False
        '
        'MarginedLabel10
        '
        Me.MarginedLabel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel10.Header = True
        Me.MarginedLabel10.HeaderMargin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.MarginedLabel10.Location = New System.Drawing.Point(2, 32)
        Me.MarginedLabel10.Name = "MarginedLabel10"
        Me.MarginedLabel10.PrivateForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel10.Size = New System.Drawing.Size(276, 13)
        Me.MarginedLabel10.TabIndex = 1
        Me.MarginedLabel10.Text = "Lambda Reduction Criteria"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.EnhancedTextBox9, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.MarginedLabel9, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.MarginedLabel8, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.EnhancedTextBox8, 1, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 48)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(274, 48)
        Me.TableLayoutPanel6.TabIndex = 2
        '
        'EnhancedTextBox9
        '
        Me.EnhancedTextBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox9.Bound = ""
        Me.EnhancedTextBox9.BoundName = ""
        Me.EnhancedTextBox9.DefaultValue = "0.01"
        Me.EnhancedTextBox9.ID = "&_184875949"
        Me.EnhancedTextBox9.Location = New System.Drawing.Point(122, 26)
        Me.EnhancedTextBox9.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox9.Name = "EnhancedTextBox9"
        Me.EnhancedTextBox9.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox9.TabIndex = 3
        Me.EnhancedTextBox9.Text = "0.01"
        Me.EnhancedTextBox9.VariableType = Global.Marvel.Enum.Type.Real
        '
        'MarginedLabel9
        '
        Me.MarginedLabel9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel9.AutoSize = True
        Me.MarginedLabel9.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel9.Name = "MarginedLabel9"
        Me.MarginedLabel9.Size = New System.Drawing.Size(101, 13)
        Me.MarginedLabel9.TabIndex = 2
        Me.MarginedLabel9.Text = "Relative Reduction:"
        '
        'MarginedLabel8
        '
        Me.MarginedLabel8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel8.AutoSize = True
        Me.MarginedLabel8.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel8.Name = "MarginedLabel8"
        Me.MarginedLabel8.Size = New System.Drawing.Size(53, 13)
        Me.MarginedLabel8.TabIndex = 0
        Me.MarginedLabel8.Text = "Phi Ratio:"
        '
        'EnhancedTextBox8
        '
        Me.EnhancedTextBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox8.Bound = ""
        Me.EnhancedTextBox8.BoundName = ""
        Me.EnhancedTextBox8.DefaultValue = "0.3"
        Me.EnhancedTextBox8.ID = "&_301627856"
        Me.EnhancedTextBox8.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox8.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox8.Name = "EnhancedTextBox8"
        Me.EnhancedTextBox8.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox8.TabIndex = 1
        Me.EnhancedTextBox8.Text = "0.3"
        Me.EnhancedTextBox8.VariableType = Global.Marvel.Enum.Type.Real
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
        Me.TableLayoutPanel5.Controls.Add(Me.EnhancedTextBox7, 1, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(274, 24)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'MarginedLabel7
        '
        Me.MarginedLabel7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel7.AutoSize = True
        Me.MarginedLabel7.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel7.Name = "MarginedLabel7"
        Me.MarginedLabel7.Size = New System.Drawing.Size(111, 13)
        Me.MarginedLabel7.TabIndex = 0
        Me.MarginedLabel7.Text = "Lambda Scale Factor:"
        '
        'EnhancedTextBox7
        '
        Me.EnhancedTextBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox7.Bound = ""
        Me.EnhancedTextBox7.BoundName = ""
        Me.EnhancedTextBox7.DefaultValue = "1.1"
        Me.EnhancedTextBox7.ID = "&_1186360421"
        Me.EnhancedTextBox7.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox7.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox7.Name = "EnhancedTextBox7"
        Me.EnhancedTextBox7.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox7.TabIndex = 1
        Me.EnhancedTextBox7.Text = "1.1"
        Me.EnhancedTextBox7.VariableType = Global.Marvel.Enum.Type.Real
        '
        'EnhancedCheckbox1
        '
        Me.EnhancedCheckbox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox1.AutoSize = True
        Me.EnhancedCheckbox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox1.ID = "&_1886261962"
        Me.EnhancedCheckbox1.Location = New System.Drawing.Point(171, 270)
        Me.EnhancedCheckbox1.Name = "EnhancedCheckbox1"
        Me.EnhancedCheckbox1.Size = New System.Drawing.Size(119, 17)
        Me.EnhancedCheckbox1.TabIndex = 5
        Me.EnhancedCheckbox1.Text = "Show More Options"
        Me.EnhancedCheckbox1.UseVisualStyleBackColor = True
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
        Me.TableLayoutPanel4.Controls.Add(Me.MarginedLabel5, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.EnhancedTextBox5, 1, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(8, 112)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(274, 24)
        Me.TableLayoutPanel4.TabIndex = 2
        Me.TableLayoutPanel4.Visible = False
        '
        'MarginedLabel5
        '
        Me.MarginedLabel5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel5.AutoSize = True
        Me.MarginedLabel5.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel5.Name = "MarginedLabel5"
        Me.MarginedLabel5.Size = New System.Drawing.Size(114, 13)
        Me.MarginedLabel5.TabIndex = 0
        Me.MarginedLabel5.Text = "Number of Multi-Starts:"
        '
        'EnhancedTextBox5
        '
        Me.EnhancedTextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox5.Bound = ""
        Me.EnhancedTextBox5.BoundName = ""
        Me.EnhancedTextBox5.DefaultValue = "1"
        Me.EnhancedTextBox5.Description = "For each multi-start, the algorithm will be initiated from a different initial g" & _
            "uess and these initial guesses will be strategically calculated to maximize explo" & _
            "ration of the parameter space."
        Me.EnhancedTextBox5.ID = "&_1888908906"
        Me.EnhancedTextBox5.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox5.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox5.Name = "EnhancedTextBox5"
        Me.EnhancedTextBox5.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox5.TabIndex = 1
        Me.EnhancedTextBox5.Text = "1"
        Me.EnhancedTextBox5.VariableType = Global.Marvel.Enum.Type.Integer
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
        Me.TableLayoutPanel3.Controls.Add(Me.EnhancedTextBox6, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.MarginedLabel6, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(8, 139)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(274, 24)
        Me.TableLayoutPanel3.TabIndex = 3
        '
        'EnhancedTextBox6
        '
        Me.EnhancedTextBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox6.Bound = ""
        Me.EnhancedTextBox6.BoundName = ""
        Me.EnhancedTextBox6.DefaultValue = "0.1"
        Me.EnhancedTextBox6.Description = "The maximum adjustment of a parameter (relative to the range of the parameter) th" & _
            "at is allowed in a single iteration. The default value is 0.1 (i.e., 10%)."
        Me.EnhancedTextBox6.ID = "&_1942869321"
        Me.EnhancedTextBox6.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox6.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox6.Name = "EnhancedTextBox6"
        Me.EnhancedTextBox6.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox6.TabIndex = 1
        Me.EnhancedTextBox6.Text = "0.1"
        Me.EnhancedTextBox6.VariableType = Global.Marvel.Enum.Type.Real
        '
        'MarginedLabel6
        '
        Me.MarginedLabel6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel6.AutoSize = True
        Me.MarginedLabel6.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel6.Name = "MarginedLabel6"
        Me.MarginedLabel6.Size = New System.Drawing.Size(61, 13)
        Me.MarginedLabel6.TabIndex = 0
        Me.MarginedLabel6.Text = "Move Limit:"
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
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedTextBox3, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel4, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedTextBox4, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel3, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 61)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(274, 48)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel3.AutoSize = True
        Me.MarginedLabel3.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel3.Name = "MarginedLabel3"
        Me.MarginedLabel3.Size = New System.Drawing.Size(76, 13)
        Me.MarginedLabel3.TabIndex = 0
        Me.MarginedLabel3.Text = "Lambda Trials:"
        '
        'EnhancedTextBox3
        '
        Me.EnhancedTextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox3.Bound = ""
        Me.EnhancedTextBox3.BoundName = ""
        Me.EnhancedTextBox3.DefaultValue = "10"
        Me.EnhancedTextBox3.Description = "As GML progresses, it adjusts lambda to fine tune performance. Enter the maximum" & _
            " number of lambda adjustments per iteration. A typical value is 10."
        Me.EnhancedTextBox3.ID = "&_622140835"
        Me.EnhancedTextBox3.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox3.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox3.Name = "EnhancedTextBox3"
        Me.EnhancedTextBox3.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox3.TabIndex = 1
        Me.EnhancedTextBox3.Text = "10"
        Me.EnhancedTextBox3.VariableType = Global.Marvel.Enum.Type.Integer
        '
        'MarginedLabel4
        '
        Me.MarginedLabel4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel4.AutoSize = True
        Me.MarginedLabel4.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel4.Name = "MarginedLabel4"
        Me.MarginedLabel4.Size = New System.Drawing.Size(48, 13)
        Me.MarginedLabel4.TabIndex = 2
        Me.MarginedLabel4.Text = "Lambda:"
        '
        'EnhancedTextBox4
        '
        Me.EnhancedTextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox4.Bound = ""
        Me.EnhancedTextBox4.BoundName = ""
        Me.EnhancedTextBox4.DefaultValue = "10"
        Me.EnhancedTextBox4.Description = "High values of lambda cause GML to behave like a Steepest-Descent algorithm, whil" & _
            "e low values cause the algorithm to use a Taylor series approximation."
        Me.EnhancedTextBox4.ID = "&_1448513149"
        Me.EnhancedTextBox4.Location = New System.Drawing.Point(122, 26)
        Me.EnhancedTextBox4.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox4.Name = "EnhancedTextBox4"
        Me.EnhancedTextBox4.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox4.TabIndex = 3
        Me.EnhancedTextBox4.Text = "10"
        Me.EnhancedTextBox4.VariableType = Global.Marvel.Enum.Type.Real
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
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox2, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 10)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(274, 48)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel1.AutoSize = True
        Me.MarginedLabel1.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(104, 13)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = "Convergence Value:"
        '
        'EnhancedTextBox1
        '
        Me.EnhancedTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox1.Bound = ""
        Me.EnhancedTextBox1.BoundName = ""
        Me.EnhancedTextBox1.DefaultValue = "0.0001"
        Me.EnhancedTextBox1.Description = "The search will stop when the relative reduction of the objective function is les" & _
            "s than the convergence value for three consecutive iterations."
        Me.EnhancedTextBox1.ID = "&_861115362"
        Me.EnhancedTextBox1.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox1.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox1.Name = "EnhancedTextBox1"
        Me.EnhancedTextBox1.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox1.TabIndex = 1
        Me.EnhancedTextBox1.Text = "0.0001"
        Me.EnhancedTextBox1.VariableType = Global.Marvel.Enum.Type.Real
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel2.AutoSize = True
        Me.MarginedLabel2.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(100, 13)
        Me.MarginedLabel2.TabIndex = 2
        Me.MarginedLabel2.Text = "Maximum Iterations:"
        '
        'EnhancedTextBox2
        '
        Me.EnhancedTextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox2.Bound = ""
        Me.EnhancedTextBox2.BoundName = ""
        Me.EnhancedTextBox2.DefaultValue = "30"
        Me.EnhancedTextBox2.Description = "The search will stop when the number of iterations reaches this number. Typical v" & _
            "alues range from 10 to 30."
        Me.EnhancedTextBox2.ID = "&_1267289052"
        Me.EnhancedTextBox2.Location = New System.Drawing.Point(122, 26)
        Me.EnhancedTextBox2.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox2.Name = "EnhancedTextBox2"
        Me.EnhancedTextBox2.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox2.TabIndex = 3
        Me.EnhancedTextBox2.Text = "30"
        Me.EnhancedTextBox2.VariableType = Global.Marvel.Enum.Type.Integer
        '
        'LevenbergMarquardtPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.VerticalStackPanel1)
        Me.Name = "LevenbergMarquardtPanel"
        Me.Size = New System.Drawing.Size(300, 297)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.VerticalStackPanel1.PerformLayout()
        Me.VerticalStackPanel2.ResumeLayout(False)
        Me.VerticalStackPanel2.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VerticalStackPanel1 As Marvel.VerticalStackPanel
    Friend WithEvents EnhancedCheckbox1 As Marvel.EnhancedCheckBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel7 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox7 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel8 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox8 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel9 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox9 As Marvel.EnhancedTextBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel5 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox5 As Marvel.EnhancedTextBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents EnhancedTextBox6 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel6 As Marvel.MarginedLabel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel3 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox3 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel4 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox4 As Marvel.EnhancedTextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel1 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox1 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel2 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox2 As Marvel.EnhancedTextBox
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel10 As Marvel.MarginedLabel
    Friend WithEvents VerticalStackPanel2 As Marvel.VerticalStackPanel

End Class
End Namespace
