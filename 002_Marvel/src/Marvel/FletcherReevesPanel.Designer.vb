Namespace Marvel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FletcherReevesPanel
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel1 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox1 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel2 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox2 = New Marvel.EnhancedTextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(274, 48)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel1.AutoSize = True
        Me.MarginedLabel1.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(104, 13)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = "Convergence Value:"
        '
        'EnhancedTextBox1
        '
        Me.EnhancedTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox1.Bound = ""
        Me.EnhancedTextBox1.BoundName = ""
        Me.EnhancedTextBox1.DefaultValue = "0.000001"
        Me.EnhancedTextBox1.Description = "The search will stop when the relative reduction of the objective function is les" & _
            "s than the convergence value for three consecutive iterations."
        Me.EnhancedTextBox1.ID = "&_1609778387"
        Me.EnhancedTextBox1.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox1.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox1.Name = "EnhancedTextBox1"
        Me.EnhancedTextBox1.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox1.TabIndex = 1
        Me.EnhancedTextBox1.Text = "0.000001"
        Me.EnhancedTextBox1.VariableType = [Enum].Type.Real
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel2.AutoSize = True
        Me.MarginedLabel2.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(100, 13)
        Me.MarginedLabel2.TabIndex = 2
        Me.MarginedLabel2.Text = "Maximum Iterations:"
        '
        'EnhancedTextBox2
        '
        Me.EnhancedTextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox2.Bound = ""
        Me.EnhancedTextBox2.BoundName = ""
        Me.EnhancedTextBox2.DefaultValue = "20"
        Me.EnhancedTextBox2.Description = "The search will stop when the number of iterations reaches this number. Typical " & _
            "values range from 10 to 30."
        Me.EnhancedTextBox2.ID = "&_180445002"
        Me.EnhancedTextBox2.Location = New System.Drawing.Point(122, 26)
        Me.EnhancedTextBox2.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox2.Name = "EnhancedTextBox2"
        Me.EnhancedTextBox2.Size = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox2.TabIndex = 3
        Me.EnhancedTextBox2.Text = "20"
        Me.EnhancedTextBox2.VariableType = [Enum].Type.[Integer]
        '
        'FletcherReevesPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "FletcherReevesPanel"
        Me.Size = New System.Drawing.Size(274, 48)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel1 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox1 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel2 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox2 As Marvel.EnhancedTextBox

End Class
End Namespace
