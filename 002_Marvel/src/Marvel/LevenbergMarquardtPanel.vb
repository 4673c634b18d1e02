' Edits the Levenberg-Marquardt settings held in OSTRICH.Store.Algorithm.LevenbergMarquardt. The
' constructor first copies any saved developer entries from OSTRICH.Store.DeveloperList into the
' environment entries keyed by each text box's ID. It then fills the nine text boxes from the
' stored settings. Each box's Validated handler writes its parsed text back to the matching
' setting. On Leave the environment entries are copied back under the same key strings, so the
' keys in the constructor and in the Leave handler must stay identical.
Namespace Marvel
Public Class LevenbergMarquardtPanel

    ''' <summary>
    ''' Delegates with MultiStart False, so the multi-start row is hidden and its box is not filled
    ''' from the settings.
    ''' </summary>
    Public Sub New()
        Me.New(False)
    End Sub

    ''' <summary>
    ''' MultiStart decides whether the multi-start count is loaded into EnhancedTextBox5 and whether
    ''' its row is shown.
    ''' </summary>
    Public Sub New(ByVal MultiStart As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        'If Developer Options exist, reset the EnhancedTextBox to reflect the Developer settings
        Dim DevList As Dictionary(Of String, Definition.Developer) = OSTRICH.Store.DeveloperList
        ' Each key is checked on its own before its Reset. A developer entry that is absent leaves
        ' that box's environment entry untouched while the other eight can still be restored.
        If DevList.ContainsKey("LevenbergMarquardt.AlgorithmConvergenceValue") Then _
            Definition.Store.Environment.DeveloperList(Me.EnhancedTextBox1.ID).Reset(DevList("LevenbergMarquardt.AlgorithmConvergenceValue"))
        If DevList.ContainsKey("LevenbergMarquardt.MaxIterations") Then _
            Definition.Store.Environment.DeveloperList(Me.EnhancedTextBox2.ID).Reset(DevList("LevenbergMarquardt.MaxIterations"))
        If DevList.ContainsKey("LevenbergMarquardt.MaxLambdas") Then _
            Definition.Store.Environment.DeveloperList(Me.EnhancedTextBox3.ID).Reset(DevList("LevenbergMarquardt.MaxLambdas"))
        If DevList.ContainsKey("LevenbergMarquardt.InitialLambda") Then _
            Definition.Store.Environment.DeveloperList(Me.EnhancedTextBox4.ID).Reset(DevList("LevenbergMarquardt.InitialLambda"))
        If DevList.ContainsKey("LevenbergMarquardt.MultiStart") Then _
            Definition.Store.Environment.DeveloperList(Me.EnhancedTextBox5.ID).Reset(DevList("LevenbergMarquardt.MultiStart"))
        If DevList.ContainsKey("LevenbergMarquardt.MoveLimit") Then _
            Definition.Store.Environment.DeveloperList(Me.EnhancedTextBox6.ID).Reset(DevList("LevenbergMarquardt.MoveLimit"))
        If DevList.ContainsKey("LevenbergMarquardt.LambdaScaleFactor") Then _
            Definition.Store.Environment.DeveloperList(Me.EnhancedTextBox7.ID).Reset(DevList("LevenbergMarquardt.LambdaScaleFactor"))
        If DevList.ContainsKey("LevenbergMarquardt.LambdaPhiRatio") Then _
            Definition.Store.Environment.DeveloperList(Me.EnhancedTextBox8.ID).Reset(DevList("LevenbergMarquardt.LambdaPhiRatio"))
        If DevList.ContainsKey("LevenbergMarquardt.LambdaRelReduction") Then _
            Definition.Store.Environment.DeveloperList(Me.EnhancedTextBox9.ID).Reset(DevList("LevenbergMarquardt.LambdaRelReduction"))
        DevList = Nothing

        Dim LMdat As OSTRICH.LevenbergMarquardt = OSTRICH.Store.Algorithm.LevenbergMarquardt
        Me.EnhancedTextBox1.Text = LMdat.AlgorithmConvergenceValue.ToString
        Me.EnhancedTextBox2.Text = LMdat.MaxIterations.ToString
        Me.EnhancedTextBox3.Text = LMdat.MaxLambdas.ToString
        Me.EnhancedTextBox4.Text = LMdat.InitialLambda.ToString
        ' When MultiStart is False, EnhancedTextBox5 keeps its designer text and the stored
        ' MultiStart value is not shown.
        If MultiStart Then Me.EnhancedTextBox5.Text = LMdat.MultiStart.ToString
        Me.EnhancedTextBox6.Text = LMdat.MoveLimit.ToString
        Me.EnhancedTextBox7.Text = LMdat.LambdaScaleFactor.ToString
        Me.EnhancedTextBox8.Text = LMdat.LambdaPhiRatio.ToString
        Me.EnhancedTextBox9.Text = LMdat.LambdaRelReduction.ToString
        LMdat = Nothing

        ' Hiding TableLayoutPanel4 hides the multi-start box together with its layout row.
        Me.TableLayoutPanel4.Visible = MultiStart 'Only make the MultiStart Text Box Visible if in MultiStart mode
    End Sub

    ''' <summary>
    ''' The anchor is set after the base layout runs, so the panel stretches with its container's
    ''' width and stays pinned to the top.
    ''' </summary>
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        Me.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
    End Sub

    ''' <summary>
    ''' Validated fires only after the box loses focus and passes validation. Text that fails
    ''' IsNumeric, such as "abc", is ignored: the setting keeps its old value while the box still
    ''' shows the rejected text.
    ''' </summary>
    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        With EnhancedTextBox1
            If IsNumeric(.Text) Then OSTRICH.Store.Algorithm.LevenbergMarquardt.AlgorithmConvergenceValue = Convert.ToDouble(.Text)
        End With
    End Sub

    Private Sub EnhancedTextBox2_Validated() Handles EnhancedTextBox2.Validated
        With EnhancedTextBox2
            If IsInteger(.Text) Then OSTRICH.Store.Algorithm.LevenbergMarquardt.MaxIterations = Convert.ToInt32(.Text)
        End With
    End Sub

    Private Sub EnhancedTextBox3_Validated() Handles EnhancedTextBox3.Validated
        With EnhancedTextBox3
            If IsInteger(.Text) Then OSTRICH.Store.Algorithm.LevenbergMarquardt.MaxLambdas = Convert.ToInt32(.Text)
        End With
    End Sub

    Private Sub EnhancedTextBox4_Validated() Handles EnhancedTextBox4.Validated
        With EnhancedTextBox4
            If IsNumeric(.Text) Then OSTRICH.Store.Algorithm.LevenbergMarquardt.InitialLambda = Convert.ToDouble(.Text)
        End With
    End Sub

    Private Sub EnhancedTextBox5_Validated() Handles EnhancedTextBox5.Validated
        With EnhancedTextBox5
            ' This handler writes MultiStart whenever it fires, without checking the mode passed
            ' to the constructor.
            If IsInteger(.Text) Then OSTRICH.Store.Algorithm.LevenbergMarquardt.MultiStart = Convert.ToInt32(.Text)
        End With
    End Sub

    Private Sub EnhancedTextBox6_Validated() Handles EnhancedTextBox6.Validated
        With EnhancedTextBox6
            If IsNumeric(.Text) Then OSTRICH.Store.Algorithm.LevenbergMarquardt.MoveLimit = Convert.ToDouble(.Text)
        End With
    End Sub

    Private Sub EnhancedTextBox7_Validated() Handles EnhancedTextBox7.Validated
        With EnhancedTextBox7
            If IsNumeric(.Text) Then OSTRICH.Store.Algorithm.LevenbergMarquardt.LambdaScaleFactor = Convert.ToDouble(.Text)
        End With
    End Sub

    Private Sub EnhancedTextBox8_Validated() Handles EnhancedTextBox8.Validated
        With EnhancedTextBox8
            If IsNumeric(.Text) Then OSTRICH.Store.Algorithm.LevenbergMarquardt.LambdaPhiRatio = Convert.ToDouble(.Text)
        End With
    End Sub

    Private Sub EnhancedTextBox9_Validated() Handles EnhancedTextBox9.Validated
        With EnhancedTextBox9
            If IsNumeric(.Text) Then OSTRICH.Store.Algorithm.LevenbergMarquardt.LambdaRelReduction = Convert.ToDouble(.Text)
        End With
    End Sub

    Private Sub EnhancedCheckbox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnhancedCheckbox1.CheckedChanged
        ' Shows or hides VerticalStackPanel2 only; no algorithm setting changes here.
        Me.VerticalStackPanel2.Visible = EnhancedCheckbox1.Checked
    End Sub

    ''' <summary>
    ''' Copies each field's environment entry back into the shared developer list by key. Unlike the
    ''' constructor, this does not check ContainsKey: OSTRICH.Store.DeveloperList(Key) adds a missing
    ''' key, so the first leave stores these fields for the session. The keys must match the ones read
    ''' in the constructor.
    ''' </summary>
    Private Sub LevenbergMarquardtPanel_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Leave
        With Definition.Store.Environment
            ' The copy runs opposite to the constructor: the environment entry is the source and
            ' the developer list entry is the target. EnhancedTextBox5's entry is copied even when
            ' the multi-start row is hidden.
            OSTRICH.Store.DeveloperList("LevenbergMarquardt.AlgorithmConvergenceValue").Reset(.DeveloperList(Me.EnhancedTextBox1.ID))
            OSTRICH.Store.DeveloperList("LevenbergMarquardt.MaxIterations").Reset(.DeveloperList(Me.EnhancedTextBox2.ID))
            OSTRICH.Store.DeveloperList("LevenbergMarquardt.MaxLambdas").Reset(.DeveloperList(Me.EnhancedTextBox3.ID))
            OSTRICH.Store.DeveloperList("LevenbergMarquardt.InitialLambda").Reset(.DeveloperList(Me.EnhancedTextBox4.ID))
            OSTRICH.Store.DeveloperList("LevenbergMarquardt.MultiStart").Reset(.DeveloperList(Me.EnhancedTextBox5.ID))
            OSTRICH.Store.DeveloperList("LevenbergMarquardt.MoveLimit").Reset(.DeveloperList(Me.EnhancedTextBox6.ID))
            OSTRICH.Store.DeveloperList("LevenbergMarquardt.LambdaScaleFactor").Reset(.DeveloperList(Me.EnhancedTextBox7.ID))
            OSTRICH.Store.DeveloperList("LevenbergMarquardt.LambdaPhiRatio").Reset(.DeveloperList(Me.EnhancedTextBox8.ID))
            OSTRICH.Store.DeveloperList("LevenbergMarquardt.LambdaRelReduction").Reset(.DeveloperList(Me.EnhancedTextBox9.ID))
        End With
    End Sub

End Class
End Namespace
