<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.ComponentModel.ToolboxItem(False)> _
Partial Class VerifyCell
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VerifyCell))
        Me.VerticalStackPanel1 = New Marvel.VerticalStackPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel1 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox1 = New Marvel.EnhancedTextBox()
        Me.EnhancedComboBox1 = New Marvel.EnhancedComboBox()
        Me.MarginedLabel2 = New Marvel.MarginedLabel()
        Me.CheckBox1 = New Marvel.EnhancedCheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ErrorProvider2 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.VerticalStackPanel1.SuspendLayout
        Me.TableLayoutPanel1.SuspendLayout
        CType(Me.ErrorProvider1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ErrorProvider2,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoSize = true
        Me.VerticalStackPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel1.Controls.Add(Me.Panel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(0, 0)
        Me.VerticalStackPanel1.MinimumSize = New System.Drawing.Size(500, 0)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Padding = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(500, 80)
        Me.VerticalStackPanel1.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = true
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100!))
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedComboBox1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.CheckBox1, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 11)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(500, 66)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel1.AutoSize = true
        Me.MarginedLabel1.Location = New System.Drawing.Point(0, 26)
        Me.MarginedLabel1.Margin = New System.Windows.Forms.Padding(0, 2, 2, 2)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.TableLayoutPanel1.SetRowSpan(Me.MarginedLabel1, 3)
        Me.MarginedLabel1.Size = New System.Drawing.Size(62, 13)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = "New Value:"
        '
        'EnhancedTextBox1
        '
        Me.EnhancedTextBox1.AllowContextMenu = false
        Me.EnhancedTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox1.Location = New System.Drawing.Point(102, 2)
        Me.EnhancedTextBox1.Margin = New System.Windows.Forms.Padding(2, 2, 32, 2)
        Me.EnhancedTextBox1.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.Name = "EnhancedTextBox1"
        Me.EnhancedTextBox1.Size = New System.Drawing.Size(266, 20)
        Me.EnhancedTextBox1.TabIndex = 1
        Me.EnhancedTextBox1.Verify = false
        Me.EnhancedTextBox1.Visible = false
        '
        'EnhancedComboBox1
        '
        Me.EnhancedComboBox1.AllowContextMenu = false
        Me.EnhancedComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox1.FormattingEnabled = true
        Me.EnhancedComboBox1.Location = New System.Drawing.Point(102, 26)
        Me.EnhancedComboBox1.Margin = New System.Windows.Forms.Padding(2, 2, 32, 2)
        Me.EnhancedComboBox1.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox1.Name = "EnhancedComboBox1"
        Me.EnhancedComboBox1.Size = New System.Drawing.Size(266, 21)
        Me.EnhancedComboBox1.TabIndex = 2
        Me.EnhancedComboBox1.Verify = false
        Me.EnhancedComboBox1.Visible = false
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.AutoSize = true
        Me.MarginedLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MarginedLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.MarginedLabel2.Location = New System.Drawing.Point(102, 51)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(296, 13)
        Me.MarginedLabel2.TabIndex = 3
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = true
        Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox1.Location = New System.Drawing.Point(405, 5)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(5, 5, 0, 5)
        Me.CheckBox1.Name = "CheckBox1"
        Me.TableLayoutPanel1.SetRowSpan(Me.CheckBox1, 3)
        Me.CheckBox1.Size = New System.Drawing.Size(95, 56)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "Check this box to ignore this error."
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox1.UseVisualStyleBackColor = true
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Panel1.Location = New System.Drawing.Point(0, 5)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 1)
        Me.Panel1.TabIndex = 0
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        Me.ErrorProvider1.Icon = CType(resources.GetObject("ErrorProvider1.Icon"),System.Drawing.Icon)
        '
        'ErrorProvider2
        '
        Me.ErrorProvider2.ContainerControl = Me
        Me.ErrorProvider2.Icon = CType(resources.GetObject("ErrorProvider2.Icon"),System.Drawing.Icon)
        '
        'VerifyCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = true
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.VerticalStackPanel1)
        Me.Name = "VerifyCell"
        Me.Size = New System.Drawing.Size(500, 80)
        Me.VerticalStackPanel1.ResumeLayout(false)
        Me.VerticalStackPanel1.PerformLayout
        Me.TableLayoutPanel1.ResumeLayout(false)
        Me.TableLayoutPanel1.PerformLayout
        CType(Me.ErrorProvider1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ErrorProvider2,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents VerticalStackPanel1 As VerticalStackPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel1 As MarginedLabel
    Friend WithEvents EnhancedTextBox1 As EnhancedTextBox
    Friend WithEvents EnhancedComboBox1 As EnhancedComboBox
    Friend WithEvents MarginedLabel2 As MarginedLabel
    Friend WithEvents CheckBox1 As EnhancedCheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ErrorProvider2 As System.Windows.Forms.ErrorProvider
End Class
