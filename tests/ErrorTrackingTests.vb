''' <summary>Job 13: error tracking of the File page's conversions, in a fresh database laid by Setup.exe.</summary>
Public Class ErrorTrackingTests
    Implements IDisposable
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "tracking" & Guid.NewGuid().ToString("N").Substring(0, 8))
    ''' <summary>
    ''' Field initializers run before the constructor body, so this keeps the program's own path for
    ''' Dispose to restore.
    ''' </summary>
    Private ReadOnly database As String = dramelorerrortracking
    Private ReadOnly server As StandInServer

    Public Sub New()
        Directory.CreateDirectory(dir)
        Dim setup As New Diagnostics.ProcessStartInfo("mono", App_Path() & "Setup.exe") With {.UseShellExecute = False}
        ' Setup lays the database under its My Documents; with HOME set to dir it lands inside
        ' dir, which the Replace below relies on.
        setup.EnvironmentVariables("HOME") = dir
        Diagnostics.Process.Start(setup).WaitForExit()
        ' The program is pointed at the fresh copy, with dir in place of the My Documents folder.
        dramelorerrortracking = database.Replace(FileIO.SpecialDirectories.MyDocuments, dir)
        Desktop.Run("ffmpeg", "-v error -f lavfi -i sine=duration=1 -y " & Path.Combine(dir, "tone.wav"))
        ' The server starts last, once the database and tone.wav are in place.
        server = New StandInServer
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Dispose()
        dramelorerrortracking = database
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>Opens the File page on tone.wav as "-f file" does and converts it to Mp3.</summary>
    Private Sub Convert(Optional ByVal destination As String = Nothing)
        StartModule.selectedFile = Path.Combine(dir, "tone.wav")
        Dim p As New FileConverter
        p.Show()
        StartModule.selectedFile = ""
        ' Nothing keeps the page's own destination.
        p.textboxDestinationPath.Text = If(destination, p.textboxDestinationPath.Text)
        p.flowpanelFileConversions.Controls.Cast(Of Button).First(Function(b) b.Text = "Mp3").PerformClick()
        ' Waits, up to PumpUntil's default of 120 seconds, until the panel is enabled again, which
        ' the test takes as the end of the conversion.
        Assert.True(Desktop.PumpUntil(Function() p.flowpanelFileConversions.Enabled))
    End Sub

    <Fact>
    Public Sub PairCountsEachAttemptSuccessAndFailureWithItsReportedError()
        Desktop.Reset()
        Convert()
        Convert()
        ' A destination inside a folder that does not exist makes this third conversion fail,
        ' giving 3 attempts, 2 successes and 1 failure.
        Convert(dir & "\missing\tone")
        Assert.Equal("3", Retrevingfromerrorfile(attempt, "wav", "Mp3"))
        Assert.Equal("2", Retrevingfromerrorfile(success, "wav", "Mp3"))
        Assert.Equal("1", Retrevingfromerrorfile(failure, "wav", "Mp3"))
        Assert.Equal(CalnoLio.My.Resources.ErrorinConversion, Retrevingfromerrorfile(exceptionerror, "wav", "Mp3"))
        ' EscapeUriString escapes spaces but leaves & and =, matching how the report appears in
        ' the recorded URL.
        Dim report = Uri.EscapeUriString(CalnoLio.My.Resources.ErrorinConversion & "&version=" & VersionNo & Buildid & "&sn=" & New SecurityManager().GetSerial()(0))
        Assert.True(Desktop.PumpUntil(Function() server.Lines().Contains(report), 20))
    End Sub

    <Fact>
    Public Sub PastThirtyAttemptsTheNextConversionPostsEachRowAndDeletesItOnTheAcknowledgement()
        Desktop.Reset()
        insert("avi", "Mp4")
        ' 31 attempts is past thirty; the ogg row stays at 0 (ampt=0) but is still posted, and the
        ' empty concatenation of both IDs shows both rows deleted.
        updating(attempt, 31, "avi", "Mp4")
        insert("ogg", "Wav")
        Convert()
        Assert.True(Desktop.PumpUntil(Function() Retrevingfromerrorfile("ID", "avi", "Mp4") & Retrevingfromerrorfile("ID", "ogg", "Wav") = "", 20))
        Assert.Contains("?idx=1&frm=avi&to=Mp4&ampt=31&fail=0&pass=0&excptn=&version=" & VersionNo & Buildid & "&sn=", server.Lines())
        Assert.Contains("?idx=2&frm=ogg&to=Wav&ampt=0&", server.Lines())
    End Sub

    <Fact>
    Public Sub AMissedReportDayReportsAtTheNextConversion()
        Desktop.Reset()
        insert("ogg", "Wav")
        ' Three days back is a missed report day; after reporting, the date moves to today plus 5.
        CalnoLio.My.Settings.addeddate = Now.Date.AddDays(-3)
        Convert()
        Assert.True(Desktop.PumpUntil(Function() server.Lines().Contains("?idx=1&frm=ogg&to=Wav&"), 20))
        Assert.Equal(Now.Date.AddDays(5), CalnoLio.My.Settings.addeddate)
    End Sub
End Class
