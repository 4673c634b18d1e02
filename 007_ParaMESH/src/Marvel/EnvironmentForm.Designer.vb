Namespace Marvel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EnvironmentForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EnvironmentForm))
        Me.StandardSplitContainer1 = New Marvel.StandardSplitContainer()
        Me.VerticalStackPanel1 = New Marvel.VerticalStackPanel()
        Me.VerticalStackPanel2 = New Marvel.VerticalStackPanel()
        Me.MarginedLabel3 = New Marvel.MarginedLabel()
        Me.MarginedLabel4 = New Marvel.MarginedLabel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel5 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox3 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel6 = New Marvel.MarginedLabel()
        Me.EnhancedComboBox1 = New Marvel.EnhancedComboBox()
        Me.MarginedLabel8 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox2 = New Marvel.EnhancedTextBox()
        Me.EnhancedCheckbox1 = New Marvel.EnhancedCheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.EnhancedTextBox5 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel7 = New Marvel.MarginedLabel()
        Me.MarginedLabel2 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox1 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel1 = New Marvel.MarginedLabel()
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout()
        Me.VerticalStackPanel1.SuspendLayout()
        Me.VerticalStackPanel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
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
        Me.StandardSplitContainer1.TabIndex = 0
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoScroll = True
        Me.VerticalStackPanel1.Controls.Add(Me.VerticalStackPanel2)
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedCheckbox1)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(5, 5)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(474, 209)
        Me.VerticalStackPanel1.TabIndex = 0
        '
        'VerticalStackPanel2
        '
        Me.VerticalStackPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VerticalStackPanel2.AutoSize = True
        Me.VerticalStackPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel2.Controls.Add(Me.MarginedLabel3)
        Me.VerticalStackPanel2.Controls.Add(Me.MarginedLabel4)
        Me.VerticalStackPanel2.Controls.Add(Me.TableLayoutPanel2)
        Me.VerticalStackPanel2.Location = New System.Drawing.Point(5, 77)
        Me.VerticalStackPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel2.Name = "VerticalStackPanel2"
        Me.VerticalStackPanel2.Padding = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel2.Size = New System.Drawing.Size(437, 130)
        Me.VerticalStackPanel2.TabIndex = 2
        Me.VerticalStackPanel2.Visible = False
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.AutoSize = True
        Me.MarginedLabel3.Header = True
        Me.MarginedLabel3.Location = New System.Drawing.Point(8, 4)
        Me.MarginedLabel3.Name = "MarginedLabel3"
        Me.MarginedLabel3.PrivateForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel3.Size = New System.Drawing.Size(95, 13)
        Me.MarginedLabel3.TabIndex = 0
        Me.MarginedLabel3.Text = "Advanced Options"
        '
        'MarginedLabel4
        '
        Me.MarginedLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel4.Location = New System.Drawing.Point(2, 25)
        Me.MarginedLabel4.Name = "MarginedLabel4"
        Me.MarginedLabel4.Size = New System.Drawing.Size(433, 26)
        Me.MarginedLabel4.TabIndex = 1
        Me.MarginedLabel4.Text = "Note: Support for ""Classic""-style forms can only be inherited programmatically, a" & _
            "nd cannot be set using this window."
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
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel6, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedComboBox1, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel8, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedTextBox2, 1, 2)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 54)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(431, 73)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'MarginedLabel5
        '
        Me.MarginedLabel5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel5.AutoSize = True
        Me.MarginedLabel5.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel5.Name = "MarginedLabel5"
        Me.MarginedLabel5.Size = New System.Drawing.Size(51, 13)
        Me.MarginedLabel5.TabIndex = 0
        Me.MarginedLabel5.Text = "Help File:"
        '
        'EnhancedTextBox3
        '
        Me.EnhancedTextBox3.AllowContextMenu = False
        Me.EnhancedTextBox3.AllowNothing = True
        Me.EnhancedTextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox3.Bound = ""
        Me.EnhancedTextBox3.BoundName = ""
        Me.EnhancedTextBox3.Description = "An external HTML or web-browsable help file."
        Me.EnhancedTextBox3.ID = "&_434233298"
        Me.EnhancedTextBox3.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox3.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox3.Name = "EnhancedTextBox3"
        Me.EnhancedTextBox3.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox3.TabIndex = 1
        Me.EnhancedTextBox3.VariableType = [Enum].Type.String
        '
        'MarginedLabel6
        '
        Me.MarginedLabel6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel6.AutoSize = True
        Me.MarginedLabel6.Location = New System.Drawing.Point(2, 30)
        Me.MarginedLabel6.Name = "MarginedLabel6"
        Me.MarginedLabel6.Size = New System.Drawing.Size(99, 13)
        Me.MarginedLabel6.TabIndex = 2
        Me.MarginedLabel6.Text = "Preferred Optimizer:"
        '
        'EnhancedComboBox1
        '
        Me.EnhancedComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox1.Bound = ""
        Me.EnhancedComboBox1.BoundName = ""
        Me.EnhancedComboBox1.FormattingEnabled = True
        Me.EnhancedComboBox1.ID = "&_410177920"
        Me.EnhancedComboBox1.Location = New System.Drawing.Point(122, 26)
        Me.EnhancedComboBox1.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox1.Name = "EnhancedComboBox1"
        Me.EnhancedComboBox1.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox1.TabIndex = 3
        Me.EnhancedComboBox1.VariableType = [Enum].Type.String
        '
        'MarginedLabel8
        '
        Me.MarginedLabel8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel8.AutoSize = True
        Me.MarginedLabel8.Location = New System.Drawing.Point(2, 54)
        Me.MarginedLabel8.Name = "MarginedLabel8"
        Me.MarginedLabel8.Size = New System.Drawing.Size(90, 13)
        Me.MarginedLabel8.TabIndex = 4
        Me.MarginedLabel8.Text = "Sample Directory:"
        '
        'EnhancedTextBox2
        '
        Me.EnhancedTextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox2.Bound = ""
        Me.EnhancedTextBox2.BoundName = ""
        Me.EnhancedTextBox2.Description = "An existing directory that contains a working configuration of the model."
        Me.EnhancedTextBox2.ID = "&_79020575"
        Me.EnhancedTextBox2.Location = New System.Drawing.Point(122, 51)
        Me.EnhancedTextBox2.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox2.Name = "EnhancedTextBox2"
        Me.EnhancedTextBox2.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox2.TabIndex = 5
        Me.EnhancedTextBox2.VariableType = [Enum].Type.String
        '
        'EnhancedCheckbox1
        '
        Me.EnhancedCheckbox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox1.AutoSize = True
        Me.EnhancedCheckbox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox1.ID = "&_785605189"
        Me.EnhancedCheckbox1.Location = New System.Drawing.Point(328, 212)
        Me.EnhancedCheckbox1.Name = "EnhancedCheckbox1"
        Me.EnhancedCheckbox1.Size = New System.Drawing.Size(119, 17)
        Me.EnhancedCheckbox1.TabIndex = 3
        Me.EnhancedCheckbox1.Text = "Show More Options"
        Me.EnhancedCheckbox1.UseVisualStyleBackColor = True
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
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox5, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel7, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox1, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 26)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(431, 48)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'EnhancedTextBox5
        '
        Me.EnhancedTextBox5.AllowContextMenu = False
        Me.EnhancedTextBox5.AllowNothing = True
        Me.EnhancedTextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox5.Bound = ""
        Me.EnhancedTextBox5.BoundName = ""
        Me.EnhancedTextBox5.Description = "The name of the black-box or standalone executable to call the model.  The execut" & _
            "able can also be a batch file."
        Me.EnhancedTextBox5.ID = "&_1324248834"
        Me.EnhancedTextBox5.Location = New System.Drawing.Point(122, 26)
        Me.EnhancedTextBox5.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox5.Name = "EnhancedTextBox5"
        Me.EnhancedTextBox5.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox5.TabIndex = 3
        Me.EnhancedTextBox5.VariableType = [Enum].Type.String
        '
        'MarginedLabel7
        '
        Me.MarginedLabel7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel7.AutoSize = True
        Me.MarginedLabel7.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel7.Name = "MarginedLabel7"
        Me.MarginedLabel7.Size = New System.Drawing.Size(113, 13)
        Me.MarginedLabel7.TabIndex = 2
        Me.MarginedLabel7.Text = "Executable File Name:"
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
        Me.EnhancedTextBox1.Bound = ""
        Me.EnhancedTextBox1.BoundName = ""
        Me.EnhancedTextBox1.Description = "The name of the environment should be unique."
        Me.EnhancedTextBox1.ID = "&_1975289154"
        Me.EnhancedTextBox1.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox1.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.Name = "EnhancedTextBox1"
        Me.EnhancedTextBox1.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.TabIndex = 1
        Me.EnhancedTextBox1.VariableType = [Enum].Type.String
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.AutoSize = True
        Me.MarginedLabel1.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(235, 13)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = "Use these settings to configure the environment."
        '
        'EnvironmentForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 262)
        Me.Controls.Add(Me.StandardSplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(500, 400)
        Me.MinimumSize = New System.Drawing.Size(500, 200)
        Me.Name = "EnvironmentForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configure the environment..."
        Me.StandardSplitContainer1.Panel1.ResumeLayout(False)
        Me.StandardSplitContainer1.ResumeLayout(False)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.VerticalStackPanel1.PerformLayout()
        Me.VerticalStackPanel2.ResumeLayout(False)
        Me.VerticalStackPanel2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StandardSplitContainer1 As Marvel.StandardSplitContainer
    Friend WithEvents VerticalStackPanel1 As Marvel.VerticalStackPanel
    Friend WithEvents MarginedLabel1 As Marvel.MarginedLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel2 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox1 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel3 As Marvel.MarginedLabel
    Friend WithEvents EnhancedCheckbox1 As Marvel.EnhancedCheckBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel5 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox3 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel7 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox5 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel4 As Marvel.MarginedLabel
    Friend WithEvents VerticalStackPanel2 As Marvel.VerticalStackPanel
    Friend WithEvents MarginedLabel6 As Marvel.MarginedLabel
    Friend WithEvents EnhancedComboBox1 As Marvel.EnhancedComboBox
    Friend WithEvents MarginedLabel8 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox2 As Marvel.EnhancedTextBox
End Class
End Namespace
