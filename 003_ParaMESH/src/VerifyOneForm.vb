''' <summary>
''' A modal-style form that shows one failing parameter value, lets the user edit a copy of the
''' failing text box or combo box, and re-checks it on every text change. Each constructor copies
''' the source control's settings into a hidden editor and makes that editor visible. Text changes
''' go to LiveCheck, which builds a verify list, raises ParaCheck so handlers can extend it, then
''' updates the label and error icons and enables the second split panel only when no error remains.
''' A checkbox swaps between the edited text and the original value.
''' </summary>
Public Class VerifyOneForm
#Region "Start"
    ''' <summary>
    ''' Holds the user's edited text while the checkbox shows the original value, so unchecking can
    ''' put it back.
    ''' </summary>
    Private _LiveValue As String = ""
    ''' <summary>
    ''' Original text of the source control, captured once at construction and used by the checkbox
    ''' swap and the warning-label revert.
    ''' </summary>
    Private _OldValue As String = ""
    Private _VerifyList As New Definitions.Verify.List
#End Region

#Region "New"
    Sub New(ByVal TextBox As EnhancedTextBox, ByVal VerifyList As Definitions.Verify.List)
        InitializeComponent()
        ' Reads the first entry directly, so an empty list throws here.
        Me.ErrorMessageLabel.Text = VerifyList(0).ErrorMessage

        With TextBox
            ' Copies the source control's settings so the copy is checked by the same rules; it
            ' stays hidden until shown below.
            Me.EnhancedTextBox1.Reset(.FileID, .ID, .DisplayName, .Description, .Units, .VariableType, .DefaultValue, .MaxLength, False, .Range, .RangeType, .Field, .FieldName, .Bound, .BoundName)
        End With
        Me._OldValue = TextBox.Text
        Me.EnhancedTextBox1.Visible = True
    End Sub
    Sub New(ByVal ComboBox As EnhancedComboBox, ByVal VerifyList As Definitions.Verify.List)
        InitializeComponent()
        Me.ErrorMessageLabel.Text = VerifyList(0).ErrorMessage

        With ComboBox
            Me.EnhancedComboBox1.Reset(.FileID, .ID, .DisplayName, .Description, .Units, .VariableType, .DefaultValue, .MaxLength, False, .Range, .RangeType, .Field, .FieldName, .Bound, .BoundName)
        End With
        Me._OldValue = ComboBox.Text
        Me.EnhancedComboBox1.Visible = True
    End Sub
#End Region

#Region " ComboBox Select "
    Private Sub EnhancedComboBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedComboBox1.TextChanged
        Me.LiveCheck(EnhancedComboBox1)
    End Sub
#End Region

#Region " Checkbox Select "
    Private Sub EnhancedCheckbox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox1.CheckedChanged
        ' Each constructor shows only one editor, so Visible identifies the active one.
        If EnhancedComboBox1.Visible Then
            Me.CheckChanged(EnhancedComboBox1)
        Else
            Me.CheckChanged(EnhancedTextBox1)
        End If
    End Sub
#End Region

#Region "Clicking On Warning To Accept Old Value"
    ''' <summary>
    ''' The warning label is visible only while the checkbox is checked; clicking it writes the
    ''' original value through Value and hides the form.
    ''' </summary>
    Private Sub MarginedLabel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarginedLabel4.Click
        If EnhancedComboBox1.Visible Then
            EnhancedComboBox1.Value = Me._OldValue
        Else
            EnhancedTextBox1.Value = Me._OldValue
        End If
        Me.Hide()
    End Sub
#End Region

#Region "Accessing Complete Window Via Keyboard"
    Private Sub NewValueLabel_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EnhancedTextBox1.KeyDown
        ' Enter hides the form only when the last LiveCheck found no error, because only then is
        ' Panel2 enabled.
        If e.KeyCode = Keys.Enter And Me.FormattedSplitContainer1.Panel2.Enabled Then
            Me.Hide()
        End If
    End Sub
#End Region

#Region "TextChanged"
    Private Sub NewValueLabel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedTextBox1.TextChanged
        Me.LiveCheck(EnhancedTextBox1)
    End Sub
#End Region

