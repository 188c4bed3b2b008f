''' <summary>Job 9: the AV settings dialog and the Audio/Video tab set the ffmpeg options of both pages.</summary>
Public Class AVSettingsTests

    ''' <summary>A new folder holding a one-second tone.wav.</summary>
    Private Function NewWav() As String
        Dim dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        ' Run waits for ffmpeg to exit, so tone.wav is complete once this returns; sine=d=1 makes
        ' it one second long.
        Run("ffmpeg", "-v error -f lavfi -i sine=d=1 " & dir & "/tone.wav")
        Return dir
    End Function

    ''' <summary>Shows a page on the file or folder named in StartModule, which is then cleared for later tests.</summary>
    Private Function Page(Of T As {Form, New})() As T
        Dim f As New T
        f.Show()
        ' The paths are cleared only after Show, so the page has already taken its path and a
        ' later Page call on the other page kind does not also get it.
        StartModule.selectedFile = ""
        StartModule.selectedFolder = ""
        Return f
    End Function

    Private Function SampleRate(ByVal file As String) As String
        ' With csv=p=0 ffprobe prints only the value, and Run trims it, so an MP3 at 22050 Hz
        ' gives exactly "22050".
        Return Run("ffprobe", "-v error -show_entries stream=sample_rate -of csv=p=0 " & file)
    End Function

    ''' <summary>Answers the dialog with the rate, or with Cancel for Nothing; the result gives the format it showed.</summary>
    Private Function AnswerDialog(ByVal rate As String) As Func(Of String)
        Dim shown As String = Nothing
        ' Desktop's 100 ms timer runs this once for the first visible AVSettings not left from an
        ' earlier test, then removes it; until then the returned function gives Nothing.
        Desktop.OnShown(GetType(AVSettings)) = Sub(f)
                                                   Dim d = DirectCast(f, AVSettings)
                                                   shown = d.listboxFormats.Text
                                                   If rate Is Nothing Then
                                                       d.btnCancel.PerformClick()
                                                   Else
                                                       d.comboboxSampleRate.SelectedItem = rate
                                                       d.btnOK.PerformClick()
                                                   End If
                                               End Sub
        Return Function() shown
    End Function

    <Fact>
    Public Sub RateChosenInTheDialogReachesTheFilePagesOutput()
        Desktop.Reset()
        ' Set after Reset, which brings every setting back to its default.
        CalnoLio.My.Settings.askAVConversionSettings = True
        Dim dir = NewWav()
        StartModule.selectedFile = dir & "/tone.wav"
        Dim f = Page(Of FileConverter)()
        Dim shown = AnswerDialog("22050")
        ' The assertion right after the click needs the dialog to have been shown and answered
        ' before PerformClick returns, through Desktop's timer ticking while the dialog is open.
        f.btnMp3.PerformClick()
        Assert.Equal("MP3", shown())
        Assert.Equal("22050", SampleRate(dir & "/tone.mp3"))
    End Sub

    <Fact>
    Public Sub CancelInTheDialogConvertsNothingOnTheFolderPage()
        Desktop.Reset()
        CalnoLio.My.Settings.askAVConversionSettings = True
        Dim dir = NewWav()
        StartModule.selectedFolder = dir
        Dim f = Page(Of FolderConverter)()
        Dim shown = AnswerDialog(Nothing)
        f.btnMp3.PerformClick()
        Assert.Equal("MP3", shown())
        Assert.Empty(Directory.GetFiles(dir, "*.mp3"))
        ' Cancel must also leave no message box behind.
        Assert.Empty(Desktop.Messages)
    End Sub

    <Fact>
    Public Sub RateSavedInTheAudioVideoTabIsUsedWithoutTheDialog()
        Desktop.Reset()
        Dim u As New UserSettings
        u.Show()
        ' Single throws unless the tab holds exactly one AVSettings.
        Dim tab = u.TabPageEXAudioVideo.Controls.OfType(Of AVSettings)().Single()
        tab.listboxFormats.SelectedItem = "MP3"
        tab.comboboxSampleRate.SelectedItem = "11025"
        u.Close()
        ' No OnShown answer is registered here, so a rate of 11025 can only come from what was
        ' chosen in the tab.
        Dim dir = NewWav()
        StartModule.selectedFolder = dir
        Page(Of FolderConverter)().btnMp3.PerformClick()
        Assert.Equal("11025", SampleRate(dir & "/tone.mp3"))
    End Sub
End Class
