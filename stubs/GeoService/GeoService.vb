' Stand-in for the geolocation service that the program asks, which cannot be reached from here.
' It answers the address in the request's ip parameter (none: the caller's own) with the row of
' ranges.csv whose network holds it, as the service's XML answer; 404 when no row holds it, 400
' when it is no IPv4 address. The program reaches it through the proxy setting (http_proxy).
' Usage: mono GeoService.exe PORT
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Text
Imports System.Xml.Linq

Public Module GeoService

    Public Sub Main(ByVal args As String())
        Dim table As String()() = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ranges.csv")).Select(Function(line) line.Split(","c)).ToArray()
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://*:" & args(0) & "/")
        listener.Start()
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim asked As String = If(context.Request.QueryString("ip"), "")
            If asked = "" Then asked = context.Request.RemoteEndPoint.Address.ToString()
            Dim address As IPAddress = Nothing
            Dim body As String = ""
            context.Response.StatusCode = 400
            If asked.Split("."c).Length = 4 AndAlso IPAddress.TryParse(asked, address) Then
                context.Response.StatusCode = 404
                Dim row As String() = table.Skip(1).FirstOrDefault(Function(fields) Holds(fields(0), address))
                If row IsNot Nothing Then
                    Dim answer As New XElement("Response", New XElement("Ip", asked))
                    For i As Integer = 1 To row.Length - 1
                        answer.Add(New XElement(table(0)(i), row(i)))
                    Next
                    body = answer.ToString()
                    context.Response.StatusCode = 200
                End If
            End If
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(body)
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    ' Whether the network written as address/bits holds the address.
    Private Function Holds(ByVal network As String, ByVal address As IPAddress) As Boolean
        Dim parts As String() = network.Split("/"c)
        Dim mask As UInteger = UInteger.MaxValue << (32 - CInt(parts(1)))
        Return (Number(IPAddress.Parse(parts(0))) And mask) = (Number(address) And mask)
    End Function

    Private Function Number(ByVal address As IPAddress) As UInteger
        Dim b As Byte() = address.GetAddressBytes()
        Return CUInt(b(0)) << 24 Or CUInt(b(1)) << 16 Or CUInt(b(2)) << 8 Or b(3)
    End Function

End Module
