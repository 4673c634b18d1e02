Namespace Marvel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DirectoryForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DirectoryForm))
        Me.Ext_BrowseDirectory = New System.Windows.Forms.FolderBrowserDialog()
        Me.StandardSplitContainer1 = New Marvel.StandardSplitContainer()
        Me.VerticalStackPanel1 = New Marvel.VerticalStackPanel()
        Me.MarginedLabel3 = New Marvel.MarginedLabel()
        Me.EnhancedCheckbox1 = New Marvel.EnhancedCheckBox()
        Me.MarginedLabel4 = New Marvel.MarginedLabel()
        Me.VerticalStackPanel2 = New Marvel.VerticalStackPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel2 = New Marvel.MarginedLabel()
        Me.EnhancedComboBox2 = New Marvel.EnhancedComboBox()
        Me.EnhancedCheckbox2 = New Marvel.EnhancedCheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.EnhancedComboBox1 = New Marvel.EnhancedComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MarginedLabel1 = New Marvel.MarginedLabel()
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout()
        Me.VerticalStackPanel1.SuspendLayout()
        Me.VerticalStackPanel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Ext_BrowseDirectory
        '
        Me.Ext_BrowseDirectory.Description = "Browse to the directory where the configuration files exist or where they will be" & _
            " written."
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
        Me.StandardSplitContainer1.Panel2.Enabled = False
        Me.StandardSplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.StandardSplitContainer1.Panel2MinSize = 42
        Me.StandardSplitContainer1.Size = New System.Drawing.Size(484, 112)
        Me.StandardSplitContainer1.SplitterDistance = 69
        Me.StandardSplitContainer1.TabIndex = 0
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoScroll = True
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel3)
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedCheckbox1)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel4)
        Me.VerticalStackPanel1.Controls.Add(Me.VerticalStackPanel2)
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedCheckbox2)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(5, 5)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(474, 59)
        Me.VerticalStackPanel1.TabIndex = 0
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MarginedLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarginedLabel3.Location = New System.Drawing.Point(7, 109)
        Me.MarginedLabel3.Name = "MarginedLabel3"
        Me.MarginedLabel3.PrivateForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MarginedLabel3.Size = New System.Drawing.Size(433, 26)
        Me.MarginedLabel3.TabIndex = 4
        Me.MarginedLabel3.Text = "Your existing files may be overwritten.  You must click this warning to close thi" & _
            "s window."
        Me.MarginedLabel3.Visible = False
        '
        'EnhancedCheckbox1
        '
        Me.EnhancedCheckbox1.AutoSize = True
        Me.EnhancedCheckbox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox1.ID = "&_2014910880"
        Me.EnhancedCheckbox1.Location = New System.Drawing.Point(10, 87)
        Me.EnhancedCheckbox1.Name = "EnhancedCheckbox1"
        Me.EnhancedCheckbox1.Size = New System.Drawing.Size(191, 17)
        Me.EnhancedCheckbox1.TabIndex = 3
        Me.EnhancedCheckbox1.Text = "Check this box to load sample files."
        Me.EnhancedCheckbox1.UseVisualStyleBackColor = True
        Me.EnhancedCheckbox1.Visible = False
        '
        'MarginedLabel4
        '
        Me.MarginedLabel4.AutoSize = True
        Me.MarginedLabel4.Location = New System.Drawing.Point(90, 69)
        Me.MarginedLabel4.Name = "MarginedLabel4"
        Me.MarginedLabel4.PrivateForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MarginedLabel4.PrivateMargin = New System.Windows.Forms.Padding(85, 2, 2, 2)
        Me.MarginedLabel4.Size = New System.Drawing.Size(140, 13)
        Me.MarginedLabel4.TabIndex = 2
        Me.MarginedLabel4.Text = "The directory does not exist."
        Me.MarginedLabel4.Visible = False
        '
        'VerticalStackPanel2
        '
        Me.VerticalStackPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VerticalStackPanel2.AutoSize = True
        Me.VerticalStackPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel2.Controls.Add(Me.TableLayoutPanel2)
        Me.VerticalStackPanel2.Location = New System.Drawing.Point(5, 137)
        Me.VerticalStackPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel2.Name = "VerticalStackPanel2"
        Me.VerticalStackPanel2.Padding = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel2.Size = New System.Drawing.Size(437, 31)
        Me.VerticalStackPanel2.TabIndex = 5
        Me.VerticalStackPanel2.Visible = False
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
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedComboBox2, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(431, 25)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel2.AutoSize = True
        Me.MarginedLabel2.Location = New System.Drawing.Point(2, 6)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(69, 13)
        Me.MarginedLabel2.TabIndex = 0
        Me.MarginedLabel2.Text = "Environment:"
        '
        'EnhancedComboBox2
        '
        Me.EnhancedComboBox2.AllowContextMenu = False
        Me.EnhancedComboBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox2.Bound = ""
        Me.EnhancedComboBox2.BoundName = ""
        Me.EnhancedComboBox2.FormattingEnabled = True
        Me.EnhancedComboBox2.ID = "&_286583270"
        Me.EnhancedComboBox2.Location = New System.Drawing.Point(82, 2)
        Me.EnhancedComboBox2.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox2.Name = "EnhancedComboBox2"
        Me.EnhancedComboBox2.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox2.TabIndex = 1
        Me.EnhancedComboBox2.VariableType = Marvel.Enum.Type.String
        '
        'EnhancedCheckbox2
        '
        Me.EnhancedCheckbox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox2.AutoSize = True
        Me.EnhancedCheckbox2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox2.ID = "&_1595754843"
        Me.EnhancedCheckbox2.Location = New System.Drawing.Point(328, 173)
        Me.EnhancedCheckbox2.Name = "EnhancedCheckbox2"
        Me.EnhancedCheckbox2.Size = New System.Drawing.Size(119, 17)
        Me.EnhancedCheckbox2.TabIndex = 6
        Me.EnhancedCheckbox2.Text = "Show More Options"
        Me.EnhancedCheckbox2.UseVisualStyleBackColor = True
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
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedComboBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button1, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(90, 39)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(85, 3, 3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(349, 27)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'EnhancedComboBox1
        '
        Me.EnhancedComboBox1.AllowContextMenu = False
        Me.EnhancedComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox1.Bound = ""
        Me.EnhancedComboBox1.BoundName = ""
        Me.EnhancedComboBox1.FormattingEnabled = True
        Me.EnhancedComboBox1.ID = "&_1895423272"
        Me.EnhancedComboBox1.Location = New System.Drawing.Point(2, 3)
        Me.EnhancedComboBox1.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox1.Name = "EnhancedComboBox1"
        Me.EnhancedComboBox1.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox1.TabIndex = 0
        Me.EnhancedComboBox1.VariableType = Marvel.Enum.Type.String
        Me.EnhancedComboBox1.Verify = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(307, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 21)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel1.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(433, 26)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = "Choose a working directory, or select a directory from the drop-down list.  The w" & _
            "orking directory will contain all of the configuration files used to run the mod" & _
            "el."
        '
        'DirectoryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 112)
        Me.Controls.Add(Me.StandardSplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(500, 300)
        Me.MinimumSize = New System.Drawing.Size(500, 150)
        Me.Name = "DirectoryForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Choose a directory..."
        Me.StandardSplitContainer1.Panel1.ResumeLayout(False)
        Me.StandardSplitContainer1.ResumeLayout(False)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.VerticalStackPanel1.PerformLayout()
        Me.VerticalStackPanel2.ResumeLayout(False)
        Me.VerticalStackPanel2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StandardSplitContainer1 As Marvel.StandardSplitContainer
    Friend WithEvents VerticalStackPanel1 As Marvel.VerticalStackPanel
    Friend WithEvents MarginedLabel1 As Marvel.MarginedLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents EnhancedComboBox1 As Marvel.EnhancedComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel2 As Marvel.MarginedLabel
    Friend WithEvents EnhancedComboBox2 As Marvel.EnhancedComboBox
    Friend WithEvents EnhancedCheckbox1 As Marvel.EnhancedCheckBox
    Friend WithEvents MarginedLabel3 As Marvel.MarginedLabel
    Friend WithEvents EnhancedCheckbox2 As Marvel.EnhancedCheckBox
    Friend WithEvents Ext_BrowseDirectory As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents VerticalStackPanel2 As Marvel.VerticalStackPanel
    Friend WithEvents MarginedLabel4 As Marvel.MarginedLabel
End Class
End Namespace
