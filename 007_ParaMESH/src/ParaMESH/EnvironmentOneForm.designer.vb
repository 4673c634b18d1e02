Namespace ParaMESH
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EnvironmentOneForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EnvironmentOneForm))
        Me.StandardSplitContainer1 = New ParaMESH.StandardSplitContainer
        Me.VerticalStackPanel1 = New ParaMESH.VerticalStackPanel
        Me.MarginedLabel4 = New ParaMESH.MarginedLabel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel7 = New ParaMESH.MarginedLabel
        Me.EnhancedTextBox5 = New ParaMESH.EnhancedTextBox
        Me.MarginedLabel9 = New ParaMESH.MarginedLabel
        Me.EnhancedTextBox7 = New ParaMESH.EnhancedTextBox
        Me.EnhancedCheckbox1 = New ParaMESH.EnhancedCheckbox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel5 = New ParaMESH.MarginedLabel
        Me.EnhancedTextBox3 = New ParaMESH.EnhancedTextBox
        Me.MarginedLabel3 = New ParaMESH.MarginedLabel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.MarginedLabel2 = New ParaMESH.MarginedLabel
        Me.EnhancedTextBox1 = New ParaMESH.EnhancedTextBox
        Me.MarginedLabel1 = New ParaMESH.MarginedLabel
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout()
        Me.VerticalStackPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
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
        Me.StandardSplitContainer1.Size = New System.Drawing.Size(494, 272)
        Me.StandardSplitContainer1.SplitterDistance = 229
        Me.StandardSplitContainer1.SplitterWidth = 1
        Me.StandardSplitContainer1.TabIndex = 0
        '
        'VerticalStackPanel1
        '
        Me.VerticalStackPanel1.AutoScroll = True
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel4)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel3)
        Me.VerticalStackPanel1.Controls.Add(Me.EnhancedCheckbox1)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel2)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel3)
        Me.VerticalStackPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.VerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.VerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VerticalStackPanel1.Location = New System.Drawing.Point(5, 5)
        Me.VerticalStackPanel1.Name = "VerticalStackPanel1"
        Me.VerticalStackPanel1.Size = New System.Drawing.Size(484, 219)
        Me.VerticalStackPanel1.TabIndex = 0
        '
        'MarginedLabel4
        '
        Me.MarginedLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel4.Location = New System.Drawing.Point(7, 157)
        Me.MarginedLabel4.Name = "MarginedLabel4"
        Me.MarginedLabel4.Size = New System.Drawing.Size(470, 29)
        Me.MarginedLabel4.TabIndex = 5
        Me.MarginedLabel4.Text = "Note: Support for ""Classic""-style forms can only be inherited programmatically, " & _
            "and cannot be set using this window."
        Me.MarginedLabel4.Visible = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.MarginedLabel7, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.EnhancedTextBox5, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.MarginedLabel9, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.EnhancedTextBox7, 1, 1)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(8, 57)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(468, 48)
        Me.TableLayoutPanel3.TabIndex = 2
        '
        'MarginedLabel7
        '
        Me.MarginedLabel7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel7.AutoSize = True
        Me.MarginedLabel7.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel7.Name = "MarginedLabel7"
        Me.MarginedLabel7.Size = New System.Drawing.Size(113, 13)
        Me.MarginedLabel7.TabIndex = 0
        Me.MarginedLabel7.Text = "Executable File Name:"
        '
        'EnhancedTextBox5
        '
        Me.EnhancedTextBox5.AllowContextMenu = False
        Me.EnhancedTextBox5.AllowNothing = True
        Me.EnhancedTextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox5.Description = "The file name of the black-box, or standalone model executable."
        Me.EnhancedTextBox5.FieldType = ParaMESH.Definitions.FieldType.File
        Me.EnhancedTextBox5.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox5.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox5.Name = "EnhancedTextBox5"
        Me.EnhancedTextBox5.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox5.TabIndex = 1
        '
        'MarginedLabel9
        '
        Me.MarginedLabel9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel9.AutoSize = True
        Me.MarginedLabel9.Location = New System.Drawing.Point(2, 29)
        Me.MarginedLabel9.Name = "MarginedLabel9"
        Me.MarginedLabel9.Size = New System.Drawing.Size(73, 13)
        Me.MarginedLabel9.TabIndex = 4
        Me.MarginedLabel9.Text = "Definition File:"
        '
        'EnhancedTextBox7
        '
        Me.EnhancedTextBox7.AllowContextMenu = False
        Me.EnhancedTextBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox7.Description = "The external XML or TXT file that contains the model's file, field, and parameter" & _
            " definitions."
        Me.EnhancedTextBox7.FieldType = ParaMESH.Definitions.FieldType.File
        Me.EnhancedTextBox7.Location = New System.Drawing.Point(122, 26)
        Me.EnhancedTextBox7.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox7.Name = "EnhancedTextBox7"
        Me.EnhancedTextBox7.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox7.TabIndex = 5
        '
        'EnhancedCheckbox1
        '
        Me.EnhancedCheckbox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox1.AutoSize = True
        Me.EnhancedCheckbox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox1.Location = New System.Drawing.Point(330, 191)
        Me.EnhancedCheckbox1.Name = "EnhancedCheckbox1"
        Me.EnhancedCheckbox1.Size = New System.Drawing.Size(144, 17)
        Me.EnhancedCheckbox1.TabIndex = 6
        Me.EnhancedCheckbox1.Text = "Show Advanced Options"
        Me.EnhancedCheckbox1.UseVisualStyleBackColor = True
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
        Me.TableLayoutPanel2.Controls.Add(Me.EnhancedTextBox3, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 128)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(468, 24)
        Me.TableLayoutPanel2.TabIndex = 4
        Me.TableLayoutPanel2.Visible = False
        '
        'MarginedLabel5
        '
        Me.MarginedLabel5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel5.AutoSize = True
        Me.MarginedLabel5.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel5.Name = "MarginedLabel5"
        Me.MarginedLabel5.Size = New System.Drawing.Size(51, 13)
        Me.MarginedLabel5.TabIndex = 2
        Me.MarginedLabel5.Text = "Help File:"
        '
        'EnhancedTextBox3
        '
        Me.EnhancedTextBox3.AllowContextMenu = False
        Me.EnhancedTextBox3.AllowNothing = True
        Me.EnhancedTextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox3.Description = "The external HTML or browser-compatible help file of the model."
        Me.EnhancedTextBox3.FieldType = ParaMESH.Definitions.FieldType.File
        Me.EnhancedTextBox3.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox3.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox3.Name = "EnhancedTextBox3"
        Me.EnhancedTextBox3.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox3.TabIndex = 3
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.AutoSize = True
        Me.MarginedLabel3.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.MarginedLabel3.Header = True
        Me.MarginedLabel3.Location = New System.Drawing.Point(7, 110)
        Me.MarginedLabel3.Margin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.MarginedLabel3.Name = "MarginedLabel3"
        Me.MarginedLabel3.Size = New System.Drawing.Size(95, 13)
        Me.MarginedLabel3.TabIndex = 3
        Me.MarginedLabel3.Text = "Advanced Options"
        Me.MarginedLabel3.Visible = False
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
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox1, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 28)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(468, 24)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel2.AutoSize = True
        Me.MarginedLabel2.Location = New System.Drawing.Point(2, 5)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(75, 13)
        Me.MarginedLabel2.TabIndex = 0
        Me.MarginedLabel2.Text = "Display Name:"
        '
        'EnhancedTextBox1
        '
        Me.EnhancedTextBox1.AllowContextMenu = False
        Me.EnhancedTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox1.Description = "The name used to identify the environment.  The name should be unique."
        Me.EnhancedTextBox1.FieldType = ParaMESH.Definitions.FieldType.General
        Me.EnhancedTextBox1.Location = New System.Drawing.Point(122, 2)
        Me.EnhancedTextBox1.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.Name = "EnhancedTextBox1"
        Me.EnhancedTextBox1.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.TabIndex = 1
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.AutoSize = True
        Me.MarginedLabel1.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(235, 13)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = "Use these settings to configure the environment."
        '
        'EnvironmentOneForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 272)
        Me.Controls.Add(Me.StandardSplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 200)
        Me.Name = "EnvironmentOneForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Environment Settings..."
        Me.StandardSplitContainer1.Panel1.ResumeLayout(False)
        Me.StandardSplitContainer1.ResumeLayout(False)
        Me.VerticalStackPanel1.ResumeLayout(False)
        Me.VerticalStackPanel1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StandardSplitContainer1 As ParaMESH.StandardSplitContainer
    Friend WithEvents VerticalStackPanel1 As ParaMESH.VerticalStackPanel
    Friend WithEvents MarginedLabel1 As ParaMESH.MarginedLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel2 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox1 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel3 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedCheckbox1 As ParaMESH.EnhancedCheckbox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel5 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox3 As ParaMESH.EnhancedTextBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel7 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox5 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel9 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox7 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel4 As ParaMESH.MarginedLabel
End Class
End Namespace
