''' <summary>
''' Opens a url in the user's web browser, in a new browser process.
''' </summary>
Public Class BrowserExec
    Public Shared Sub LaunchNewBrowser(url As String)
        Try
            ' On Windows the shell opens the url in the default browser.
            Process.Start(url)
        Catch ex As System.ComponentModel.Win32Exception
            ' Where the shell cannot open a url, as under Mono, xdg-open hands it to the browser.
            Process.Start("xdg-open", url)
        End Try
    End Sub
End Class
