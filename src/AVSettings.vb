''' <summary>
''' The ffmpeg options of one audio/video format, kept as "options,extension" in the format's
''' setting. As a dialog (AVsettings_Preload, ShowDialog) it shows the clicked format and gives the
''' choice in avconversionParameters; embedded in the settings page (AVSettings_LoadWithSelection)
''' it lists every format and saves a change to the selected format's setting at once.
''' </summary>
Public Class AVSettings

    ''' <summary>
    ''' Only Cancel sets this; the caller resets it.
    ''' </summary>
    Public cancelConversion As Boolean
    ''' <summary>
    ''' The "options,extension" of the format shown, e.g. "-ab 128k -ar 44100,mp3". Holds the stored
    ''' value until OK replaces it with the choice.
    ''' </summary>
    Public avconversionParameters As String = ""
    Dim formatSetting As String = ""
    Dim extension As String = ""
    ''' <summary>
    ''' True while the controls are filled, so their change events save nothing.
    ''' </summary>
    Dim loading As Boolean = False
    Dim formats() As String = {"AVI", "MP3", "MPG", "FLV", "WMA", "WMV", "MP4", "3GP", "OGG", "QuickTime", "DV", "Android", "DVD", "Blackberry", "iPod", "VCD", "LG", "Palm", "PSP", "PS3", "Zen", "Rockbox", "Bravia", "Mobile", "Nokia", "AAC", "MP2", "WAV", "FLAC", "VOB", "RM", "MKV", "iPad", "iPhone", "SWF"}

    Private Sub SetTheme()
        If My.Settings.Theme = My.Resources.BlueWheels Then
            Me.BackColor = Color.Black
            groupboxAVSettings.CustomGroupBoxColor = Color.Black
            groupboxAVSettings.BorderColor = Color.White
            For Each ctrl As Control In groupboxAVSettings.Controls
                If TypeOf ctrl Is Label Then
                    ctrl.ForeColor = Color.White
                End If
            Next
        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            Me.BackColor = Color.LavenderBlush
            groupboxAVSettings.CustomGroupBoxColor = Color.DarkRed
        ElseIf My.Settings.Theme = My.Resources.LightGreen Then
            Me.BackColor = Color.Honeydew
        End If
    End Sub

    Private Sub AVSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetTheme()
        btnOK.Text = My.Resources.Ok
        btnCancel.Text = My.Resources.Cancel
    End Sub

    ''' <summary>
    ''' Shows the stored options of the clicked button's format, with the list locked on it.
    ''' </summary>
    Public Sub AVsettings_Preload(ByVal clickedbutton As Button, ByVal caller As Form, ByVal sourceFile As String)
        selectFormat(clickedbutton.Text)
        listboxFormats.Enabled = False
    End Sub

    Public Sub AVSettings_LoadWithSelection()
        selectFormat(formats(0))
    End Sub

    ''' <summary>
    ''' Without the dialog the stored "options,extension" is used as it is.
    ''' </summary>
    Public Function getAVConversionParameters(ByVal storedParameters As String) As String
        Return storedParameters
    End Function

    ''' <summary>
    ''' The setting of a format or button text: "3gp", "ipod" and "mov" have other names; any other
    ''' text is the setting's name in any case, e.g. "MP3" gives "Mp3".
    ''' </summary>
    Private Function settingName(ByVal format As String) As String
        Select Case format.ToLower
            Case "3gp"
                Return "threegp"
            Case "ipod"
                Return "ipoditunes"
            Case "mov"
                Return "QuickTime"
        End Select
        For Each setting As System.Configuration.SettingsProperty In My.Settings.Properties
            If setting.Name.ToLower = format.ToLower Then
                Return setting.Name
            End If
        Next
        Return format
    End Function

    ''' <summary>
    ''' Selects the format in the list and shows its stored options, with the sample rate at
    ''' "Default".
    ''' </summary>
    Private Sub selectFormat(ByVal format As String)
        loading = True
        If listboxFormats.Items.Count = 0 Then
            listboxFormats.Items.AddRange(formats)
        End If
        formatSetting = settingName(format)
        listboxFormats.SelectedIndex = Array.FindIndex(formats, Function(f) settingName(f) = formatSetting)
        avconversionParameters = My.Settings(formatSetting)
        Dim paramParts As String() = avconversionParameters.splitSeperatedByString(",")
        textboxOptions.Text = paramParts(0)
        extension = paramParts(1)
        comboboxSampleRate.Items.Clear()
        If formatSetting = "swf" Then
            comboboxSampleRate.Items.AddRange(swfSampleRates)
        Else
            comboboxSampleRate.Items.AddRange(SampleRates)
        End If
        comboboxSampleRate.SelectedIndex = 0
        loading = False
    End Sub

    ''' <summary>
    ''' The options as shown, with "-ar rate" set or added unless the rate is "Default", then ","
    ''' and the extension.
    ''' </summary>
    Private Function chosenParameters() As String
        Dim parameters As String = textboxOptions.Text & "," & extension
        If comboboxSampleRate.SelectedIndex > 0 Then
            parameters = replaceSubStringBetweenOrConcat(parameters, comboboxSampleRate.Text, "-ar ", " ")
        End If
        Return parameters
    End Function

    Private Sub listboxFormats_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listboxFormats.SelectedIndexChanged
        If Not loading Then
            selectFormat(listboxFormats.Text)
        End If
    End Sub

    ''' <summary>
    ''' Embedded in the settings page, every change is saved to the format's setting, which later
    ''' conversions read.
    ''' </summary>
    Private Sub optionsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textboxOptions.TextChanged, comboboxSampleRate.SelectedIndexChanged
        If loading Or Me.TopLevel Then
            Return
        End If
        My.Settings(formatSetting) = chosenParameters()
        My.Settings.Save()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        avconversionParameters = chosenParameters()
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        cancelConversion = True
        Close()
    End Sub
End Class
