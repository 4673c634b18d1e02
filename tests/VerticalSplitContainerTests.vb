''' <summary>
''' The side bar of 004 (ParaMESH.dll) on a shown form.
''' </summary>
Public Class VerticalSplitContainerTests

    <Fact>
    Public Sub CustomButtonsShowTheirTextAndRaiseTheirEventsInsideMoreOptions()
        Dim Clicked As String = ""
        ' Both custom buttons get text and are made visible; each raised event appends its own
        ' digit, so the test checks both that the events fire and their order.
        Dim Bar As New ParaMESH.VerticalSplitContainer With {.Dock = DockStyle.Fill,
            .Button1_Text = "Export", .Button1_Visible = True, .Button2_Text = "Import", .Button2_Visible = True}
        AddHandler Bar.Button1, Sub() Clicked &= "1"
        AddHandler Bar.Button2, Sub() Clicked &= "2"
        Using Form As New Form With {.Width = 640, .Height = 640}
            Form.Controls.Add(Bar)
            Form.Show()
            ' DoEvents completes the layout so the buttons can be found and their visibility read.
            Application.DoEvents()
            Dim Export As Button = Dialogs.FindButton(Bar, "Export")
            ' The custom buttons stay hidden until More Options is clicked, which also changes the
            ' toggle's text to "« Hide Options".
            Assert.False(Export.Visible)
            Dialogs.FindButton(Bar, "More Options »").PerformClick()
            Assert.True(Export.Visible)
            Export.PerformClick()
            Dialogs.FindButton(Bar, "Import").PerformClick()
            ' "12" shows that Export raised Button1 and then Import raised Button2.
            Assert.Equal("12", Clicked)
            Dialogs.FindButton(Bar, "« Hide Options").PerformClick()
            Assert.False(Export.Visible)
        End Using
    End Sub
End Class
