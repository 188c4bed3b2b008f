' Drives the activation window: on load it themes the controls, shows the machine serial across
' three text boxes and hides the splash screen. The user types a code, and btnActivate_Click
' requires exactly 12 characters, records a start date on the first attempt, then hands the code
' to checkKey, which defers to sm.CheckKey. A valid code is saved in settings and reported with
' version, build and serial data through Errortrackingsystem. The form then hides itself and shows
' converterFrm modally. SetTheme picks one of four styles from My.Settings.Theme, and
' DisableCloseButton strips the Close item from a window's system menu through Win32 menu calls.
Partial Public Class Activation
     Inherits System.Windows.Forms.Form

    ' <summary> 
    ' DisableCloseButton method. Used to enable or disable Close button of a specified form. 
    ' </summary> 
    ' <param name="hwnd">Form handle.</param> 
    ' <exception cref="System.Exception">The exceptions are not handled.</exception> 
    Public Sub DisableCloseButton(ByVal hwnd As IntPtr)

        ' Items are removed by position from the end of the menu. With 7 items, pos is 7, so index
        ' 6 (Close) goes first and index 5 (the separator) second. Removing the last item first
        ' matters: if index 5 went first, Close would shift down to 5 and pos - 1 would point past
        ' the end.
        Dim suc As Boolean                  ' returned value of the DrawMenuBar function. 
        Dim mid As IntPtr                   ' handle of the System menu. 
        Dim pos As Integer                  ' number of items in the Systen menu. 

        ' get the handle of System menu. 
        mid = GetSystemMenu(hwnd, False)

        ' get the number of menu items. 
        pos = GetMenuItemCount(mid)

        ' remove "Close" item. 
        ' &H2 -> MF_DISABLED is a disabled, unavailable menu item. 
        ' &H400 -> MF_BYPOSITION means that the position parameter specifies the zero-based relative position of the menu item. 
        '          The nPosition parameter identifies the menu item by its relative position in the menu. 
        RemoveMenu(mid, pos - 1, MF_BYPOSITION Or MF_DISABLED)

        ' remove "Separator" item (optional). 
        ' &H2 -> MF_DISABLED is a disabled, unavailable menu item. 
        ' &H400 -> MF_BYPOSITION means that the position parameter specifies the zero-based relative position of the menu item. 
        '          The nPosition parameter identifies the menu item by its relative position in the menu. 
        RemoveMenu(mid, pos - 2, MF_BYPOSITION Or MF_DISABLED)

        ' force the form to repaint. 
        suc = DrawMenuBar(hwnd)

    End Sub ' DisableCloseButton 

    ''' <summary>
    ''' The key check of SecurityManager, for this machine's serials.
    ''' </summary>
    Public Function checkKey(ByVal key As String) As Boolean
        ' The result comes entirely from sm.CheckKey. btnActivate_Click calls this only after the
        ' code has passed the 12-character length test.
        Return sm.CheckKey(key)
    End Function

#Region " Activation form load and setting Theme "

    ''' <summary>
    ''' For English the group box keeps the title it already has; any other language gets the
    ''' localized resource string.
    ''' </summary>
    Private Sub ActivationForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetTheme()
        If Not (langCurrently = "en") Then
            groupboxActivation.GroupTitle = My.Resources.Activation
        End If

        Dim serials() As String
        Dim serial As String
        ' A fresh SecurityManager is created here for the serial, separate from the sm that
        ' checkKey uses; only the first string returned by GetSerial is shown.
        Dim sminfo As New SecurityManager()
        serial = sminfo.GetSerial()(0)
        ' Exactly three pieces are read below, so fewer than three from Chunk makes the indexing
        ' throw IndexOutOfRangeException.
        serials = serial.Chunk(4)
        txtbox1Serial.Text = serials(0).ToString
        txtbox2Serial.Text = serials(1).ToString
        txtbox3Serial.Text = serials(2).ToString
        ' The splash screen stays up until the serial boxes have been filled.
        BHCSplashScreen.Hide()
    End Sub

    ''' <summary>
    ''' Each branch follows the same pattern: background image, group box colors, Quit button,
    ''' labels that are direct children of the form, then labels and GlassButtons directly inside
    ''' the group box. Controls nested deeper keep their colors. Any theme value matching none of
    ''' the three resource names falls through to the Else style.
    ''' </summary>
    Private Sub SetTheme()
        If My.Settings.Theme = My.Resources.BlueWheels Then
            Me.BackgroundImage = My.Resources.bluewheels_activation
            groupboxActivation.ForeColor = Color.White
            groupboxActivation.CustomGroupBoxColor = Color.Black
            groupboxActivation.BorderColor = Color.White
            groupboxActivation.BackgroundColor = Color.Transparent
            btnQuit.BackColor = Color.Black
            btnQuit.ForeColor = Color.White
            btnQuit.GlowColor = Color.SkyBlue
            btnQuit.OuterBorderColor = Color.White
            For Each gpactivation As Control In Me.Controls
                If TypeOf gpactivation Is Label Then
                    CType(gpactivation, Label).ForeColor = Color.White
                End If
            Next
            For Each gp As Control In groupboxActivation.Controls
                If TypeOf gp Is Label Then
                    CType(gp, Label).ForeColor = Color.White
                End If
                If TypeOf gp Is GlassButton Then
                    CType(gp, GlassButton).BackColor = Color.Black
                    CType(gp, GlassButton).ForeColor = Color.White
                    CType(gp, GlassButton).GlowColor = Color.SkyBlue
                    CType(gp, GlassButton).OuterBorderColor = Color.White
                End If
            Next
        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            Me.BackgroundImage = My.Resources.pinkflowers_activation
            groupboxActivation.ForeColor = Color.White
            groupboxActivation.CustomGroupBoxColor = Color.DarkRed
            groupboxActivation.BorderColor = Color.Gray
            groupboxActivation.BackgroundColor = Color.Transparent
            btnQuit.BackColor = Color.DarkRed
            btnQuit.BackgroundImage = My.Resources.pinkflowers_button_tab
            btnQuit.ForeColor = Color.White
            btnQuit.GlowColor = Color.White
            btnQuit.OuterBorderColor = Color.DarkSlateGray
            For Each gpActivation As Control In Me.Controls
                If TypeOf gpActivation Is Label Then
                    CType(gpActivation, Label).ForeColor = Color.Crimson
                End If
            Next
            ' Its final color depends on order: it stays black unless it sits directly in the
            ' group box, where the next loop turns it crimson again.
            lblActivationkey_desc.ForeColor = Color.Black
            For Each gp As Control In groupboxActivation.Controls
                If TypeOf gp Is Label Then
                    CType(gp, Label).ForeColor = Color.Crimson
                End If
                If TypeOf gp Is GlassButton Then
                    CType(gp, GlassButton).BackColor = Color.DarkRed
                    CType(gp, GlassButton).BackgroundImage = My.Resources.pinkflowers_button_tab
                    CType(gp, GlassButton).ForeColor = Color.White
                    CType(gp, GlassButton).GlowColor = Color.White
                    CType(gp, GlassButton).OuterBorderColor = Color.DarkSlateGray
                End If
            Next
        ElseIf My.Settings.Theme = My.Resources.LightGreen Then
            groupboxActivation.ForeColor = Color.White
            groupboxActivation.CustomGroupBoxColor = Color.DarkSlateGray
            groupboxActivation.BorderColor = Color.Gray
            groupboxActivation.BackgroundColor = Color.Transparent
            btnQuit.BackColor = Color.MediumAquamarine
            btnQuit.ForeColor = Color.Black
            btnQuit.GlowColor = Color.Yellow
            btnQuit.OuterBorderColor = Color.DarkGreen
            For Each gpactivation As Control In Me.Controls
                If TypeOf gpactivation Is Label Then
                    CType(gpactivation, Label).ForeColor = Color.DarkBlue
                End If
            Next
            For Each gp As Control In groupboxActivation.Controls
                If TypeOf gp Is Label Then
                    CType(gp, Label).ForeColor = Color.DarkBlue
                End If
                If TypeOf gp Is GlassButton Then
                    CType(gp, GlassButton).BackColor = Color.MediumAquamarine
                    CType(gp, GlassButton).ForeColor = Color.Black
                    CType(gp, GlassButton).GlowColor = Color.Yellow
                    CType(gp, GlassButton).OuterBorderColor = Color.DarkGreen
                End If
            Next
            ' Here and in the fallback the background image is set after the loops; the loops
            ' touch only child controls, so the order does not change the result.
            Me.BackgroundImage = My.Resources.lightgreen_forms
        Else
            ' The fallback sets no BorderColor or BackgroundColor on the group box, so those keep
            ' whatever values they already had.
            groupboxActivation.ForeColor = Color.White
            groupboxActivation.CustomGroupBoxColor = Color.DarkSlateGray
            btnQuit.BackColor = Color.White
            btnQuit.ForeColor = Color.Black
            btnQuit.GlowColor = Color.Cyan
            btnQuit.OuterBorderColor = Color.Navy
            btnQuit.BackgroundImage = My.Resources.lightblue_button_tab
            For Each gpacivation As Control In Me.Controls
                If TypeOf gpacivation Is Label Then
                    CType(gpacivation, Label).ForeColor = Color.DarkBlue
                End If
            Next
            For Each gp As Control In groupboxActivation.Controls
                If TypeOf gp Is Label Then
                    CType(gp, Label).ForeColor = Color.DarkBlue
                End If
                If TypeOf gp Is GlassButton Then
                    CType(gp, GlassButton).BackColor = Color.White
                    CType(gp, GlassButton).ForeColor = Color.Black
                    CType(gp, GlassButton).GlowColor = Color.Cyan
                    CType(gp, GlassButton).OuterBorderColor = Color.Navy
                    CType(gp, GlassButton).BackgroundImage = My.Resources.lightblue_button_tab
                End If
            Next
            Me.BackgroundImage = My.Resources.light_blue_test4
        End If
    End Sub

#End Region
    Sub btnActivate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnActivate.Click
        Dim authorizationcode As String
        Dim status As String
        authorizationcode = getUserEnteredAuthorizationCode()
        ' Only the length is checked here. A 12-character code goes on to checkKey, while anything
        ' shorter or longer gets the error box and nothing is saved.
        If (authorizationcode.Length <> 12) Then
            dlgMsgBox.DlgMsgBox_show(My.Resources.EnterValidAuthorizationCode, My.Resources.strError, MessageBoxButtons.OK, _
            MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            ' Blocks the UI thread for one second before any date or key handling.
            System.Threading.Thread.Sleep(1000)
            ' #12:00:00 AM# is the default Date value, so this runs only while no start date has
            ' been set. It stores today as the start and a date five days later, e.g. a start on
            ' the 1st gives the 6th. It saves at once, so the dates persist even if the key then
            ' fails.
            If dteStartDate = #12:00:00 AM# Then
                dteStartDate = Now.Date
                My.Settings.dteStart = dteStartDate
                My.Settings.addeddate = My.Settings.dteStart.AddDays(5)
                My.Settings.Save()
            End If
            If checkKey(authorizationcode) Then
                ' The code is saved before the status is sent, so the activation stays recorded
                ' even if reporting throws.
                My.Settings.convertact = CStr(authorizationcode)
                My.Settings.Save()
                ' VersionNo and Buildid are joined with no separator, followed by serialNumbers
                ' and activationKey. These module values, not the typed code, are what gets
                ' reported.
                status = (("&version=" & VersionNo) & Buildid) + "&sn=" + serialNumbers + "&ak=" + activationKey
                Errortrackingsystem.Sendfirstuser(status)
                ' The activation form hides before converterFrm opens, and ShowDialog below blocks
                ' here until converterFrm is closed.
                Me.Hide()
                converterFrm.Activate()
                ' The Buy now button is hidden once the key has been accepted.
                converterFrm.btnBuynow.Hide()
                dlgMsgBox.DlgMsgBox_show(My.Resources.YoursystemisnowsuccessfullyactivatedwithCalnoLio, My.Resources.Success, _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
                converterFrm.ShowDialog()
            Else
                dlgMsgBox.DlgMsgBox_show(My.Resources.ActivationwasunsuccessfulEntervalidActivationKey, My.Resources.strError, MessageBoxButtons.OK, _
                    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
        End If
    End Sub
End Class
