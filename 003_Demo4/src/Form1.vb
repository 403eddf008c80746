Imports System
Imports System.IO
Imports System.Net
Imports System.Threading

Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    <STAThread()> Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub

    Private WithEvents objGetter As New GoGetMyPage

    Private Sub cmdGoSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGoSync.Click
        ' Cleared first so that a failed request leaves the box empty rather than showing the
        ' previous page.
        txtBody.Text = ""

        Dim Address As String
        Address = txtAddress.Text

        Dim Req As HttpWebRequest
        ' A non-http address yields a request that is not an HttpWebRequest, so this assignment
        ' throws.
        Req = WebRequest.Create(Address)

        Dim Resp As HttpWebResponse
        Resp = Req.GetResponse()

        Dim Reader As StreamReader
        Reader = New StreamReader(Resp.GetResponseStream())

        txtBody.Text = Reader.ReadToEnd()
        ' Closing the reader also closes the response stream.
        Reader.Close()
    End Sub

    Private Sub cmdGoAsync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGoAsync.Click
        txtBody.Text = ""

        objGetter.URL = txtAddress.Text

        ' GoGetIt runs on a worker thread that this thread does not wait for, so that the
        ' Invoke in objGetter_responseReceived can run here.
        Dim Worker As New Thread(AddressOf objGetter.GoGetIt)
        Worker.Start()
    End Sub

    Private Delegate Sub SetResponse(ByVal sResponse As String)

    Private Sub SetText(ByVal sValue As String)
        txtBody.Text = sValue
    End Sub

    Private Sub objGetter_responseReceived(ByVal responseText As String) Handles objGetter.responseReceived
        ' we'll get called on a separate thread managed by the GoGetMyPage object.
        ' we'll use our Invoke method to transition back to the thread we live on
        ' for the next reason:

        ' When using a worker thread to call back into a non-threadsafe object on the
        ' UI thread (ie - almost friggin' everything in the FCL), the call must be
        ' done via a method that will marshal the call back on to the UI (main)
        ' object's thread, which is the only thread on which that call can be 
        ' made safely.

        ' this is done by calling the Invoke method on the control whose member
        ' will be called in this fashion.

        ' we're going to invoke a delegate manipulating the UI on the UI's thread.

        Dim d As New SetResponse(AddressOf SetText)
        ' Invoke waits until SetText has run on the UI thread, so the worker stays blocked
        ' meanwhile; if the UI thread is itself waiting on that worker, neither can proceed.
        Me.Invoke(d, New Object() {responseText})
    End Sub

End Class
