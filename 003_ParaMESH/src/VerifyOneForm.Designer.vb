<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VerifyOneForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VerifyOneForm))
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ErrorProvider2 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FormattedSplitContainer1 = New ParaMESH.StandardSplitContainer
        Me.ScrollableVerticalStackPanel1 = New ParaMESH.VerticalStackPanel
        Me.EnhancedCheckbox1 = New ParaMESH.EnhancedCheckbox
        Me.MarginedLabel4 = New ParaMESH.MarginedLabel
        Me.MarginedLabel1 = New ParaMESH.MarginedLabel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.ErrorMessageLabel = New ParaMESH.MarginedLabel
        Me.EnhancedTextBox1 = New ParaMESH.EnhancedTextBox
        Me.MarginedLabel2 = New ParaMESH.MarginedLabel
        Me.EnhancedComboBox1 = New ParaMESH.EnhancedComboBox
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FormattedSplitContainer1.Panel1.SuspendLayout()
        Me.FormattedSplitContainer1.SuspendLayout()
        Me.ScrollableVerticalStackPanel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        Me.ErrorProvider1.Icon = CType(resources.GetObject("ErrorProvider1.Icon"), System.Drawing.Icon)
        '
        'ErrorProvider2
        '
        Me.ErrorProvider2.ContainerControl = Me
        Me.ErrorProvider2.Icon = CType(resources.GetObject("ErrorProvider2.Icon"), System.Drawing.Icon)
        '
        'FormattedSplitContainer1
        '
        Me.FormattedSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormattedSplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.FormattedSplitContainer1.FormSize = True
        Me.FormattedSplitContainer1.IsSplitterFixed = True
        Me.FormattedSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.FormattedSplitContainer1.Name = "FormattedSplitContainer1"
        Me.FormattedSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'FormattedSplitContainer1.Panel1
        '
        Me.FormattedSplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.FormattedSplitContainer1.Panel1.Controls.Add(Me.ScrollableVerticalStackPanel1)
        Me.FormattedSplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.FormattedSplitContainer1.Panel2.Enabled = False
        Me.FormattedSplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.FormattedSplitContainer1.Panel2MinSize = 42
        Me.FormattedSplitContainer1.Size = New System.Drawing.Size(494, 172)
        Me.FormattedSplitContainer1.SplitterDistance = 129
        Me.FormattedSplitContainer1.SplitterWidth = 1
        Me.FormattedSplitContainer1.TabIndex = 0
        '
        'ScrollableVerticalStackPanel1
        '
        Me.ScrollableVerticalStackPanel1.AutoScroll = True
        Me.ScrollableVerticalStackPanel1.Controls.Add(Me.EnhancedCheckbox1)
        Me.ScrollableVerticalStackPanel1.Controls.Add(Me.MarginedLabel4)
        Me.ScrollableVerticalStackPanel1.Controls.Add(Me.MarginedLabel1)
        Me.ScrollableVerticalStackPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.ScrollableVerticalStackPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ScrollableVerticalStackPanel1.Location = New System.Drawing.Point(5, 5)
        Me.ScrollableVerticalStackPanel1.Name = "ScrollableVerticalStackPanel1"
        Me.ScrollableVerticalStackPanel1.Size = New System.Drawing.Size(484, 119)
        Me.ScrollableVerticalStackPanel1.TabIndex = 4
        '
        'EnhancedCheckbox1
        '
        Me.EnhancedCheckbox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedCheckbox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox1.Location = New System.Drawing.Point(10, 102)
        Me.EnhancedCheckbox1.Name = "EnhancedCheckbox1"
        Me.EnhancedCheckbox1.Size = New System.Drawing.Size(211, 20)
        Me.EnhancedCheckbox1.TabIndex = 2
        Me.EnhancedCheckbox1.Text = "Check this box to ignore this error."
        Me.EnhancedCheckbox1.UseVisualStyleBackColor = True
        '
        'MarginedLabel4
        '
        Me.MarginedLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MarginedLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarginedLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MarginedLabel4.Location = New System.Drawing.Point(7, 127)
        Me.MarginedLabel4.Name = "MarginedLabel4"
        Me.MarginedLabel4.Size = New System.Drawing.Size(434, 30)
        Me.MarginedLabel4.TabIndex = 3
        Me.MarginedLabel4.Text = "ParaMESH will no longer verify this value.  You must click this warning to close " & _
            "this window."
        Me.MarginedLabel4.Visible = False
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel1.Location = New System.Drawing.Point(7, 10)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(140, 16)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Text = "Please verify this value..."
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.ErrorMessageLabel, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedTextBox1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedComboBox1, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 31)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(451, 66)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'ErrorMessageLabel
        '
        Me.ErrorMessageLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ErrorMessageLabel.AutoSize = True
        Me.ErrorMessageLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ErrorMessageLabel.Location = New System.Drawing.Point(102, 51)
        Me.ErrorMessageLabel.Name = "ErrorMessageLabel"
        Me.ErrorMessageLabel.Size = New System.Drawing.Size(347, 13)
        Me.ErrorMessageLabel.TabIndex = 2
        '
        'EnhancedTextBox1
        '
        Me.EnhancedTextBox1.AllowContextMenu = False
        Me.EnhancedTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedTextBox1.DynamicHelpFormPosition = Definitions.DynamicHelpFormPosition.Top
        Me.EnhancedTextBox1.Location = New System.Drawing.Point(102, 2)
        Me.EnhancedTextBox1.Margin = New System.Windows.Forms.Padding(2, 2, 32, 2)
        Me.EnhancedTextBox1.MaximumSize = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.Name = "EnhancedTextBox1"
        Me.EnhancedTextBox1.Size = New System.Drawing.Size(300, 20)
        Me.EnhancedTextBox1.TabIndex = 1
        Me.EnhancedTextBox1.Verify = False
        Me.EnhancedTextBox1.Visible = False
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MarginedLabel2.AutoSize = True
        Me.MarginedLabel2.Location = New System.Drawing.Point(2, 18)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.TableLayoutPanel1.SetRowSpan(Me.MarginedLabel2, 2)
        Me.MarginedLabel2.Size = New System.Drawing.Size(62, 13)
        Me.MarginedLabel2.TabIndex = 0
        Me.MarginedLabel2.Text = "New Value:"
        '
        'EnhancedComboBox1
        '
        Me.EnhancedComboBox1.AllowContextMenu = False
        Me.EnhancedComboBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnhancedComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.EnhancedComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.EnhancedComboBox1.DynamicHelpFormPosition = Definitions.DynamicHelpFormPosition.Top
        Me.EnhancedComboBox1.FormattingEnabled = True
        Me.EnhancedComboBox1.Location = New System.Drawing.Point(102, 26)
        Me.EnhancedComboBox1.Margin = New System.Windows.Forms.Padding(2, 2, 32, 2)
        Me.EnhancedComboBox1.MaximumSize = New System.Drawing.Size(300, 0)
        Me.EnhancedComboBox1.Name = "EnhancedComboBox1"
        Me.EnhancedComboBox1.Size = New System.Drawing.Size(300, 21)
        Me.EnhancedComboBox1.TabIndex = 4
        Me.EnhancedComboBox1.Verify = False
        Me.EnhancedComboBox1.Visible = False
        '
        'VerifyOneForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 172)
        Me.Controls.Add(Me.FormattedSplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(500, 300)
        Me.MinimizeBox = False
        Me.Name = "VerifyOneForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Please verify this value..."
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FormattedSplitContainer1.Panel1.ResumeLayout(False)
        Me.FormattedSplitContainer1.ResumeLayout(False)
        Me.ScrollableVerticalStackPanel1.ResumeLayout(False)
        Me.ScrollableVerticalStackPanel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FormattedSplitContainer1 As ParaMESH.StandardSplitContainer
    Friend WithEvents MarginedLabel1 As ParaMESH.MarginedLabel
    Friend WithEvents ErrorMessageLabel As ParaMESH.MarginedLabel
    Friend WithEvents MarginedLabel2 As ParaMESH.MarginedLabel
    Friend WithEvents MarginedLabel4 As ParaMESH.MarginedLabel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents EnhancedTextBox1 As ParaMESH.EnhancedTextBox
    Friend WithEvents ErrorProvider2 As System.Windows.Forms.ErrorProvider
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ScrollableVerticalStackPanel1 As ParaMESH.VerticalStackPanel
    Friend WithEvents EnhancedCheckbox1 As ParaMESH.EnhancedCheckbox
    Friend WithEvents EnhancedComboBox1 As ParaMESH.EnhancedComboBox
End Class
