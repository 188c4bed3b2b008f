' Styles the converter form for the saved theme and handles picking the source file and the output
' location. SetTheme compares My.Settings.Theme with theme names held in resources. It then
' recolors the form, the file group box, each Grouper's labels and buttons, and the buttons in the
' conversions flow panel. Choosing a file in the open dialog hands its path to UpdateFileDetails,
' which fills the detail labels, proposes a destination path and enables the output browse button.
' It also restyles that button for the theme and passes the lowercased extension, dot included, to
' updateConversionList. The save dialog can then replace the proposed destination.
Imports System.IO
Imports CodeVendor.Controls

Partial Public Class FileConverter
    Inherits System.Windows.Forms.Form

    'form theme testing
    Private Sub SetTheme()
        ' Each branch matches the setting against a resource string; any value other than
        ' BlueWheels, PinkFlower or LightGreen, including an empty setting, falls through to the
        ' light blue styling in the Else branch.
        If My.Settings.Theme = My.Resources.BlueWheels Then
            Me.BackgroundImage = My.Resources.bluewheels_fileconveter1
            Me.GroupBoxfile.BackColor = Color.Transparent
            Me.GroupBoxfile.CustomGroupBoxColor = Color.Black
            Me.GroupBoxfile.BorderColor = Color.White
            Me.flowpanelFileConversions.BackgroundImage = My.Resources.bluewheels_flowpanels
            ' The loop casts every child of the flow panel to GlassButton, so that panel is
            ' expected to hold only GlassButton controls.
            Dim conversion_button As GlassButton
            For Each conversion_button In flowpanelFileConversions.Controls
                conversion_button.OuterBorderColor = Color.Black
                conversion_button.InnerBorderColor = Color.Transparent
                conversion_button.BackColor = Color.Transparent
            Next
            ' Only the form's direct children are visited; inside a Grouper, labels and
            ' GlassButtons one level down are restyled, and the Grouper itself then takes the
            ' foreground color set at the end of the loop body.
            For Each ctrl As Control In Me.Controls
                'GroupBoxControl
                If TypeOf ctrl Is Grouper Then
                    For Each g In ctrl.Controls
                        If TypeOf g Is Label Then
                            DirectCast(g, Label).ForeColor = Color.WhiteSmoke
                        End If
                    Next
                    For Each g In ctrl.Controls
                        If TypeOf g Is GlassButton Then
                            DirectCast(g, GlassButton).BackColor = Color.Black
                            DirectCast(g, GlassButton).OuterBorderColor = Color.White
                            DirectCast(g, GlassButton).ForeColor = Color.White
                        End If
                    Next
                End If
                ctrl.ForeColor = Color.WhiteSmoke
            Next

            ' This replaces the flow panel image assigned at the start of the branch, so this
            ' image is the one shown under the BlueWheels theme.
            Me.flowpanelFileConversions.BackgroundImage = My.Resources.blue_wheels_flowpanelFldrConversions
        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            Me.BackgroundImage = My.Resources.pinkflowers_fileconversion
            Me.lblFileNameValue.ForeColor = Color.Crimson
            Me.lblFileTypeValue.ForeColor = Color.Crimson
            Me.lblFileLengthValue.ForeColor = Color.Crimson
            Me.lblLastModifiedValue.ForeColor = Color.Crimson

            Me.GroupBoxfile.BackColor = Color.Transparent
            Me.GroupBoxfile.CustomGroupBoxColor = Color.DarkRed
            Me.GroupBoxfile.BorderColor = Color.Gray
            For Each ctrl As Control In Me.Controls
                'GroupBoxControl
                If TypeOf ctrl Is Grouper Then
                    For Each g In ctrl.Controls
                        If TypeOf g Is Label Then
                            DirectCast(g, Label).ForeColor = Color.Crimson
                        End If
                    Next
                    For Each g In ctrl.Controls
                        If TypeOf g Is GlassButton Then
                            DirectCast(g, GlassButton).ForeColor = Color.Crimson
                            DirectCast(g, GlassButton).BackgroundImage = My.Resources.pinkflowers_button_tab
                            DirectCast(g, GlassButton).BackColor = Color.DarkRed
                            DirectCast(g, GlassButton).OuterBorderColor = Color.DarkSlateGray
                            ' This overrides the Crimson set a few lines up, so Grouper buttons
                            ' end with white text under the pink theme.
                            DirectCast(g, GlassButton).ForeColor = Color.White
                        End If
                    Next
                End If
                ctrl.ForeColor = Color.White
            Next
            Dim conversion_button As GlassButton
            For Each conversion_button In flowpanelFileConversions.Controls
                conversion_button.InnerBorderColor = Color.Transparent
                conversion_button.OuterBorderColor = Color.Black
                conversion_button.BackColor = Color.Transparent
            Next

        ElseIf My.Settings.Theme = My.Resources.LightGreen Then
            'button colors n stuff
            For Each ctrl As Control In Me.Controls
                'GroupBoxControl
                If TypeOf ctrl Is Grouper Then
                    For Each g In ctrl.Controls
                        If TypeOf g Is Label Then
                            DirectCast(g, Label).ForeColor = Color.DarkBlue
                        End If

                    Next
                    For Each g In ctrl.Controls
                        If TypeOf g Is GlassButton Then
                            DirectCast(g, GlassButton).BackColor = Color.MediumAquamarine
                            DirectCast(g, GlassButton).OuterBorderColor = Color.DarkGreen

                        End If
                    Next
                End If
                ctrl.ForeColor = Color.White
            Next

            ' The LightGreen branch changes only the back color of the flow panel buttons, leaving
            ' their border colors as they were before.
            Dim conversion_button As GlassButton
            For Each conversion_button In flowpanelFileConversions.Controls
                conversion_button.BackColor = Color.LightCyan
            Next

            Me.GroupBoxfile.CustomGroupBoxColor = Color.DarkSlateGray
            Me.BackgroundImage = My.Resources.lightgreen_forms
            flowpanelFileConversions.BackgroundImage = My.Resources.lightgreen_flowpanels

        Else
            Me.BackgroundImage = My.Resources.light_blue_test4
            'dark slate grayblue
            Me.GroupBoxfile.CustomGroupBoxColor = Color.DarkSlateGray
            Me.GroupBoxfile.BorderColor = Color.Gray
            Me.GroupBoxfile.ForeColor = Color.White
            ' Unlike the other branches, this loop leaves the ForeColor of the top-level controls
            ' unchanged.
            For Each ctrl As Control In Me.Controls
                'GroupBoxControl
                If TypeOf ctrl Is Grouper Then
                    For Each g In ctrl.Controls
                        If TypeOf g Is Label Then
                            DirectCast(g, Label).ForeColor = Color.DarkBlue
                        End If
                    Next
                    For Each g In ctrl.Controls
                        If TypeOf g Is GlassButton Then
                            DirectCast(g, GlassButton).BackColor = Color.White
                            DirectCast(g, GlassButton).OuterBorderColor = Color.Navy
                            DirectCast(g, GlassButton).ForeColor = Color.Black
                            DirectCast(g, GlassButton).BackgroundImage = My.Resources.lightblue_button_tab
                        End If
                    Next
                End If
            Next

            Dim conversion_button As GlassButton
            For Each conversion_button In flowpanelFileConversions.Controls
                conversion_button.BackColor = Color.SkyBlue
            Next
            Me.flowpanelFileConversions.BackgroundImage = My.Resources.lightblue_flowpanels
        End If
    End Sub


    ''' <summary>
    ''' Opens a file picker limited by supportedFileList and titled with the input label's text;
    ''' only an OK result reaches UpdateFileDetails, so cancelling leaves the current selection
    ''' untouched. The Using block disposes the dialog however it closes.
    ''' </summary>
    Private Sub InputButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInputBrowse.Click
        Try
            Using theDialog As New OpenFileDialog()
                theDialog.Filter = supportedFileList
                theDialog.Title = Me.lblConversionInput.Text
                If theDialog.ShowDialog() = DialogResult.OK Then
                    UpdateFileDetails(theDialog.FileName)
                End If
            End Using
        Catch ex As Exception
            ' Errors are shown in full to the user and also passed to inserthandlederror with the
            ' fixed "novalue" arguments.
            dlgMsgBox.DlgMsgBox_show(ex.ToString)
            inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try
    End Sub

    'function to update file details for selected file for SimpleConverter
    Private Sub UpdateFileDetails(ByVal inputSelectedFile As String)
        ' Called with the path chosen in the open dialog; FileInfo.Length needs the file to exist.
        ' For C:\docs\report.pdf the labels get report and pdf, and a name with no extension
        ' leaves the type label empty.
        Try
            'text box of source path
            textboxSourcePath.Text = inputSelectedFile

            'Updating the labels
            'filename
            Me.lblFileNameValue.Text = System.IO.Path.GetFileNameWithoutExtension(inputSelectedFile)
            'filetype
            Me.lblFileTypeValue.Text = System.IO.Path.GetExtension(inputSelectedFile).TrimStart("."c)

            'file size
            Me.lblFileLengthValue.Text = GetSize((New System.IO.FileInfo(inputSelectedFile)).Length)
            'Date modified
            Dim dateLastWrite As DateTime = System.IO.File.GetLastWriteTime(inputSelectedFile)
            ' The "m" format gives the culture's month and day pattern, such as March 5 in English
            ' cultures; the year and time parts are appended unpadded, so a time of 9:05:03 reads
            ' 9:5:3.
            lblLastModifiedValue.Text = dateLastWrite.ToString("m") + " " + dateLastWrite.Year.ToString + " " + dateLastWrite.Hour.ToString + ":" + dateLastWrite.Minute.ToString + ":" + dateLastWrite.Second.ToString

            'output
            textboxDestinationPath.Text = Path.GetDirectoryName(inputSelectedFile) + "\" + Path.GetFileNameWithoutExtension(inputSelectedFile)
            ' The output browse button becomes usable once a source file has been chosen; the
            ' destination proposed just above is the source folder plus the bare file name, so
            ' C:\docs\report.pdf gives C:\docs\report.
            btnOutputBrowse.Enabled = True

            ' Enabled was just set to True, so each inner check passes whenever its theme matches;
            ' a theme value matching none of these four branches leaves the button's look
            ' unchanged.
            If My.Settings.Theme = My.Resources.BlueWheels Then
                If btnOutputBrowse.Enabled.Equals(True) Then
                    btnOutputBrowse.OuterBorderColor = Color.White
                End If
            ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
                If btnOutputBrowse.Enabled.Equals(True) Then
                    btnOutputBrowse.BackgroundImage = My.Resources.pinkflowers_button_tab
                    btnOutputBrowse.OuterBorderColor = Color.DarkSlateGray
                    btnOutputBrowse.ForeColor = Color.White
                    btnOutputBrowse.BackColor = Color.DarkRed
                End If
            ElseIf My.Settings.Theme = My.Resources.LightGreen Then
                'button colors n sttff
                If btnOutputBrowse.Enabled.Equals(True) Then
                    btnOutputBrowse.OuterBorderColor = Color.DarkGreen
                    btnOutputBrowse.ForeColor = Color.Black
                    btnOutputBrowse.BackColor = Color.MediumAquamarine
                End If
            ElseIf My.Settings.Theme = My.Resources.LightBlue Then
                If btnOutputBrowse.Enabled.Equals(True) Then
                    btnOutputBrowse.OuterBorderColor = Color.Black
                    btnOutputBrowse.ForeColor = Color.Black
                    btnOutputBrowse.BackColor = Color.White
                    btnOutputBrowse.InnerBorderColor = Color.DarkGray
                    btnOutputBrowse.BackgroundImage = My.Resources.lightblue_button_tab
                End If
            End If

            'gets the extension and calls updateConversionList function
            updateConversionList(Path.GetExtension(inputSelectedFile).ToLower)
        Catch ex As Exception
            ' A failure at any step, such as reading the length of a file that no longer exists,
            ' skips the remaining steps, so later labels, the destination path and the conversion
            ' list keep their previous values.
            dlgMsgBox.DlgMsgBox_show(ex.ToString)
            inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try
    End Sub

    ''' <summary>
    ''' Offers a save dialog preset with the source file's name minus its extension; the filter
    ''' shows every file type.
    ''' </summary>
    Private Sub bOutputBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutputBrowse.Click
        Try
            Using theOutputDialog As New SaveFileDialog()
                theOutputDialog.Filter = "*.*|*.*"
                theOutputDialog.FileName = System.IO.Path.GetFileNameWithoutExtension(Me.textboxSourcePath.Text)

                Dim theOutput As DialogResult
                theOutput = theOutputDialog.ShowDialog()
                If theOutput = DialogResult.OK Then
                    ' Only the folder and bare name are kept, so choosing D:\out\copy.docx sets
                    ' the destination to D:\out\copy and any typed extension is dropped.
                    ' Cancelling keeps the destination proposed earlier.
                    textboxDestinationPath.Text = Path.GetDirectoryName(theOutputDialog.FileName) + "\" + Path.GetFileNameWithoutExtension(theOutputDialog.FileName)

                End If
            End Using
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString)
            inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try

    End Sub

End Class
