Namespace Marvel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ODSearchCell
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
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel2 = New Marvel.MarginedLabel()
        Me.EnhancedTextBox1 = New Marvel.EnhancedTextBox()
        Me.MarginedLabel3 = New Marvel.MarginedLabel()
        Me.EnhancedComboBox1 = New Marvel.EnhancedComboBox()
        Me.VerticalStackPanel1 = New Marvel.VerticalStackPanel()
        Me.MarginedLabel1 = New Marvel.MarginedLabel()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.VerticalStackPanel1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedTextBox1, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel3, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedComboBox1, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.MarginedLabel2, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 31)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(264, 49)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel2.AutoSize = True
        Me.MarginedLabel2.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(104, 13)
        Me.MarginedLabel2.TabIndex = 0
        Me.MarginedLabel2.Text = "Convergence Value:"
        '
        'EnhancedTextBox1
        '
        Me.EnhancedTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox1.Bound = ""
        Me.EnhancedTextBox1.BoundName = ""
        Me.EnhancedTextBox1.DefaultValue = "0.0001"
        Me.EnhancedTextBox1.Description = "The convergence value for one-dimensional (or ""line"") search."
        Me.EnhancedTextBox1.ID = "&_1696432925"
        Me.EnhancedTextBox1.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox1.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox1.Name = "EnhancedTextBox1"
        Me.EnhancedTextBox1.Size = New System.Drawing.Size(140, 20)
        Me.EnhancedTextBox1.TabIndex = 1
        Me.EnhancedTextBox1.Text = "0.0001"
        Me.EnhancedTextBox1.VariableType = Marvel.[Enum].Type.Real
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel3.AutoSize = True
        Me.MarginedLabel3.Location = New System.Drawing.Point(2, 30)
        Me.MarginedLabel3.Name = "MarginedLabel3"
        Me.MarginedLabel3.Size = New System.Drawing.Size(46, 13)
        Me.MarginedLabel3.TabIndex = 2
        Me.MarginedLabel3.Text = "Method:"
        '
        'EnhancedComboBox1
        '
        Me.EnhancedComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.EnhancedComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.EnhancedComboBox1.Bound = ""
        Me.EnhancedComboBox1.BoundName = ""
        Me.EnhancedComboBox1.DefaultValue = "Brent"
        Me.EnhancedComboBox1.Description = "The Golden-Section method uses the ’Golden Ratio’ to sub-divide a region known t" & _
            "o bound the minimum. Brent’s Method is a hybrid of polynomial interpolation and " & _
            "Golden-Section techniques."
        Me.EnhancedComboBox1.FormattingEnabled = True
        Me.EnhancedComboBox1.ID = "&_1909175261"
        Me.EnhancedComboBox1.Items.AddRange(New Object() {"Brent", "Golden Section"})
        Me.EnhancedComboBox1.Location = New System.Drawing.Point(122, 26)
        Me.EnhancedComboBox1.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox1.Name = "EnhancedComboBox1"
        Me.EnhancedComboBox1.Range = "Brent:Golden Section"
        Me.EnhancedComboBox1.RangeType = Marvel.[Enum].Range.Discrete
        Me.EnhancedComboBox1.Size = New System.Drawing.Size(140, 21)
        Me.EnhancedComboBox1.TabIndex = 3
        Me.EnhancedComboBox1.Text = "Brent"
        Me.EnhancedComboBox1.VariableType = Marvel.[Enum].Type.[String]
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoSize = True
        Me.VerticalStackPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel2)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(0, 0)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(290, 88)
        Me.VerticalStackPanel1.TabIndex = 2
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.AutoSize = True
        Me.MarginedLabel1.Header = True
        Me.MarginedLabel1.Location = New System.Drawing.Point(13, 10)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(97, 13)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = "1D Search Options"
        '
        'ODSearchCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.VerticalStackPanel1)
        Me.Name = "ODSearchCell"
        Me.Size = New System.Drawing.Size(290, 88)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.VerticalStackPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel2 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox1 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel3 As Marvel.MarginedLabel
    Friend WithEvents EnhancedComboBox1 As Marvel.EnhancedComboBox
    Friend WithEvents VerticalStackPanel1 As Marvel.VerticalStackPanel
    Friend WithEvents MarginedLabel1 As Marvel.MarginedLabel

End Class
End Namespace
