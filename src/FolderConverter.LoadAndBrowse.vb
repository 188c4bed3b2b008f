' Holds the folder-conversion page's startup, theming, folder browsing and input checks. On first
' load it applies the saved theme, disables the destination browse button, clears the saved temp
' folder and, when selectedFolder names an existing directory, fills the page from it. Choosing a
' source folder goes through updateFolderDetails, which resets both folder boxes, enables the
' destination button and fills the from-type combo box with the supported extensions found by
' GetFilesRecursive. validateUserEntry checks the source folder, from type and destination before
' a conversion, and the theme branches here all key on My.Settings.Theme compared against resource
' strings.
Partial Public Class FolderConverter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks in a fixed order and stops at the first failure with a warning, so the user sees one
    ''' problem per attempt; True comes back only when the source text names an existing folder, a
    ''' from type is chosen and the destination folder exists.
    ''' </summary>
    Private Function validateUserEntry()
        If textboxSourceFolder.Text = "" Then
            dlgMsgBox.DlgMsgBox_show(My.Resources.SelectaFolderfirsttoconvert, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Return False
        End If

        ' The empty check above gives its own early exit; this one also rejects typed or stale
        ' paths that are no longer on disk.
        If IO.Directory.Exists(textboxSourceFolder.Text) = False Then
            dlgMsgBox.DlgMsgBox_show(My.Resources.SelectaFolderfirsttoconvert, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Return False
        End If

        If comboboxFromFileType.Text = "" Then
            dlgMsgBox.DlgMsgBox_show(My.Resources.SelectaFromFiletypetoconvert, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Return False
        End If

        ' An empty destination box also fails here, because Directory.Exists returns False for an
        ' empty path.
        If IO.Directory.Exists(textboxDestinationFolder.Text) = False Then
            dlgMsgBox.DlgMsgBox_show(My.Resources.Selectvalidtofolder, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Resets the destination to the source folder, so the next attempt passes this check
            ' as long as the source still exists.
            textboxDestinationFolder.Text = textboxSourceFolder.Text
            Return False
        End If

        Return True
    End Function


    Private Sub Folderconversion_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Mono raises Load again each time the converter puts the page back into its panel; as on
        ' Windows it runs once, so the chosen folders and type survive a page switch.
        Static loaded As Boolean
        If loaded Then Exit Sub
        loaded = True
        ' The theme runs first because some branches colour btnToFldrBrowse as enabled; the
        ' disabled styling below must come after it to win.
        SetTheme()

        GroupBoxFolder.GroupTitle = My.Resources.strFolderconversion
        Try

            ' The destination button stays disabled until a source folder is chosen;
            ' updateFolderDetails enables it and gives it the theme's enabled look.
            btnToFldrBrowse.Enabled = False
            If My.Settings.Theme = My.Resources.BlueWheels Then
                If btnToFldrBrowse.Enabled.Equals(False) Then
                    btnToFldrBrowse.OuterBorderColor = Color.DarkSlateGray
                    btnToFldrBrowse.ForeColor = Color.Gainsboro
                End If
            ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
                If btnToFldrBrowse.Enabled.Equals(False) Then
                    btnToFldrBrowse.BackgroundImage = Nothing
                    btnToFldrBrowse.OuterBorderColor = Color.DimGray
                    btnToFldrBrowse.ForeColor = Color.DimGray
                    btnToFldrBrowse.BackColor = Color.Silver
                End If
            ElseIf My.Settings.Theme = My.Resources.LightGreen Then
                If btnToFldrBrowse.Enabled.Equals(False) Then
                    btnToFldrBrowse.BackgroundImage = Nothing
                    btnToFldrBrowse.OuterBorderColor = Color.DimGray
                    btnToFldrBrowse.ForeColor = Color.DimGray
                    btnToFldrBrowse.BackColor = Color.Silver
                End If
            ElseIf My.Settings.Theme = My.Resources.LightBlue Then
                If btnToFldrBrowse.Enabled.Equals(False) Then
                    btnToFldrBrowse.BackgroundImage = Nothing
                    btnToFldrBrowse.OuterBorderColor = Color.Transparent
                    btnToFldrBrowse.OuterBorderColor = Color.DimGray
                    btnToFldrBrowse.ForeColor = Color.DimGray
                    btnToFldrBrowse.BackColor = Color.Silver
                End If
            End If

            'Clear temp folder setting value
            My.Settings.tempfolder = ""
            ' Save writes the cleared temp folder to the user settings right away, not only when
            ' the application exits.
            My.Settings.Save()

            ' In VB a String compared with Nothing treats Nothing as an empty string, so both an
            ' unset and an empty selectedFolder skip this block.
            If selectedFolder <> Nothing Then
                If IO.Directory.Exists(selectedFolder) Then
                    updateFolderDetails(selectedFolder)
                Else
                    dlgMsgBox.DlgMsgBox_show(My.Resources.Selectavalidconversion, My.Resources.Warning, MessageBoxButtons.OK,
                    MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                End If
            End If

        Catch ex As Exception
            ' Any failure during load is shown with its full exception text and logged, and the
            ' form still opens.
            dlgMsgBox.DlgMsgBox_show(ex.ToString)

            Errortrackingsystem.inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try
    End Sub


    ''' <summary>
    ''' Picks one of four looks from My.Settings.Theme; each branch sets the form and flow-panel
    ''' images, the group box colours, and the labels and glass buttons that sit directly inside any
    ''' Grouper on the form.
    ''' </summary>
    Private Sub SetTheme()
        If My.Settings.Theme = My.Resources.BlueWheels Then
            Me.BackgroundImage = My.Resources.bluewheels_folderconverter_new
            flowpanelFldrConversions.BackgroundImage = My.Resources.bluewheels_flowpanels
            GroupBoxFolder.BackColor = Color.Transparent
            GroupBoxFolder.CustomGroupBoxColor = Color.Black
            GroupBoxFolder.BorderColor = Color.White
            ' The loop variable is typed GlassButton, so every control in the flow panel must be a
            ' GlassButton or the implicit cast throws.
            For Each FlowPanelCtrl As GlassButton In flowpanelFldrConversions.Controls
                FlowPanelCtrl.InnerBorderColor = Color.Transparent
                FlowPanelCtrl.OuterBorderColor = Color.Black
                FlowPanelCtrl.BackColor = Color.Transparent
            Next
            ' Only top-level controls and the direct children of Grouper controls are reached;
            ' controls nested deeper keep their own colours.
            For Each c As Control In Me.Controls
                If TypeOf (c) Is CodeVendor.Controls.Grouper Then

                    For Each grpCtl In c.Controls
                        If TypeOf (grpCtl) Is Label Then
                            CType(grpCtl, Label).ForeColor = Color.WhiteSmoke
                        End If

                    Next
                    For Each grpCtl In c.Controls
                        If TypeOf (grpCtl) Is GlassButton Then
                            CType(grpCtl, GlassButton).BackColor = Color.Black
                            CType(grpCtl, GlassButton).OuterBorderColor = Color.White
                            CType(grpCtl, GlassButton).ForeColor = Color.White

                        End If

                    Next
                End If
                c.ForeColor = Color.WhiteSmoke
            Next
            ' This replaces the flow-panel image set at the start of this branch, so this is the
            ' image that shows.
            flowpanelFldrConversions.BackgroundImage = My.Resources.blue_wheels_flowpanelFldrConversions

        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            Me.BackgroundImage = My.Resources.pinkflowers_folderconversion

            GroupBoxFolder.BackColor = Color.Transparent
            GroupBoxFolder.CustomGroupBoxColor = Color.DarkRed
            GroupBoxFolder.BorderColor = Color.Gray

            lblToFolder.BackColor = Color.LavenderBlush
            For Each c As Control In Me.Controls
                If TypeOf (c) Is CodeVendor.Controls.Grouper Then

                    For Each grpCtl In c.Controls
                        If TypeOf (grpCtl) Is Label Then
                            CType(grpCtl, Label).ForeColor = Color.Crimson
                        End If

                    Next
                    For Each grpCtl In c.Controls
                        If TypeOf (grpCtl) Is GlassButton Then
                            CType(grpCtl, GlassButton).ForeColor = Color.Crimson
                            CType(grpCtl, GlassButton).BackgroundImage = My.Resources.pinkflowers_button_tab
                            CType(grpCtl, GlassButton).BackColor = Color.DarkRed
                            CType(grpCtl, GlassButton).OuterBorderColor = Color.DarkSlateGray
                            CType(grpCtl, GlassButton).ForeColor = Color.White

                        End If

                    Next
                End If
                c.ForeColor = Color.Crimson
            Next
            For Each btn As GlassButton In flowpanelFldrConversions.Controls
                btn.BackgroundImage = My.Resources.conversion_button_wheels_flowers
                btn.InnerBorderColor = Color.Transparent
                btn.OuterBorderColor = Color.Black
                btn.BackColor = Color.Transparent

            Next
            ' Runs after the loop, so the group box ends up White even if the loop gave it Crimson
            ' as a top-level control.
            CType(GroupBoxFolder, Control).ForeColor = Color.White

        ElseIf My.Settings.Theme = My.Resources.LightGreen Then

            btnFrmfldBrowse.BackColor = Color.MediumAquamarine
            btnFrmfldBrowse.OuterBorderColor = Color.DarkGreen

            btnToFldrBrowse.BackColor = Color.MediumAquamarine
            btnToFldrBrowse.OuterBorderColor = Color.DarkGreen

            For Each c As Control In Me.Controls
                If TypeOf (c) Is CodeVendor.Controls.Grouper Then

                    For Each grpCtl In c.Controls
                        If TypeOf (grpCtl) Is Label Then
                            CType(grpCtl, Label).ForeColor = Color.DarkBlue
                        End If

                    Next
                    For Each grpCtl In c.Controls
                        If TypeOf (grpCtl) Is GlassButton Then
                            CType(grpCtl, GlassButton).BackColor = Color.MediumAquamarine
                            CType(grpCtl, GlassButton).OuterBorderColor = Color.DarkGreen
                        End If

                    Next
                End If
                c.ForeColor = Color.White
            Next
            For Each cFlowBtn As GlassButton In flowpanelFldrConversions.Controls
                cFlowBtn.BackColor = Color.LightCyan
            Next

            GroupBoxFolder.CustomGroupBoxColor = Color.DarkSlateGray
            flowpanelFldrConversions.BackgroundImage = My.Resources.lightgreen_flowpanels
            Me.BackgroundImage = My.Resources.lightgreen_forms
        Else
            ' The Else branch serves LightBlue and also any theme value that matches none of the
            ' three named ones. Unlike the other branches, it leaves the ForeColor of top-level
            ' controls unchanged.
            Me.BackgroundImage = My.Resources.light_blue_test4

            GroupBoxFolder.CustomGroupBoxColor = Color.DarkSlateGray
            GroupBoxFolder.BorderColor = Color.Gray
            CType(GroupBoxFolder, Control).ForeColor = Color.White


            For Each c As Control In Me.Controls
                If TypeOf (c) Is CodeVendor.Controls.Grouper Then
                    For Each grpCtl In c.Controls
                        If TypeOf (grpCtl) Is Label Then

                            CType(grpCtl, Label).ForeColor = Color.DarkBlue

                        End If
                    Next
                    For Each objCtrl In c.Controls

                        If TypeOf (objCtrl) Is GlassButton Then
                            CType(objCtrl, GlassButton).BackColor = Color.White
                            CType(objCtrl, GlassButton).OuterBorderColor = Color.Navy
                            CType(objCtrl, GlassButton).ForeColor = Color.Black
                            CType(objCtrl, GlassButton).BackgroundImage = My.Resources.lightblue_button_tab
                        End If
                    Next
                End If
            Next
            For Each btn As GlassButton In flowpanelFldrConversions.Controls
                btn.BackColor = Color.SkyBlue
            Next
            flowpanelFldrConversions.BackgroundImage = My.Resources.lightblue_flowpanels
        End If
    End Sub

    Private Sub btnFrmfldBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFrmfldBrowse.Click
        Using dlgFolder As New FolderBrowserDialog()
            dlgFolder.Description = lblBrowsethefoldertoconvertallfilesofatype.Text
            Dim restoreFolder As String = My.Settings.lastOpenFolder
            ' If the remembered folder is unset or no longer exists, the dialog opens at its
            ' default location.
            If (restoreFolder <> Nothing) And IO.Directory.Exists(restoreFolder) Then
                dlgFolder.SelectedPath = restoreFolder
            End If

            ' On Cancel nothing changes: the page keeps its current folders and lastOpenFolder
            ' keeps its old value.
            If dlgFolder.ShowDialog() = Windows.Forms.DialogResult.OK Then
                updateFolderDetails(dlgFolder.SelectedPath)
                My.Settings.lastOpenFolder = dlgFolder.SelectedPath
                My.Settings.Save()
            End If
        End Using

    End Sub
    Private Sub updateFolderDetails(ByVal fromFolder As String)
        Try
            ' Clearing first stops extensions from the previous folder staying in the list after a
            ' new folder is chosen.
            comboboxFromFileType.Items.Clear()

            textboxSourceFolder.Text = fromFolder
            ' The destination defaults to the source folder; the user can change it with the
            ' now-enabled destination browse button.
            textboxDestinationFolder.Text = fromFolder

            btnToFldrBrowse.Enabled = True
            If My.Settings.Theme = My.Resources.BlueWheels Then
                If btnToFldrBrowse.Enabled.Equals(True) Then
                    btnToFldrBrowse.OuterBorderColor = Color.White
                End If
            ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
                If btnToFldrBrowse.Enabled.Equals(True) Then
                    btnToFldrBrowse.BackgroundImage = My.Resources.pinkflowers_button_tab
                    btnToFldrBrowse.OuterBorderColor = Color.DarkSlateGray
                    btnToFldrBrowse.ForeColor = Color.White
                    btnToFldrBrowse.BackColor = Color.DarkRed
                End If
            ElseIf My.Settings.Theme = My.Resources.LightGreen Then
                If btnToFldrBrowse.Enabled.Equals(True) Then
                    btnToFldrBrowse.OuterBorderColor = Color.DarkGreen
                    btnToFldrBrowse.ForeColor = Color.Black
                    btnToFldrBrowse.BackColor = Color.MediumAquamarine
                End If
            ElseIf My.Settings.Theme = My.Resources.LightBlue Then
                If btnToFldrBrowse.Enabled.Equals(True) Then
                    btnToFldrBrowse.OuterBorderColor = Color.Black
                    btnToFldrBrowse.ForeColor = Color.Black
                    btnToFldrBrowse.BackColor = Color.White
                    btnToFldrBrowse.InnerBorderColor = Color.DarkGray
                    btnToFldrBrowse.BackgroundImage = My.Resources.lightblue_button_tab
                End If
            End If

            ' For an empty folder the array has length 0, so iLastIndex is -1, New String(-1) {}
            ' gives an empty array and the loop below does not run.
            Dim allfiles As String() = GetFilesRecursive(fromFolder, "").ToArray
            Dim Index As Integer = 0
            Dim iLastIndex As Object = allfiles.Length - 1
            ' A VB array bound is the upper index, so this gives one slot per file, enough even if
            ' every file had a different extension; unused slots stay Nothing.
            Dim fileTypes() As String = New String(iLastIndex) {}
            For iFile = 0 To iLastIndex
                Dim extension As String = IO.Path.GetExtension(allfiles(iFile))
                ' The duplicate check is case-sensitive while the support check lowercases. For
                ' example, with a.jpg, b.JPG, c.jpg and d.txt, and only ".jpg" supported, the list
                ' becomes ".jpg" then ".JPG"; c is skipped as a repeat and d is skipped as
                ' unsupported.
                If (Array.IndexOf(fileTypes, extension) < 0) Then
                    If (Array.IndexOf(supportedfileTypes, extension.ToLower()) >= 0) Then
                        ' A file with no extension gives an empty string; this keeps it out even
                        ' if the supported list contains an empty entry.
                        If extension <> "" Then
                            fileTypes(Index) = extension
                            comboboxFromFileType.Items.Add(extension)
                            Index += 1
                        End If
                    End If
                End If
            Next

            If comboboxFromFileType.Items.Count <> 0 Then
                ' Choosing the first found type raises the combo box's SelectedIndexChanged event,
                ' so handlers tied to the chosen type run without a user click.
                comboboxFromFileType.SelectedIndex = 0
            Else
                ' With no supported files the conversion buttons are removed, so none from an
                ' earlier folder's type stay on the page.
                flowpanelFldrConversions.Controls.Clear()
            End If

        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString, My.Resources.Warning,
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Errortrackingsystem.inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try

    End Sub

    Private Sub btnToBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToFldrBrowse.Click
        Try
            Using dlgFolder As New FolderBrowserDialog()

                ' The dialog opens with no preset path, and the destination box changes only on
                ' OK; the chosen folder is not written to settings.
                If dlgFolder.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    textboxDestinationFolder.Text = dlgFolder.SelectedPath
                End If
            End Using
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString, My.Resources.Warning,
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Errortrackingsystem.inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try
    End Sub
End Class
