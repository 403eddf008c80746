' Fetches a page over HTTP and raises responseReceived with its whole body, on whichever thread
' calls GoGetIt; the parameterless GoGetIt uses URL, which the parameterless constructor presets.
Option Explicit On 
Imports System.IO
Imports System.Net

Public Class GoGetMyPage
    Public Event responseReceived(ByVal responseText As String)
    Private m_sURL As String

    Public Sub New(ByVal targetURL As String)
        URL = targetURL
    End Sub

    Public Sub New()
        m_sURL = "http://www.microsoft.com"
    End Sub

    Property URL() As String
        Get
            Return m_sURL
        End Get
        Set(ByVal Value As String)
            m_sURL = Value
        End Set
    End Property

    Overloads Sub GoGetIt()
        GoGetIt(m_sURL)
    End Sub

    Overloads Sub GoGetIt(ByVal targetURL As String)
        Dim Req As HttpWebRequest
        Req = WebRequest.Create(targetURL)

        Dim Resp As HttpWebResponse
        Resp = Req.GetResponse()

        Dim Reader As StreamReader
        Reader = New StreamReader(Resp.GetResponseStream())

        ' Handlers run synchronously before the reader closes, so a handler that throws leaves it
        ' open.
        RaiseEvent responseReceived(Reader.ReadToEnd())
        Reader.Close()
    End Sub

End Class
