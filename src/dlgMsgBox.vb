''' <summary>
''' The program's message box. The affirmative button (OK, or Yes of a YesNo box) answers
''' DialogResult.OK; No answers Cancel. A call from a worker thread is shown on the thread of the
''' first open window.
''' </summary>
Public Class dlgMsgBox

    Public Sub DlgMsgBox_show(ByVal text As String, Optional ByVal caption As String = "", Optional ByVal buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal icon As MessageBoxIcon = MessageBoxIcon.None, Optional ByVal defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1)
        If Application.OpenForms.Count > 0 AndAlso Application.OpenForms(0).InvokeRequired Then
            Application.OpenForms(0).Invoke(New Action(Sub() DlgMsgBox_show(text, caption, buttons, icon, defaultButton)))
            Return
        End If
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(dlgMsgBox))
        lblMessage.Text = text
        Me.Text = caption
        ' Only the four icons the program asks for are drawn; any other value shows none.
        Select Case icon
            Case MessageBoxIcon.Error
                pictureboxIcon.Image = SystemIcons.Error.ToBitmap()
            Case MessageBoxIcon.Warning
                pictureboxIcon.Image = SystemIcons.Warning.ToBitmap()
            Case MessageBoxIcon.Information
                pictureboxIcon.Image = SystemIcons.Information.ToBitmap()
            Case Else
                pictureboxIcon.Image = Nothing
        End Select
        If buttons = MessageBoxButtons.YesNo Then
            btnOK.Text = resources.GetString("Yes")
            btnNo.Visible = True
        Else
            btnOK.Text = resources.GetString("btnOK.Text")
            btnNo.Visible = False
        End If
        If defaultButton = MessageBoxDefaultButton.Button2 And btnNo.Visible Then
            Me.AcceptButton = btnNo
        Else
            Me.AcceptButton = btnOK
        End If
        Me.ShowDialog()
    End Sub

End Class
