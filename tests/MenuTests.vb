Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

<Collection("Program")>
Public Class MenuTests
    ''' <summary>
    ''' xUnit builds a new instance for every test, so the stubs log is emptied before each test and
    ''' Recorded sees only that test's lines.
    ''' </summary>
    Public Sub New()
        File.Delete(ProgramFixture.StubsLog)
    End Sub

    Private Shared Function Recorded() As String()
        ' A missing log means nothing was recorded yet, which becomes an empty array instead of an
        ' exception.
        Return If(File.Exists(ProgramFixture.StubsLog), File.ReadAllLines(ProgramFixture.StubsLog), New String() {})
    End Function

    <Fact>
    Public Sub AboutOpensItsLinkRunsTheHandlerAndClosingItIsLogged()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            main.AboutToolStripMenuItem.PerformClick()
            ' My.Forms.About returns the default instance, the same form the menu item showed.
            Dim about As WindowsApplication1.About = WindowsApplication1.My.MyProject.Forms.About
            Assert.True(about.Visible)
            ' OnLinkClicked is protected, so reflection raises LinkClicked for the first link as a
            ' mouse click would.
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(about.WebsiteLinkLabel, {New LinkLabelLinkClickedEventArgs(about.WebsiteLinkLabel.Links(0))})
            ' The line appears only after the launched handler has run, so the test polls until
            ' the log holds exactly that line.
            Assert.True(ProgramFixture.PumpUntil(Function() Recorded().Contains("STEAMID:00000000000000000 ")))
            about.Close()
            Assert.StartsWith("About - Closing", ProgramFixture.LogItems().Last())
        End Using
    End Sub

    <Fact>
    Public Sub LogShowsTheLogWindow()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            main.LogToolStripMenuItem.PerformClick()
            Assert.True(WindowsApplication1.My.MyProject.Forms.Log.Visible)
            WindowsApplication1.My.MyProject.Forms.Log.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AlwaysOnTopSetsAndClearsTopMost()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            main.AlwaysOnTopToolStripMenuItem.PerformClick()
            Assert.True(main.TopMost)
            main.AlwaysOnTopToolStripMenuItem.PerformClick()
            Assert.False(main.TopMost)
        End Using
    End Sub

    <Fact>
    Public Sub MinimizeMinimizesMain()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            main.MinimizeToolStripMenuItem.PerformClick()
            Assert.True(ProgramFixture.PumpUntil(Function() main.WindowState = FormWindowState.Minimized))
        End Using
    End Sub

    <Fact>
    Public Sub ResetRenewReleasesThenRenews()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            main.ResetRenewYourIpToolStripMenuItem.PerformClick()
            ' Waiting for both lines before comparing makes the order check meaningful: release
            ' must be recorded before renew.
            Assert.True(ProgramFixture.PumpUntil(Function() Recorded().Length = 2))
            Assert.Equal({"ipconfig /release", "ipconfig /renew"}, Recorded())
        End Using
    End Sub

    <Fact>
    Public Sub ClearDnsCacheFlushesIt()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            main.ClearDnsCacheToolStripMenuItem.PerformClick()
            Assert.True(ProgramFixture.PumpUntil(Function() Recorded().Contains("ipconfig /flushdns")))
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesMain()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            main.ExitToolStripMenuItem.PerformClick()
            ' Exit must dispose the form; the second Dispose at End Using is harmless.
            Assert.True(main.IsDisposed)
        End Using
    End Sub
End Class
