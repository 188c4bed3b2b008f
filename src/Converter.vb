' Hosts the main window: a header of glass buttons that swap pages into panelDisplay, each page
' being a borderless form embedded as a child control. Colours come from comparing
' My.Settings.Theme with resource names, read by SetTheme at load and by the highlight routines on
' every click. Each button click first runs btnHighlight, then loads its page. Both the Quit
' button and closing the window ask for confirmation, then write themeChanged back to the settings
' and call endApplication.
Imports System.IO
Imports DevIL
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Resources
Imports Microsoft.Win32
Imports CodeVendor.Controls

Public Class Converter

    ''' <summary>
    ''' The four page forms are created once with this window and reused, so their field values
    ''' survive switching between pages.
    ''' </summary>
    Dim frmFile As New FileConverter
    Dim frmFolder As New FolderConverter
    Dim frmFeedback As New Feedback
    Dim frmAbout As New AboutBox
    ''' <summary>
    ''' Created on each settings click instead of once, unlike the four page forms above.
    ''' </summary>
    Dim usrsettingsForm As UserSettings

    ''' <summary>
    ''' The theme is applied before either click handler runs, because btnHighlight reads the same
    ''' setting. The splash screen is hidden only after the first page is in place.
    ''' </summary>
    Private Sub formConverter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetTheme()
        If selectedFolder <> Nothing Then
            btnFolder_Click(Nothing, Nothing)
        Else
            btnFile_Click(Nothing, Nothing)
        End If
        BHCSplashScreen.Hide()
    End Sub

    ' <summary>       'Sets theme to form as per User Selection
    'This function sets color theme to form as per changed themes</summary>
    Private Sub SetTheme()
        Dim ctrl As Control
        ' Any theme value that matches none of the three named resources falls through to the
        ' light blue branch.
        If My.Settings.Theme = My.Resources.BlueWheels Then
            Me.panelHeader.BackgroundImage = My.Resources.bluewheels_header
            Me.tablelayoutpanelConverterFramework.BackColor = Color.Black
        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            Me.panelHeader.BackgroundImage = My.Resources.pinkflowers_header
            Me.tablelayoutpanelConverterFramework.BackColor = Color.LavenderBlush
            ' Only the pink theme recolours the header buttons here. The other themes leave their
            ' colours to btnHighlight and btnDehighlight.
            For Each ctrl In Me.panelHeader.Controls
                If TypeOf (ctrl) Is GlassButton Then
                    DirectCast(ctrl, GlassButton).BackColor = System.Drawing.Color.DarkRed
                    DirectCast(ctrl, GlassButton).ForeColor = System.Drawing.Color.White
                    DirectCast(ctrl, GlassButton).GlowColor = System.Drawing.Color.DarkRed
                End If
            Next
        ElseIf My.Settings.Theme = My.Resources.LightGreen Then
            Me.panelHeader.BackgroundImage = My.Resources.Conversion_lightgreen_header
            Me.panelHeader.BackColor = Color.MediumAquamarine
            Me.tablelayoutpanelConverterFramework.BackColor = Color.Honeydew
        Else
            Me.panelHeader.BackgroundImage = My.Resources.Conversion_lightblue_header
            Me.tablelayoutpanelConverterFramework.BackColor = Color.AliceBlue
        End If
    End Sub
    Private Sub ButtonMouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAboutus.MouseEnter, btnFile.MouseEnter, btnFeedback.MouseEnter, btnFolder.MouseEnter, btnHelp.MouseEnter, btnBuynow.MouseEnter, btnQuit.MouseEnter, btnUserSettings.MouseEnter
        ' Only black text turns dark blue, so a highlighted button's white text stays white on
        ' hover.
        If DirectCast(sender, GlassButton).ForeColor = Color.Black Then
            DirectCast(sender, GlassButton).ForeColor = Color.DarkBlue
        End If
        ' Builds a new Font from the current one with Underline as its only style, replacing the
        ' button's font on each enter.
        DirectCast(sender, GlassButton).Font = New Font(DirectCast(sender, GlassButton).Font, FontStyle.Underline)
    End Sub

    Private Sub ButtonMouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAboutus.MouseLeave, btnFile.MouseLeave, btnFeedback.MouseLeave, btnFolder.MouseLeave, btnHelp.MouseLeave, btnBuynow.MouseLeave, btnQuit.MouseLeave, btnUserSettings.MouseLeave
        ' White text is kept and any other colour, including the dark blue set on enter, returns
        ' to black.
        If DirectCast(sender, GlassButton).ForeColor = Color.White Then
            DirectCast(sender, GlassButton).ForeColor = Color.White
        Else
            DirectCast(sender, GlassButton).ForeColor = Color.Black
        End If
        DirectCast(sender, GlassButton).Font = New Font(DirectCast(sender, GlassButton).Font, FontStyle.Regular)
    End Sub

    Private Sub btnFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFile.Click
        btnHighlight(btnFile)
        Call loadFileConversion()
    End Sub

    Private Sub btnFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolder.Click
        btnHighlight(btnFolder)
        Call loadFolderConversion()
    End Sub

    Private Sub btnFeedback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFeedback.Click
        btnHighlight(btnFeedback)
        Call loadFeedBack()
    End Sub

    Private Sub btnAboutus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAboutus.Click
        btnHighlight(btnAboutus)
        Call loadAboutUs()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        btnHighlight(btnHelp)
        Try
            ' Any exception from opening the help file shows the missing-files message and logs
            ' the exception text, with the two "novalue" placeholders in place of values.
            Help.ShowHelp(Me, helpPath)
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(My.Resources.Helpfilesmissing, My.Resources.strError, MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try
    End Sub

    Public Sub btnBuynow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuynow.Click
        btnHighlight(btnBuynow)
        ' With OpenBrowser off, the link goes to an external xdg-open process. Otherwise it is
        ' embedded in the page panel.
        If Not My.Settings.OpenBrowser Then
            System.Diagnostics.Process.Start("xdg-open", buynowSitelink)
        Else
            Call loadBuyNowBrowser()
        End If
        ' All four Activation buttons are hidden before the form is shown, so it opens without its
        ' start, trial, buy and quit actions.
        Activation.btnStartTrial.Hide()
        Activation.btnRunTrial.Hide()
        Activation.btnBuyNow.Hide()
        Activation.btnQuit.Hide()
        Activation.Show()
    End Sub

    'This preload message loads and also shows the file conversion form
    Private Function loadFileConversion()
        ' TopLevel must be False before a form can be added to another control's collection.
        ' WinForms rejects adding a top-level form as a child.
        frmFile.TopLevel = False
        frmFile.Visible = True
        frmFile.FormBorderStyle = FormBorderStyle.None
        frmFile.Dock = DockStyle.Fill
        ' Clear detaches the previous page without disposing it, which is what lets the shared
        ' page forms be shown again later.
        panelDisplay.Controls.Clear()
        panelDisplay.Controls.Add(frmFile)
        frmFile.Show()
        ' Every load routine returns True unconditionally, and the callers discard the result.
        Return True
    End Function

    Private Function loadFolderConversion()
        frmFolder.TopLevel = False
        frmFolder.Visible = True
        frmFolder.FormBorderStyle = FormBorderStyle.None
        frmFolder.Dock = DockStyle.Fill
        panelDisplay.Controls.Clear()
        panelDisplay.Controls.Add(frmFolder)
        frmFolder.Show()
        Return True
    End Function

    Private Function loadFeedBack()
        frmFeedback.TopLevel = False
        frmFeedback.Visible = True
        frmFeedback.FormBorderStyle = FormBorderStyle.None
        frmFeedback.Dock = DockStyle.Fill
        panelDisplay.Controls.Clear()
        panelDisplay.Controls.Add(frmFeedback)
        frmFeedback.Show()
        Return True
    End Function

    Private Function loadAboutUs()
        frmAbout.TopLevel = False
        frmAbout.Visible = True
        frmAbout.FormBorderStyle = FormBorderStyle.None
        frmAbout.Dock = DockStyle.Fill
        panelDisplay.Controls.Clear()
        panelDisplay.Controls.Add(frmAbout)
        frmAbout.Show()
        Return True
    End Function

    Private Function loadBuyNowBrowser()
        ' A fresh WebBrowser is created on each call and navigates before it is added to the
        ' panel.
        Dim buynowBrowser As New WebBrowser
        buynowBrowser.Dock = DockStyle.Fill
        buynowBrowser.Navigate(buynowSitelink)
        panelDisplay.Controls.Clear()
        panelDisplay.Controls.Add(buynowBrowser)
        Return True
    End Function

    ' <summary>       'Message Box for Quit   
    ' 1.Message box appears when user clicks on 'Quit' on tasklist
    ' 2.This event is triggered on 'Quit' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit.Click
        btnHighlight(btnQuit)
        dlgMsgBox.DlgMsgBox_show(My.Resources.AreyousureyouwantQuitApplication, My.Resources.Quit, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, 1)
        ' The theme is saved only on this dialog result, so the theme SetTheme applies at the next
        ' start is the themeChanged value from this exit.
        If dlgMsgBox.DialogResult = Windows.Forms.DialogResult.OK Then
            My.Settings.Theme = themeChanged
            My.Settings.Save()
            endApplication()
        End If

    End Sub


    Private Sub ConverterForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        dlgMsgBox.DlgMsgBox_show(My.Resources.AreyousureyouwantQuitApplication, My.Resources.Quit, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, 1)
        ' Any result other than OK cancels the close and keeps the window open.
        If dlgMsgBox.DialogResult <> Windows.Forms.DialogResult.OK Then
            e.Cancel = True
        Else
            My.Settings.Theme = themeChanged
            My.Settings.Save()
            endApplication()
        End If
    End Sub

    Private Sub btnUsrsettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserSettings.Click
        btnHighlight(btnUserSettings)
        ' Each click makes a new settings page, so the one an earlier click made is released.
        If usrsettingsForm IsNot Nothing Then usrsettingsForm.Dispose()
        usrsettingsForm = New UserSettings
        usrsettingsForm.TopLevel = False
        usrsettingsForm.Visible = True
        usrsettingsForm.FormBorderStyle = FormBorderStyle.None
        usrsettingsForm.Dock = DockStyle.Fill
        panelDisplay.Controls.Clear()
        panelDisplay.Controls.Add(usrsettingsForm)

    End Sub

    Private Sub btnHighlight(ByVal Inputbtn As GlassButton)
        ' Resetting all eight buttons first leaves the clicked one as the only highlighted button.
        btnDehighlight(btnAboutus)
        btnDehighlight(btnFile)
        btnDehighlight(btnFeedback)
        btnDehighlight(btnFolder)
        btnDehighlight(btnHelp)
        btnDehighlight(btnQuit)
        btnDehighlight(btnUserSettings)
        btnDehighlight(btnBuynow)
        If My.Settings.Theme = My.Resources.BlueWheels Then
            Inputbtn.ForeColor = Color.White
            Inputbtn.BackColor = Color.LightGray
            Inputbtn.GlowColor = Color.DarkGray
        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            Inputbtn.ForeColor = Color.White
            Inputbtn.BackColor = Color.LightGray
            Inputbtn.GlowColor = Color.DarkGray
        ElseIf My.Settings.Theme = My.Resources.LightGreen Then
            Inputbtn.ForeColor = Color.White
            Inputbtn.BackColor = Color.Black
        Else
            Inputbtn.ForeColor = Color.White
            Inputbtn.BackColor = Color.Black
        End If
    End Sub

    Private Sub btnDehighlight(ByVal inputbtn As GlassButton)
        If My.Settings.Theme = My.Resources.BlueWheels Then
            inputbtn.ForeColor = Color.White
            inputbtn.GlowColor = Color.White
            inputbtn.BackColor = Color.Black
            inputbtn.InnerBorderColor = Color.White
        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            inputbtn.ForeColor = Color.White
            inputbtn.GlowColor = Color.White
            inputbtn.BackColor = Color.Maroon
            inputbtn.InnerBorderColor = Color.White
        ElseIf My.Settings.Theme = My.Resources.LightGreen Then
            inputbtn.ForeColor = Color.Black
            inputbtn.BackColor = Color.Transparent
            inputbtn.InnerBorderColor = Color.White
        Else
            inputbtn.ForeColor = Color.Black
            inputbtn.BackColor = Color.White
            inputbtn.GlowColor = Color.White
            inputbtn.InnerBorderColor = Color.White
        End If
    End Sub

End Class
