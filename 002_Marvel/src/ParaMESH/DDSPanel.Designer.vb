Namespace ParaMESH
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class DDSPanel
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
        Me.components = New System.ComponentModel.Container
        Me.MarginedLabel1 = New ParaMESH.MarginedLabel
        Me.EnhancedTextBox1 = New ParaMESH.EnhancedTextBox
        Me.MarginedLabel2 = New ParaMESH.MarginedLabel
        Me.EnhancedTextBox2 = New ParaMESH.EnhancedTextBox
        Me.VerticalStackPanel1 = New ParaMESH.VerticalStackPanel
        Me.EnhancedRadioButton2 = New ParaMESH.EnhancedRadioButton
        Me.EnhancedRadioButton1 = New ParaMESH.EnhancedRadioButton
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.VerticalStackPanel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel1.AutoSize = True
        Me.MarginedLabel1.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(100, 13)
        Me.MarginedLabel1.TabIndex = 6
        Me.MarginedLabel1.Text = "Maximum Iterations:"
        '
        'EnhancedTextBox1
        '
        Me.EnhancedTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox1.BackupValue = "100"
        Me.EnhancedTextBox1.DefaultValue = "100"
        Me.EnhancedTextBox1.Description = "Specify the number of model evaluations that will be performed by the DDS algorit" & _
            "hm.  Typical values range from 100 to 1,000."
        Me.EnhancedTextBox1.FieldType = ParaMESH.FieldType.PosInteger
        Me.EnhancedTextBox1.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox1.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox1.Name = "EnhancedTextBox1"
        Me.EnhancedTextBox1.Size = New System.Drawing.Size(72, 20)
        Me.EnhancedTextBox1.TabIndex = 7
        Me.EnhancedTextBox1.Text = "100"
        Me.EnhancedTextBox1.Value = "100"
        Me.EnhancedTextBox1.VariableType = ParaMESH.VariableType.Controlled
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel2.AutoSize = True
        Me.MarginedLabel2.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(97, 13)
        Me.MarginedLabel2.TabIndex = 8
        Me.MarginedLabel2.Text = "Perturbation Value:"
        '
        'EnhancedTextBox2
        '
        Me.EnhancedTextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox2.BackupValue = "0.5"
        Me.EnhancedTextBox2.DefaultValue = "0.5"
        Me.EnhancedTextBox2.Description = "Specify the perturbation value for each parameter as a fraction of the parameter " & _
            "range.  A typical value is 0.5."
        Me.EnhancedTextBox2.FieldType = ParaMESH.FieldType.Numeric
        Me.EnhancedTextBox2.Location = New System.Drawing.Point(122, 26)
        Me.EnhancedTextBox2.MaximumSize = New System.Drawing.Size(150, 20)
        Me.EnhancedTextBox2.Name = "EnhancedTextBox2"
        Me.EnhancedTextBox2.Size = New System.Drawing.Size(72, 20)
        Me.EnhancedTextBox2.TabIndex = 9
        Me.EnhancedTextBox2.Text = "0.5"
        Me.EnhancedTextBox2.Value = "0.5"
        Me.EnhancedTextBox2.VariableType = ParaMESH.VariableType.Free
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoSize = True
        Me.VerticalStackPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedRadioButton2)
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedRadioButton1)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(0, 0)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(212, 114)
        Me.VerticalStackPanel1.TabIndex = 1
        '
        'EnhancedRadioButton2
        '
        Me.EnhancedRadioButton2.AllowContextMenu = True
        Me.EnhancedRadioButton2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedRadioButton2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedRadioButton2.Description = "Specify whether DDS should begin its search using the initial parameter values sp" & _
            "ecified in the parameters section; or whether DDS should begin its search using " & _
            "a random sample."
        Me.EnhancedRadioButton2.DynamicHelp = True
        Me.EnhancedRadioButton2.Location = New System.Drawing.Point(10, 87)
        Me.EnhancedRadioButton2.Name = "EnhancedRadioButton2"
        Me.EnhancedRadioButton2.Size = New System.Drawing.Size(183, 19)
        Me.EnhancedRadioButton2.TabIndex = 2
        Me.EnhancedRadioButton2.Text = "Use random parameter values."
        Me.EnhancedRadioButton2.UseVisualStyleBackColor = True
        '
        'EnhancedRadioButton1
        '
        Me.EnhancedRadioButton1.AllowContextMenu = True
        Me.EnhancedRadioButton1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedRadioButton1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedRadioButton1.Checked = True
        Me.EnhancedRadioButton1.DefaultValue = True
        Me.EnhancedRadioButton1.Description = "Specify whether DDS should begin its search using the initial parameter values sp" & _
            "ecified in the parameters section; or whether DDS should begin its search using " & _
            "a random sample."
        Me.EnhancedRadioButton1.DynamicHelp = True
        Me.EnhancedRadioButton1.Location = New System.Drawing.Point(10, 63)
        Me.EnhancedRadioButton1.Name = "EnhancedRadioButton1"
        Me.EnhancedRadioButton1.Size = New System.Drawing.Size(170, 19)
        Me.EnhancedRadioButton1.TabIndex = 1
        Me.EnhancedRadioButton1.TabStop = True
        Me.EnhancedRadioButton1.Text = "Use initial parameter values."
        Me.EnhancedRadioButton1.UseVisualStyleBackColor = True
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
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox2, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 10)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(196, 48)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'DDSPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.VerticalStackPanel1)
        Me.Name = "DDSPanel"
        Me.Size = New System.Drawing.Size(212, 114)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.VerticalStackPanel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MarginedLabel1 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox1 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel2 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox2 As ParaMESH.EnhancedTextBox
    Friend WithEvents VerticalStackPanel1 As ParaMESH.VerticalStackPanel
    Friend WithEvents EnhancedRadioButton2 As ParaMESH.EnhancedRadioButton
    Friend WithEvents EnhancedRadioButton1 As ParaMESH.EnhancedRadioButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
End Class
End Namespace
