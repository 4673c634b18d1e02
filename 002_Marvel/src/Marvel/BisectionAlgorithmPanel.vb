' Edits the bisection algorithm's convergence value and its inner and outer iteration counts
' through three text boxes. On construction, each stored developer entry found under a
' "BisectionAlgorithm" key resets the environment entry of its text box, and the boxes then show
' the algorithm's current values. Validating a box writes its parsed value into the algorithm.
' Leaving the panel resets the three stored entries from the boxes' environment entries, which is
' the reverse of the constructor's direction.
Namespace Marvel
Public Class BisectionAlgorithmPanel

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Each key is checked first, so an absent entry leaves that box's environment entry
        ' unchanged.
        Dim dict As Dictionary(Of String, Definition.Developer) = OSTRICH.Store.DeveloperList()
        If dict.ContainsKey("BisectionAlgorithm.ConvergenceValue") Then
            Definition.Store.Environment.DeveloperList(EnhancedTextBox1.ID).Reset(dict("BisectionAlgorithm.ConvergenceValue"))
        End If
        If dict.ContainsKey("BisectionAlgorithm.InnerIterations") Then
            Definition.Store.Environment.DeveloperList(EnhancedTextBox2.ID).Reset(dict("BisectionAlgorithm.InnerIterations"))
        End If
        If dict.ContainsKey("BisectionAlgorithm.OuterIterations") Then
            Definition.Store.Environment.DeveloperList(EnhancedTextBox3.ID).Reset(dict("BisectionAlgorithm.OuterIterations"))
        End If

        ' The displayed text comes from the algorithm object, not from the developer entries reset
        ' above.
        Dim bisect As OSTRICH.BisectionAlgorithm = OSTRICH.Store.Algorithm().BisectionAlgorithm
        EnhancedTextBox1.Text = bisect.ConvergenceValue.ToString()
        EnhancedTextBox2.Text = bisect.InnerIterations.ToString()
        EnhancedTextBox3.Text = bisect.OuterIterations.ToString()

    End Sub

    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()

        ' Anchoring to left and right lets the panel stretch with its container's width.
        Me.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

    End Sub
    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        With EnhancedTextBox1
            ' Text that fails IsNumeric is ignored, so the algorithm keeps its previous
            ' convergence value.
            If IsNumeric(.Text) Then OSTRICH.Store.Algorithm().BisectionAlgorithm.ConvergenceValue = Convert.ToDouble(.Text)
        End With
    End Sub

    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated
        With EnhancedTextBox2
            ' Text that fails Definition.IsInteger leaves InnerIterations unchanged.
            If Definition.IsInteger(.Text) Then OSTRICH.Store.Algorithm().BisectionAlgorithm.InnerIterations = Convert.ToInt32(.Text)
        End With
    End Sub

    Private Sub EnhancedTextBox3_Validated() Handles EnhancedTextBox3.Validated
        With EnhancedTextBox3
            If Definition.IsInteger(.Text) Then OSTRICH.Store.Algorithm().BisectionAlgorithm.OuterIterations = Convert.ToInt32(.Text)
        End With
    End Sub


    Private Sub BisectionAlgorithmPanel_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Leave
        With Definition.Store.Environment()
            OSTRICH.Store.DeveloperList("BisectionAlgorithm.ConvergenceValue").Reset(.DeveloperList(EnhancedTextBox1.ID))
            OSTRICH.Store.DeveloperList("BisectionAlgorithm.InnerIterations").Reset(.DeveloperList(EnhancedTextBox2.ID))
            OSTRICH.Store.DeveloperList("BisectionAlgorithm.OuterIterations").Reset(.DeveloperList(EnhancedTextBox3.ID))
        End With
    End Sub

End Class
End Namespace
