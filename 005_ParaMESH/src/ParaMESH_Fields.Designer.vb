<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParaMESH_Fields
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParaMESH_Fields))
        Me.Panel = New System.Windows.Forms.Panel()
        Me.Frame = New System.Windows.Forms.SplitContainer()
        Me.Command = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_Continue = New System.Windows.Forms.Button()
        Me.Lbl_Continue = New System.Windows.Forms.Label()
        Me.Cmd_Add = New System.Windows.Forms.Button()
        Me.Cmd_Remove = New System.Windows.Forms.Button()
        Me.Frame.Panel1.SuspendLayout()
        Me.Frame.Panel2.SuspendLayout()
        Me.Frame.SuspendLayout()
        Me.Command.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel
        '
        Me.Panel.AutoScroll = True
        Me.Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel.Location = New System.Drawing.Point(5, 9)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(574, 155)
        Me.Panel.TabIndex = 0
        '
        'Frame
        '
        Me.Frame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.Frame.IsSplitterFixed = True
        Me.Frame.Location = New System.Drawing.Point(0, 0)
        Me.Frame.Name = "Frame"
        Me.Frame.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'Frame.Panel1
        '
        Me.Frame.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Frame.Panel1.Controls.Add(Me.Panel)
        Me.Frame.Panel1.Padding = New System.Windows.Forms.Padding(5, 9, 5, 8)
        '
        'Frame.Panel2
        '
        Me.Frame.Panel2.Controls.Add(Me.Command)
        Me.Frame.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.Frame.Panel2MinSize = 40
        Me.Frame.Size = New System.Drawing.Size(584, 214)
        Me.Frame.SplitterDistance = 172
        Me.Frame.SplitterWidth = 2
        Me.Frame.TabIndex = 0
        '
        'Command
        '
        Me.Command.ColumnCount = 5
        Me.Command.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Command.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Command.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Command.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Command.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Command.Controls.Add(Me.Cmd_Continue, 4, 0)
        Me.Command.Controls.Add(Me.Lbl_Continue, 0, 0)
        Me.Command.Controls.Add(Me.Cmd_Add, 1, 0)
        Me.Command.Controls.Add(Me.Cmd_Remove, 2, 0)
        Me.Command.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Command.Location = New System.Drawing.Point(5, 5)
        Me.Command.Name = "Command"
        Me.Command.RowCount = 1
        Me.Command.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Command.Size = New System.Drawing.Size(574, 30)
        Me.Command.TabIndex = 0
        '
        'Cmd_Continue
        '
        Me.Cmd_Continue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmd_Continue.Location = New System.Drawing.Point(477, 3)
        Me.Cmd_Continue.Name = "Cmd_Continue"
        Me.Cmd_Continue.Size = New System.Drawing.Size(94, 24)
        Me.Cmd_Continue.TabIndex = 3
        Me.Cmd_Continue.Text = "Continue"
        Me.Cmd_Continue.UseVisualStyleBackColor = True
        '
        'Lbl_Continue
        '
        Me.Lbl_Continue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Continue.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Continue.Name = "Lbl_Continue"
        Me.Lbl_Continue.Size = New System.Drawing.Size(248, 30)
        Me.Lbl_Continue.TabIndex = 0
        Me.Lbl_Continue.Text = "Click Continue to close this window."
        Me.Lbl_Continue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmd_Add
        '
        Me.Cmd_Add.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmd_Add.Location = New System.Drawing.Point(257, 3)
        Me.Cmd_Add.Name = "Cmd_Add"
        Me.Cmd_Add.Size = New System.Drawing.Size(94, 24)
        Me.Cmd_Add.TabIndex = 1
        Me.Cmd_Add.Text = "Add Value"
        Me.Cmd_Add.UseVisualStyleBackColor = True
        '
        'Cmd_Remove
        '
        Me.Cmd_Remove.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmd_Remove.Location = New System.Drawing.Point(357, 3)
        Me.Cmd_Remove.Name = "Cmd_Remove"
        Me.Cmd_Remove.Size = New System.Drawing.Size(94, 24)
        Me.Cmd_Remove.TabIndex = 2
        Me.Cmd_Remove.Text = "Remove Value"
        Me.Cmd_Remove.UseVisualStyleBackColor = True
        '
        'ParaMESH_Fields
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 214)
        Me.Controls.Add(Me.Frame)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ParaMESH_Fields"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ParaMESH - Field List"
        Me.Frame.Panel1.ResumeLayout(False)
        Me.Frame.Panel2.ResumeLayout(False)
        Me.Frame.ResumeLayout(False)
        Me.Command.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents Frame As System.Windows.Forms.SplitContainer
    Friend WithEvents Command As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmd_Continue As System.Windows.Forms.Button
    Friend WithEvents Lbl_Continue As System.Windows.Forms.Label
    Friend WithEvents Cmd_Add As System.Windows.Forms.Button
    Friend WithEvents Cmd_Remove As System.Windows.Forms.Button
End Class
