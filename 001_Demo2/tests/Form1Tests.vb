Imports Xunit

Public Class Form1Tests

    ''' <summary>
    ''' Runs once per button, so both the synchronous and asynchronous buttons must put the served
    ''' text into the body box.
    ''' </summary>
    <Theory>
    <InlineData("cmdGoSync")>
    <InlineData("cmdGoAsync")>
    Public Sub ButtonPutsThePageTextInTheBody(ByVal button As String)
        Using page As New LocalPage("Text of the local page"), form As New Form1()
            ' If the body stays empty for ten seconds, FillAndClick returns an empty string and
            ' this assertion fails.
            Assert.Equal("Text of the local page", page.FillAndClick(form, button))
        End Using
    End Sub

End Class
