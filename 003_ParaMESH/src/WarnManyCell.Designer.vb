<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WarnManyCell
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
        Me.VerticalStackPanel1 = New ParaMESH.VerticalStackPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.MarginedLabel2 = New ParaMESH.MarginedLabel
        Me.MarginedLabel1 = New ParaMESH.MarginedLabel
        Me.VerticalStackPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoSize = True
        Me.VerticalStackPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel1.Controls.Add(Me.Panel1)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel2)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(0, 0)
        Me.VerticalStackPanel1.MinimumSize = New System.Drawing.Size(300, 0)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Padding = New System.Windows.Forms.Padding(0)
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(300, 45)
        Me.VerticalStackPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Panel1.Location = New System.Drawing.Point(0, 5)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(300, 1)
        Me.Panel1.TabIndex = 0
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel2.Location = New System.Drawing.Point(0, 30)
        Me.MarginedLabel2.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(0, 13)
        Me.MarginedLabel2.TabIndex = 2
        Me.MarginedLabel2.Visible = False
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel1.Location = New System.Drawing.Point(0, 11)
        Me.MarginedLabel1.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(193, 14)
        Me.MarginedLabel1.TabIndex = 1
        Me.MarginedLabel1.Text = "ParaMESH has encountered an error."
        '
        'WarnManyCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.VerticalStackPanel1)
        Me.Name = "WarnManyCell"
        Me.Size = New System.Drawing.Size(300, 45)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VerticalStackPanel1 As ParaMESH.VerticalStackPanel
    Friend WithEvents MarginedLabel1 As ParaMESH.MarginedLabel
    Friend WithEvents MarginedLabel2 As ParaMESH.MarginedLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
