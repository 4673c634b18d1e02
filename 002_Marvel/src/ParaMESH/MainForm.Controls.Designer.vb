Namespace ParaMESH
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents EnhancedTextBox4 As ParaMESH.EnhancedTextBox
    Friend WithEvents ToggleGroupBox4 As ParaMESH.ToggleGroupBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel8 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox3 As ParaMESH.EnhancedTextBox
    Friend WithEvents EnhancedCheckbox2 As ParaMESH.EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox1 As ParaMESH.EnhancedCheckbox
    Friend WithEvents ToggleGroupBox3 As ParaMESH.ToggleGroupBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel6 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox2 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel7 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedComboBox3 As ParaMESH.EnhancedComboBox
    Friend WithEvents ToggleGroupBox2 As ParaMESH.ToggleGroupBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel4 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox1 As ParaMESH.EnhancedTextBox
    Friend WithEvents MarginedLabel5 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedComboBox2 As ParaMESH.EnhancedComboBox
    Friend WithEvents ToggleGroupBox1 As ParaMESH.ToggleGroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel3 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedComboBox1 As ParaMESH.EnhancedComboBox
    Friend WithEvents MarginedLabel2 As ParaMESH.MarginedLabel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents TableLayoutPanel12 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel18 As ParaMESH.MarginedLabel
    Friend WithEvents ToggleGroupBox10 As ParaMESH.ToggleGroupBox
    Friend WithEvents MarginedLabel19 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedComboBox4 As ParaMESH.EnhancedComboBox
    Friend WithEvents MarginedLabel20 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedComboBox5 As ParaMESH.EnhancedComboBox
    Friend WithEvents MarginedLabel21 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedTextBox10 As ParaMESH.EnhancedTextBox
    Friend WithEvents CustomDataGridView3 As ParaMESH.CustomDataGridView
    Friend WithEvents VerticalStackPanel6 As ParaMESH.VerticalStackPanel
    Friend WithEvents MarginedLabel23 As ParaMESH.MarginedLabel
    Friend WithEvents MarginedLabel22 As ParaMESH.MarginedLabel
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
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
