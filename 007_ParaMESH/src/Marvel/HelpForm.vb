Namespace Marvel
''' <summary>
''' Shows a help file: an .rtf file formatted, any other file as plain text.
''' </summary>
Public Class HelpForm
    Public Sub New(ByVal FullPath As String)
        Me.New()
        RichTextBox1.LoadFile(FullPath, If(FullPath.ToUpper.EndsWith(".RTF"), RichTextBoxStreamType.RichText, RichTextBoxStreamType.PlainText))
    End Sub
End Class
End Namespace
