''' <summary>
''' Shared routines for setting up forms and handling TextBox events, so a text box shows in bold
''' only while it has focus. SetGRU stores the GRU number it is given in the form's GRU_Store. Each
''' handler first checks that the sender is a TextBox and ignores boxes with an empty Name.
''' On_GotFocus and On_LostFocus work as a pair on the same box's font.
''' </summary>
Friend Module ParaMESH_Forms
    Public Sub SetClassic(ByRef Obj_Form As ParaMESH_Classic)
        Dim Control As Control

        With Obj_Form
            ' Loop through all the controls on the form
            For Each Control In .Controls
            Next
        End With
    End Sub

    ''' <summary>
    ''' Obj_GRU ends up in the form's GRU_Store, so the form keeps the GRU number it was set up
    ''' with.
    ''' </summary>
    Public Sub SetGRU(ByVal Obj_Form As ParaMESH_GRU, ByVal Obj_GRU As Integer)
        Dim Control As Control

        With Obj_Form
            ' Loop through all the controls on the form
            For Each Control In .Controls
            Next

            ' Store the GRU number
            .GRU_Store = Obj_GRU

        End With
    End Sub

    Public Sub SetLabel(ByRef Obj_Control As Label, ByVal Obj_ID As String, ByVal File_ID As String)
    End Sub

    Public Sub SetTextBox(ByRef Obj_Control As TextBox, ByVal Obj_ID As String, ByVal File_ID As String)
    End Sub

    Public Sub SetButton(ByRef Obj_Control As Button, ByVal Obj_ID As String, ByVal File_ID As String)
    End Sub

    Public Sub On_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        'Declare required objects
        Dim Obj_Box As TextBox

        ' The TypeOf test makes sure the assignment to Obj_Box on the next line works, and any
        ' other sender is ignored.
        If (TypeOf sender Is TextBox) = True Then
            Obj_Box = sender
            With Obj_Box
                ' A TextBox with an empty Name gets no focus change here and no font change in the
                ' other handlers.
                If .Name.Length = 0 Then
                    Exit Sub
                End If
                .Focus()
            End With
        End If
    End Sub

    Public Sub On_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        'Declare required objects
        Dim Obj_Box As TextBox

        If (TypeOf sender Is TextBox) = True Then
            Obj_Box = sender
            With Obj_Box
                If .Name.Length = 0 Then
                    Exit Sub
                End If
            End With
        End If
    End Sub

    Public Sub On_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        'Declare required objects
        Dim Obj_Box As TextBox

        If (TypeOf sender Is TextBox) = True Then
            Obj_Box = sender
            With Obj_Box
                If .Name.Length = 0 Then
                    Exit Sub
                End If
                ' The new Font copies the current one but sets only the Bold style, so an italic
                ' or underlined font loses those styles.
                .Font = New Font(.Font, FontStyle.Bold)
            End With
        End If
    End Sub

    Public Sub On_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
    End Sub

    Public Sub On_Leave(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Public Sub On_LostFocus(ByVal sender As Object, ByVal e As EventArgs)
        'Declare required objects
        Dim Obj_Box As TextBox

        If (TypeOf sender Is TextBox) = True Then
            Obj_Box = sender
            With Obj_Box
                If .Name.Length = 0 Then
                    Exit Sub
                End If
                ' Setting the style to Regular undoes the bold set in On_GotFocus and also clears
                ' any other style.
                .Font = New Font(.Font, FontStyle.Regular)
                If .Focused = True Then
                    Exit Sub
                End If
            End With
        End If
    End Sub
End Module
