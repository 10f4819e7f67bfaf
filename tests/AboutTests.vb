''' <summary>
''' Checks that the main window's link opens the About window, whose own link hands the support
''' address to the system's URL opener and whose button closes it.
''' </summary>
Public Class AboutTests
    Inherits FormTest

    <Fact>
    Public Sub AboutLinkOpensTheWindowWhoseAddressGoesToTheBrowser()
        Dim log As String = IO.Path.GetTempFileName()
        Dim stubs As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs"))
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", log)
        ' With the stubs directory first on PATH, a command found there is used before the
        ' system's one.
        Environment.SetEnvironmentVariable("PATH", stubs & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Dim shown As About = Nothing
        ' The About window is modal, so the action answers it from the timer: it clicks the link
        ' first, then closes the window with Button1.
        Using New Dialogs(New Action(Of Form)(Sub(dialog)
                              shown = CType(dialog, About)
                              Raise(shown.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
                              shown.Button1.PerformClick()
                          End Sub))
            Raise(Main.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
        End Using
        Assert.True(shown.IsDisposed)
        ' The opener runs as its own process and may write after the click returns, so the log is
        ' polled for up to 5 s (50 × 100 ms).
        For wait = 1 To 50
            If New IO.FileInfo(log).Length > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal("http://support.example/kunshucalc/", IO.File.ReadAllText(log).Trim())
        IO.File.Delete(log)
    End Sub
End Class
