Imports System.Drawing
Imports System.Drawing.Imaging

''' <summary>Job 7: the Folder page converts every file of a type found in a folder.</summary>
Public Class FolderPageTests

    ''' <summary>A new folder holding the given images (paths relative to it).</summary>
    Private Function NewFolder(ByVal ParamArray pngs As String()) As String
        ' The folder only comes into being through the images written into it. With no arguments
        ' the path does not exist yet, and callers create it themselves.
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        For Each p As String In pngs
            ' Creating each image's parent folder lets relative paths such as "sub/c.png" make
            ' subfolders.
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(dir, p)))
            Using b As New Bitmap(4, 4)
                b.Save(Path.Combine(dir, p), ImageFormat.Png)
            End Using
        Next
        Return dir
    End Function

    Private Function OpenPage(ByVal folder As String) As FolderConverter
        ' As on the file page, the folder is set before construction and cleared after Show, so it
        ' does not carry over.
        StartModule.selectedFolder = folder
        Dim f As New FolderConverter
        f.Show()
        StartModule.selectedFolder = ""
        Return f
    End Function

    <Fact>
    Public Sub PngFilesOfAFolderBecomeJpgInTheDestinationWhichIsOpened()
        Desktop.Reset()
        Dim src = NewFolder("a.png", "b.png", "sub/c.png")
        Dim dest = Directory.CreateDirectory(src & "-out").FullName
        Dim record = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("CALNOLIO_RECORD", record)
        Dim f = OpenPage(src)
        ' The page picks .png as the source type from the files it found.
        Assert.Equal(".png", f.comboboxFromFileType.Text)
        f.textboxDestinationFolder.Text = dest
        f.btnJpg.PerformClick()
        ' Only the two top-level images are converted, since sub/c.png is not searched without
        ' recursion. The image batch has finished by the time PerformClick returns.
        Assert.Equal(New String() {"a.jpg", "b.jpg"}, Directory.GetFiles(dest).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToArray())
        ' The destination is opened later, so messages are pumped until the record file has
        ' content.
        Assert.True(Desktop.PumpUntil(Function() File.ReadAllText(record) <> "", 10))
        Assert.Equal("explorer.exe " & dest, File.ReadAllText(record).Trim())
        Assert.Empty(Desktop.Messages)
    End Sub

    <Fact>
    Public Sub SubfoldersCountOnlyWhenRecursing()
        Desktop.Reset()
        Dim src = NewFolder("sub/c.png")
        ' With recursion off, the only image sits in a subfolder, so no source type is offered.
        Assert.Empty(OpenPage(src).comboboxFromFileType.Items)
        CalnoLio.My.Settings.RecurseSubDirectories = True
        OpenPage(src).btnBmp.PerformClick()
        ' With recursion on, the subfolder's image is written as c.bmp at the top of the folder,
        ' not inside sub.
        Assert.True(File.Exists(Path.Combine(src, "c.bmp")))
    End Sub

    ''' <summary>
    ''' Cancel stops a batch of images after the current file; in a batch of clips shorter than 80
    ''' seconds it kills the running ffmpeg, which runs at the priority chosen on the settings page
    ''' (Below Normal), and the clip ends as cancelled.
    ''' </summary>
    <Fact>
    Public Sub CancelStopsTheBatchAfterTheCurrentFileAndKillsARunningClip()
        Desktop.Reset()
        Dim src = NewFolder("a.png", "b.png", "c.png")
        Dim f = OpenPage(src)
        ' The queued click runs only once the batch pumps messages during the first file. So
        ' exactly one of the three images becomes a JPG, and no message is shown.
        f.BeginInvoke(New Action(AddressOf f.btnCancel.PerformClick))
        f.btnJpg.PerformClick()
        Assert.Single(Directory.GetFiles(src, "*.jpg"))
        Assert.Empty(Desktop.Messages)
        ' Threads = 0 is the setting paired with Below Normal, checked below as a positive
        ' niceness.
        CalnoLio.My.Settings.Threads = 0
        Dim clips = Directory.CreateDirectory(NewFolder()).FullName
        ' Two identical 60-second 1280 by 720 clips make the first conversion long enough to be
        ' cancelled while ffmpeg runs.
        Run("ffmpeg", "-v error -f lavfi -i testsrc=d=60:s=1280x720 -f lavfi -i sine=d=60 -c:v mpeg4 -q:v 31 " & Path.Combine(clips, "a.avi"))
        File.Copy(Path.Combine(clips, "a.avi"), Path.Combine(clips, "b.avi"))
        Dim g = OpenPage(clips)
        Dim bar = g.progressbarConversionStatus, nice = 0
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' The bar's Maximum falls below 80 once the 60-second clip's length
                               ' has been read into it. That is when ffmpeg is running and Cancel
                               ' is clicked.
                               If bar.Maximum < 80 Then
                                   t.Stop()
                                   nice = Desktop.Nice(g.ffmpeg_process.Id)
                                   g.btnCancel.PerformClick()
                               End If
                           End Sub
        t.Start()
        g.btnMp4.PerformClick()
        ' The killed ffmpeg must exit within ten seconds with a non-zero code. Only the first
        ' clip's partial .mp4 exists, and b.avi is never converted.
        Assert.True(g.ffmpeg_process.WaitForExit(10000))
        Assert.NotEqual(0, g.ffmpeg_process.ExitCode)
        Assert.Single(Directory.GetFiles(clips, "*.mp4"))
        Assert.Equal({CalnoLio.My.Resources.Conversionprocesscancelled}, Desktop.Messages)
        ' A positive niceness means ffmpeg ran below normal priority.
        Assert.True(nice > 0)
    End Sub

    <Fact>
    Public Sub RawImagesOfferTheImageButtons()
        Desktop.Reset()
        Dim src = Directory.CreateDirectory(NewFolder()).FullName
        ' An empty .raw file is enough, since only the extension decides the offered buttons.
        File.WriteAllText(Path.Combine(src, "pic.raw"), "")
        Dim f = OpenPage(src)
        Assert.Equal(".raw", f.comboboxFromFileType.Text)
        ' Twenty buttons is the same count the File page offers for a .png.
        Assert.Equal(20, f.flowpanelFldrConversions.Controls.Count)
        Assert.Empty(Desktop.Messages)
    End Sub

    ''' <summary>A document batch that fails (a file stands where a page's folder goes) gives the page's controls back.</summary>
    <Fact>
    Public Sub AFailedDocumentBatchGivesThePageBack()
        Desktop.Reset()
        Dim src = Directory.CreateDirectory(NewFolder()).FullName
        Dim dest = Directory.CreateDirectory(NewFolder()).FullName
        File.WriteAllText(Path.Combine(src, "a.pdf"), "")
        ' An empty a.pdf as the source and an existing a.html in the destination make the HTML
        ' batch fail.
        File.WriteAllText(Path.Combine(dest, "a.html"), "")
        Dim f = OpenPage(src)
        f.textboxDestinationFolder.Text = dest
        f.comboboxFromFileType.SelectedItem = ".pdf"
        f.btnHtml.PerformClick()
        Assert.Single(Desktop.Messages)
        ' After the failure, the panel, the type box and browsing are enabled again, and Cancel
        ' and the bar are hidden.
        Assert.True(f.flowpanelFldrConversions.Enabled And f.comboboxFromFileType.Enabled And f.btnFrmfldBrowse.Enabled)
        Assert.False(f.btnCancel.Visible Or f.progressbarConversionStatus.Visible)
    End Sub

    ''' <summary>Under Mono the page's Load ran again at each page switch and reset the folders.</summary>
    <Fact>
    Public Sub ThePageKeepsItsDestinationAcrossPageSwitches()
        Desktop.Reset()
        StartModule.selectedFolder = NewFolder("a.png")
        ' The Converter window hosts the pages in panelDisplay; with a folder chosen, the Folder
        ' page is its first control.
        Dim c As New Converter
        c.Show()
        StartModule.selectedFolder = ""
        Dim f = DirectCast(c.panelDisplay.Controls(0), FolderConverter)
        f.textboxDestinationFolder.Text = Path.GetTempPath()
        ' Switching to the settings page and back must leave the typed destination unchanged.
        c.btnUserSettings.PerformClick()
        c.btnFolder.PerformClick()
        Assert.Equal(Path.GetTempPath(), f.textboxDestinationFolder.Text)
        Desktop.CloseWithoutQuitting(c)
    End Sub
End Class
