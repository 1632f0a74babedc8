Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance per test, so each test gets its own random folder for downloads
    ''' and served files.
    ''' </summary>
    ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Dim standIn As Process
    Dim dialogTitle As String
    Dim dialogTimer As Timer

    <Fact>
    Public Sub StartOpensMainFormWithImagesAndDesktopFolder()
        Dim isDefault As Boolean, images As Drawing.Image() = Nothing, shownFolder As String = Nothing
        ' Ticks only once Run has entered its message loop; the handler stops the timer and closes
        ' the form, which ends Run so the asserts below can execute.
        Dim timer As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   Dim form As MainForm = Global.Launcher.My.MyProject.Forms.MainForm
                                   ' Being OpenForms(0) shows the default instance is the form the
                                   ' application started with.
                                   isDefault = Application.OpenForms(0) Is form AndAlso form.Visible
                                   images = {form.LogoBox.Image, form.InfoPictureBox.Image, form.StartButton.Image, form.BrowseButton.Image}
                                   shownFolder = form.FolderLabel.Text
                                   form.Close()
                               End Sub
        Call New Global.Launcher.My.MyApplication().Run({})
        Assert.True(isDefault)
        Assert.All(images, AddressOf Assert.NotNull)
        Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), shownFolder)
    End Sub

    <Fact>
    Public Sub BrowseButtonShowsTheChosenFolderElseTheDesktop()
        Dim form As MainForm = ShowMainForm()
        ' Preset so accepting the dialog yields the temp folder as the chosen path.
        form.FolderDialog.SelectedPath = folder
        AnswerNextDialog(True)
        form.BrowseButton.PerformClick()
        Assert.Equal(folder, form.FolderLabel.Text)

        ' With an empty path and a cancelled dialog, the label is expected to fall back to the
        ' Desktop.
        form.FolderDialog.SelectedPath = ""
        AnswerNextDialog(False)
        form.BrowseButton.PerformClick()
        Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), form.FolderLabel.Text)
    End Sub

    <Fact>
    Public Sub StartDownloadsEachTrackIntoTheChosenFolder()
        Dim served As New Dictionary(Of String, Byte()) From {{"first track", New Byte(299999) {}}, {"second", New Byte(4999) {}}}
        ' A fixed seed keeps the track contents the same on every run.
        Dim random As New Random(1)
        For Each track In served
            random.NextBytes(track.Value)
        Next
        StartStandIn(served)
        Dim form As MainForm = ShowMainForm()
        form.FolderLabel.Text = folder
        For Each track In served
            form.UrlTextBox.Text = "https://soundcloud.com/artist/" & track.Key
            AnswerNextDialog(True)
            form.StartButton.PerformClick()
            ' The download finishes asynchronously, and only its completion handler re-enables
            ' Start.
            WaitUntilStartIsEnabled(form)
            ' Stays Nothing only if no modal window came up during the download.
            Assert.Null(dialogTitle)
            Assert.Equal(track.Value, File.ReadAllBytes(Path.Combine(folder, track.Key & ".mp3")))
            Assert.Equal(100, form.ProgressBar.Value)
        Next
    End Sub

    <Fact>
    Public Sub StartDownloadThrowsForATrackTheApiDoesNotKnow()
        StartStandIn(New Dictionary(Of String, Byte()))
        ' The 404 comes from the synchronous resolve request, before any form control is touched,
        ' so no form has to be shown.
        Dim e As WebException = Assert.Throws(Of WebException)(Sub() Call New UpdateDownloader().StartDownload("https://soundcloud.com/artist/unknown"))
        Assert.Equal(HttpStatusCode.NotFound, CType(e.Response, HttpWebResponse).StatusCode)
    End Sub

    <Fact>
    Public Sub StartReportsAnEmptyBoxALinkOfAnotherSiteAndAFailedDownloadAndGivesTheControlsBack()
        StartStandIn(New Dictionary(Of String, Byte()) From {{"track", New Byte(99) {}}})
        Dim form As MainForm = ShowMainForm()
        ' Both links are expected to be rejected with an "Invalid Link" box while the controls
        ' stay enabled.
        For Each link In {"", "https://example.com/artist/track"}
            form.UrlTextBox.Text = link
            AnswerNextDialog(True)
            form.StartButton.PerformClick()
            Assert.Equal("Invalid Link", dialogTitle)
            Assert.True(form.StartButton.Enabled AndAlso form.BrowseButton.Enabled AndAlso form.UrlTextBox.Enabled)
        Next

        form.FolderLabel.Text = Path.Combine(folder, "missing")
        form.UrlTextBox.Text = "https://soundcloud.com/artist/track"
        AnswerNextDialog(True)
        form.StartButton.PerformClick()
        WaitUntilStartIsEnabled(form)
        Assert.Equal("Download Failed", dialogTitle)
        Assert.True(form.MessageLabel.Visible AndAlso form.BrowseButton.Enabled AndAlso form.UrlTextBox.Enabled)
    End Sub

    ' The form the program hands on, shown with the message loop's synchronization context that Application.Run would install
    Private Function ShowMainForm() As MainForm
        ' Without this, the WebClient's events would be raised on pool threads instead of being
        ' posted here and run by DoEvents.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Global.Launcher.My.MyProject.Forms.MainForm.Show()
        Return Global.Launcher.My.MyProject.Forms.MainForm
    End Function

    ' Answers the next modal window (a folder dialog or a message box) as a user would, keeping its title
    Private Sub AnswerNextDialog(accept As Boolean)
        dialogTitle = Nothing
        ' Drops the previous timer so a stale handler cannot answer a later window.
        If dialogTimer IsNot Nothing Then dialogTimer.Dispose()
        dialogTimer = New Timer With {.Interval = 50, .Enabled = True}
        AddHandler dialogTimer.Tick, Sub()
                                   ' Polls every 50 ms; the ticks still arrive while a modal
                                   ' window runs its own message loop, and nothing is done until
                                   ' one is open.
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                   If dialog Is Nothing Then Return
                                   ' Stopping before the click means each arming answers exactly
                                   ' one window.
                                   dialogTimer.Dispose()
                                   dialogTitle = dialog.Text
                                   If accept Then dialog.AcceptButton.PerformClick() Else dialog.CancelButton.PerformClick()
                               End Sub
    End Sub

    Private Shared Sub WaitUntilStartIsEnabled(form As MainForm)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        ' Pumps messages so completion events posted to the synchronization context run; after 30
        ' seconds the test fails instead of hanging.
        Do Until form.StartButton.Enabled
            Assert.True(watch.Elapsed.TotalSeconds < 30, "Start was not enabled again")
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ' Starts the API stand-in from stubs/ on the port of the ApiAddress setting, serving the tracks as https://soundcloud.com/artist/{name}
    Private Sub StartStandIn(tracks As Dictionary(Of String, Byte()))
        ' CreateDirectory returns served\artist, and its parent is passed as DIR, so link path
        ' /artist/{name} maps to served\artist\{name}.mp3.
        Dim served As String = Directory.CreateDirectory(Path.Combine(folder, "served", "artist")).Parent.FullName
        For Each track In tracks
            File.WriteAllBytes(Path.Combine(served, "artist", track.Key & ".mp3"), track.Value)
        Next
        Dim port As Integer = New Uri(ConfigurationManager.AppSettings("ApiAddress")).Port
        standIn = Process.Start(New ProcessStartInfo("mono", $"""{Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SoundCloudApi.exe")}"" {port} ""{served}""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.NotNull(standIn.StandardOutput.ReadLine())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If dialogTimer IsNot Nothing Then dialogTimer.Dispose()
        If standIn IsNot Nothing Then
            standIn.Kill()
            standIn.WaitForExit()
        End If
        ' Assigning Nothing to a My.Forms instance disposes it, and the next access creates a new
        ' MainForm.
        Global.Launcher.My.MyProject.Forms.MainForm = Nothing
        Directory.Delete(folder, True)
    End Sub
End Class
