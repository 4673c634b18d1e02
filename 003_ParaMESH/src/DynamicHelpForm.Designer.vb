<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DynamicHelpForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DynamicHelpForm))
        Me.ScrollableVerticalStackPanel1 = New ParaMESH.VerticalStackPanel
        Me.MarginedLabel3 = New ParaMESH.MarginedLabel
        Me.MarginedLabel2 = New ParaMESH.MarginedLabel
        Me.MarginedLabel1 = New ParaMESH.MarginedLabel
        Me.ScrollableVerticalStackPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ScrollableVerticalStackPanel1
        '
        Me.ScrollableVerticalStackPanel1.AutoScroll = True
        Me.ScrollableVerticalStackPanel1.AutoSize = True
        Me.ScrollableVerticalStackPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ScrollableVerticalStackPanel1.Controls.Add(Me.MarginedLabel3)
        Me.ScrollableVerticalStackPanel1.Controls.Add(Me.MarginedLabel2)
        Me.ScrollableVerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.ScrollableVerticalStackPanel1.Location = New System.Drawing.Point(5, 5)
        Me.ScrollableVerticalStackPanel1.MaximumSize = New System.Drawing.Size(290, 140)
        Me.ScrollableVerticalStackPanel1.MinimumSize = New System.Drawing.Size(290, 0)
        Me.ScrollableVerticalStackPanel1.Name = "ScrollableVerticalStackPanel1"
        Me.ScrollableVerticalStackPanel1.Padding = New System.Windows.Forms.Padding(0)
        Me.ScrollableVerticalStackPanel1.Size = New System.Drawing.Size(290, 56)
        Me.ScrollableVerticalStackPanel1.TabIndex = 2
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel3.Location = New System.Drawing.Point(2, 41)
        Me.MarginedLabel3.Name = "MarginedLabel3"
        Me.MarginedLabel3.Size = New System.Drawing.Size(0, 13)
        Me.MarginedLabel3.TabIndex = 2
        Me.MarginedLabel3.Visible = False
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel2.Location = New System.Drawing.Point(2, 23)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(0, 13)
        Me.MarginedLabel2.TabIndex = 1
        Me.MarginedLabel2.Visible = False
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarginedLabel1.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(286, 13)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Visible = False
        '
        'DynamicHelpForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(300, 100)
        Me.ControlBox = False
        Me.Controls.Add(Me.ScrollableVerticalStackPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DynamicHelpForm"
        Me.Opacity = 0.9
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "DynamicHelp - Field Information"
        Me.ScrollableVerticalStackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ScrollableVerticalStackPanel1 As ParaMESH.VerticalStackPanel
    Friend WithEvents MarginedLabel3 As ParaMESH.MarginedLabel
    Friend WithEvents MarginedLabel2 As ParaMESH.MarginedLabel
    Friend WithEvents MarginedLabel1 As ParaMESH.MarginedLabel
End Class
