Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

<Collection("Program")>
Public Class MenuTests
    Public Sub New()
        File.Delete(ProgramFixture.StubsLog)
    End Sub

    Private Shared Function Recorded() As String()
        Return If(File.Exists(ProgramFixture.StubsLog), File.ReadAllLines(ProgramFixture.StubsLog), New String() {})
    End Function

    <Fact>
    Public Sub AboutOpensItsLinkRunsTheHandlerAndClosingItIsLogged()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            main.ThirdMenuItem.PerformClick()
            Dim about As WindowsApplication1.About = WindowsApplication1.My.MyProject.Forms.About
            Assert.True(about.Visible)
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(about.WebsiteLinkLabel, {New LinkLabelLinkClickedEventArgs(about.WebsiteLinkLabel.Links(0))})
            Assert.True(ProgramFixture.PumpUntil(Function() Recorded().Contains("STEAMID:00000000000000000 ")))
            about.Close()
            Assert.StartsWith("About - Closing", ProgramFixture.LogItems().Last())
        End Using
    End Sub

    <Fact>
    Public Sub LogShowsTheLogWindow()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            main.SixthMenuItem.PerformClick()
            Assert.True(WindowsApplication1.My.MyProject.Forms.Log.Visible)
            WindowsApplication1.My.MyProject.Forms.Log.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AlwaysOnTopSetsAndClearsTopMost()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            main.FifthMenuItem.PerformClick()
            Assert.True(main.TopMost)
            main.FifthMenuItem.PerformClick()
            Assert.False(main.TopMost)
        End Using
    End Sub

    <Fact>
    Public Sub MinimizeMinimizesMain()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            main.SeventhMenuItem.PerformClick()
            Assert.True(ProgramFixture.PumpUntil(Function() main.WindowState = FormWindowState.Minimized))
        End Using
    End Sub

    <Fact>
    Public Sub ResetRenewReleasesThenRenews()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            main.EighthMenuItem.PerformClick()
            Assert.True(ProgramFixture.PumpUntil(Function() Recorded().Length = 2))
            Assert.Equal({"ipconfig /release", "ipconfig /renew"}, Recorded())
        End Using
    End Sub

    <Fact>
    Public Sub ClearDnsCacheFlushesIt()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            main.NinthMenuItem.PerformClick()
            Assert.True(ProgramFixture.PumpUntil(Function() Recorded().Contains("ipconfig /flushdns")))
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesMain()
        Using main As WindowsApplication1.Main = ProgramFixture.ShownMain()
            main.TenthMenuItem.PerformClick()
            Assert.True(main.IsDisposed)
        End Using
    End Sub
End Class
