' A user control for editing the OdSearch method and convergence value in
' OSTRICH.Store.Algorithm.OdSearch. On construction it copies any saved OSTRICH developer entries
' into the environment entries keyed by each control's ID, then shows the current settings.
' Validating a control writes its value back to the algorithm settings, and leaving the control
' copies the environment entries back to OSTRICH. GetMethodCode and GetMethodText convert between
' stored codes and display text.
Option Strict On
Option Explicit On


Namespace Marvel
Public Class ODSearchCell
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim D = OSTRICH.Store.DeveloperList
        ' Each entry is restored only when its key exists; otherwise the environment entry is left
        ' as it was.
        If D.ContainsKey("OdSearch.OdSearchMethod") Then Definition.Store.Environment.DeveloperList(Me.EnhancedComboBox1.ID).Reset(D("OdSearch.OdSearchMethod"))
        If D.ContainsKey("OdSearch.OdSearchConvergeVal") Then Definition.Store.Environment.DeveloperList(Me.EnhancedTextBox1.ID).Reset(D("OdSearch.OdSearchConvergeVal"))
        D = Nothing

        Dim _OdSearch As OSTRICH.OdSearch = OSTRICH.Store.Algorithm.OdSearch
        ' The stored code is shown as display text, e.g. "GoldenSection" becomes "Golden Section";
        ' unknown codes are shown unchanged.
        Me.EnhancedComboBox1.Text = GetMethodText(_OdSearch.OdSearchMethod)
        Me.EnhancedTextBox1.Text = _OdSearch.OdSearchConvergeVal.ToString()
        _OdSearch = Nothing
    End Sub

    Protected Overloads Overrides Sub InitLayout()
        MyBase.InitLayout()
        Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
    End Sub

#Region "Control Property Setters"
    Private Sub EnhancedComboBox2_Validated() Handles EnhancedComboBox1.Validated
        OSTRICH.Store.Algorithm.OdSearch.OdSearchMethod = GetMethodCode(EnhancedComboBox1.Text)
    End Sub

    Private Sub EnhancedTextBox1_Validated() Handles EnhancedTextBox1.Validated
        With Me.EnhancedTextBox1
            ' Non-numeric text is ignored, so the previous convergence value stays in place.
            If IsNumeric(.Text) Then OSTRICH.Store.Algorithm.OdSearch.OdSearchConvergeVal = Convert.ToDouble(.Text)
        End With
    End Sub
#End Region

#Region "Control Leave Event Methods"
    Private Sub ODSearchCell_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        With Definition.Store.Environment
            ' Unlike the constructor, there is no ContainsKey check here, so both keys are
            ' expected to be present.
            OSTRICH.Store.DeveloperList("OdSearch.OdSearchMethod").Reset(.DeveloperList(EnhancedComboBox1.ID))
            OSTRICH.Store.DeveloperList("OdSearch.OdSearchConvergeVal").Reset(.DeveloperList(Me.EnhancedTextBox1.ID))
        End With
    End Sub
#End Region

#Region "Method Specific"
    Private Function GetMethodCode(ByVal Text As String) As String
        ' Matching ignores case, e.g. "GOLDEN SECTION" yields "GoldenSection"; any other text
        ' passes through unchanged.
        Select Case Text.ToLower
            Case "brent" : Return "Brent"
            Case "golden section" : Return "GoldenSection"
            Case Else : Return Text
        End Select
    End Function
    Private Function GetMethodText(ByVal Code As String) As String
        Select Case Code.ToLower
            Case "brent" : Return "Brent"
            Case "goldensection" : Return "Golden Section"
            Case Else : Return Code
        End Select
    End Function
#End Region

End Class
End Namespace
