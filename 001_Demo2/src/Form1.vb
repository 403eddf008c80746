Imports System.IO
Imports System.Net

Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub


    ' Windows Forms needs a single-threaded apartment: <STAThread()> gives Main's thread one before any form exists.
    <STAThread()> Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub


    Private Sub cmdGoSync_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGoSync.Click
        txtBody.Text = ""

        ' Create the request object
        Dim request As HttpWebRequest
        ' Only http or https addresses give an HttpWebRequest; other schemes fail this assignment.
        request = HttpWebRequest.Create(txtAddress.Text)

        ' Get the response
        Dim response As HttpWebResponse
        response = request.GetResponse()

        ' Retrieve the response stream
        Dim reader As StreamReader
        reader = New StreamReader(response.GetResponseStream())

        ' Read all the content of the response stream into the response text box
        txtBody.Text = reader.ReadToEnd()
        ' Closing the reader also closes the response stream.
        reader.Close()
    End Sub

    Private Sub cmdGoAsync_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGoAsync.Click
        txtBody.Text = ""

        ' Create the request object
        Dim request As HttpWebRequest
        request = HttpWebRequest.Create(txtAddress.Text)

        ' Begin the request; ResponseReceived gets the request back from AsyncState
        request.BeginGetResponse(AddressOf ResponseReceived, request)
    End Sub

    Private Sub ResponseReceived(ByVal ar As IAsyncResult)
        ' Retrieve the original state object
        Dim request As HttpWebRequest
        ' AsyncState is the state passed when the call began, and it must be the HttpWebRequest.
        request = ar.AsyncState

        ' Retrieve the response
        Dim response As HttpWebResponse
        response = request.EndGetResponse(ar)

        ' Retrieve the response stream
        Dim reader As StreamReader
        reader = New StreamReader(response.GetResponseStream())

        ' Read all the content of the response stream into the response text box
        txtBody.Text = reader.ReadToEnd()
        reader.Close()
    End Sub


End Class
