<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.ComponentModel.ToolboxItem(False)> _
Partial Class WarningCell
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides Dispose to clean up the component list.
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MarginedLabel1 = New Marvel.MarginedLabel()
        Me.MarginedLabel3 = New Marvel.MarginedLabel()
        Me.MarginedLabel2 = New Marvel.MarginedLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.MarginedLabel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(117, 57)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'MarginedLabel1
        '
        Me.MarginedLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel1.AutoSize = True
        Me.MarginedLabel1.Location = New System.Drawing.Point(115, 2)
        Me.MarginedLabel1.Name = "MarginedLabel1"
        Me.MarginedLabel1.Size = New System.Drawing.Size(0, 13)
        Me.MarginedLabel1.TabIndex = 0
        Me.MarginedLabel1.Visible = False
        '
        'MarginedLabel3
        '
        Me.MarginedLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel3.AutoSize = True
        Me.MarginedLabel3.Location = New System.Drawing.Point(2, 42)
        Me.MarginedLabel3.Name = "MarginedLabel3"
        Me.MarginedLabel3.Size = New System.Drawing.Size(113, 13)
        Me.MarginedLabel3.TabIndex = 2
        Me.MarginedLabel3.Visible = False
        '
        'MarginedLabel2
        '
        Me.MarginedLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MarginedLabel2.AutoSize = True
        Me.MarginedLabel2.Location = New System.Drawing.Point(2, 21)
        Me.MarginedLabel2.Margin = New System.Windows.Forms.Padding(2, 4, 2, 6)
        Me.MarginedLabel2.Name = "MarginedLabel2"
        Me.MarginedLabel2.Size = New System.Drawing.Size(113, 13)
        Me.MarginedLabel2.TabIndex = 1
        Me.MarginedLabel2.Text = "An error has occured."
        '
        'WarningCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "WarningCell"
        Me.Size = New System.Drawing.Size(117, 57)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel1 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel2 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel3 As Marvel.MarginedLabel

End Class
