' Presets a Button to a flat, left-aligned look with an InactiveCaption border. FlatStyle and
' TextAlign are shadowed only to carry DefaultValue attributes equal to the constructor values, so
' the designer leaves them out of forms unless they are changed.
Imports System.Windows.Forms
Public Class FlatButton : Inherits System.Windows.Forms.Button
    Public Sub New()
        MyBase.New()
        ' FlatAppearance settings take effect only while FlatStyle is Flat.
        MyClass.FlatAppearance.BorderColor = System.Drawing.SystemColors.InactiveCaption
        MyClass.FlatStyle = FlatStyle.Flat
        MyClass.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    End Sub
#Region " Properties "
    <System.ComponentModel.DefaultValue(GetType(FlatStyle), "Flat")> _
    Public Shadows Property FlatStyle() As FlatStyle
        Get
            Return MyBase.FlatStyle
        End Get
        Set(ByVal value As FlatStyle)
            MyBase.FlatStyle = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(System.Drawing.ContentAlignment), "MiddleLeft")> _
    Public Shadows Property TextAlign() As System.Drawing.ContentAlignment
        Get
            Return MyBase.TextAlign
        End Get
        Set(ByVal value As System.Drawing.ContentAlignment)
            MyBase.TextAlign = value
        End Set
    End Property
#End Region
End Class
