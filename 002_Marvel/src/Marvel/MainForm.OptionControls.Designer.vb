Namespace Marvel
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel8 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox3 As Marvel.EnhancedTextBox
    Friend WithEvents EnhancedCheckbox2 As Marvel.EnhancedCheckBox
    Friend WithEvents EnhancedCheckbox1 As Marvel.EnhancedCheckBox
    Friend WithEvents ToggleGroupBox3 As Marvel.ToggleGroupBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel7 As Marvel.MarginedLabel
    Friend WithEvents EnhancedComboBox3 As Marvel.EnhancedComboBox
    Friend WithEvents ToggleGroupBox1 As Marvel.ToggleGroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel3 As Marvel.MarginedLabel
    Friend WithEvents EnhancedComboBox1 As Marvel.EnhancedComboBox
    Friend WithEvents MarginedLabel2 As Marvel.MarginedLabel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents TableLayoutPanel12 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel18 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel19 As Marvel.MarginedLabel
    Friend WithEvents EnhancedComboBox4 As Marvel.EnhancedComboBox
    Friend WithEvents MarginedLabel20 As Marvel.MarginedLabel
    Friend WithEvents EnhancedComboBox5 As Marvel.EnhancedComboBox
    Friend WithEvents MarginedLabel21 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox10 As Marvel.EnhancedTextBox
    Friend WithEvents CustomDataGridView3 As Marvel.CustomDataGridView
    Friend WithEvents VerticalStackPanel6 As Marvel.VerticalStackPanel
    Friend WithEvents MarginedLabel23 As Marvel.MarginedLabel
    Friend WithEvents TableLayoutPanel13 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel14 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents MarginedLabel24 As Marvel.MarginedLabel
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents MarginedLabel25 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox2 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel6 As Marvel.MarginedLabel
    Friend WithEvents VerticalStackPanel9 As Marvel.VerticalStackPanel
    Friend WithEvents VerticalStackPanel8 As Marvel.VerticalStackPanel
    Friend WithEvents VerticalStackPanel7 As Marvel.VerticalStackPanel
End Class
End Namespace
