Imports System.IO
''' <summary>
''' The progress dialog that StartMain.Acquire shows. Its background worker runs the installer.
''' </summary>
Public Class WaitForm
    Private _Update As Process = New Process()

    Private Sub WaitForm_FormClosing(sender As Object, _
                                     e As System.Windows.Forms.FormClosingEventArgs) _
        Handles Me.FormClosing
        ' A user close is refused while the download or the install is busy. Closes for any other
        ' reason are always allowed.
        If (e.CloseReason = CloseReason.UserClosing And _
            (StartMain._Site.IsBusy Or Me.BackgroundWorker1.IsBusy)) Then MsgBox("Please wait for the process to complete.") : e.Cancel = True Else e.Cancel = False
    End Sub

    Private Sub WaitForm_FormClosed(sender As Object, _
                                    e As System.Windows.Forms.FormClosedEventArgs) _
        Handles Me.FormClosed
        _Update.Close()
    End Sub

    ''' <summary>
    ''' This runs on the worker thread and blocks until the installer exits, so IsBusy stays True
    ''' for as long as Acquire's wait loop needs it.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, _
                                         ByVal e As System.ComponentModel.DoWorkEventArgs) _
        Handles BackgroundWorker1.DoWork
        With _Update
            With .StartInfo
                .WorkingDirectory = Directory.GetCurrentDirectory()
                .FileName = e.Argument.ToString()
            End With
            .Start()
            .WaitForExit()
        End With
    End Sub

End Class
