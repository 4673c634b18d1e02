Namespace ZalteRel
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StandardSplitContainer1 As ZalteRel.StandardSplitContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents VerticalStackPanel1 As ZalteRel.VerticalStackPanel
    Friend WithEvents CustomDataGridView1 As ZalteRel.CustomDataGridView
    Friend WithEvents MarginedLabel1 As ZalteRel.MarginedLabel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents VerticalStackPanel4 As ZalteRel.VerticalStackPanel
    Friend WithEvents ToggleGroupBox9 As ZalteRel.ToggleGroupBox
    Friend WithEvents VerticalStackPanel5 As ZalteRel.VerticalStackPanel
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel16 As ZalteRel.MarginedLabel
    Friend WithEvents EnhancedTextBox8 As ZalteRel.EnhancedTextBox
    Friend WithEvents MarginedLabel17 As ZalteRel.MarginedLabel
    Friend WithEvents EnhancedTextBox9 As ZalteRel.EnhancedTextBox
    Friend WithEvents MarginedLabel15 As ZalteRel.MarginedLabel
    Friend WithEvents MarginedLabel12 As ZalteRel.MarginedLabel
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel13 As ZalteRel.MarginedLabel
    Friend WithEvents EnhancedTextBox6 As ZalteRel.EnhancedTextBox
    Friend WithEvents MarginedLabel14 As ZalteRel.MarginedLabel
    Friend WithEvents EnhancedTextBox7 As ZalteRel.EnhancedTextBox
    Friend WithEvents ToggleGroupBox8 As ZalteRel.ToggleGroupBox
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Chart2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ToggleGroupBox7 As ZalteRel.ToggleGroupBox
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CustomDataGridView2 As ZalteRel.CustomDataGridView
    Friend WithEvents ToggleGroupBox6 As ZalteRel.ToggleGroupBox
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel11 As ZalteRel.MarginedLabel
    Friend WithEvents EnhancedTextBox5 As ZalteRel.EnhancedTextBox
    Friend WithEvents MarginedLabel10 As ZalteRel.MarginedLabel
    Friend WithEvents VerticalStackPanel2 As ZalteRel.VerticalStackPanel
    Friend WithEvents EnhancedCheckbox3 As ZalteRel.EnhancedCheckbox
    Friend WithEvents ToggleGroupBox5 As ZalteRel.ToggleGroupBox
    Friend WithEvents VerticalStackPanel3 As ZalteRel.VerticalStackPanel
    Friend WithEvents EnhancedCheckbox13 As ZalteRel.EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox12 As ZalteRel.EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox11 As ZalteRel.EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox10 As ZalteRel.EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox9 As ZalteRel.EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox8 As ZalteRel.EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox7 As ZalteRel.EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox6 As ZalteRel.EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox5 As ZalteRel.EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox4 As ZalteRel.EnhancedCheckbox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel9 As ZalteRel.MarginedLabel
End Class
End Namespace
