Namespace ParaMESH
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
        Me.Bar_Status = New System.Windows.Forms.ProgressBar()
        Me.Ext_Configuration = New System.ComponentModel.BackgroundWorker()
        Me.Ext_File = New System.ComponentModel.BackgroundWorker()
        Me.Ext_Verify = New System.ComponentModel.BackgroundWorker()
        Me.VerticalStackPanel1 = New ParaMESH.VerticalStackPanel()
        Me.MarginedLabel2 = New ParaMESH.MarginedLabel()
        Me.MarginedLabel1 = New ParaMESH.MarginedLabel()
        Me.VerticalStackPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Bar_Status
        '
        Me.Bar_Status.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bar_Status.Location = New System.Drawing.Point(10, 51)
        Me.Bar_Status.Margin = New System.Windows.Forms.Padding(5, 10, 5, 10)
        Me.Bar_Status.Name = "Bar_Status"
        Me.Bar_Status.Size = New System.Drawing.Size(474, 10)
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
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(0, 0)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(494, 72)
        Me.VerticalStackPanel1.TabIndex = 1
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel2.Location = New System.Drawing.Point(7, 28)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(480, 13)
        Me.MarginedLabel2.TabIndex = 1
        Me.MarginedLabel2.Visible = False
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel1.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(480, 13)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Visible = False
        '
        'WaitForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(494, 72)
        Me.Controls.Add(Me.VerticalStackPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 50)
        Me.Name = "WaitForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ParaMESH - Please Wait..."
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Bar_Status As System.Windows.Forms.ProgressBar
    Friend WithEvents Ext_Configuration As System.ComponentModel.BackgroundWorker
    Friend WithEvents Ext_File As System.ComponentModel.BackgroundWorker
    Friend WithEvents Ext_Verify As System.ComponentModel.BackgroundWorker
    Friend WithEvents VerticalStackPanel1 As VerticalStackPanel
    Friend WithEvents MarginedLabel1 As MarginedLabel
    Friend WithEvents MarginedLabel2 As MarginedLabel
End Class
End Namespace
