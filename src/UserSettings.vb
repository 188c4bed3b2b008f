''' <summary>
''' Lets the user view and change application preferences on two tabs: a general tab of checkboxes
''' and combo boxes, and an audio/video tab that hosts an embedded AVSettings form. On load, the
''' form is styled from My.Settings.Theme, its controls are filled from My.Settings, and the Apply
''' button is disabled. Any later edit to a watched control runs settingChanged, which enables Apply
''' and repaints it for the active theme. Apply_Click writes every control back to My.Settings,
''' records a theme or language change through themeChanged and My.Settings.Language, then saves and
''' reloads. The button's enabled and disabled colours come from the same four-way theme test in
''' three methods, so one theme's button look is spread across all three.
''' </summary>
Public Class UserSettings

    Private Sub Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click

        ' Disabling first and then painting the disabled look per theme means a second click is
        ' impossible until settingChanged sees another edit.
        btnApply.Enabled = False

        ' Only the four named themes are matched here; a theme matching none of them leaves the
        ' button's colours untouched, whereas SetTheme's Else branch still styles the rest of the
        ' form.
        If My.Settings.Theme = My.Resources.BlueWheels Then
            btnApply.OuterBorderColor = Color.DarkSlateGray
            btnApply.ForeColor = Color.Silver
        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            btnApply.BackgroundImage = Nothing
            btnApply.OuterBorderColor = Color.DimGray
            btnApply.ForeColor = Color.DimGray
            btnApply.BackColor = Color.Silver
        ElseIf My.Settings.Theme = My.Resources.LightGreen Then
            btnApply.OuterBorderColor = Color.DimGray
            btnApply.ForeColor = Color.DimGray
            btnApply.BackColor = Color.Silver
        ElseIf My.Settings.Theme = My.Resources.LightBlue Then
            btnApply.BackgroundImage = Nothing
            btnApply.InnerBorderColor = Color.Transparent
            btnApply.OuterBorderColor = Color.DimGray
            btnApply.ForeColor = Color.DimGray
            btnApply.BackColor = Color.Silver
        End If

        ' Checkbox states and combo indexes are written back to the same settings that
        ' UserSettings_Load reads, so each control and its setting must stay paired in both
        ' places.
        My.Settings.OpenBrowser = checkboxOpenbrowser.CheckState
        My.Settings.OpenConvertedFile = checkboxOpenfileconversion.CheckState
        My.Settings.OpenConvertedFolder = checkboxOpenfolderafterconversion.CheckState
        My.Settings.askAVConversionSettings = checkboxAskAVSettings.CheckState
        My.Settings.askPdfConversion = CheckBoxpdf.CheckState
        ' SelectedIndex is -1 when nothing is selected, and that -1 is what gets stored.
        My.Settings.afterConversion = comboboxAfterConversion.SelectedIndex
        My.Settings.RecurseSubDirectories = checkboxRecurseSubDirectories.CheckState
        ' The stored value is a position in the four priority names added by
        ' setMultilingualThreads, so 0 means the first name and 3 the last.
        My.Settings.Threads = comboboxThreads.SelectedIndex

        ' Both comparisons run before themeChanged and My.Settings.Language are overwritten below;
        ' doing the assignments first would make both tests report no change. VB's Or evaluates
        ' both calls, not just the first.
        If (comboboxThemesChange() Or comboboxLanguageChangedThenChange()) Then
            ' Only themeChanged is updated; My.Settings.Theme is not written here, so SetTheme and
            ' the Apply button's colours keep using the current theme for the rest of this
            ' session.
            themeChanged = comboboxSkins.SelectedItem
            My.Settings.Language = comboboxLanguage.SelectedItem
            dlgMsgBox.DlgMsgBox_show(My.Resources.applysettingsonlynexttime & " " & Application.ProductName, My.Resources.strInfo, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If

        ' Reload rereads the values just persisted, so later reads of My.Settings see the saved
        ' state.
        My.Settings.Save()
        My.Settings.Reload()
    End Sub
    ''' <summary>
    ''' Fill order matters: the thread names must exist before an index is selected, and Apply is
    ''' disabled only after every control is filled, because each assignment below fires
    ''' settingChanged and would enable it.
    ''' </summary>
    Private Sub UserSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetTheme()
        ' Must run before comboboxThreads.SelectedIndex is set below; with an empty list, any
        ' index other than -1 throws ArgumentOutOfRangeException.
        setMultilingualThreads()
        groupboxAVpreference.GroupTitle = TabPageEXAudioVideo.Text
        groupBoxPreference.GroupTitle = My.Resources.Preferences
        groupboxAfterConversion.GroupTitle = My.Resources.AfterConversion
        groupboxFileConversionSettings.GroupTitle = My.Resources.strFileconversion
        groupboxFolderConversionSettings.GroupTitle = My.Resources.strFolderconversion
        ' Reads the label from AVSettings' default form instance, not from the instance created
        ' and embedded further down.
        lblSystemUsage.Text = AVSettings.lblSystemUsage.Text
        ' If the saved language is not one of the items, the selection stays empty and the check
        ' below treats that as equal to an empty string.
        comboboxLanguage.SelectedItem = My.Settings.Language

        ' Falls back to the first language entry. For example, a saved language missing from the
        ' list gives Nothing, which VB compares equal to "", so index 0 is selected.
        If comboboxLanguage.SelectedItem = "" Then
            comboboxLanguage.SelectedIndex = 0
        End If

        ' themeChanged seeds the skin combo, and comboboxThemesChange later compares against this
        ' same value to detect a new choice.
        comboboxSkins.SelectedItem = themeChanged
        checkboxRecurseSubDirectories.Checked = My.Settings.RecurseSubDirectories
        checkboxOpenbrowser.Checked = My.Settings.OpenBrowser
        checkboxOpenfileconversion.Checked = My.Settings.OpenConvertedFile
        checkboxOpenfolderafterconversion.Checked = My.Settings.OpenConvertedFolder
        checkboxAskAVSettings.Checked = My.Settings.askAVConversionSettings

        CheckBoxpdf.Checked = My.Settings.askPdfConversion
        ' A stored index outside 0 to 3, other than -1, throws here because the list holds exactly
        ' four names.
        comboboxThreads.SelectedIndex = My.Settings.Threads
        comboboxAfterConversion.SelectedIndex = My.Settings.afterConversion

        ' A Form can be placed inside another control only when TopLevel is False; border removal
        ' and Fill docking make it look like part of the tab page.
        Dim AVSettingsForm As New AVSettings()
        AVSettingsForm.TopLevel = False
        AVSettingsForm.Visible = True
        AVSettingsForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        AVSettingsForm.Dock = DockStyle.Fill
        ' The embedded form's own OK and Cancel are hidden, so this form's Apply button is the
        ' visible commit control.
        AVSettingsForm.btnOK.Hide()
        AVSettingsForm.btnCancel.Hide()
        ' Clearing first keeps a single embedded AVSettings instance on the tab.
        TabPageEXAudioVideo.Controls.Clear()
        TabPageEXAudioVideo.Controls.Add(AVSettingsForm)
        AVSettingsForm.AVSettings_LoadWithSelection()

        ' Undoes the enabling done by settingChanged while the controls were filled above, so a
        ' freshly opened form shows nothing to apply.
        btnApply.Enabled = False

        ' Paints the same per-theme disabled look as Apply_Click.
        If My.Settings.Theme = My.Resources.BlueWheels Then
            If btnApply.Enabled.Equals(False) Then
                btnApply.OuterBorderColor = Color.DarkSlateGray
                btnApply.ForeColor = Color.Silver
            End If
        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            If btnApply.Enabled.Equals(False) Then
                btnApply.BackgroundImage = Nothing
                btnApply.OuterBorderColor = Color.DimGray
                btnApply.ForeColor = Color.DimGray
                btnApply.BackColor = Color.Silver
            End If
        ElseIf My.Settings.Theme = My.Resources.LightGreen Then
            If btnApply.Enabled.Equals(False) Then
                btnApply.OuterBorderColor = Color.DimGray
                btnApply.ForeColor = Color.DimGray
                btnApply.BackColor = Color.Silver
            End If
        ElseIf My.Settings.Theme = My.Resources.LightBlue Then
            If btnApply.Enabled.Equals(False) Then
                btnApply.BackgroundImage = Nothing
                btnApply.InnerBorderColor = Color.Transparent
                btnApply.OuterBorderColor = Color.DimGray
                btnApply.ForeColor = Color.DimGray
                btnApply.BackColor = Color.Silver
            End If
        End If

    End Sub

    ''' <summary>
    ''' Four localized priority names are rebuilt in a fixed order, and their positions are what
    ''' My.Settings.Threads stores. Clearing first prevents duplicates if this runs more than once.
    ''' </summary>
    Private Sub setMultilingualThreads()
        Dim Items() As String = New String() {My.Resources.BelowNormal, My.Resources.Normal, My.Resources.AboveNormal, My.Resources.High}
        comboboxThreads.Items.Clear()
        comboboxThreads.Items.AddRange(Items)
    End Sub

    ''' <summary>
    ''' Styles the form, both tab pages, the five group boxes and the Apply button from
    ''' My.Settings.Theme; only the first matching branch runs.
    ''' </summary>
    Private Sub SetTheme()
        If My.Settings.Theme = My.Resources.BlueWheels Then
            Me.BackgroundImage = My.Resources.bluewheels_usersettings
            TabPageEXGeneral.BackgroundImage = My.Resources.bluewheels_usersettings
            TabPageEXAudioVideo.BackgroundImage = My.Resources.bluewheels_usersettings
            groupBoxPreference.ForeColor = Color.White
            groupboxFileConversionSettings.ForeColor = Color.White
            groupboxFolderConversionSettings.ForeColor = Color.White
            groupboxAfterConversion.ForeColor = Color.White
            groupboxAVpreference.ForeColor = Color.White

            checkboxOpenbrowser.ForeColor = Color.White
            checkboxAskAVSettings.ForeColor = Color.White
            CheckBoxpdf.ForeColor = Color.White
            checkboxOpenfileconversion.ForeColor = Color.White
            checkboxOpenfolderafterconversion.ForeColor = Color.White
            checkboxAskAVSettings.ForeColor = Color.White
            checkboxRecurseSubDirectories.ForeColor = Color.White
            lblSystemUsage.ForeColor = Color.White

            btnApply.BackColor = Color.Black
            btnApply.OuterBorderColor = Color.White
            btnApply.ForeColor = Color.White

            groupBoxPreference.CustomGroupBoxColor = Color.Black
            groupboxFileConversionSettings.CustomGroupBoxColor = Color.Black
            groupboxFolderConversionSettings.CustomGroupBoxColor = Color.Black
            groupboxAfterConversion.CustomGroupBoxColor = Color.Black
            groupboxAVpreference.CustomGroupBoxColor = Color.Black

            groupBoxPreference.BorderColor = Color.White
            groupboxFileConversionSettings.BorderColor = Color.White
            groupboxFolderConversionSettings.BorderColor = Color.White
            groupboxAfterConversion.BorderColor = Color.White
            groupboxAVpreference.BorderColor = Color.White

            ' Labels directly inside groupBoxPreference get the theme colour; labels nested deeper
            ' are not reached by this loop.
            For Each ctl As Control In groupBoxPreference.Controls
                If TypeOf ctl Is Label Then ctl.ForeColor = Color.White
            Next
        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            Me.BackColor = Color.LavenderBlush
            TabPageEXGeneral.BackgroundImage = My.Resources.pinkflowers_usersetttings
            TabPageEXAudioVideo.BackgroundImage = My.Resources.pinkflowers_usersetttings
            groupBoxPreference.ForeColor = Color.White
            groupboxFileConversionSettings.ForeColor = Color.White
            groupboxFolderConversionSettings.ForeColor = Color.White
            groupboxAfterConversion.ForeColor = Color.White
            groupboxAVpreference.ForeColor = Color.White

            groupBoxPreference.CustomGroupBoxColor = Color.DarkRed
            groupboxFileConversionSettings.CustomGroupBoxColor = Color.DarkRed
            groupboxFolderConversionSettings.CustomGroupBoxColor = Color.DarkRed
            groupboxAfterConversion.CustomGroupBoxColor = Color.DarkRed
            groupboxAVpreference.CustomGroupBoxColor = Color.DarkRed

            checkboxOpenbrowser.ForeColor = Color.Crimson
            checkboxAskAVSettings.ForeColor = Color.Crimson
            checkboxOpenfileconversion.ForeColor = Color.Crimson
            checkboxOpenfolderafterconversion.ForeColor = Color.Crimson
            checkboxRecurseSubDirectories.ForeColor = Color.Crimson
            checkboxAskAVSettings.ForeColor = Color.Crimson
            CheckBoxpdf.ForeColor = Color.Crimson
            lblSystemUsage.ForeColor = Color.Crimson

            btnApply.BackColor = Color.DarkRed
            btnApply.OuterBorderColor = Color.DarkSlateGray
            btnApply.ForeColor = Color.White

            groupBoxPreference.BorderColor = Color.Gray
            groupboxFileConversionSettings.BorderColor = Color.Gray
            groupboxFolderConversionSettings.BorderColor = Color.Gray
            groupboxAfterConversion.BorderColor = Color.Gray
            groupboxAVpreference.BorderColor = Color.Gray

            For Each ctl As Control In groupBoxPreference.Controls
                If TypeOf ctl Is Label Then ctl.ForeColor = Color.Crimson
            Next
        ElseIf My.Settings.Theme = My.Resources.LightGreen Then
            TabPageEXGeneral.BackColor = Color.Honeydew
            Me.BackColor = Color.Honeydew
            TabPageEXGeneral.BackgroundImage = My.Resources.lightgreen_forms
            TabPageEXAudioVideo.BackgroundImage = My.Resources.lightgreen_forms

            btnApply.BackColor = Color.MediumAquamarine
            btnApply.OuterBorderColor = Color.DarkGreen

            groupBoxPreference.CustomGroupBoxColor = Color.DarkSlateGray
            groupboxFileConversionSettings.CustomGroupBoxColor = Color.DarkSlateGray
            groupboxFolderConversionSettings.CustomGroupBoxColor = Color.DarkSlateGray
            groupboxAfterConversion.CustomGroupBoxColor = Color.DarkSlateGray
            groupboxAVpreference.CustomGroupBoxColor = Color.DarkSlateGray
        Else
            TabPageEXGeneral.BackColor = Color.AliceBlue
            btnApply.BackColor = Color.White
            btnApply.OuterBorderColor = Color.Navy
            btnApply.BackgroundImage = My.Resources.lightblue_button_tab

            TabPageEXGeneral.BackgroundImage = My.Resources.light_blue_test4
            TabPageEXAudioVideo.BackgroundImage = My.Resources.light_blue_test4
            groupBoxPreference.CustomGroupBoxColor = Color.DarkSlateGray
            groupboxFileConversionSettings.CustomGroupBoxColor = Color.DarkSlateGray
            groupboxFolderConversionSettings.CustomGroupBoxColor = Color.DarkSlateGray
            groupboxAfterConversion.CustomGroupBoxColor = Color.DarkSlateGray
            groupboxAVpreference.CustomGroupBoxColor = Color.DarkSlateGray
            groupboxAVpreference.ForeColor = Color.White
            groupboxFileConversionSettings.ForeColor = Color.White
            groupboxFolderConversionSettings.ForeColor = Color.White
            groupboxAfterConversion.ForeColor = Color.White
            groupBoxPreference.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Reports whether the chosen language differs from the saved one. Precedence makes Not apply
    ''' to the whole comparison, so True means they differ; an empty selection matches an empty
    ''' saved value.
    ''' </summary>
    Function comboboxLanguageChangedThenChange()

        If Not My.Settings.Language = comboboxLanguage.SelectedItem Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Reports whether the chosen skin differs from themeChanged, the value UserSettings_Load
    ''' placed in the combo.
    ''' </summary>
    Function comboboxThemesChange()

        If Not themeChanged = comboboxSkins.SelectedItem Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' One handler for all ten watched controls; it also fires during UserSettings_Load as values
    ''' are assigned, which is why that method disables Apply afterwards.
    ''' </summary>
    Private Sub settingChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboboxThreads.SelectedIndexChanged, comboboxSkins.SelectedIndexChanged, comboboxLanguage.SelectedIndexChanged, comboboxAfterConversion.SelectedIndexChanged, checkboxRecurseSubDirectories.CheckedChanged, checkboxOpenfolderafterconversion.CheckedChanged, checkboxOpenfileconversion.CheckedChanged, checkboxOpenbrowser.CheckedChanged, checkboxAskAVSettings.CheckedChanged, CheckBoxpdf.CheckedChanged
        btnApply.Enabled = True

        ' Each branch paints the enabled counterpart of the disabled look set in Apply_Click and
        ' UserSettings_Load for the same theme.
        If My.Settings.Theme = My.Resources.BlueWheels Then
            If btnApply.Enabled.Equals(True) Then
                btnApply.OuterBorderColor = Color.White
                btnApply.ForeColor = Color.White
            End If
        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            If btnApply.Enabled.Equals(True) Then
                btnApply.BackgroundImage = My.Resources.pinkflowers_button_tab
                btnApply.OuterBorderColor = Color.DarkSlateGray
                btnApply.ForeColor = Color.White
                btnApply.BackColor = Color.DarkRed
            End If
        ElseIf My.Settings.Theme = My.Resources.LightGreen Then
            If btnApply.Enabled.Equals(True) Then
                btnApply.OuterBorderColor = Color.DarkGreen
                btnApply.ForeColor = Color.Black
                btnApply.BackColor = Color.MediumAquamarine
            End If
        ElseIf My.Settings.Theme = My.Resources.LightBlue Then
            If btnApply.Enabled.Equals(True) Then
                btnApply.BackColor = Color.White
                btnApply.ForeColor = Color.Black
                btnApply.InnerBorderColor = Color.DarkGray
                btnApply.OuterBorderColor = Color.Black
                btnApply.BackgroundImage = My.Resources.lightblue_button_tab
            End If
        End If

    End Sub

End Class
