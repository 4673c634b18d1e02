''' <summary>
''' Asks the user to confirm values by adding one VerifyCell per key of the list to a stack panel,
''' choosing singular or plural wording, and focusing the first cell. A master checkbox copies its
''' state to every enabled cell checkbox. The first button calls Close on each cell. Whenever a
''' control is removed and no VerifyCell is left, the form invokes the split container's
''' ButtonClick, while close requests from the user are refused.
''' </summary>
Public Class VerifyForm

    Public Sub New(ByVal VerifyList As Definition.Verify.List)
        Me.InitializeComponent()
        Me.Icon = Definition.Store.VerifyIcon
        Dim s As String
        With Me.VerticalStackPanel1
            ' Layout is suspended while the cells are added, so the panel arranges them once at
            ' ResumeLayout.
            .SuspendLayout()
            For Each s In VerifyList.Keys
                .Controls.Add(New VerifyCell(s))
            Next
            ' Two or more keys show the plural title and the first table; one key, or an empty
            ' list, takes the singular branch.
            If VerifyList.Count > 1 Then
                Me.Text = "Please verify these values..."
                Me.TableLayoutPanel1.Visible = True
            Else
                Me.Text = "Please verify this value..."
                Me.TableLayoutPanel2.Visible = True
            End If
            .ResumeLayout()
        End With
    End Sub

    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        ' Focus goes to the first VerifyCell found, and Exit For skips the later ones.
        For Each o As Object In Me.VerticalStackPanel1.Controls
            If TypeOf o Is VerifyCell Then
                Dim l As Control = DirectCast(o, Control)
                Me.ActiveControl = l
                Exit For
            End If
        Next
    End Sub

    Private Sub EnhancedCheckbox2_CheckedChanged() Handles EnhancedCheckbox2.CheckedChanged
        For Each o As Object In Me.VerticalStackPanel1.Controls
            ' Disabled cell checkboxes keep their current state.
            If TypeOf o Is VerifyCell AndAlso DirectCast(o, VerifyCell).CheckBox1.Enabled Then
                DirectCast(o, VerifyCell).CheckBox1.Checked = Me.EnhancedCheckbox2.Checked
            End If
        Next
    End Sub

    Private Sub StandardSplitContainer1_Button1Click(ByRef Close As Boolean) Handles StandardSplitContainer1.Button1Click
        For Each o As Object In Me.VerticalStackPanel1.Controls
            If TypeOf o Is VerifyCell Then
                DirectCast(o, VerifyCell).Close()
            End If
        Next
    End Sub

    Private Sub VerifyForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close requested by the user is cancelled; a Close issued from code still goes
        ' through.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on every removal but acts only once no VerifyCell remains in the panel.
    ''' </summary>
    Private Sub VerticalStackPanel1_ControlRemoved() Handles VerticalStackPanel1.ControlRemoved
        For Each o As Object In Me.VerticalStackPanel1.Controls
            If TypeOf o Is VerifyCell Then
                Exit Sub
            End If
        Next
        Me.StandardSplitContainer1.ButtonClick()
    End Sub

End Class
