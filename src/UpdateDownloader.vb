''' <summary>
''' Resolves a track page link through the configured API's resolve.json, reads title and stream_url
''' from the JSON reply, and streams that URL, with the client ID appended, into "&lt;title&gt;.mp3"
''' in the folder shown on MainForm. The resolve request is synchronous, so a link the API answers
''' with 404 throws WebException out of StartDownload. The file download is asynchronous: the
''' WebClient's events update the form's progress and, on completion, give the controls back.
''' </summary>
Public Class UpdateDownloader
    Dim WithEvents client As New WebClient
    Dim clientId As String = ConfigurationManager.AppSettings("ClientId")

    Public Sub StartDownload(url As String)
        Dim json As String = client.DownloadString(ConfigurationManager.AppSettings("ApiAddress") & "/resolve.json?url=" & Uri.EscapeDataString(url) & "&client_id=" & clientId)
        Dim track As Dictionary(Of String, Object) = New JavaScriptSerializer().Deserialize(Of Dictionary(Of String, Object))(json)
        MainForm.StatusLabel.Text = "0%"
        MainForm.StatusLabel.Visible = True
        MainForm.DetailLabel.Text = "Saving"
        MainForm.DetailLabel.Visible = True
        MainForm.ResultLabel.Text = track("title")
        ' Returns at once, and the handlers below finish the job; the title goes into the file
        ' name unchanged, so title "second" with folder F saves F\second.mp3.
        client.DownloadFileAsync(New Uri(track("stream_url") & "?client_id=" & clientId), Path.Combine(MainForm.FolderLabel.Text, track("title") & ".mp3"))
    End Sub

    Private Sub client_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles client.DownloadProgressChanged
        MainForm.ProgressBar.Value = e.ProgressPercentage
        MainForm.StatusLabel.Text = e.ProgressPercentage & "%"
    End Sub

    Private Sub client_DownloadFileCompleted(sender As Object, e As AsyncCompletedEventArgs) Handles client.DownloadFileCompleted
        MainForm.StartButton.Enabled = True
        MainForm.BrowseButton.Enabled = True
        MainForm.UrlTextBox.Enabled = True
        If e.Error Is Nothing Then
            MainForm.DetailLabel.Text = "Done"
        Else
            MainForm.DetailLabel.Text = "Failed"
            MessageBox.Show(e.Error.Message, "Download Failed")
            MainForm.UrlTextBox.Text = ""
            MainForm.MessageLabel.Visible = True
        End If
    End Sub
End Class
