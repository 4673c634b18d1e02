''' <summary>
''' The Marvel library (001): the shared dialogs and the value management of a field record.
''' </summary>
Public Class MarvelTests

    <Fact>
    Public Sub SavedPreferencesAnswerYesNoAndChooseWithoutAWindow()
        ' Each message id gets its text and a saved preference. With a preference stored, the call
        ' is expected to return that answer instead of showing a window.
        With Definition.Store.MessageList
            .Item("T0B01").Message = "Keep going?"
            .Item("T0B01").Preference = "True"
            .Item("T0D01").Message = "Pick one."
            .Item("T0D01").Preference = "Second"
        End With
        ' The saved string "True" becomes the Boolean answer True.
        Assert.True([Call].YesNo("T0B01", True))
        Assert.Equal("Second", [Call].Choose("T0D01", New List(Of String) From {"First", "Second"}, True))
    End Sub

    <Fact>
    Public Sub YesNoShowsItsDialogAndReturnsTheClickedAnswer()
        Dim Shown As String = ""
        ' A Windows Forms timer ticks on the UI thread while YesNo's modal dialog runs its message
        ' loop. It checks every 200 ms for a visible YesNoForm.
        Dim Timer As New Timer With {.Interval = 200}
        AddHandler Timer.Tick, Sub()
                                   For Each F As Form In Application.OpenForms
                                       If TypeOf F Is YesNoForm AndAlso F.Visible Then
                                           ' The timer is stopped before the click so the handler
                                           ' cannot click a second dialog.
                                           Timer.Stop()
                                           Shown = F.Controls.Find("MarginedLabel1", True)(0).Text
                                           Dialogs.FindButton(F, "Yes").PerformClick()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        Timer.Start()
        ' The text is passed as is rather than as a message id, and the assertion below expects it
        ' to be shown unchanged as the label.
        Assert.True([Call].YesNo("Overwrite the file?", False))
        Assert.Equal("Overwrite the file?", Shown)
    End Sub

    <Fact>
    Public Sub ValueIsFormattedOnSaveAndBadValuesAreReported()
        Dim ID As String = "T.Rate"
        ' A Real field with format 0.00, at most 8 characters, and a continuous range from 0 to
        ' 10.
        With Definition.Store.Environment.DeveloperList(ID)
            .Type = Marvel.[Enum].Type.Real
            .Format = "0.00"
            .MaxLength = 8
            .Range.Type = Marvel.[Enum].Range.Continuous
            .Range.List = New List(Of String) From {"0", "10"}
        End With
        Assert.Empty(Management.Value.Verify(ID, "3.14159"))
        ' Save applies the format: 3.14159 with "0.00" becomes 3.14.
        Management.Value.Save(ID, "3.14159")
        Assert.Equal("3.14", Definition.Store.Environment.DeveloperList(ID).Value)

        ' An empty value and 12, which exceeds the upper bound 10, each give one error on the
        ' field's id.
        Dim Empty As Definition.Verify.List = Management.Value.Verify(ID, "")
        Assert.EndsWith("does not exist.", Empty(ID).ErrorList(0).Message)
        Dim Outside As Definition.Verify.List = Management.Value.Verify(ID, "12")
        Assert.Contains("less than or equal to {10}", Outside(ID).ErrorList(0).Message)

        ' Without a format, the value is shortened to MaxLength 8. 199996.51 becomes 2.0000E5 and
        ' -123456789 becomes -1.235E8, both exactly 8 characters.
        Definition.Store.Environment.DeveloperList(ID).Format = ""
        Management.Value.Save(ID, "199996.51")
        Assert.Equal("2.0000E5", Definition.Store.Environment.DeveloperList(ID).Value)
        Management.Value.Save(ID, "-123456789")
        Assert.Equal("-1.235E8", Definition.Store.Environment.DeveloperList(ID).Value)
    End Sub

    <Fact>
    Public Sub AFieldGivenItsOwnIDAgainKeepsItsRecordAndRegistration()
        Using Box As New EnhancedTextBox With {.ID = "T.Keep"}
            Definition.Store.Environment.DeveloperList("T.Keep").Value = "5"
            ' Assigning the same ID again must neither reset the stored value 5 nor register a
            ' different control under it.
            Box.ID = "T.Keep"
            Assert.Equal("5", Definition.Store.Environment.DeveloperList("T.Keep").Value)
            Assert.Same(Box, Definition.Store.Controls(Marvel.[Enum].Control.TextBox, "T.Keep"))
        End Using
    End Sub

End Class
