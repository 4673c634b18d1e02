' Declares the designer half of the main window: a tool strip, a split container, four tab pages,
' data grids, two charts, toggle group boxes, labels, text boxes and check boxes, plus the form's
' private working state. Dispose releases the designer's component container first and then hands
' off to the base Form. The private fields hold a counter, two strings, two Control references,
' one Random, and nine string-keyed Double dictionaries, all shared across the class's partial
' parts.
Imports ParaMESH_CM.Projects
Imports ParaMESH_CM
Imports ParaMESH_FM
Imports ParaMESH_FM.Enums
Imports ParaMESH_FM.Types
Imports ParaMESH_CM.CustomRoutines
Imports ParaMESH_RL
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting
Namespace ParaMESH
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form is disposed even if disposing the component
        ' container throws.
        Try
            ' disposing is False when called from the finalizer, where managed objects must not be
            ' touched; components stays Nothing if no non-control components were ever added to
            ' it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form releases its window handle and disposes its child controls, including
            ' the WithEvents fields below.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these fields, and rebinds them
    ''' whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StandardSplitContainer1 As StandardSplitContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents VerticalStackPanel1 As VerticalStackPanel
    Friend WithEvents CustomDataGridView1 As CustomDataGridView
    Friend WithEvents MarginedLabel1 As MarginedLabel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents VerticalStackPanel4 As VerticalStackPanel
    Friend WithEvents ToggleGroupBox9 As ToggleGroupBox
    Friend WithEvents VerticalStackPanel5 As VerticalStackPanel
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel16 As MarginedLabel
    Friend WithEvents EnhancedTextBox8 As EnhancedTextBox
    Friend WithEvents MarginedLabel17 As MarginedLabel
    Friend WithEvents EnhancedTextBox9 As EnhancedTextBox
    Friend WithEvents MarginedLabel15 As MarginedLabel
    Friend WithEvents MarginedLabel12 As MarginedLabel
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel13 As MarginedLabel
    Friend WithEvents EnhancedTextBox6 As EnhancedTextBox
    Friend WithEvents MarginedLabel14 As MarginedLabel
    Friend WithEvents EnhancedTextBox7 As EnhancedTextBox
    Friend WithEvents ToggleGroupBox8 As ToggleGroupBox
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Chart comes from the System.Windows.Forms.DataVisualization.Charting library imported above.
    ''' </summary>
    Friend WithEvents Chart2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ToggleGroupBox7 As ToggleGroupBox
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CustomDataGridView2 As CustomDataGridView
    Friend WithEvents ToggleGroupBox6 As ToggleGroupBox
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel11 As MarginedLabel
    Friend WithEvents EnhancedTextBox5 As EnhancedTextBox
    Friend WithEvents MarginedLabel10 As MarginedLabel
    Friend WithEvents VerticalStackPanel2 As VerticalStackPanel
    Friend WithEvents EnhancedCheckbox3 As EnhancedCheckbox
    Friend WithEvents ToggleGroupBox5 As ToggleGroupBox
    Friend WithEvents VerticalStackPanel3 As VerticalStackPanel
    Friend WithEvents EnhancedCheckbox13 As EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox12 As EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox11 As EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox10 As EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox9 As EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox8 As EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox7 As EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox6 As EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox5 As EnhancedCheckbox
    Friend WithEvents EnhancedCheckbox4 As EnhancedCheckbox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MarginedLabel9 As MarginedLabel
    ''' <summary>
    ''' A combo box column, so its cells take a value picked from a list rather than typed in.
    ''' </summary>
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents MarginedLabel24 As MarginedLabel
    ''' <summary>
    ''' Column14 through Column21 are plain text box columns whose cells hold free text.
    ''' </summary>
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn

#Region " Member Variables "

    ''' <summary>
    ''' Integer field that starts at 0 until assigned.
    ''' </summary>
    Private _Count As Integer
    Private _Environment As String
    ''' <summary>
    ''' Typed as Control, so any control subclass can be stored here; it is Nothing until assigned.
    ''' </summary>
    Private _ObjectiveFunction As Control
    Private _ProgramType As Control
    ''' <summary>
    ''' A single Random kept as a field yields one continuing sequence, whereas clock-seeded
    ''' instances created in quick succession can repeat the same numbers.
    ''' </summary>
    Private _Seed As Random
    ''' <summary>
    ''' Each dictionary is Nothing until created, and reading a key that is absent throws
    ''' KeyNotFoundException, so callers need ContainsKey or TryGetValue for optional keys.
    ''' </summary>
    Private _LowBnd As Dictionary(Of String, Double)
    Private _LowCI As Dictionary(Of String, Double)
    Private _OptVal As Dictionary(Of String, Double)
    ''' <summary>
    ''' The Plot-prefixed dictionaries are separate instances from _OptVal, _UprCI and _LowCI, so
    ''' changing one set does not change the other.
    ''' </summary>
    Private _PlotOptVal As Dictionary(Of String, Double)
    Private _PlotUprCI As Dictionary(Of String, Double)
    Private _PlotLowCI As Dictionary(Of String, Double)
    Private _Sens As Dictionary(Of String, Double)
    Private _UprBnd As Dictionary(Of String, Double)
    Private _UprCI As Dictionary(Of String, Double)
    ''' <summary>
    ''' Double field that starts at 0 until assigned.
    ''' </summary>
    Private _MaxSens As Double
    ''' <summary>
    ''' String field that starts as Nothing, not an empty string, until assigned.
    ''' </summary>
    Private _TempKey As String

#End Region

End Class
End Namespace
