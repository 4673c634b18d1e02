Namespace Marvel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutForm))
        Me.StandardSplitContainer1 = New Marvel.StandardSplitContainer()
        Me.VerticalStackPanel1 = New Marvel.VerticalStackPanel()
        Me.MarginedLabel8 = New Marvel.MarginedLabel()
        Me.MarginedLabel7 = New Marvel.MarginedLabel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel5 = New Marvel.MarginedLabel()
        Me.MarginedLabel6 = New Marvel.MarginedLabel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel1 = New Marvel.MarginedLabel()
        Me.MarginedLabel2 = New Marvel.MarginedLabel()
        Me.MarginedLabel3 = New Marvel.MarginedLabel()
        Me.MarginedLabel4 = New Marvel.MarginedLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout()
        Me.VerticalStackPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.StandardSplitContainer1.Size = New System.Drawing.Size(494, 172)
        Me.StandardSplitContainer1.SplitterDistance = 129
        Me.StandardSplitContainer1.SplitterWidth = 1
        Me.StandardSplitContainer1.TabIndex = 0
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoScroll = True
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel8)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel7)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel2)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel1.Controls.Add(Me.PictureBox1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(5, 5)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(484, 119)
        Me.VerticalStackPanel1.TabIndex = 1
        '
        'MarginedLabel8
        '
        Me.MarginedLabel8.AutoSize = True
        Me.MarginedLabel8.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel8.Header = True
        Me.MarginedLabel8.Location = New System.Drawing.Point(7, 75)
        Me.MarginedLabel8.Margin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.MarginedLabel8.Name = "MarginedLabel8"
        Me.MarginedLabel8.Size = New System.Drawing.Size(101, 13)
        Me.MarginedLabel8.TabIndex = 1
        Me.MarginedLabel8.Text = "Release Information"
        '
        'MarginedLabel7
        '
        Me.MarginedLabel7.AutoSize = True
        Me.MarginedLabel7.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel7.Header = True
        Me.MarginedLabel7.Location = New System.Drawing.Point(7, 132)
        Me.MarginedLabel7.Margin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.MarginedLabel7.Name = "MarginedLabel7"
        Me.MarginedLabel7.Size = New System.Drawing.Size(96, 13)
        Me.MarginedLabel7.TabIndex = 3
        Me.MarginedLabel7.Text = "System Information"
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
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel6, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 150)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(451, 17)
        Me.TableLayoutPanel2.TabIndex = 4
        '
        'MarginedLabel5
        '
        Me.MarginedLabel5.AutoSize = True
        Me.MarginedLabel5.Location = New System.Drawing.Point(2, 2)
        Me.MarginedLabel5.Name = "MarginedLabel5"
        Me.MarginedLabel5.Size = New System.Drawing.Size(44, 13)
        Me.MarginedLabel5.TabIndex = 0
        Me.MarginedLabel5.Text = "System:"
        '
        'MarginedLabel6
        '
        Me.MarginedLabel6.AutoSize = True
        Me.MarginedLabel6.Location = New System.Drawing.Point(122, 2)
        Me.MarginedLabel6.Name = "MarginedLabel6"
        Me.MarginedLabel6.Size = New System.Drawing.Size(95, 13)
        Me.MarginedLabel6.TabIndex = 1
        Me.MarginedLabel6.Text = "ParaMESH_IO.xml"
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
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel4, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 93)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(451, 34)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.AutoSize = True
        Me.MarginedLabel1.Location = New System.Drawing.Point(2, 2)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(45, 13)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = "Version:"
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.AutoSize = True
        Me.MarginedLabel2.Location = New System.Drawing.Point(122, 2)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(78, 13)
        Me.MarginedLabel2.TabIndex = 1
        Me.MarginedLabel2.Text = "ParaMESH 1.3"
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.AutoSize = True
        Me.MarginedLabel3.Location = New System.Drawing.Point(2, 19)
        Me.MarginedLabel3.Name = "MarginedLabel3"
        Me.MarginedLabel3.Size = New System.Drawing.Size(70, 13)
        Me.MarginedLabel3.TabIndex = 2
        Me.MarginedLabel3.Text = "Administrator:"
        '
        'MarginedLabel4
        '
        Me.MarginedLabel4.AutoSize = True
        Me.MarginedLabel4.Location = New System.Drawing.Point(122, 19)
        Me.MarginedLabel4.Name = "MarginedLabel4"
        Me.MarginedLabel4.Size = New System.Drawing.Size(113, 13)
        Me.MarginedLabel4.TabIndex = 3
        Me.MarginedLabel4.Text = "administrator@contact.example"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = Global.My.Resources.Resources.ParaMESH_IMG
        Me.PictureBox1.Location = New System.Drawing.Point(197, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(262, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'AboutForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 172)
        Me.Controls.Add(Me.StandardSplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(500, 300)
        Me.MinimumSize = New System.Drawing.Size(500, 200)
        Me.Name = "AboutForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ParaMESH"
        Me.StandardSplitContainer1.Panel1.ResumeLayout(False)
        Me.StandardSplitContainer1.ResumeLayout(False)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.VerticalStackPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StandardSplitContainer1 As Marvel.StandardSplitContainer
    Friend WithEvents VerticalStackPanel1 As Marvel.VerticalStackPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel5 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel6 As Marvel.MarginedLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel1 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel2 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel3 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel4 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel7 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel8 As Marvel.MarginedLabel
End Class
End Namespace
