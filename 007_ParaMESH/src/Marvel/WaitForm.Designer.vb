Namespace Marvel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WaitForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WaitForm))
        Me.Bar_Status = New System.Windows.Forms.ProgressBar
        Me.Ext_Configuration = New System.ComponentModel.BackgroundWorker
        Me.Ext_File = New System.ComponentModel.BackgroundWorker
        Me.Ext_Verify = New System.ComponentModel.BackgroundWorker
        Me.VerticalStackPanel1 = New VerticalStackPanel
        Me.MarginedLabel2 = New MarginedLabel
        Me.MarginedLabel1 = New MarginedLabel
        Me.StandardSplitContainer1 = New StandardSplitContainer
        Me.VerticalStackPanel1.SuspendLayout()
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Bar_Status
        '
        Me.Bar_Status.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bar_Status.Location = New System.Drawing.Point(10, 48)
        Me.Bar_Status.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.Bar_Status.Name = "Bar_Status"
        Me.Bar_Status.Size = New System.Drawing.Size(427, 10)
        Me.Bar_Status.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.Bar_Status.TabIndex = 2
        '
        'Ext_Configuration
        '
        Me.Ext_Configuration.WorkerSupportsCancellation = True
        '
        'Ext_File
        '
        Me.Ext_File.WorkerSupportsCancellation = True
        '
        'Ext_Verify
        '
        Me.Ext_Verify.WorkerSupportsCancellation = True
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoScroll = True
        Me.VerticalStackPanel1.AutoSize = True
        Me.VerticalStackPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel2)
        Me.VerticalStackPanel1.Controls.Add(Me.Bar_Status)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(5, 5)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(474, 52)
        Me.VerticalStackPanel1.TabIndex = 1
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel2.Location = New System.Drawing.Point(7, 25)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(433, 13)
        Me.MarginedLabel2.TabIndex = 1
        Me.MarginedLabel2.Visible = False
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel1.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(433, 13)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Visible = False
        '
        'StandardSplitContainer1
        '
        Me.StandardSplitContainer1.Button1_Enabled = False
        Me.StandardSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StandardSplitContainer1.FormSize = True
        Me.StandardSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.StandardSplitContainer1.MinimumSize = New System.Drawing.Size(0, 42)
        Me.StandardSplitContainer1.Name = "StandardSplitContainer1"
        '
        'StandardSplitContainer1.Panel1
        '
        Me.StandardSplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.StandardSplitContainer1.Panel1.Controls.Add(Me.VerticalStackPanel1)
        Me.StandardSplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(5)
        '
        'StandardSplitContainer1.Panel2
        '
        Me.StandardSplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.StandardSplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.StandardSplitContainer1.Panel2Collapsed = True
        Me.StandardSplitContainer1.Panel2MinSize = 42
        Me.StandardSplitContainer1.Size = New System.Drawing.Size(484, 62)
        Me.StandardSplitContainer1.SplitterDistance = 20
        Me.StandardSplitContainer1.SplitterWidth = 4
        Me.StandardSplitContainer1.TabIndex = 2
        '
        'WaitForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 62)
        Me.Controls.Add(Me.StandardSplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(500, 200)
        Me.MinimumSize = New System.Drawing.Size(500, 50)
        Me.Name = "WaitForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please Wait..."
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.StandardSplitContainer1.Panel1.ResumeLayout(False)
        Me.StandardSplitContainer1.Panel1.PerformLayout()
        Me.StandardSplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Bar_Status As System.Windows.Forms.ProgressBar
    Friend WithEvents Ext_Configuration As System.ComponentModel.BackgroundWorker
    Friend WithEvents Ext_File As System.ComponentModel.BackgroundWorker
    Friend WithEvents Ext_Verify As System.ComponentModel.BackgroundWorker
    Friend WithEvents VerticalStackPanel1 As VerticalStackPanel
    Friend WithEvents MarginedLabel1 As MarginedLabel
    Friend WithEvents MarginedLabel2 As MarginedLabel
    Friend WithEvents StandardSplitContainer1 As StandardSplitContainer

End Class
End Namespace
