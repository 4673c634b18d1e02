' Holds the field declarations and lifetime code for MainForm: designer-managed controls, a run
' counter, a random generator, and string-keyed Double maps. All of this state is created when the
' form is constructed. The constructor builds the controls, and Dispose releases the component
' container before handing off to the base form.
Namespace Marvel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, Handles clauses can attach to these controls.
    ''' </summary>
    Friend WithEvents VerticalStackPanel10 As Marvel.VerticalStackPanel
    Friend WithEvents MarginedLabel26 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel5 As Marvel.MarginedLabel
    Friend WithEvents MarginedLabel4 As Marvel.MarginedLabel
    Friend WithEvents Parameter_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MarginedLabel22 As Marvel.MarginedLabel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel27 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox1 As Marvel.EnhancedTextBox
    Friend WithEvents MarginedLabel28 As Marvel.MarginedLabel
    Friend WithEvents EnhancedTextBox11 As Marvel.EnhancedTextBox
    Friend WithEvents VerticalStackPanel3 As Marvel.VerticalStackPanel
    Friend WithEvents Obs_ID As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' The counter starts at 1, not 0.
    ''' </summary>
    Private _Count As Integer = 1
    ''' <summary>
    ''' EnvironmentID is read once, at construction.
    ''' </summary>
    Private _Environment As String = Definition.Store.EnvironmentID
    Private _Seed As New Random
    ''' <summary>
    ''' Each of these maps starts empty, with String keys and Double values.
    ''' </summary>
    Private _LowBnd As New Dictionary(Of String, Double)
    Private _LowCI As New Dictionary(Of String, Double)
    Private _OptVal As New Dictionary(Of String, Double)
    Private _PlotOptVal As New Dictionary(Of String, Double)
    Private _PlotUprCI As New Dictionary(Of String, Double)
    Private _PlotLowCI As New Dictionary(Of String, Double)
    Private _Sens As New Dictionary(Of String, Double)
    Private _UprBnd As New Dictionary(Of String, Double)
    Private _UprCI As New Dictionary(Of String, Double)
    Private _MaxSens As Double = 0
    ''' <summary>
    ''' The time of day is appended to the fixed prefix, for example "_#OST_&amp;14:03:27.1234567".
    ''' </summary>
    Private _TempKey As String = "_#OST_&" & Date.Now.TimeOfDay.ToString

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, the finalizer path runs and components is skipped. It may
            ' also be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes sure the base form is disposed even if components.Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
