Imports System.Drawing
Imports System.Drawing.Imaging

''' <summary>Job 7: the Folder page converts every file of a type found in a folder.</summary>
Public Class FolderPageTests

    ''' <summary>A new folder holding the given images (paths relative to it).</summary>
    Private Function NewFolder(ByVal ParamArray pngs As String()) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        For Each p As String In pngs
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(dir, p)))
            Using b As New Bitmap(4, 4)
                b.Save(Path.Combine(dir, p), ImageFormat.Png)
            End Using
        Next
        Return dir
    End Function

    Private Function OpenPage(ByVal folder As String) As FolderConverter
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
        Assert.Equal(".png", f.comboboxFromFileType.Text)
        f.textboxDestinationFolder.Text = dest
        f.btnJpg.PerformClick()
        Assert.Equal(New String() {"a.jpg", "b.jpg"}, Directory.GetFiles(dest).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToArray())
        Assert.True(Desktop.PumpUntil(Function() File.ReadAllText(record) <> "", 10))
        Assert.Equal("explorer.exe " & dest, File.ReadAllText(record).Trim())
        Assert.Empty(Desktop.Messages)
    End Sub

    <Fact>
    Public Sub SubfoldersCountOnlyWhenRecursing()
        Desktop.Reset()
        Dim src = NewFolder("sub/c.png")
        Assert.Empty(OpenPage(src).comboboxFromFileType.Items)
        CalnoLio.My.Settings.RecurseSubDirectories = True
        OpenPage(src).btnBmp.PerformClick()
        Assert.True(File.Exists(Path.Combine(src, "c.bmp")))
    End Sub

    <Fact>
    Public Sub CancelStopsTheBatchAfterTheCurrentFile()
        Desktop.Reset()
        Dim src = NewFolder("a.png", "b.png", "c.png")
        Dim f = OpenPage(src)
        f.BeginInvoke(New Action(AddressOf f.btnCancel.PerformClick))
        f.btnJpg.PerformClick()
        Assert.Single(Directory.GetFiles(src, "*.jpg"))
        Assert.Empty(Desktop.Messages)
    End Sub

    ''' <summary>Under Mono the page's Load ran again at each page switch and reset the folders.</summary>
    <Fact>
    Public Sub ThePageKeepsItsDestinationAcrossPageSwitches()
        Desktop.Reset()
        StartModule.selectedFolder = NewFolder("a.png")
        Dim c As New Converter
        c.Show()
        StartModule.selectedFolder = ""
        Dim f = DirectCast(c.panelDisplay.Controls(0), FolderConverter)
        f.textboxDestinationFolder.Text = Path.GetTempPath()
        c.btnUserSettings.PerformClick()
        c.btnFolder.PerformClick()
        Assert.Equal(Path.GetTempPath(), f.textboxDestinationFolder.Text)
        Desktop.CloseWithoutQuitting(c)
    End Sub
End Class
