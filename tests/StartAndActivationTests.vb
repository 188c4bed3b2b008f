Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Jobs 1 to 5: the start decision, the serial, the message box, activation and the trial.</summary>
Public Class StartAndActivationTests

    ''' <summary>
    ''' Runs the real start with an empty command line. When Activation shows, it is inspected and
    ''' its close is queued; the result tells whether Activation appeared at all.
    ''' </summary>
    Private Function RunStart(ByVal inspect As Action(Of Activation)) As Boolean
        Dim seen As Boolean = False
        Desktop.OnShown(GetType(Activation)) = Sub(f)
                                                 inspect(DirectCast(f, Activation))
                                                 seen = True
                                                 f.BeginInvoke(New Action(AddressOf f.Close))
                                             End Sub
        StartModule.Main(New String() {})
        Return seen
    End Function

    <Fact>
    Public Sub FirstRunShowsActivationWithTheSerialAndStartTrial()
        Desktop.Reset()
        ' The first element of GetSerial is the 12-character serial that the form spreads over
        ' three boxes.
        Dim serial As String = New SecurityManager().GetSerial()(0)
        Assert.True(RunStart(Sub(a)
                                 Assert.Equal(serial, a.txtbox1Serial.Text & a.txtbox2Serial.Text & a.txtbox3Serial.Text)
                                 Assert.Equal(12, serial.Length)
                                 Assert.True(a.btnStartTrial.Enabled)
                                 Assert.False(a.btnRunTrial.Visible)
                             End Sub))
    End Sub

    <Fact>
    Public Sub StartTrialOpensTheConverterAndTheNextStartOffersRunTrial()
        Desktop.Reset()
        Dim title As String = Nothing
        Desktop.OnShown(GetType(Converter)) = Sub(f)
                                                title = f.Text
                                                Desktop.CloseWithoutQuitting(f)
                                            End Sub
        ' Start Trial is clicked through a queued call. The Converter that opens records its title
        ' and is closed without quitting, so Main returns.
        Desktop.OnShown(GetType(Activation)) = Sub(f) f.BeginInvoke(New Action(AddressOf DirectCast(f, Activation).btnStartTrial.PerformClick))
        StartModule.Main(New String() {})
        ' A new trial's title ends with 14 days left, and today is saved as its start date.
        Assert.EndsWith(" - 14 " & CalnoLio.My.Resources.daysleft, title)
        Assert.Equal(Now.Date, CalnoLio.My.Settings.dteStart)
        ' The next start offers Run Trial in place of Start Trial.
        Assert.True(RunStart(Sub(a)
                                 Assert.True(a.btnRunTrial.Visible And a.btnRunTrial.Enabled)
                                 Assert.False(a.btnStartTrial.Visible)
                             End Sub))
    End Sub

    <Fact>
    Public Sub ExpiredTrialShowsOnlyTheBuyScreen()
        Desktop.Reset()
        CalnoLio.My.Settings.OnTrial = True
        CalnoLio.My.Settings.TrialEnabled = True
        ' A start 15 days ago is past the 14 days, so only the buy text shows and neither trial
        ' button can be used.
        CalnoLio.My.Settings.dteStart = Now.Date.AddDays(-15)
        Assert.True(RunStart(Sub(a)
                                 Assert.Equal(CalnoLio.My.Resources.ThanksfortrailNowitstimetoBuy, a.TrialUpdateLabel.Text)
                                 Assert.False(a.btnRunTrial.Visible)
                                 Assert.False(a.btnStartTrial.Enabled)
                             End Sub))
    End Sub

    <Fact>
    Public Sub BuyNowOpensTheBuyLinkAndActivationWithoutItsTrialButtons()
        Desktop.Reset()
        Dim record As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("CALNOLIO_RECORD", record)
        Dim c As New Converter
        c.Show()
        c.btnBuynow.PerformClick()
        ' The buy link goes through the recorded opener, and pumping waits until it is written.
        Assert.True(Desktop.PumpUntil(Function() File.ReadAllText(record).Contains(buynowSitelink), 20))
        Dim shown As Activation = CalnoLio.My.MyProject.Forms.Activation
        Assert.True(shown.Visible)
        ' The Activation default instance is shown with both trial buttons hidden.
        Assert.False(shown.btnStartTrial.Visible Or shown.btnRunTrial.Visible)
        shown.Hide()
        c.Hide()
    End Sub

    <Fact>
    Public Sub SerialMapsEachMacDigitThroughItsRow()
        ' mapMac is private, so it is reached through reflection; the test fixes its output for
        ' one MAC address.
        Dim mapMac = GetType(SecurityManager).GetMethod("mapMac", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.Equal("CTQCHVA9UT0U", mapMac.Invoke(New SecurityManager(), New Object() {"02:FC:00:00:00:01"}))
    End Sub

    <Fact>
    Public Sub ClosingAsksAndOnlyYesCloses()
        Desktop.Reset()
        Dim a As New Activation
        a.Show()
        ' Each queued answer replies to one confirmation: False keeps the form open and True lets
        ' it close, and each close asks once.
        Desktop.Answers.Enqueue(False)
        a.Close()
        Assert.True(a.Visible)
        Desktop.Answers.Enqueue(True)
        a.Close()
        Assert.False(a.Visible)
        Assert.Equal(2, Desktop.Messages.Count)
        Assert.Equal(CalnoLio.My.Resources.AreyousureyouwantQuitApplication, Desktop.Messages(0))
    End Sub

    <Fact>
    Public Sub WrongAndShortCodesAreRefused()
        Desktop.Reset()
        Dim a As New Activation
        a.Show()
        a.txtbox1Authorization.Text = "ABCD"
        a.txtbox2Authorization.Text = "EFGH"
        a.txtbox3Authorization.Text = "IJKL"
        ' A full 12-letter code that does not match gives the unsuccessful message. Cutting the
        ' third box to two letters gives the enter-valid-code message instead. Neither stores an
        ' activation.
        a.btnActivate.PerformClick()
        a.txtbox3Authorization.Text = "IJ"
        a.btnActivate.PerformClick()
        Assert.Equal(New String() {CalnoLio.My.Resources.ActivationwasunsuccessfulEntervalidActivationKey, CalnoLio.My.Resources.EnterValidAuthorizationCode}, Desktop.Messages.ToArray())
        Assert.Equal("", CalnoLio.My.Settings.convertact)
    End Sub

    <Fact>
    Public Sub TrialCountsFourteenDaysThenEnds()
        Desktop.Reset()
        Dim a As New Activation
        a.TrialEnabled = True
        a.dteStartDate = Now.Date.AddDays(-3)
        ' Three days into the trial leaves 14 - 3 = 11 days, returned as text, and the check keeps
        ' the trial on; after 15 days the check turns it off.
        Assert.Equal("11", a.TrialDateLeft())
        a.TrialDateCheck()
        Assert.True(a.TrialEnabled)
        a.dteStartDate = Now.Date.AddDays(-15)
        a.TrialDateCheck()
        Assert.False(a.TrialEnabled)
    End Sub

    <Fact>
    Public Sub ClockTurnedBackWarnsOnceThenEndsTheTrial()
        Desktop.Reset()
        Dim a As New Activation
        a.TrialEnabled = True
        ' A last start two days after today looks like a clock turned back.
        a.dteLastStart = Now.Date.AddDays(2)
        ' The first detection warns, sets blnFirst and keeps the trial. The second ends the trial
        ' while OnTrial stays True, and its message ends with the last-warning text.
        a.TrialDateFraudCheck()
        Assert.True(a.TrialEnabled)
        Assert.True(CalnoLio.My.Settings.blnFirst)
        a.TrialDateFraudCheck()
        Assert.False(a.TrialEnabled)
        Assert.True(a.OnTrial)
        Assert.Equal(2, Desktop.Messages.Count)
        Assert.EndsWith(CalnoLio.My.Resources.AndthisistheLastWarning, Desktop.Messages(1))
    End Sub
End Class
