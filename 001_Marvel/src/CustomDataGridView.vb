' Sizes a DataGridView to fit its content instead of scrolling. The constructor fixes the look and
' turns off adding, deleting and resizing rows. The Layout handler sets Height to the column
' header height plus each row's preferred height. RowsAdded adds only the new rows' heights, while
' removing rows, and in the designer changing columns, triggers a full Layout pass. The shadowed
' properties repeat the constructor values as designer defaults.
Imports System.Windows.Forms
Public Class CustomDataGridView : Inherits DataGridView
    Public Sub New()
        MyBase.New()
        ' Each value set here has a matching DefaultValue attribute on a shadowed property below.
        ' Changing one without the other makes the designer treat the constructor value as a user
        ' change and write it into forms.
        MyClass.AllowUserToAddRows = False
        MyClass.AllowUserToDeleteRows = False
        MyClass.AllowUserToResizeColumns = False
        MyClass.AllowUserToResizeRows = False
        MyClass.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.SystemColors.Control
        ' Fill columns share the grid width, and AllCells rows grow with their content, which is
        ' what the height sum in On_Layout measures.
        MyClass.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        MyClass.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        MyClass.BackgroundColor = System.Drawing.SystemColors.Window
        MyClass.BorderStyle = Windows.Forms.BorderStyle.None
        MyClass.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        MyClass.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        MyClass.RowHeadersVisible = False
        ' The row template styles rows created from now on. Wrapping lets long text break onto
        ' more lines, so GetPreferredHeight returns taller rows rather than clipped ones.
        With MyClass.RowTemplate.DefaultCellStyle
            .Alignment = DataGridViewContentAlignment.TopLeft
            .Padding = New Padding(2)
            .WrapMode = DataGridViewTriState.True
        End With
        MyClass.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        MyClass.ShowCellToolTips = False
    End Sub
#Region " Methods "
    Protected Overrides Sub InitLayout()
        ' Forcing a layout once the control is placed runs On_Layout, so the grid starts at its
        ' header-plus-rows height instead of the DataGridView default size.
        MyBase.InitLayout()
        MyClass.PerformLayout()
    End Sub

    Private Sub On_AutoSizeColumnsModeChanged() Handles MyClass.AutoSizeColumnsModeChanged
        ' The height is rebuilt here only at design time, so the designer preview follows a new
        ' sizing mode.
        If MyClass.DesignMode = True Then
            MyClass.PerformLayout()
        End If
    End Sub

    Private Sub On_ColumnAdded() Handles MyClass.ColumnAdded
        ' A new column can change header height and how text wraps, so the designer preview
        ' re-runs the full height sum.
        If MyClass.DesignMode = True Then
            MyClass.PerformLayout()
        End If
    End Sub

    Private Sub On_Layout() Handles MyClass.Layout
        ' Rebuilds the height from scratch, with column widths held fixed while each row's
        ' AllCells height is measured. For example, a header of 23 and rows of 22, 22 and 44 give
        ' a Height of 111.
        MyClass.Height = MyClass.ColumnHeadersHeight()
        For Each row As DataGridViewRow In MyClass.Rows
            MyClass.Height += row.GetPreferredHeight(row.Index, DataGridViewAutoSizeRowMode.AllCells, True)
        Next row
    End Sub

    ''' <summary>
    ''' Adds the heights of the e.RowCount rows from e.RowIndex to the current height instead of
    ''' recomputing the whole sum.
    ''' </summary>
    Private Sub On_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs) Handles MyClass.RowsAdded
        ' RowIndex is the first added row, so RowIndex 5 with RowCount 2 adds the heights of rows
        ' 5 and 6.
        For i As Integer = e.RowIndex To e.RowIndex + e.RowCount - 1
            MyClass.Height += MyClass.Rows(i).GetPreferredHeight(i, DataGridViewAutoSizeRowMode.AllCells, True)
        Next i
    End Sub

    Private Sub On_RowsRemoved() Handles MyClass.RowsRemoved
        ' Removed rows are already gone and their heights cannot be subtracted, so a full Layout
        ' pass rebuilds the sum from the rows that remain.
        MyClass.PerformLayout()
    End Sub
