<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.StandardSplitContainer1 = New Marvel.StandardSplitContainer
        Me.VerticalStackPanel1 = New Marvel.VerticalStackPanel
        Me.MarginedLabel3 = New Marvel.MarginedLabel
        Me.MarginedLabel1 = New Marvel.MarginedLabel
        Me.MarginedLabel8 = New Marvel.MarginedLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout()
        Me.VerticalStackPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.StandardSplitContainer1.Size = New System.Drawing.Size(494, 198)
        Me.StandardSplitContainer1.SplitterDistance = 155
        Me.StandardSplitContainer1.TabIndex = 0
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoScroll = True
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel3)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel8)
        Me.VerticalStackPanel1.Controls.Add(Me.PictureBox1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(5, 5)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(484, 145)
        Me.VerticalStackPanel1.TabIndex = 1
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel3.AutoSize = True
        Me.MarginedLabel3.Location = New System.Drawing.Point(403, 118)
        Me.MarginedLabel3.Name = "MarginedLabel3"
        Me.MarginedLabel3.Size = New System.Drawing.Size(74, 13)
        Me.MarginedLabel3.TabIndex = 3
        Me.MarginedLabel3.Text = "Code: START"
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel1.Location = New System.Drawing.Point(7, 90)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(460, 26)
        Me.MarginedLabel1.TabIndex = 2
        Me.MarginedLabel1.Text = "ParaMESH has encountered a critical error.  Close this window and restart the app" & _
            "lication.  Contact your ParaMESH administrator if this problem persists."
        '
        'MarginedLabel8
        '
        Me.MarginedLabel8.AutoSize = True
        Me.MarginedLabel8.Header = True
        Me.MarginedLabel8.HeaderMargin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.MarginedLabel8.Location = New System.Drawing.Point(7, 75)
        Me.MarginedLabel8.Name = "MarginedLabel8"
        Me.MarginedLabel8.PrivateForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel8.Size = New System.Drawing.Size(63, 13)
        Me.MarginedLabel8.TabIndex = 1
        Me.MarginedLabel8.Text = "Critical Error"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = Global.ParaMESH.My.Resources.Resources.ParaMESH_IMG
        Me.PictureBox1.Location = New System.Drawing.Point(214, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(262, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 198)
        Me.ControlBox = False
        Me.Controls.Add(Me.StandardSplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(500, 300)
        Me.MinimumSize = New System.Drawing.Size(500, 200)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ParaMESH"
        Me.StandardSplitContainer1.Panel1.ResumeLayout(False)
        Me.StandardSplitContainer1.ResumeLayout(False)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.VerticalStackPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StandardSplitContainer1 As Marvel.StandardSplitContainer
    Friend WithEvents VerticalStackPanel1 As Marvel.VerticalStackPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MarginedLabel8 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel1 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel3 As Marvel.MarginedLabel
End Class
