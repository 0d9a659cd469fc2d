Imports System.IO
Imports System.Net
Imports System.Windows.Forms
Imports Xunit

' Starts the geolocation stand-in and points the program's requests at it, puts stubs/bin (ipconfig and
' the About link's handler) on PATH and sends what those stand-ins record to StubsLog.
Public Class ProgramFixture
    ''' <summary>
    ''' Exported below as STUBS_LOG so the programs in stubs/bin know where to append their lines.
    ''' </summary>
    Public Shared ReadOnly StubsLog As String = Path.Combine(Path.GetTempPath(), "WindowsApplication1.Tests.stubs.log")

    Public Sub New()
        Dim folder As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Walks up from the test output folder until some parent holds stubs/bin, so the output
        ' folder's depth does not matter.
        Do Until Directory.Exists(Path.Combine(folder.FullName, "stubs", "bin"))
            folder = folder.Parent
        Loop
        ' Prepended with a colon separator, so commands such as ipconfig resolve to stubs/bin
        ' before any other copy on PATH.
        Environment.SetEnvironmentVariable("PATH", Path.Combine(folder.FullName, "stubs", "bin") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("STUBS_LOG", StubsLog)
        ' Listening on port 0 makes the system pick a free port; the probe is stopped so the
        ' service can bind that port.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim service As New Threading.Thread(Sub() GeoService.Main({port.ToString()}))
        ' A background thread, so the service's endless loop does not keep the test process alive.
        service.IsBackground = True
        service.Start()
        ' Every WebRequest using the default proxy now goes to the service, whatever host it
        ' names.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
        ' Returns once the listener accepts connections, or after five seconds.
        PumpUntil(Function() Answers(port))
    End Sub

    Private Shared Function Answers(ByVal port As Integer) As Boolean
        Try
            Using client As New Sockets.TcpClient("127.0.0.1", port)
                Return True
            End Using
        Catch ex As Sockets.SocketException
            ' A refused connection means the listener is not up yet, so PumpUntil tries again.
            Return False
        End Try
    End Function

    ' Runs the form's messages until the condition holds, for five seconds at most.
    Public Shared Function PumpUntil(ByVal condition As Func(Of Boolean)) As Boolean
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Do Until condition() OrElse clock.ElapsedMilliseconds > 5000
            ' DoEvents runs the form's pending messages and timer ticks on this thread; the sleep
            ' keeps the loop from spinning.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        ' Checked once more so that a condition met during the last pass still counts.
        Return condition()
    End Function

    Public Shared Function ShownMain() As WindowsApplication1.Main
        Dim main As New WindowsApplication1.Main()
        main.Show()
        ' Lets Load and the first pending messages run before the test touches the form.
        Application.DoEvents()
        Return main
    End Function

    ' Runs the action while a timer closes each modal dialog that it opens; returns how many it closed.
    Public Shared Function DismissingDialogs(ByVal action As Action) As Integer
        Dim closed As Integer = 0
        ' A Forms timer ticks through the message loop, which a modal dialog keeps running while
        ' action() is blocked in ShowDialog, so each tick can close dialogs from inside it.
        Using closer As New Timer With {.Interval = 100, .Enabled = True}
            AddHandler closer.Tick, Sub()
                                        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                            dialog.Close()
                                            closed += 1
                                        Next
                                    End Sub
            action()
        End Using
        Return closed
    End Function

    Public Shared Function LogItems() As String()
        ' Reading My.Forms.Log creates the Log form if it does not exist yet; each list item is
        ' turned into its text.
        Return WindowsApplication1.My.MyProject.Forms.Log.LogListBox.Items.Cast(Of Object)().Select(Function(item) item.ToString()).ToArray()
    End Function
End Class

''' <summary>
''' Every test class marked Collection("Program") shares one ProgramFixture, built once, and xUnit
''' does not run those classes in parallel.
''' </summary>
<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class