#End Region
#Region " Properties Flattened "
    ''' <summary>
    ''' Because this matches the constructor, the designer skips the property while it is False and
    ''' Reset returns it to False. The other shadowed properties below follow the same pattern and
    ''' only forward to the base.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Shadows Property AllowUserToAddRows() As Boolean
        Get
            Return MyBase.AllowUserToAddRows
        End Get
        Set(ByVal value As Boolean)
            MyBase.AllowUserToAddRows = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(False)> _
    Public Shadows Property AllowUserToDeleteRows() As Boolean
        Get
            Return MyBase.AllowUserToDeleteRows
        End Get
        Set(ByVal value As Boolean)
            MyBase.AllowUserToDeleteRows = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(False)> _
    Public Shadows Property AllowUserToResizeColumns() As Boolean
        Get
            Return MyBase.AllowUserToResizeColumns
        End Get
        Set(ByVal value As Boolean)
            MyBase.AllowUserToResizeColumns = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(False)> _
    Public Shadows Property AllowUserToResizeRows() As Boolean
        Get
            Return MyBase.AllowUserToResizeRows
        End Get
        Set(ByVal value As Boolean)
            MyBase.AllowUserToResizeRows = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(GetType(DataGridViewAutoSizeColumnsMode), "Fill")> _
    Public Shadows Property AutoSizeColumnsMode() As DataGridViewAutoSizeColumnsMode
        Get
            Return MyBase.AutoSizeColumnsMode
        End Get
        Set(ByVal value As DataGridViewAutoSizeColumnsMode)
            MyBase.AutoSizeColumnsMode = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(GetType(DataGridViewAutoSizeRowsMode), "AllCells")> _
    Public Shadows Property AutoSizeRowsMode() As DataGridViewAutoSizeRowsMode
        Get
            Return MyBase.AutoSizeRowsMode
        End Get
        Set(ByVal value As DataGridViewAutoSizeRowsMode)
            MyBase.AutoSizeRowsMode = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(GetType(BorderStyle), "None")> _
    Public Shadows Property BorderStyle() As BorderStyle
        Get
            Return MyBase.BorderStyle
        End Get
        Set(ByVal value As BorderStyle)
            MyBase.BorderStyle = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(GetType(DataGridViewHeaderBorderStyle), "None")> _
    Public Shadows Property ColumnHeadersBorderStyle() As DataGridViewHeaderBorderStyle
        Get
            Return MyBase.ColumnHeadersBorderStyle
        End Get
        Set(ByVal value As DataGridViewHeaderBorderStyle)
            MyBase.ColumnHeadersBorderStyle = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(GetType(DataGridViewColumnHeadersHeightSizeMode), "AutoSize")> _
    Public Shadows Property ColumnHeadersHeightSizeMode() As DataGridViewColumnHeadersHeightSizeMode
        Get
            Return MyBase.ColumnHeadersHeightSizeMode
        End Get
        Set(ByVal value As DataGridViewColumnHeadersHeightSizeMode)
            MyBase.ColumnHeadersHeightSizeMode = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(False)> _
    Public Shadows Property RowHeadersVisible() As Boolean
        Get
            Return MyBase.RowHeadersVisible
        End Get
        Set(ByVal value As Boolean)
            MyBase.RowHeadersVisible = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(GetType(DataGridViewSelectionMode), "FullRowSelect")> _
    Public Shadows Property SelectionMode() As DataGridViewSelectionMode
        Get
            Return MyBase.SelectionMode
        End Get
        Set(ByVal value As DataGridViewSelectionMode)
            MyBase.SelectionMode = value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(False)> _
    Public Shadows Property ShowCellToolTips() As Boolean
        Get
            Return MyBase.ShowCellToolTips
        End Get
        Set(ByVal value As Boolean)
            MyBase.ShowCellToolTips = value
        End Set
    End Property
#End Region
End Class
