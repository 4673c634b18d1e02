Namespace ParaMESH
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Men_LoadMoreFiles = New System.Windows.Forms.ToolStripSplitButton()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ChangeDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Men_Cancel = New System.Windows.Forms.ToolStripButton()
        Me.Men_SaveEnvironment = New System.Windows.Forms.ToolStripButton()
        Me.StandardSplitContainer1 = New ParaMESH.StandardSplitContainer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.MarginedLabel1 = New ParaMESH.MarginedLabel()
        Me.EnhancedCheckbox1 = New ParaMESH.EnhancedCheckbox()
        Me.EnhancedCheckbox2 = New ParaMESH.EnhancedCheckbox()
        Me.EnhancedCheckbox3 = New ParaMESH.EnhancedCheckbox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StandardSplitContainer1.Panel1.SuspendLayout()
        Me.StandardSplitContainer1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Men_LoadMoreFiles, Me.Men_Cancel, Me.Men_SaveEnvironment})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(584, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Men_LoadMoreFiles
        '
        Me.Men_LoadMoreFiles.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Men_LoadMoreFiles.DropDown = Me.ContextMenuStrip1
        Me.Men_LoadMoreFiles.Image = CType(resources.GetObject("Men_LoadMoreFiles.Image"), System.Drawing.Image)
        Me.Men_LoadMoreFiles.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Men_LoadMoreFiles.Name = "Men_LoadMoreFiles"
        Me.Men_LoadMoreFiles.Size = New System.Drawing.Size(115, 22)
        Me.Men_LoadMoreFiles.Text = "Load More Files..."
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeDirectoryToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.OwnerItem = Me.Men_LoadMoreFiles
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(199, 26)
        '
        'ChangeDirectoryToolStripMenuItem
        '
        Me.ChangeDirectoryToolStripMenuItem.Name = "ChangeDirectoryToolStripMenuItem"
        Me.ChangeDirectoryToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ChangeDirectoryToolStripMenuItem.Text = "Change Working Directory..."
        '
        'Men_Cancel
        '
        Me.Men_Cancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Men_Cancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Men_Cancel.Image = CType(resources.GetObject("Men_Cancel.Image"), System.Drawing.Image)
        Me.Men_Cancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Men_Cancel.Name = "Men_Cancel"
        Me.Men_Cancel.Size = New System.Drawing.Size(47, 22)
        Me.Men_Cancel.Text = "Cancel"
        '
        'Men_SaveEnvironment
        '
        Me.Men_SaveEnvironment.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Men_SaveEnvironment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Men_SaveEnvironment.Image = CType(resources.GetObject("Men_SaveEnvironment.Image"), System.Drawing.Image)
        Me.Men_SaveEnvironment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Men_SaveEnvironment.Name = "Men_SaveEnvironment"
        Me.Men_SaveEnvironment.Size = New System.Drawing.Size(106, 22)
        Me.Men_SaveEnvironment.Text = "Save Environment"
        '
        'StandardSplitContainer1
        '
        Me.StandardSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StandardSplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.StandardSplitContainer1.IsSplitterFixed = True
        Me.StandardSplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.StandardSplitContainer1.Name = "StandardSplitContainer1"
        Me.StandardSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'StandardSplitContainer1.Panel1
        '
        Me.StandardSplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.StandardSplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.StandardSplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.StandardSplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.StandardSplitContainer1.Panel2MinSize = 42
        Me.StandardSplitContainer1.Size = New System.Drawing.Size(584, 337)
        Me.StandardSplitContainer1.SplitterDistance = 294
        Me.StandardSplitContainer1.SplitterWidth = 1
        Me.StandardSplitContainer1.TabIndex = 1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedCheckbox1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedCheckbox2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.EnhancedCheckbox3, 0, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(574, 284)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(3, 33)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(568, 167)
        Me.TabControl1.TabIndex = 0
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.AutoSize = True
        Me.MarginedLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MarginedLabel1.Location = New System.Drawing.Point(2, 2)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(570, 26)
        Me.MarginedLabel1.TabIndex = 1
        Me.MarginedLabel1.Text = resources.GetString("MarginedLabel1.Text")
        '
        'EnhancedCheckbox1
        '
        Me.EnhancedCheckbox1.AutoSize = True
        Me.EnhancedCheckbox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox1.Checked = True
        Me.EnhancedCheckbox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnhancedCheckbox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EnhancedCheckbox1.Location = New System.Drawing.Point(5, 208)
        Me.EnhancedCheckbox1.Name = "EnhancedCheckbox1"
        Me.EnhancedCheckbox1.Size = New System.Drawing.Size(564, 17)
        Me.EnhancedCheckbox1.TabIndex = 2
        Me.EnhancedCheckbox1.Text = "Preserve background text."
        Me.EnhancedCheckbox1.UseVisualStyleBackColor = True
        Me.EnhancedCheckbox1.Visible = False
        '
        'EnhancedCheckbox2
        '
        Me.EnhancedCheckbox2.AutoSize = True
        Me.EnhancedCheckbox2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox2.Checked = True
        Me.EnhancedCheckbox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnhancedCheckbox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EnhancedCheckbox2.Location = New System.Drawing.Point(5, 235)
        Me.EnhancedCheckbox2.Name = "EnhancedCheckbox2"
        Me.EnhancedCheckbox2.Size = New System.Drawing.Size(564, 17)
        Me.EnhancedCheckbox2.TabIndex = 3
        Me.EnhancedCheckbox2.Text = "Register this environment with ParaMESH."
        Me.EnhancedCheckbox2.UseVisualStyleBackColor = True
        Me.EnhancedCheckbox2.Visible = False
        '
        'EnhancedCheckbox3
        '
        Me.EnhancedCheckbox3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.EnhancedCheckbox3.AutoSize = True
        Me.EnhancedCheckbox3.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.EnhancedCheckbox3.Location = New System.Drawing.Point(425, 262)
        Me.EnhancedCheckbox3.Name = "EnhancedCheckbox3"
        Me.EnhancedCheckbox3.Size = New System.Drawing.Size(144, 17)
        Me.EnhancedCheckbox3.TabIndex = 4
        Me.EnhancedCheckbox3.Text = "Show Advanced Options"
        Me.EnhancedCheckbox3.UseVisualStyleBackColor = True
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'BackgroundWorker2
        '
        Me.BackgroundWorker2.WorkerSupportsCancellation = True
        '
        'BackgroundWorker3
        '
        Me.BackgroundWorker3.WorkerSupportsCancellation = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 362)
        Me.Controls.Add(Me.StandardSplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ParaMESH"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StandardSplitContainer1.Panel1.ResumeLayout(False)
        Me.StandardSplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StandardSplitContainer1 As ParaMESH.StandardSplitContainer
    Friend WithEvents Men_LoadMoreFiles As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents Men_SaveEnvironment As System.Windows.Forms.ToolStripButton
    Friend WithEvents Men_Cancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel1 As ParaMESH.MarginedLabel
    Friend WithEvents EnhancedCheckbox1 As ParaMESH.EnhancedCheckbox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ChangeDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents EnhancedCheckbox2 As ParaMESH.EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox3 As ParaMESH.EnhancedCheckbox
    Friend WithEvents BackgroundWorker3 As System.ComponentModel.BackgroundWorker

End Class
End Namespace
