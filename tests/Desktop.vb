Imports System.Threading

''' <summary>
''' Runs the program's windows inside a test: answers the program's own message box (OK or Yes unless
''' a No is queued) and records each message it showed, runs a check when a window is shown, and
''' pumps the message loop until a condition holds.
''' </summary>
Public Module Desktop
    Public Messages As New List(Of String)
    Public Answers As New Queue(Of Boolean)
    ''' <summary>Run once on the UI thread when a window of the key's type is shown.</summary>
    Public OnShown As New Dictionary(Of Type, Action(Of Form))
    Private WithEvents answerTimer As System.Windows.Forms.Timer
    Private earlier As New List(Of Form)

    ''' <summary>
    ''' Lays what the installer lays (registry Language and install date), gives the program a first
    ''' run's settings, hides the windows of earlier tests, clears the recorded messages and answers,
    ''' and starts answering on this thread.
    ''' </summary>
    Public Sub Reset()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Hide()
            earlier.Add(f)
        Next
        My.Computer.Registry.SetValue(regLocation, "Language", "en")
        My.Computer.Registry.SetValue(regLocation, "Value", Now.ToString())
        ' Mono's Settings.Reset does not bring every value back, so each one is set to its default.
        For Each setting As Configuration.SettingsProperty In CalnoLio.My.Settings.Properties
            CalnoLio.My.Settings(setting.Name) = ComponentModel.TypeDescriptor.GetConverter(setting.PropertyType).ConvertFromInvariantString(setting.DefaultValue)
        Next
        CalnoLio.My.Settings.Save()
        Messages.Clear()
        Answers.Clear()
        OnShown.Clear()
        If answerTimer Is Nothing Then
            answerTimer = New System.Windows.Forms.Timer With {.Interval = 100}
            answerTimer.Start()
        End If
    End Sub

    Private Sub answerTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answerTimer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Visible AndAlso OnShown.ContainsKey(f.GetType()) AndAlso Not earlier.Contains(f) Then
                Dim act = OnShown(f.GetType())
                OnShown.Remove(f.GetType())
                act(f)
            End If
            Dim box = TryCast(f, dlgMsgBox)
            If box IsNot Nothing AndAlso box.Visible AndAlso box.Modal Then
                Messages.Add(box.lblMessage.Text)
                If Answers.Count > 0 AndAlso Not Answers.Dequeue() Then
                    box.btnNo.PerformClick()
                Else
                    box.btnOK.PerformClick()
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes a Converter window without its quit question, whose OK would end the test process.
    ''' </summary>
    Public Sub CloseWithoutQuitting(ByVal f As Converter)
        Dim asks = GetType(Converter).GetMethod("ConverterForm_FormClosing", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        RemoveHandler f.FormClosing, CType([Delegate].CreateDelegate(GetType(FormClosingEventHandler), f, asks), FormClosingEventHandler)
        f.BeginInvoke(New Action(AddressOf f.Close))
    End Sub

    ''' <summary>Runs a program to its end and returns its standard output.</summary>
    Public Function Run(ByVal exe As String, ByVal args As String) As String
        Using pr = Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Run = pr.StandardOutput.ReadToEnd().Trim()
            pr.WaitForExit()
        End Using
    End Function

    ''' <summary>The nice value of a running process: field 19 of /proc/PID/stat.</summary>
    Public Function Nice(ByVal pid As Integer) As Integer
        Dim stat = File.ReadAllText("/proc/" & pid & "/stat")
        Return CInt(stat.Substring(stat.LastIndexOf(")"c) + 2).Split(" "c)(16))
    End Function

    ''' <summary>Pumps the message loop until done() is True or the seconds run out; returns done().</summary>
    Public Function PumpUntil(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 120) As Boolean
        Dim limit = DateTime.Now.AddSeconds(seconds)
        While Not done() AndAlso DateTime.Now < limit
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return done()
    End Function
End Module
