<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VerifyForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VerifyForm))
        Me.StandardSplitContainer1 = New Marvel.StandardSplitContainer()
        Me.VerticalStackPanel1 = New Marvel.VerticalStackPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel2 = New Marvel.MarginedLabel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel1 = New Marvel.MarginedLabel()
        Me.EnhancedCheckbox2 = New Marvel.EnhancedCheckBox()
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout()
        Me.VerticalStackPanel1.SuspendLayout()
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
        Me.VerticalStackPanel1.AutoSize = True
        Me.VerticalStackPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel2)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(5, 5)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(474, 209)
        Me.VerticalStackPanel1.TabIndex = 1
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel2, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 57)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(448, 17)
        Me.TableLayoutPanel2.TabIndex = 1
        Me.TableLayoutPanel2.Visible = False
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.AutoSize = True
        Me.MarginedLabel2.Location = New System.Drawing.Point(2, 2)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(332, 13)
        Me.MarginedLabel2.TabIndex = 2
        Me.MarginedLabel2.Text = "This value is in error.  Correct or ignore this error to close this window."
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedCheckbox2, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 10)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(448, 44)
        Me.TableLayoutPanel1.TabIndex = 0
        Me.TableLayoutPanel1.Visible = False
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.AutoSize = True
        Me.MarginedLabel1.Location = New System.Drawing.Point(2, 2)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(370, 13)
        Me.MarginedLabel1.TabIndex = 1
        Me.MarginedLabel1.Text = "These values are in error.  Correct or ignore these errors to close this window."
        '
        'EnhancedCheckbox2
        '
        Me.EnhancedCheckbox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox2.AutoSize = True
        Me.EnhancedCheckbox2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox2.Description = "Check this box to ignore all errors.  Marvel will no longer verify these values."
        Me.EnhancedCheckbox2.ID = "&_2048602436"
        Me.EnhancedCheckbox2.Location = New System.Drawing.Point(343, 22)
        Me.EnhancedCheckbox2.Name = "EnhancedCheckbox2"
        Me.EnhancedCheckbox2.Size = New System.Drawing.Size(100, 17)
        Me.EnhancedCheckbox2.TabIndex = 0
        Me.EnhancedCheckbox2.Text = "Ignore All Errors"
        Me.EnhancedCheckbox2.UseVisualStyleBackColor = True
        '
        'VerifyForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 262)
        Me.Controls.Add(Me.StandardSplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(800, 500)
        Me.MinimumSize = New System.Drawing.Size(500, 200)
        Me.Name = "VerifyForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Please verify these values..."
        Me.StandardSplitContainer1.Panel1.ResumeLayout(False)
        Me.StandardSplitContainer1.Panel1.PerformLayout()
        Me.StandardSplitContainer1.ResumeLayout(False)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StandardSplitContainer1 As Marvel.StandardSplitContainer
    Friend WithEvents VerticalStackPanel1 As Marvel.VerticalStackPanel
    Friend WithEvents EnhancedCheckbox2 As Marvel.EnhancedCheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel1 As Marvel.MarginedLabel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel2 As Marvel.MarginedLabel

End Class
