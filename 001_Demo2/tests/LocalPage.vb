Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

' Serves one text page on 127.0.0.1, on a free port, for as long as it is not disposed;
' FillAndClick drives a form's address box and one of its buttons as a user would.
Public NotInheritable Class LocalPage
    Implements IDisposable

    Private ReadOnly listener As New HttpListener()
    Public ReadOnly Address As String

    Public Sub New(ByVal text As String)
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Address = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        listener.Prefixes.Add(Address)
        listener.Start()
        Dim body As Byte() = Encoding.UTF8.GetBytes(text)
        Dim serving As New Thread(Sub() Serve(body))
        serving.IsBackground = True
        serving.Start()
    End Sub

    Private Sub Serve(ByVal body As Byte())
        Try
            Do
                Dim context As HttpListenerContext = listener.GetContext()
                context.Response.ContentLength64 = body.Length
                context.Response.OutputStream.Write(body, 0, body.Length)
                context.Response.Close()
            Loop
        Catch ex As Exception
            ' Closed by Dispose.
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Close()
    End Sub

    ' Types this page's address into the form, clicks the named button, and keeps the form's
    ' messages flowing until the body box holds text or ten seconds have passed.
    Public Function FillAndClick(ByVal form As Form, ByVal button As String) As String
        form.Show()
        form.Controls("txtAddress").Text = Address
        CType(form.Controls(button), Button).PerformClick()
        Dim limit As DateTime = DateTime.Now.AddSeconds(10)
        While form.Controls("txtBody").Text = "" AndAlso DateTime.Now < limit
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return form.Controls("txtBody").Text
    End Function
End Class
