' Runs the trial side of the activation form: starting a 14-day trial, counting the days left,
' catching a system clock set backwards, and handing over to the converter form. Starting a trial
' sets the trial flags, stamps the first start date on a background worker when none is stored,
' records a last-start date, then runs the trial at once. The date checks compare the stored start
' and last-start dates with today, clear TrialEnabled where needed and save My.Settings. Quitting
' by button or by closing the form asks first, and each caught error is both shown and logged.
Partial Public Class Activation
    Inherits System.Windows.Forms.Form

    Private Sub QuitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQuit.Click
        dlgMsgBox.DlgMsgBox_show(My.Resources.AreyousureyouwantQuitApplication, My.Resources.Quit, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, 1)
        ' Only an OK result from the dialog ends the application; any other result leaves the form
        ' as it is.
        If dlgMsgBox.DialogResult = Windows.Forms.DialogResult.OK Then
            endApplication()
        End If
    End Sub

    'Trial Code 
    Private Sub StartTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartTrial.Click
        Try
            TrialEnabled = True
            OnTrial = True
            My.Settings.TrialEnabled = TrialEnabled
            My.Settings.OnTrial = OnTrial
            'firstTime user
            If dteStartDate = #12:00:00 AM# Then
                ' The start date is set and the first-user report sent on the worker thread, so
                ' this handler goes on without waiting for them.
                BackgroundWorkerfirstuser.RunWorkerAsync(New Object())
            End If


            If dteLastStart = #12:00:00 AM# Then
                dteLastStart = Now.Date
                My.Settings.dteLast = dteLastStart
            End If

            btnStartTrial.Hide()
            btnRunTrial.Show()
            UpdateTrialActivationScreen()
            ' Runs the trial straight away through the same handler as btnRunTrial.
            RuntrialButton_Click(Nothing, Nothing)
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString())
            Errortrackingsystem.inserthandlederror(ex.ToString(), "novalue", "novalue")
        End Try
    End Sub
    Public Sub TrialDateCheck_err()
        Try
            ' Example: a trial started on day 0 gives 15 on day 15, which is over 14, so the trial
            ' ends; on day 14 it still runs.
            If DateDiff(DateInterval.Day, dteStartDate.Date, Now.Date) > 14 Then
                TrialEnabled = False
                My.Settings.TrialEnabled = TrialEnabled
                OnTrial = True
                My.Settings.OnTrial = OnTrial
            ElseIf Now.Date < dteStartDate.Date Then
                TrialEnabled = False
                My.Settings.TrialEnabled = TrialEnabled
                OnTrial = True
                My.Settings.OnTrial = OnTrial
                dlgMsgBox.DlgMsgBox_show(My.Resources.CalnoLiohasdetectedthatyouhavechangedyoursystemdate + vbNewLine + My.Resources.AndthisistheLastWarning, My.Resources.Warning)

            End If
            ' Saved on every call, whether or not a flag changed.
            My.Settings.Save()
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString())
            Errortrackingsystem.inserthandlederror(ex.ToString(), "novalue", "novalue")
        End Try
    End Sub
    Public Sub TrialDateCheck()
        Try
            If DateDiff(DateInterval.Day, dteStartDate, Now) > 14 Then
                TrialEnabled = False
                My.Settings.TrialEnabled = TrialEnabled
            End If
            My.Settings.Save()
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString())
            Errortrackingsystem.inserthandlederror(ex.ToString(), "novalue", "novalue")
        End Try
    End Sub
    Public Function TrialDateLeft() As String
        Try
            ' Example: started 3 days ago gives 14 - 3 = 11; the value goes negative after day 14
            ' and is returned as a string.
            lngTimeLeft = 14 - DateDiff(DateInterval.Day, dteStartDate.Date, Now.Date)
            Return lngTimeLeft
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString())
            Errortrackingsystem.inserthandlederror(ex.ToString(), "novalue", "novalue")
            Return lngTimeLeft
        End Try
    End Function
    Public Sub TrialDateFraudCheck()
        Try
            ' A negative difference means today is earlier than the last recorded start.
            If (DateDiff(DateInterval.Day, dteLastStart.Date, Now.Date) < 0) Then
                ' The first backward clock only sets the persisted blnFirst flag and warns; a
                ' later one, with the flag already set, disables the trial.
                If Not blnFirstTime Then
                    blnFirstTime = True
                    My.Settings.blnFirst = blnFirstTime
                    dlgMsgBox.DlgMsgBox_show(My.Resources.CalnoLiohasdetectedthatyouhavechangedyoursystemdate + vbNewLine + My.Resources.AsthisisfirsttimeYouarewarned, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ElseIf blnFirstTime Then
                    TrialEnabled = False
                    My.Settings.TrialEnabled = TrialEnabled
                    OnTrial = True
                    My.Settings.OnTrial = OnTrial
                    dlgMsgBox.DlgMsgBox_show(My.Resources.CalnoLiohasdetectedthatyouhavechangedyoursystemdate + vbNewLine + My.Resources.AndthisistheLastWarning, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End If
            End If
            My.Settings.Save()
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString())
            Errortrackingsystem.inserthandlederror(ex.ToString(), "novalue", "novalue")
        End Try
    End Sub
    Public Function UpdateTrialActivationScreen()
        Try
            TrialUpdateLabel.Text = My.Resources.Youhavegot + " " + TrialDateLeft() + " " + My.Resources.daysleft

        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString())
            Errortrackingsystem.inserthandlederror(ex.ToString(), "novalue", "novalue")
            Return False
        End Try
        Return True
    End Function
    Private Sub RuntrialButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunTrial.Click
        ' The last-start date is saved before the form hides, so the next fraud check compares
        ' against today.
        My.Settings.dteLast = Now.Date
        My.Settings.Save()
        ' Hidden rather than disposed: Mono raises FormClosing, and so the quit question, when a
        ' shown form is disposed.
        Me.Hide()
        converterFrm.Activate()
        Try
            dteLastStart = Now.Date
            My.Settings.dteLast = dteLastStart
            My.Settings.Save()
            ' Appends the days left to the converter's current title, so each run adds another
            ' suffix.
            converterFrm.Text = converterFrm.Text + " - " + TrialDateLeft() + " " + My.Resources.daysleft
            ' Blocks until the converter form is closed.
            converterFrm.ShowDialog()
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString())
            Errortrackingsystem.inserthandlederror(ex.ToString(), "novalue", "novalue")
        End Try
    End Sub
    Public Sub BuynowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuyNow.Click
        ' xdg-open hands the link to the desktop's default handler.
        Process.Start("xdg-open", buynowSitelink)
    End Sub

    Public Sub authorizationTxt1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbox1Authorization.TextChanged
        ' Each box is capped at 4 characters; filling one moves focus to the next, chaining box 1
        ' to 2 to 3 to the Activate button.
        txtbox1Authorization.MaxLength = 4
        If Len(txtbox1Authorization.Text) = 4 Then
            txtbox2Authorization.Focus()
        End If
    End Sub
    Public Sub authorizationTxt2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbox2Authorization.TextChanged
        txtbox2Authorization.MaxLength = 4
        If Len(txtbox2Authorization.Text) = 4 Then
            txtbox3Authorization.Focus()
        End If
    End Sub
    Public Sub authorizationTxt3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbox3Authorization.TextChanged
        txtbox3Authorization.MaxLength = 4
        If Len(txtbox3Authorization.Text) = 4 Then
            btnActivate.Focus()
        End If
    End Sub
    Public Function getUserEnteredAuthorizationCode()
        Dim strAuthCode As String
        ' The three boxes are joined with no separator, giving up to 12 characters.
        strAuthCode = txtbox1Authorization.Text & txtbox2Authorization.Text & txtbox3Authorization.Text
        Return strAuthCode
    End Function

    Private Sub ActivationForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        dlgMsgBox.DlgMsgBox_show(My.Resources.AreyousureyouwantQuitApplication, My.Resources.Quit, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, 1)
        ' Any result other than OK cancels the close, so the form stays open.
        If dlgMsgBox.DialogResult <> Windows.Forms.DialogResult.OK Then
            e.Cancel = True
        End If
    End Sub

    Private Sub BackgroundWorkerfirstuser_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerfirstuser.DoWork
        dteStartDate = Now.Date
        My.Settings.dteStart = dteStartDate
        ' addeddate is always five days after the start date just set.
        My.Settings.addeddate = My.Settings.dteStart.AddDays(5)
        Dim strsend As String
        ' Builds a query-string fragment that starts with "&", joining the version and build id
        ' with no separator.
        strsend = "&version=" & VersionNo & buildid & "&sn=" & serialNumbers & "&ak=" & activationKey
        Errortrackingsystem.Sendfirstuser(strsend)
    End Sub
End Class
