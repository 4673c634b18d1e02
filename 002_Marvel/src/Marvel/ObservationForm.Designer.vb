Namespace Marvel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ObservationForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ObservationForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.StandardSplitContainer1 = New StandardSplitContainer
        Me.VerticalStackPanel1 = New VerticalStackPanel
        Me.MarginedLabel8 = New MarginedLabel
        Me.MarginedLabel2 = New MarginedLabel
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel3 = New MarginedLabel
        Me.EnhancedTextBox1 = New EnhancedTextBox
        Me.EnhancedTextBox2 = New EnhancedTextBox
        Me.MarginedLabel4 = New MarginedLabel
        Me.CustomDataGridView1 = New CustomDataGridView
        Me.MarginedLabel5 = New MarginedLabel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.MarginedLabel7 = New MarginedLabel
        Me.MarginedLabel1 = New MarginedLabel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Button2 = New System.Windows.Forms.Button
        Me.MarginedLabel6 = New MarginedLabel
        Me.Button3 = New System.Windows.Forms.Button
        Me.EnhancedTextBox3 = New EnhancedTextBox
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout()
        Me.VerticalStackPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.CustomDataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'StandardSplitContainer1
        '
        Me.StandardSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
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
        Me.StandardSplitContainer1.Size = New System.Drawing.Size(684, 362)
        Me.StandardSplitContainer1.SplitterDistance = 319
        Me.StandardSplitContainer1.TabIndex = 0
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoScroll = True
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel8)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel2)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel4)
        Me.VerticalStackPanel1.Controls.Add(Me.CustomDataGridView1)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel5)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel3)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(5, 5)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(674, 309)
        Me.VerticalStackPanel1.TabIndex = 0
        '
        'MarginedLabel8
        '
        Me.MarginedLabel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel8.Location = New System.Drawing.Point(7, 60)
        Me.MarginedLabel8.Name = "MarginedLabel8"
        Me.MarginedLabel8.Size = New System.Drawing.Size(650, 26)
        Me.MarginedLabel8.TabIndex = 2
        Me.MarginedLabel8.Text = "Enter a keyword, if applicable, where OSTRICH will begin to parse the file, and d" & _
            "efine the token, or separator, that will be used to parse each line."
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel2.Location = New System.Drawing.Point(7, 88)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(650, 13)
        Me.MarginedLabel2.TabIndex = 3
        Me.MarginedLabel2.Text = "If necessary, click ""Preview"" to open the observations file and determine the key" & _
            "word and token."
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
        Me.TableLayoutPanel4.Controls.Add(Me.MarginedLabel3, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.EnhancedTextBox1, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.EnhancedTextBox2, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.MarginedLabel4, 0, 1)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(8, 104)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(648, 48)
        Me.TableLayoutPanel4.TabIndex = 4
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel3.AutoSize = True
        Me.MarginedLabel3.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel3.Name = "MarginedLabel3"
        Me.MarginedLabel3.Size = New System.Drawing.Size(51, 13)
        Me.MarginedLabel3.TabIndex = 5
        Me.MarginedLabel3.Text = "Keyword:"
        '
        'EnhancedTextBox1
        '
        Me.EnhancedTextBox1.AllowNothing = True
        Me.EnhancedTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox1.Bound = ""
        Me.EnhancedTextBox1.BoundName = ""
        Me.EnhancedTextBox1.Description = resources.GetString("EnhancedTextBox1.Description")
        Me.EnhancedTextBox1.ID = "&_1096419300"
        Me.EnhancedTextBox1.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedTextBox1.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.Name = "EnhancedTextBox1"
        Me.EnhancedTextBox1.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.TabIndex = 4
        Me.EnhancedTextBox1.VariableType = [Enum].Type.[String]
        '
        'EnhancedTextBox2
        '
        Me.EnhancedTextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox2.Bound = ""
        Me.EnhancedTextBox2.BoundName = ""
        Me.EnhancedTextBox2.DefaultValue = " "
        Me.EnhancedTextBox2.Description = "The token must be a single character (i.e., ',') that separates columns in the o" & _
            "utput file."
        Me.EnhancedTextBox2.ID = "&_1035507859"
        Me.EnhancedTextBox2.Location = New System.Drawing.Point(82, 26)
        Me.EnhancedTextBox2.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox2.MaxLength = 1
        Me.EnhancedTextBox2.Name = "EnhancedTextBox2"
        Me.EnhancedTextBox2.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox2.TabIndex = 8
        Me.EnhancedTextBox2.Text = " "
        Me.EnhancedTextBox2.VariableType = [Enum].Type.CHAR
        '
        'MarginedLabel4
        '
        Me.MarginedLabel4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel4.AutoSize = True
        Me.MarginedLabel4.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel4.Name = "MarginedLabel4"
        Me.MarginedLabel4.Size = New System.Drawing.Size(41, 13)
        Me.MarginedLabel4.TabIndex = 7
        Me.MarginedLabel4.Text = "Token:"
        '
        'CustomDataGridView1
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        Me.CustomDataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.CustomDataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CustomDataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.CustomDataGridView1.Location = New System.Drawing.Point(8, 218)
        Me.CustomDataGridView1.Name = "CustomDataGridView1"
        Me.CustomDataGridView1.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.CustomDataGridView1.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(2)
        Me.CustomDataGridView1.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CustomDataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.CustomDataGridView1.Size = New System.Drawing.Size(648, 37)
        Me.CustomDataGridView1.TabIndex = 7
        '
        'MarginedLabel5
        '
        Me.MarginedLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel5.Location = New System.Drawing.Point(7, 155)
        Me.MarginedLabel5.Name = "MarginedLabel5"
        Me.MarginedLabel5.Size = New System.Drawing.Size(650, 26)
        Me.MarginedLabel5.TabIndex = 5
        Me.MarginedLabel5.Text = resources.GetString("MarginedLabel5.Text")
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel3.Controls.Add(Me.Button4, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Button1, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.MarginedLabel7, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(8, 184)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(648, 31)
        Me.TableLayoutPanel3.TabIndex = 6
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(439, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Padding = New System.Windows.Forms.Padding(13, 0, 13, 0)
        Me.Button4.Size = New System.Drawing.Size(120, 25)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "Reset Selection"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(565, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Padding = New System.Windows.Forms.Padding(13, 0, 13, 0)
        Me.Button1.Size = New System.Drawing.Size(80, 25)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Parse"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'MarginedLabel7
        '
        Me.MarginedLabel7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel7.AutoSize = True
        Me.MarginedLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarginedLabel7.Location = New System.Drawing.Point(2, 9)
        Me.MarginedLabel7.Name = "MarginedLabel7"
        Me.MarginedLabel7.PrivateForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MarginedLabel7.Size = New System.Drawing.Size(87, 13)
        Me.MarginedLabel7.TabIndex = 1
        Me.MarginedLabel7.Text = "Please Wait..."
        Me.MarginedLabel7.Visible = False
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel1.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(650, 13)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = "Browse to the text-based file that contains the observations."
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.Controls.Add(Me.Button2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel6, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button3, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox3, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 26)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(648, 31)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Button2.Location = New System.Drawing.Point(387, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(33, 21)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'MarginedLabel6
        '
        Me.MarginedLabel6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel6.AutoSize = True
        Me.MarginedLabel6.Location = New System.Drawing.Point(2, 9)
        Me.MarginedLabel6.Name = "MarginedLabel6"
        Me.MarginedLabel6.Size = New System.Drawing.Size(61, 13)
        Me.MarginedLabel6.TabIndex = 5
        Me.MarginedLabel6.Text = "Output File:"
        '
        'Button3
        '
        Me.Button3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(545, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Padding = New System.Windows.Forms.Padding(13, 0, 13, 0)
        Me.Button3.Size = New System.Drawing.Size(100, 25)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "Preview"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'EnhancedTextBox3
        '
        Me.EnhancedTextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.EnhancedTextBox3.Bound = ""
        Me.EnhancedTextBox3.BoundName = ""
        Me.EnhancedTextBox3.Description = resources.GetString("EnhancedTextBox3.Description")
        Me.EnhancedTextBox3.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.EnhancedTextBox3.ID = "&_1726568970"
        Me.EnhancedTextBox3.Location = New System.Drawing.Point(82, 5)
        Me.EnhancedTextBox3.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox3.Name = "EnhancedTextBox3"
        Me.EnhancedTextBox3.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox3.TabIndex = 0
        Me.EnhancedTextBox3.VariableType = [Enum].Type.CHAR
        Me.EnhancedTextBox3.Verify = False
        '
        'ObservationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 362)
        Me.Controls.Add(Me.StandardSplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(700, 400)
        Me.Name = "ObservationForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configure OSTRICH..."
        Me.StandardSplitContainer1.Panel1.ResumeLayout(False)
        Me.StandardSplitContainer1.ResumeLayout(False)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.VerticalStackPanel1.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.CustomDataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StandardSplitContainer1 As StandardSplitContainer
    Friend WithEvents VerticalStackPanel1 As VerticalStackPanel
    Friend WithEvents MarginedLabel1 As MarginedLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CustomDataGridView1 As CustomDataGridView
    Friend WithEvents MarginedLabel5 As MarginedLabel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MarginedLabel3 As MarginedLabel
    Friend WithEvents EnhancedTextBox1 As EnhancedTextBox
    Friend WithEvents MarginedLabel4 As MarginedLabel
    Friend WithEvents EnhancedTextBox2 As EnhancedTextBox
    Friend WithEvents EnhancedTextBox3 As EnhancedTextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel6 As MarginedLabel
    Friend WithEvents MarginedLabel2 As MarginedLabel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents MarginedLabel7 As MarginedLabel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents MarginedLabel8 As MarginedLabel
End Class
End Namespace
