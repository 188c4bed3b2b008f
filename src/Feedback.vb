Imports System.IO
Imports System.Net

''' <summary>
''' Page on which the user writes feedback and sends it to feedbackSitelink, with the version,
''' build, serial and activation key that the error reports carry.
''' </summary>
Public Class Feedback

    Private Sub SetTheme()
        If My.Settings.Theme = My.Resources.BlueWheels Then
            Me.BackColor = Color.Black
            groupboxFeedback.CustomGroupBoxColor = Color.Black
            groupboxFeedback.BorderColor = Color.White
            lblFeedback.ForeColor = Color.White
        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            Me.BackColor = Color.LavenderBlush
            groupboxFeedback.CustomGroupBoxColor = Color.DarkRed
            lblFeedback.ForeColor = Color.Crimson
        ElseIf My.Settings.Theme = My.Resources.LightGreen Then
            Me.BackColor = Color.Honeydew
        End If
    End Sub

    Private Sub Feedback_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetTheme()
    End Sub

    ''' <summary>
    ''' Posts "msg=" and the URL-encoded text, then the same version, sn and ak fields as
    ''' postingthecontent. The text is kept when the send fails.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(Feedback))
        If textboxFeedback.Text.Trim = "" Then
            dlgMsgBox.DlgMsgBox_show(resources.GetString("strEmptyFeedback"), My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        Try
            Dim sm As New SecurityManager
            Dim feedbackLink As String = feedbackSitelink + "msg=" + Uri.EscapeDataString(textboxFeedback.Text) + "&version=" + VersionNo + Buildid + "&sn=" + (sm.GetSerial)(0) + "&ak=" + My.Settings.convertact
            Dim request As WebRequest = WebRequest.Create(feedbackLink)
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            request.GetRequestStream().Close()
            Dim response As WebResponse = request.GetResponse()
            Dim reader As New StreamReader(response.GetResponseStream())
            reader.ReadToEnd()
            reader.Close()
            response.Close()
            textboxFeedback.Clear()
            dlgMsgBox.DlgMsgBox_show(resources.GetString("strFeedbackSent"), My.Resources.strInfo, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(resources.GetString("strFeedbackNotSent"), My.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