#Region "Closing"
    Private Sub ParameterVerifyOneForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is cancelled so the form stays alive to be shown again; other close reasons
        ' proceed.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub
#End Region

#Region "Helper Function (CheckChanged)"
    Public Sub CheckChanged(ByVal Control As System.Windows.Forms.Control)
        With Me.ScrollableVerticalStackPanel1
            ' Auto-scroll is switched off during the layout change when no vertical scrollbar is
            ' showing, and switched back on at the end.
            If Not .VerticalScroll.Visible Then .AutoScroll = False
        End With

        With Me.FormattedSplitContainer1
            .SuspendLayout()
            .Panel2Collapsed = EnhancedCheckbox1.Checked
        End With

        With EnhancedCheckbox1
            MarginedLabel4.Visible = .Checked
            If EnhancedCheckbox1.Checked Then
                ' Assigning Text raises TextChanged, so LiveCheck also runs on the original value
                ' and updates Panel2 and the messages for it.
                Me._LiveValue = Control.Text
                Control.Text = Me._OldValue
                Me.ScrollableVerticalStackPanel1.ScrollControlIntoView(Me.MarginedLabel4)
            Else
                Control.Text = Me._LiveValue
            End If
            ' The editor stays disabled while the original value is shown, so the stored live
            ' value cannot drift.
            Control.Enabled = Not .Checked
            If Not .Checked Then Control.Focus()
        End With

        With Me.ScrollableVerticalStackPanel1
            If Not AutoScroll Then .AutoScroll = True
        End With
        Me.FormattedSplitContainer1.ResumeLayout()
    End Sub
#End Region

#Region "Live Check"
    ''' <summary>
    ''' Passed ByRef, so handlers can add to or replace the list before it is judged.
    ''' </summary>
    Public Event ParaCheck(ByRef VerifyList As Definitions.Verify.List)
    Public Sub LiveCheck(ByVal ComboBox As EnhancedComboBox)
        Me._VerifyList = New Definitions.Verify.List
        Me._VerifyList.Add(Management.Verify(ComboBox))
        RaiseEvent ParaCheck(Me._VerifyList)
        Me.LiveCheck(ComboBox, Me._VerifyList)
    End Sub
    Public Sub LiveCheck(ByVal TextBox As EnhancedTextBox)
        Me._VerifyList = New Definitions.Verify.List
        Me._VerifyList.Add(Management.Verify(TextBox))
        RaiseEvent ParaCheck(Me._VerifyList)
        Me.LiveCheck(TextBox, Me._VerifyList)
    End Sub
    Public Sub LiveCheck(ByVal Control As System.Windows.Forms.Control, ByVal VerifyList As Definitions.Verify.List)
        With Me.ScrollableVerticalStackPanel1
            If Not .VerticalScroll.Visible Then .AutoScroll = False
        End With

        ' After Clean, only the first entry decides the outcome.
        VerifyList.Clean()
        ' For example, a first entry with message "too large" disables Panel2, while an empty list
        ' or an empty message shows the green prompt.
        If VerifyList.Count > 0 AndAlso VerifyList(0).ErrorMessage.Length > 0 Then
            ' Each branch clears one provider and sets the other, so only the matching icon is
            ' shown.
            Me.ErrorProvider2.SetError(Control, "")
            With Me.ErrorMessageLabel
                .ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
                .Text = "The value is still in error.  " & VerifyList(0).ErrorMessage
            End With
            Me.ErrorProvider1.SetError(Control, "The value is still in error.")

            Me.FormattedSplitContainer1.Panel2.Enabled = False
        Else
            Me.ErrorProvider1.SetError(Control, "")
            With Me.ErrorMessageLabel
                .ForeColor = System.Drawing.Color.ForestGreen
                .Text = "Click Continue to close this window."
            End With
            Me.ErrorProvider2.SetError(Control, "The error has been fixed.")

            Me.FormattedSplitContainer1.Panel2.Enabled = True
        End If

        With Me.ScrollableVerticalStackPanel1
            If Not AutoScroll Then .AutoScroll = True
        End With
        Me.FormattedSplitContainer1.PerformLayout()
    End Sub
#End Region
End Class
