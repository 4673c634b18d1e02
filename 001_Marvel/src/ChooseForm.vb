''' <summary>
''' Shows a list of strings in a combo box with the first entry preselected, taking its icon and
''' title from the shared store and optionally showing a message.
''' </summary>
Public Class ChooseForm

#Region "Constructor"

    Public Sub New(ByVal Message As String, ByVal ChooseList As Generic.List(Of String), ByVal AllowPreference As Boolean)

        InitializeComponent()

        With ComboBox1
            .Items.AddRange(ChooseList.ToArray)
            ' Setting SelectedIndex to 0 on an empty list would be out of range.
            If .Items.Count > 0 Then .SelectedIndex = 0
        End With

        'Initializing dynamic environment
        With Definition.Store
            Me.Icon = .Icon
            Me.Text = .Name
        End With


        StandardSplitContainer1.AllowPreference = AllowPreference

        ' An empty message leaves the label's existing text unchanged.
        If Message.Length > 0 Then MarginedLabel1.Text = Message

    End Sub

#End Region



End Class
