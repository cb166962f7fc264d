Imports System.Windows.Forms
Imports Xunit

Public Class StartupTests

    <Fact>
    Public Sub ClosingTheMainWindowRunsTheShutdownSteps()

        Dim Kept As Form = Nothing
        Dim Closer As New Timer With {.Interval = 500}
        AddHandler Closer.Tick, Sub()
                                    Closer.Stop()
                                    Kept = Application.OpenForms(0)
                                    Kept.Close()
                                End Sub
        Closer.Start()

        WFAcars.Startup.main()

        Assert.Equal("WFAcars 1.3", Kept.Text)
        Assert.True(Kept.IsDisposed)

    End Sub

End Class
