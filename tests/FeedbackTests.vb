''' <summary>
''' The tracking and feedback server stand-in (Server.exe beside the program) on the port of http_proxy,
''' through which the program's requests go, recording into a temporary file until disposed.
''' </summary>
Friend Class StandInServer
    Implements IDisposable
    Private ReadOnly record As String = Path.GetTempFileName()
    Private ReadOnly server As Diagnostics.Process

    Public Sub New()
        Dim port = New Uri(Environment.GetEnvironmentVariable("http_proxy")).Port
        server = Diagnostics.Process.Start("mono", Path.Combine(Path.GetDirectoryName(GetType(Feedback).Assembly.Location), "Server.exe") & " " & port & " " & record)
        Desktop.PumpUntil(Function()
                              Try
                                  Call New Net.Sockets.TcpClient("127.0.0.1", port).Close()
                                  Return True
                              Catch
                                  Return False
                              End Try
                          End Function, 20)
    End Sub

    ''' <summary>The requests recorded so far, one "METHOD URL BODY" line each.</summary>
    Public Function Lines() As String
        Return File.ReadAllText(record)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        server.WaitForExit()
        File.Delete(record)
    End Sub
End Class

''' <summary>Job 11: the Feedback page.</summary>
Public Class FeedbackTests

    <Fact>
    Public Sub FeedbackReachesTheServerWithVersionAndSerialAndAnEmptyOneIsRefused()
        Desktop.Reset()
        Dim texts As New ComponentModel.ComponentResourceManager(GetType(Feedback))
        Using server As New StandInServer
            Dim f As New Feedback
            f.Show()
            f.textboxFeedback.Text = "  "
            f.btnSend.PerformClick()
            Assert.Equal("", server.Lines())
            f.textboxFeedback.Text = "Fast & fine"
            f.btnSend.PerformClick()
            Assert.Contains("/feedback.php?msg=Fast%20%26%20fine&version=" & VersionNo & Buildid & "&sn=" & New SecurityManager().GetSerial()(0) & "&ak=", server.Lines())
            Assert.Equal(New String() {texts.GetString("strEmptyFeedback"), texts.GetString("strFeedbackSent")}, Desktop.Messages.ToArray())
            Assert.Equal("", f.textboxFeedback.Text)
            f.Dispose()
        End Using
    End Sub
End Class
