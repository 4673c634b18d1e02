Imports System.IO

''' <summary>
''' A fresh store with the program's messages, and an empty current directory of its own (the program reads its config and
''' restore file from the current directory), put back on Dispose.
''' </summary>
Public Class Workspace
    Implements IDisposable
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly _Previous As String = Environment.CurrentDirectory

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        Definition.Store = New Definition.Setting
        Instruction.GetMessages()
    End Sub

    Public Function Write(ByVal Name As String, ByVal Text As String) As String
        Dim FullPath As String = Path.Combine(Folder, Name)
        Directory.CreateDirectory(Path.GetDirectoryName(FullPath))
        File.WriteAllText(FullPath, Text)
        Return FullPath
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = _Previous
    End Sub
End Class

''' <summary>
''' Answers the program's modal dialogs on screen, on whatever thread shows them: the first button
''' whose text is among the answers is clicked, and the texts of the dialog's labels are kept.
''' </summary>
Public Class Dialogs
    Implements IDisposable
    Public ReadOnly Texts As New List(Of String)
    ''' <summary>Fills in a dialog (types a path, ticks a file) before its button is clicked.</summary>
    Public Fill As Action(Of Form)
    Private ReadOnly _Answers As String()
    Private ReadOnly _Timer As System.Threading.Timer

    Public Sub New(ParamArray Answers As String())
        _Answers = Answers
        _Timer = New System.Threading.Timer(AddressOf Answer, Nothing, 300, 300)
    End Sub

    Private Sub Answer(ByVal State As Object)
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.IsHandleCreated AndAlso F.Visible AndAlso F.Modal Then
                F.BeginInvoke(New Action(Sub() Click(F)))
            End If
        Next
    End Sub

    Private Sub Click(ByVal F As Form)
        If Not F.Visible Then Exit Sub
        SyncLock Texts
            For Each L As Control In All(F).Where(Function(C) TypeOf C Is Label AndAlso C.Visible)
                Texts.Add(L.Text)
            Next
        End SyncLock
        If Not IsNothing(Fill) Then Fill(F)
        For Each Text As String In _Answers
            Dim B As Control = All(F).FirstOrDefault(Function(C) TypeOf C Is Button AndAlso C.Visible AndAlso C.Enabled AndAlso C.Text = Text)
            If Not IsNothing(B) Then DirectCast(B, Button).PerformClick() : Exit Sub
        Next
    End Sub

    ''' <summary>The visible or hidden button of Parent, at any depth, with that text.</summary>
    Public Shared Function FindButton(ByVal Parent As Control, ByVal Text As String) As Button
        Return All(Parent).OfType(Of Button).FirstOrDefault(Function(B) B.Text = Text)
    End Function

    ''' <summary>Lets the windows of this thread handle what is queued for about a second.</summary>
    Public Shared Sub Pump()
        For I As Integer = 1 To 20 : Application.DoEvents() : Threading.Thread.Sleep(50) : Next
    End Sub

    Public Shared Function All(ByVal Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(C) All(C).Prepend(C))
    End Function

    Public Function Saw(ByVal ID As String) As Boolean
        SyncLock Texts
            Return Texts.Contains(Definition.Store.MessageList(ID).Message.Replace("  ", " "))
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _Timer.Dispose()
    End Sub
End Class
