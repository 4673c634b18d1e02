Namespace Marvel
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StandardSplitContainer1 As Marvel.StandardSplitContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents VerticalStackPanel1 As Marvel.VerticalStackPanel
    Friend WithEvents CustomDataGridView1 As Marvel.CustomDataGridView
    Friend WithEvents MarginedLabel1 As Marvel.MarginedLabel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents VerticalStackPanel4 As Marvel.VerticalStackPanel
    Friend WithEvents ToggleGroupBox9 As Marvel.ToggleGroupBox
    Friend WithEvents VerticalStackPanel5 As Marvel.VerticalStackPanel
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel16 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox8 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel17 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox9 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel15 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel12 As Marvel.MarginedLabel
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel13 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox6 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel14 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox7 As Marvel.EnhancedTextBox
    Friend WithEvents ToggleGroupBox8 As Marvel.ToggleGroupBox
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Chart2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ToggleGroupBox7 As Marvel.ToggleGroupBox
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CustomDataGridView2 As Marvel.CustomDataGridView
    Friend WithEvents ToggleGroupBox6 As Marvel.ToggleGroupBox
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel11 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox5 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel10 As Marvel.MarginedLabel
    Friend WithEvents VerticalStackPanel2 As Marvel.VerticalStackPanel
    Friend WithEvents EnhancedCheckbox3 As Marvel.EnhancedCheckBox
    Friend WithEvents EnhancedCheckbox13 As Marvel.EnhancedCheckBox
    Friend WithEvents EnhancedCheckbox12 As Marvel.EnhancedCheckBox
    Friend WithEvents EnhancedCheckbox11 As Marvel.EnhancedCheckBox
    Friend WithEvents EnhancedCheckbox10 As Marvel.EnhancedCheckBox
    Friend WithEvents EnhancedCheckbox9 As Marvel.EnhancedCheckBox
    Friend WithEvents EnhancedCheckbox8 As Marvel.EnhancedCheckBox
    Friend WithEvents EnhancedCheckbox7 As Marvel.EnhancedCheckBox
    Friend WithEvents EnhancedCheckbox6 As Marvel.EnhancedCheckBox
    Friend WithEvents EnhancedCheckbox5 As Marvel.EnhancedCheckBox
    Friend WithEvents EnhancedCheckbox4 As Marvel.EnhancedCheckBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel9 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox4 As Marvel.EnhancedTextBox
    Friend WithEvents ToggleGroupBox4 As Marvel.ToggleGroupBox

End Class
End Namespace
