' Stand-in for VisualOstrich (VisualOstrich.exe), the front end of OSTRICH that the OSTRICH plug-in
' (002) starts in the working directory, where it has copied Ostrich.exe. With /RUN it runs
' Ostrich.exe there and waits for it. Without arguments it shows ostIn.txt for review, with a
' button that runs Ostrich.exe and then shows OstOutput0.txt, and a button that closes it.
Imports System.IO

Module VisualOstrich
    Private Sub RunOstrich()
        Using Ostrich As Process = Process.Start(New ProcessStartInfo(Path.GetFullPath("Ostrich.exe")) With {.UseShellExecute = False})
            Ostrich.WaitForExit()
        End Using
    End Sub

    Sub Main(ByVal Args() As String)
        If Args.Length > 0 AndAlso Args(0).ToUpper = "/RUN" Then RunOstrich() : Return
        Dim Review As New Form With {.Text = "VisualOstrich (stand-in): " & Path.GetFullPath("ostIn.txt"), .Width = 700, .Height = 500}
        Dim Box As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9),
                                     .Text = If(File.Exists("ostIn.txt"), File.ReadAllText("ostIn.txt"), "ostIn.txt not found")}
        Dim Run As New Button With {.Text = "Run OSTRICH", .Dock = DockStyle.Bottom}
        AddHandler Run.Click, Sub()
                                  Run.Enabled = False
                                  RunOstrich()
                                  Box.Text = If(File.Exists("OstOutput0.txt"), File.ReadAllText("OstOutput0.txt"), "OstOutput0.txt not written")
                              End Sub
        Dim Close As New Button With {.Text = "Close", .Dock = DockStyle.Bottom}
        AddHandler Close.Click, Sub() Review.Close()
        Review.Controls.AddRange({Box, Run, Close})
        Review.ActiveControl = Run
        Application.Run(Review)
    End Sub
End Module
