Public Class VerifyManyCell
    Private _LiveValue As String = ""
    Private _OldValue As String = ""
    Private _TextBox As New EnhancedTextBox

    Public Sub New(ByRef TextBox As EnhancedTextBox, ByVal Verify As Definitions.Verify)

        ' This call is required by the Windows Form Designer.

        InitializeComponent()
        _TextBox = TextBox

        ' Add any initialization after the InitializeComponent() call.
        With TextBox
            EnhancedTextBox1.Reset(.FileID, .ID, .DisplayName, .Description, .Units, .VariableType, .DefaultValue, .MaxLength, False, .Range, .RangeType, .Field, .FieldName, .Bound, .BoundName)
            ' Kept so ticking the ignore box can restore it.
            _OldValue = .Text
        End With
        EnhancedTextBox1.Visible = True
        MarginedLabel2.Text = Verify.ErrorMessage
    End Sub
    Public Sub New(ByRef ComboBox As EnhancedComboBox, ByVal Verify As Definitions.Verify)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        With ComboBox
            EnhancedComboBox1.Reset(.FileID, .ID, .DisplayName, .Description, .Units, .VariableType, .DefaultValue, .MaxLength, False, .Range, .RangeType, .Field, .FieldName, .Bound, .BoundName)
            _OldValue = .Text
        End With
        EnhancedComboBox1.Visible = True
        MarginedLabel2.Text = Verify.ErrorMessage
    End Sub

    Private Sub EnhancedComboBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedComboBox1.TextChanged
        LiveCheck(EnhancedComboBox1)
    End Sub
    Private Sub EnhancedCheckbox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox1.CheckedChanged
        ' The constructor makes only one editor visible, so visibility tells which one this row
        ' uses.
        If EnhancedComboBox1.Visible Then
            CheckChanged(EnhancedComboBox1)
        Else
            CheckChanged(EnhancedTextBox1)
        End If
    End Sub
    Private Sub NewValueLabel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EnhancedTextBox1.KeyDown
        If TypeOf Me.Parent Is VerticalStackPanel AndAlso TypeOf Me.Parent.Parent Is StandardSplitContainer Then
            ' Enter moves focus on only when the second panel is enabled, that is, once the value
            ' passes.
            If e.KeyCode = Keys.Enter And DirectCast(Me.Parent.Parent, SplitContainer).Panel2.Enabled Then
                Me.Parent.SelectNextControl(Me, True, True, True, True)
            End If
        End If
    End Sub
    Private Sub NewValueLabel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedTextBox1.TextChanged
        LiveCheck(EnhancedTextBox1)
    End Sub
    Public Sub CheckChanged(ByVal Host As Control)
        With Host
            If EnhancedCheckbox1.Checked Then
                ' Save the typed value before restoring the original, so unticking can put it
                ' back. Setting Text raises TextChanged, which runs LiveCheck again.
                _LiveValue = .Text
                .Text = _OldValue
            Else
                .Text = _LiveValue
            End If
            ' While the error is ignored, the editor is locked on the original value.
            .Enabled = Not EnhancedCheckbox1.Checked
        End With
    End Sub
    Public Sub LiveCheck(ByVal ComboBox As EnhancedComboBox)
        LiveCheck(ComboBox, Management.Verify(ComboBox))
    End Sub
    Public Sub LiveCheck(ByVal TextBox As EnhancedTextBox)
        LiveCheck(TextBox, Management.Verify(TextBox))
    End Sub
    Public Sub LiveCheck(ByVal Control As Control, ByVal Verify As Definitions.Verify)
        With Verify
            If .ErrorMessage.Length > 0 Then
                ' Each control shows only one icon: ErrorProvider1 marks an error, ErrorProvider2
                ' marks a fix.
                ErrorProvider2.SetError(Control, "")
                With MarginedLabel2
                    .ForeColor = Color.FromArgb(192, 0, 0)
                    .Text = "The value is still in error.  " & Verify.ErrorMessage
                    .Visible = True
                End With
                ErrorProvider1.SetError(Control, "The value is still in error.")
                EnhancedCheckbox1.Enabled = True
                ' When hosted in a split container, its second panel stays disabled while this
                ' value is in error.
                If TypeOf Me.Parent Is VerticalStackPanel AndAlso TypeOf Me.Parent.Parent Is StandardSplitContainer Then DirectCast(Me.Parent.Parent, SplitContainer).Panel2.Enabled = False
            Else
                ErrorProvider1.SetError(Control, "")
                MarginedLabel2.Visible = False
                ErrorProvider2.SetError(Control, "The error has been fixed.")
                ' The ignore box can be ticked only while the value is still in error.
                EnhancedCheckbox1.Enabled = False
                If TypeOf Me.Parent Is VerticalStackPanel AndAlso TypeOf Me.Parent.Parent Is StandardSplitContainer Then DirectCast(Me.Parent.Parent, SplitContainer).Panel2.Enabled = True
            End If
        End With
    End Sub
End Class
