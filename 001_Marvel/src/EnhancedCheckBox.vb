' A Windows Forms check box that keeps its field settings in a helper object built with a
' reference to the control, and sends its lifecycle and mouse events to that helper. Each check
' change calls Save, which has the helper save the control and then raises Validated, so
' subscribers hear of every toggle only after the save. Hovering shows the dynamic help pop-up and
' moves focus to the box when DynamicHelp is on, and leaving hides it. On disposal the control is
' passed to the helper's Dispose.
Imports System.ComponentModel

Public Class EnhancedCheckBox
    Inherits CheckBox

    ''' <summary>
    ''' Created as the instance is constructed and holds every value the designer properties below
    ''' expose; none of those properties store anything in this class.
    ''' </summary>
    Private _MyBase As New Enhanced.CheckBox(Me)
#Region "Event Component"
    Public Event Validated()
#End Region
    <Category("Field")> _
    <DefaultValue(False)> _
    <Description("'True' to show the enhanced context menu.")> _
    Overloads Property AllowContextMenu() As Boolean
        Set(ByVal value As Boolean)
            _MyBase.AllowContextMenu = value
        End Set
        Get
            Return _MyBase.AllowContextMenu
        End Get
    End Property
    ''' <summary>
    ''' Overrides the base default, so a layout that never sets Margin gets the same padding on all
    ''' four sides; the combo box version uses 2.
    ''' </summary>
    Protected Overrides ReadOnly Property DefaultMargin() As Padding
        Get
            Return New Padding(5) '5,5,5,5
        End Get
    End Property
    <Category("Parameter")> _
    <DefaultValue(False)> _
    <Description("The default value of this field.")> _
    Overloads Property DefaultValue() As Boolean
        Set(ByVal value As Boolean)
            _MyBase.DefaultValue = value
        End Set
        Get
            Return _MyBase.DefaultValue
        End Get
    End Property
    <Category("Parameter")> _
    <DefaultValue("")> _
    <Description("The description of this field.")> _
    Overloads Property Description() As String
        Set(ByVal value As String)
            _MyBase.Description = value
        End Set
        Get
            Return _MyBase.Description
        End Get
    End Property
    <Category("Parameter")> _
    <DefaultValue("")> _
    <Description("The display name of this field.")> _
    Overloads Property DisplayName() As String
        Set(ByVal value As String)
            ' DisplayName is stored as the helper's Name, not as the control's own Name property,
            ' so renaming the control in the designer leaves it unchanged.
            _MyBase.Name = value
        End Set
        Get
            Return _MyBase.Name
        End Get
    End Property
    <Browsable(False)> _
    Overloads ReadOnly Property DynamicHelpForm() As DynamicHelpForm
        Get
            Return _MyBase.DynamicHelpForm
        End Get
    End Property
    <Category("Field")> _
    <DefaultValue(GetType([Enum].DynamicHelpFormPosition), "Automatic")> _
    <Description("If DynamicHelp is 'True', the relative position of the pop-up to this field.")> _
    Overloads Property DynamicHelpFormPosition() As [Enum].DynamicHelpFormPosition
        Set(ByVal value As [Enum].DynamicHelpFormPosition)
            _MyBase.DynamicHelpFormPosition = value
        End Set
        Get
            Return _MyBase.DynamicHelpFormPosition
        End Get
    End Property
    <Category("Field")> _
    <DefaultValue(True)> _
    <Description("'True' to allow a pop-up to show information about this field.")> _
    Overloads Property DynamicHelp() As Boolean
        Set(ByVal value As Boolean)
            _MyBase.DynamicHelp = value
        End Set
        Get
            Return _MyBase.DynamicHelp
        End Get
    End Property
    <Category("Field")> _
    <DefaultValue("")> _
    <Description("The unique ID of this field.")> _
    Overloads Property ID() As String
        Set(ByVal value As String)
            _MyBase.ID = value
        End Set
        Get
            Return _MyBase.ID
        End Get
    End Property
    ''' <summary>
    ''' Hidden from the property grid; it passes the DontReset flag unchanged to the helper's
    ''' indexed ID setter.
    ''' </summary>
    <Browsable(False)> _
    Overloads WriteOnly Property ID(ByVal DontReset As Boolean) As String
        Set(ByVal value As String)
            _MyBase.ID(DontReset) = value
        End Set
    End Property
    Public Overloads Sub GetDefault()
        _MyBase.RestoreFromDefault(Me)
    End Sub
    ''' <summary>
    ''' CheckedChanged fires both for user clicks and for changes to Checked made from code, so each
    ''' of them saves and raises Validated.
    ''' </summary>
    Private Overloads Sub On_CheckChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.CheckedChanged
        Save()
    End Sub
    Private Overloads Sub On_Disposed() Handles MyBase.Disposed
        _MyBase.Dispose(Me)
    End Sub
    Private Overloads Sub On_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        With _MyBase
            ' With DynamicHelp off, hovering does nothing at all; focus moves to the box only when
            ' the pop-up is shown.
            If .DynamicHelp Then
                .ShowDynamicHelpForm(Me)
                Focus()
            End If
        End With
    End Sub
    Private Overloads Sub On_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
        _MyBase.HideDynamicHelpForm()
    End Sub
    Overloads Sub Restore()
        _MyBase.Restore(Me)
    End Sub
    Overloads Sub Save()
        ' Validated is raised after the helper's Save returns, so if Save throws, no event is
        ' raised.
        _MyBase.Save(Me) : RaiseEvent Validated()
    End Sub
    Overloads Sub SaveDefault()
        _MyBase.SaveAsDefault(Me)
    End Sub
End Class
