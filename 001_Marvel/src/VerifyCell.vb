''' <summary>
''' One row of VerifyForm: the value of one field that failed verification, an editor to correct
''' it and a box to ignore the error. The field's own control keeps its registration; the cell
''' edits its text and checks it against the field's record.
''' </summary>
Public Class VerifyCell
    Private _ID As String = ""
    Private _InError As Boolean = False
    Private _LiveValue As String = ""
    Private _OldValue As String = ""

    Public Sub New(ByVal ID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        _ID = ID

        ' Add any initialization after the InitializeComponent() call.
        With Definition.Store.Environment.DeveloperList(ID)
            If .Name.Length > 0 Then MarginedLabel1.Text = .Name & ":"
            ' Kept so ticking the ignore box can restore it.
            _OldValue = Definition.Store.Controls(.ControlType)(ID).Text
            If .ControlType = [Enum].Control.ComboBox Then
                EnhancedComboBox1.Items.AddRange(.Range.List.ToArray)
                EnhancedComboBox1.Visible = True
                EnhancedComboBox1.Text = _OldValue
            Else
                EnhancedTextBox1.Visible = True
                EnhancedTextBox1.Text = _OldValue
            End If
        End With
        ' Checked here: setting Text raises no TextChanged when the value is empty.
        LiveCheck(Editor)
    End Sub

    Private ReadOnly Property Editor() As Control
        Get
            ' The constructor makes only one editor visible, so visibility tells which one this
            ' row uses.
            If EnhancedComboBox1.Visible Then Return EnhancedComboBox1
            Return EnhancedTextBox1
        End Get
    End Property

    Private Sub EnhancedComboBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedComboBox1.TextChanged
        LiveCheck(EnhancedComboBox1)
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        CheckChanged(Editor)
    End Sub
    Private Sub NewValueLabel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EnhancedTextBox1.KeyDown
        ' Enter moves focus on only once the value passes.
        If e.KeyCode = Keys.Enter And Not _InError And Not IsNothing(Me.Parent) Then
            Me.Parent.SelectNextControl(Me, True, True, True, True)
        End If
    End Sub
    Private Sub NewValueLabel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedTextBox1.TextChanged
        LiveCheck(EnhancedTextBox1)
    End Sub
    Private Sub VerifyCell_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ParentChanged
        RefreshHost()
    End Sub
    Public Sub CheckChanged(ByVal Host As Control)
        With Host
            If CheckBox1.Checked Then
                ' Save the typed value before restoring the original, so unticking can put it
                ' back. Setting Text raises TextChanged, which runs LiveCheck again.
                _LiveValue = .Text
                .Text = _OldValue
            Else
                .Text = _LiveValue
            End If
            ' While the error is ignored, the editor is locked on the original value.
            .Enabled = Not CheckBox1.Checked
        End With
        RefreshHost()
    End Sub
    Public Sub LiveCheck(ByVal Control As Control)
        Dim VerifyList As Definition.Verify.List = Management.Value.Verify(_ID, Control.Text)
        _InError = VerifyList.Count > 0
        If _InError Then
            ' Each control shows only one icon: ErrorProvider1 marks an error, ErrorProvider2
            ' marks a fix.
            ErrorProvider2.SetError(Control, "")
            With MarginedLabel2
                .ForeColor = Color.FromArgb(192, 0, 0)
                .Text = VerifyList(_ID).ErrorList(0).Message
                .Visible = True
            End With
            ErrorProvider1.SetError(Control, "The value is still in error.")
            CheckBox1.Enabled = True
        Else
            ErrorProvider1.SetError(Control, "")
            MarginedLabel2.Visible = False
            ErrorProvider2.SetError(Control, "The error has been fixed.")
            ' The ignore box can be ticked only while the value is still in error.
            CheckBox1.Enabled = CheckBox1.Checked
        End If
        RefreshHost()
    End Sub

    ''' <summary>
    ''' The OK button of the hosting split container stays disabled while any cell beside this one
    ''' is in error and not ignored.
    ''' </summary>
    Private Sub RefreshHost()
        Dim Host As Control = Me.Parent
        Do Until IsNothing(Host) OrElse TypeOf Host Is StandardSplitContainer
            Host = Host.Parent
        Loop
        If IsNothing(Host) Then Exit Sub
        Dim Resolved As Boolean = True
        For Each o As Control In Me.Parent.Controls
            If TypeOf o Is VerifyCell AndAlso Not DirectCast(o, VerifyCell).Resolved Then Resolved = False
        Next
        DirectCast(Host, StandardSplitContainer).Panel2.Enabled = Resolved
    End Sub

    Private ReadOnly Property Resolved() As Boolean
        Get
            Return Not _InError Or CheckBox1.Checked
        End Get
    End Property

    ''' <summary>
    ''' Puts a corrected or ignored value into the field's control, saves it without a second
    ''' verification and removes the row. A value still in error stays in its row.
    ''' </summary>
    Public Sub Close()
        If Not Resolved Then Exit Sub
        Dim Value As String = Editor.Text
        With Definition.Store
            .Controls(.Environment.DeveloperList(_ID).ControlType)(_ID).Text = Value
        End With
        Management.Value.Save(_ID, Value)
        If Not IsNothing(Me.Parent) Then Me.Parent.Controls.Remove(Me)
    End Sub
End Class
