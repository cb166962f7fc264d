Imports System.Diagnostics
Imports System.Windows.Forms
Imports Xunit

Public Class StartupTests

    <Fact>
    Public Sub ClosingTheMainWindowRunsTheShutdownSteps()

        Dim Kept As Form = Nothing
        ' A Windows Forms timer ticks only while a message loop runs, so it closes the window from
        ' inside main after 500 ms.
        Dim Closer As New Timer With {.Interval = 500}
        AddHandler Closer.Tick, Sub()
                                    Closer.Stop()
                                    ' Kept captures the first open form so its title and disposal
                                    ' can be checked once main returns.
                                    Kept = Application.OpenForms(0)
                                    Kept.Close()
                                End Sub
        Closer.Start()

        WFAcars.Startup.main()

        Assert.Equal("WFAcars 1.3", Kept.Text)
        Assert.True(Kept.IsDisposed)

    End Sub

    ' True once a window with this very title is shown, within 60 seconds.
    Private Function WindowAppears(ByVal Title As String) As Boolean

        ' The ^ and $ anchors demand an exact title match; --sync makes xdotool wait, and timeout
        ' caps that wait at 60 seconds.
        Dim Search As Process = Process.Start("timeout", "60 xdotool search --sync --name ""^" & Title & "$""")
        Search.WaitForExit()
        Return Search.ExitCode = 0

    End Function

    <Fact>
    Public Sub ASecondCopyIsRefused()

        Dim First As Process = Process.Start("../../../../wfacars")
        Dim Second As Process = Nothing
        Try
            Assert.True(WindowAppears("WFAcars 1.3"))
            Second = Process.Start("../../../../wfacars")
            ' The second copy is expected to show a window titled Error.
            Assert.True(WindowAppears("Error"))
        Finally
            ' Finally kills both processes even when an assert fails.
            First.Kill()
            If Second IsNot Nothing Then Second.Kill()
        End Try

    End Sub

End Class
