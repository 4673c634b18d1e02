' Edits the Fletcher-Reeves convergence value and maximum iteration count through two text boxes.
' The constructor first copies stored developer-list entries into the environment entries keyed by
' each box's ID, then shows the current algorithm settings. Validating a box writes its parsed
' value back to the algorithm settings, and leaving the panel copies the environment entries back
' into the store's list.
Namespace Marvel
Public Class FletcherReevesPanel

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ' set up defaults (retrieved from the developer list)
        Dim ddev As Dictionary(Of String, Definition.Developer) = OSTRICH.Store.DeveloperList
        ' A key missing from the store's list leaves that box's environment entry as it was.
        If ddev.ContainsKey("FletcherReeves.ConvergenceVal") Then Definition.Store.Environment.DeveloperList(Me.EnhancedTextBox1.ID).Reset(ddev("FletcherReeves.ConvergenceVal"))
        If ddev.ContainsKey("FletcherReeves.MaxIterations") Then Definition.Store.Environment.DeveloperList(Me.EnhancedTextBox2.ID).Reset(ddev("FletcherReeves.MaxIterations"))
        ddev = Nothing
        'get the existing settings
        With OSTRICH.Store.Algorithm.FletcherReeves
            Me.EnhancedTextBox1.Text = .ConvergenceVal.ToString
            Me.EnhancedTextBox2.Text = .MaxIterations.ToString
        End With
    End Sub

    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()

        ' The panel stretches with its parent's width but not its height.
        Me.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Top

    End Sub

    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        With Me.EnhancedTextBox1
            ' Non-numeric text is ignored, so the previous value stays.
            If IsNumeric(.Text) Then OSTRICH.Store.Algorithm.FletcherReeves.ConvergenceVal = Convert.ToDouble(.Text)
        End With
    End Sub

    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated
        With Me.EnhancedTextBox2
            ' Only integer text is stored.
            If Definition.IsInteger(.Text) Then OSTRICH.Store.Algorithm.FletcherReeves.MaxIterations = Convert.ToInt32(.Text)
        End With
    End Sub

    Private Sub FletcherReevesPanel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        ' populate the developer list entries from the environment variable
        With Definition.Store.Environment
            ' Unlike the constructor, this does not check for the keys, so both must already exist
            ' in the store's list.
            OSTRICH.Store.DeveloperList("FletcherReeves.ConvergenceVal").Reset(.DeveloperList(Me.EnhancedTextBox1.ID))
            OSTRICH.Store.DeveloperList("FletcherReeves.MaxIterations").Reset(.DeveloperList(Me.EnhancedTextBox2.ID))
        End With
    End Sub

End Class
End Namespace
