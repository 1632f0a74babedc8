''' <summary>
''' Takes a SoundCloud link and an output folder from the user and passes the link to one shared
''' UpdateDownloader. The Start handler disables the URL box and both buttons before validating.
''' Every rejection or exception path turns them back on, while a successful StartDownload call
''' leaves them disabled.
''' </summary>
Public Class MainForm
    ''' <summary>
    ''' One instance lives as long as the form, so every Start click reuses it.
    ''' </summary>
    Dim downloader As New UpdateDownloader
    Dim startCount As Short = 0
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FolderLabel.Text = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
    End Sub

    Private Sub StartButton_Click(sender As Object, e As EventArgs) Handles StartButton.Click
        Try

            StartButton.Text = ""
            UrlTextBox.Enabled = False
            StartButton.Enabled = False
            BrowseButton.Enabled = False
            ' Counted before the link is checked, so empty and rejected links add to the count
            ' too.
            startCount = startCount + 1
            MessageLabel.Visible = False
            ProgressBar.Value = 0
            ProgressBar.Update()
            If UrlTextBox.Text = "" Then
                MessageBox.Show("Please enter a link.", "Invalid Link")
                StartButton.Enabled = True
                BrowseButton.Enabled = True
                UrlTextBox.Enabled = True
                Exit Sub
            End If

            ' The match is a case-insensitive substring test, so text such as "SOUNDCLOUD.COM"
            ' anywhere in the box passes.
            If UrlTextBox.Text.ToLower.Contains("soundcloud.com") Then
                downloader.StartDownload(UrlTextBox.Text)
            Else
                MessageBox.Show("Please enter a SoundCloud link.", "Invalid Link")
                StartButton.Enabled = True
                BrowseButton.Enabled = True
                UrlTextBox.Enabled = True
            End If
        Catch ex As Exception
            ' Unlike the validation failures, an exception also clears the URL box and shows
            ' MessageLabel.
            MessageBox.Show(ex.Message, "Download Failed")
            StartButton.Text = ""
            StartButton.Enabled = True
            BrowseButton.Enabled = True
            UrlTextBox.Enabled = True
            UrlTextBox.Text = ""
            MessageLabel.Visible = True
        End Try

    End Sub
    Private Sub LogoBox_Click(sender As Object, e As EventArgs) Handles LogoBox.Click
        Process.Start("")
    End Sub

    Private Sub UrlTextBox_Click(sender As Object, e As EventArgs) Handles UrlTextBox.Click
        ' The placeholder is cleared only when it is still an exact match, so a link the user
        ' typed survives the click.
        If UrlTextBox.Text = "Enter SoundCloud Url" Then
            UrlTextBox.Text = ""
        End If
    End Sub

    Private Sub CreditLabel_Click(sender As Object, e As EventArgs) Handles CreditLabel.Click
        Process.Start("")
    End Sub

    Private Sub WebsiteLabel_Click(sender As Object, e As EventArgs) Handles WebsiteLabel.Click
        Process.Start("")
    End Sub

    Private Sub SupportLabel_Click(sender As Object, e As EventArgs) Handles SupportLabel.Click
        Process.Start("")
    End Sub

    Private Sub BrowseButton_Click(sender As Object, e As EventArgs) Handles BrowseButton.Click
        FolderDialog.ShowDialog()
        ' When the dialog's SelectedPath is empty, the label falls back to the Desktop, the same
        ' default set at load.
        If FolderDialog.SelectedPath = "" Then
            FolderLabel.Text = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Else
            FolderLabel.Text = FolderDialog.SelectedPath
        End If

    End Sub

    Private Sub InfoPictureBox_Click(sender As Object, e As EventArgs) Handles InfoPictureBox.Click
        Process.Start("")
    End Sub
End Class
