' Runs the program's file conversions on background workers and keeps the form's progress bar,
' status label and buttons in step with them. DoWork handlers start an external converter process
' or convert an image, and the FFmpeg progress handler turns the tool's status lines into a bar
' range and position. Each completion handler shows a cancel or error message, or may open
' My.Settings.tempfile when OpenConvertedFile is set. It then hides the cancel button, re-enables
' the conversion panel and browse button and hides the bar. The cancel button asks each busy
' worker among the six it checks to stop, and kills its external process where it has one. The
' bar's Maximum is shared: the FFmpeg handler sets it, and updateProgressStatus resets it to 100
' whenever the bar is hidden.
Imports System.IO
Imports CodeVendor.Controls

Partial Public Class FileConverter
    Inherits System.Windows.Forms.Form

#Region " Background Worker Functions "
    'Backgroud worker process and thread function for FFMPEG
    Private Sub BackgroundWorkerFFmpeg_ProgressChanged( _
           ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) _
            Handles BackGroundWorkerFFmpeg.ProgressChanged
        ' The worker passes each text line as UserState. A line with Duration: sets the bar's
        ' range, and a line with size= moves the bar and rewrites the label; one line may do both.
        Try
            Dim outData As String = e.UserState.ToString
            Dim data As String
            Dim progressvalue As Integer
            If outData.Contains("Duration:") Then
                ' The text between Duration: and the next comma, with whitespace removed by
                ' NoWhiteSpace, is handed to calculateDurationInSeconds. data is a String, so the
                ' test below and the Maximum assignment rely on Visual Basic converting it to a
                ' number.
                data = calculateDurationInSeconds(SubStringBetween(NoWhiteSpace(outData), "Duration:", ","))
                ' A zero duration falls back to a range of 0 to 100, which the size= branch below
                ' treats as an unknown length.
                If data <> 0 Then
                    progressbarConversionStatus.Maximum = data
                Else
                    progressbarConversionStatus.Maximum = 100
                End If

            End If
            If outData.IndexOf("size=") <> -1 Then
                ' size is also a String and the comparison below converts it; text that is not a
                ' number throws and lands in the Catch below.
                Dim size As String = SubStringBetween(NoWhiteSpace(outData), "size=", "kB")
                ' A size of 0 means no output has been written yet, so progressvalue stays 0;
                ' otherwise the time= value, written with a dot, is rounded to a whole number.
                If size <> 0 Then 'Checks if size is not zero to start the conversion process or progress value 
                    progressvalue = CULng(Decimal.Parse(SubStringBetween(NoWhiteSpace(outData), "time=", "bitrate"), Globalization.CultureInfo.InvariantCulture))
                End If
                ' With Maximum at 100, the time value is not related to a length, so the bar is
                ' parked at half way; a real duration of exactly 100 takes this branch too.
                If progressbarConversionStatus.Maximum = 100 Then
                    progressvalue = 50
                End If
                ' Example: Maximum 200 and a time of 50 give Int(50 / 200 * 100) = 25, so the
                ' label shows the temp file's name, " : 25%" and convertsecondstoTime("150") for
                ' the rest. A value above Maximum is dropped by updateProgressStatus without
                ' touching the label.
                updateProgressStatus(progressvalue, My.Resources.Converting + _
                            System.IO.Path.GetFileNameWithoutExtension(My.Settings.tempfile) + _
                            " : " + Int((progressvalue / progressbarConversionStatus.Maximum) * 100).ToString + _
                            "%" + ", " + convertsecondstoTime((progressbarConversionStatus.Maximum - progressvalue).ToString))
            End If

        Catch Ex As Exception
            ' Parse and conversion failures are shown and logged here instead of escaping the
            ' ProgressChanged event, so one bad line does not stop later reports from being
            ' handled.
            dlgMsgBox.DlgMsgBox_show(Ex.ToString, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            inserthandlederror(Ex.ToString, "novalue", "novalue")
        End Try
    End Sub

    ''' <summary>
    ''' Handles completion of both the FFmpeg worker and the flvtool worker. Completion of flvtool
    ''' also raises BackgroundWorkerFlv_RunWorkerCompleted below, so both handlers run for it and
    ''' each one does the clean-up steps, including processAfterConversion.
    ''' </summary>
    Private Sub BackgroundWorkerFFmpeg_RunWorkerCompleted( _
        ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
            Handles BackGroundWorkerFFmpeg.RunWorkerCompleted, BackgroundWorkerforflvtool.RunWorkerCompleted

        Try
            If e.Cancelled = True Then
                dlgMsgBox.DlgMsgBox_show(My.Resources.Conversionprocesscancelled, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf e.Error Is Nothing Then
                ' The extension test is case-sensitive, so only a lowercase .flv temp file skips
                ' the opening step here; BackgroundWorkerFlv_RunWorkerCompleted opens the temp
                ' file with no extension test.
                If Path.GetExtension(My.Settings.tempfile) = ".flv" Then
                Else
                    If My.Settings.OpenConvertedFile = True Then
                        ' Filling the bar to its Maximum shows the run as complete; a value equal
                        ' to Maximum is inside the range, so updateProgressStatus accepts it.
                        updateProgressStatus(progressbarConversionStatus.Maximum, My.Resources.Openingconvertedfile)
                        openConvertedFile(My.Settings.tempfile)
                    End If
                End If
            Else
                dlgMsgBox.DlgMsgBox_show(e.Result.ToString)

            End If

        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString)
            inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try
        ' These steps sit after the Try, so they run after a cancel, an error or a success alike.
        ' processAfterConversion is called here in each case, while the document completion
        ' handler calls it only on success.
        btnCancel.Hide()
        flowpanelFileConversions.Enabled = True
        btnInputBrowse.Enabled = True
        closeProgressStatus()
        processAfterConversion()
    End Sub

    'Backgroud worker completion for flvtool
    Private Sub BackgroundWorkerFlv_RunWorkerCompleted( _
        ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
            Handles BackgroundWorkerforflvtool.RunWorkerCompleted
        ' Same shape as the FFmpeg completion handler, but with no .flv test, so on success the
        ' temp file is opened whenever OpenConvertedFile is set.
        Try
            If e.Cancelled = True Then
                dlgMsgBox.DlgMsgBox_show(My.Resources.Conversionprocesscancelled, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf e.Error Is Nothing Then

                If My.Settings.OpenConvertedFile = True Then
                    updateProgressStatus(progressbarConversionStatus.Maximum, My.Resources.Openingconvertedfile)
                    openConvertedFile(My.Settings.tempfile)
                End If
            Else
                dlgMsgBox.DlgMsgBox_show(e.Result.ToString)
            End If
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString)
            inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try
        btnCancel.Hide()
        flowpanelFileConversions.Enabled = True
        btnInputBrowse.Enabled = True
        closeProgressStatus()
        processAfterConversion()
    End Sub

    ''' <summary>
    ''' Checks that a source file was chosen and exists, and returns False after an information
    ''' message if not. If the target already exists, it rewrites toFile, passed ByRef, to a free
    ''' name from FileSearch in the same folder. Both parameters are untyped, so they are Objects
    ''' used through late binding.
    ''' </summary>
    Function chkFromFileEntered(ByVal fromFile, ByRef toFile)
        If fromFile = "" Then
            dlgMsgBox.DlgMsgBox_show(My.Resources.SelectaFilefirsttoconvert, My.Resources.strInfo, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Return False
        ElseIf Not File.Exists(fromFile) Then
            dlgMsgBox.DlgMsgBox_show(My.Resources.Selectsavalidexistingfiletoconvert, My.Resources.strInfo, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Return False
        End If
        'If the target file exists, search a free file name in the target folder
        If File.Exists(toFile) Then
            ' The split expects a backslash before a dot in toFile. Example: for C:\out\clip.avi
            ' the last backslash is at 6 and the last dot at 11, in a length of 15. The extension
            ' is then Substring(12, 3) = avi, the folder Substring(0, 6) = C:\out and the name
            ' Substring(7, 11 - 1 - 6 = 4) = clip.
            Dim pathtoFile_start As Integer = toFile.LastIndexOf("\")
            Dim pathtoFile_End As Integer = toFile.LastIndexOf(".")
            Dim toFileStr As String = toFile.ToString
            Dim toFileStr_characterlength As Integer = toFileStr.Length
            'getting target file extension name
            Dim targetFileExtension As String = toFile.Substring(pathtoFile_End + 1, toFileStr_characterlength - (pathtoFile_End + 1))
            'getting target file directory name
            Dim targetFilePath As String = toFile.Substring(0, pathtoFile_start)
            'getting target file name
            Dim targetFileName As String = toFile.Substring(pathtoFile_start + 1, pathtoFile_End - 1 - pathtoFile_start)


            Dim searcher As FileSearch = New FileSearch()
            Dim dirinfo As IO.DirectoryInfo = New IO.DirectoryInfo(targetFilePath)
            ' The search gets the folder, a *. pattern for the target extension and the current
            ' base name, and the name it returns gets the extension back below; in the example
            ' these are *.avi and clip.
            Dim freeName As String = searcher.Search(dirinfo, "*." + targetFileExtension, Nothing, targetFileName)
            Dim filenamefullwithextension As String = freeName + "." & targetFileExtension
            ' The folder and the new name are joined with a backslash, so toFile keeps its folder
            ' and only its name part changes.
            toFile = targetFilePath + "\" + filenamefullwithextension

        End If
        ' True also covers the case where the target was free and toFile comes back unchanged.
        Return True
    End Function

    'GUI Update calls
    'Updates progress status
    'Common method which Updates the progress status and to be used across the program for updating status
    Public Sub updateProgressStatus(ByVal progressValue As Integer, ByVal progressStatus As String)
        'Updates statusbar to prompt user and progressbar to show the progress of conversion
        Try
            ' A hidden bar is reset to a range of 0 to 100 when it is shown again, so a Maximum
            ' set while the bar was hidden is lost on the first call; a custom Maximum has to be
            ' set after the bar is showing.
            If progressbarConversionStatus.Visible = False Then
                progressbarConversionStatus.Minimum = 0
                progressbarConversionStatus.Maximum = 100
                progressbarConversionStatus.Visible = True
                lblProgressBarStatus.Visible = True
            End If

            ' Values outside the range are dropped and the label keeps its old text. For example,
            ' the cancel button's value of 80 is ignored when an FFmpeg run has set Maximum to 60.
            If progressValue > progressbarConversionStatus.Maximum Or progressValue < progressbarConversionStatus.Minimum Then
                Exit Sub
            Else
                progressbarConversionStatus.Value = progressValue
                'Updates Status Label
                lblProgressBarStatus.Text = progressStatus
                ' Update and Refresh repaint at once, because these calls come on the UI thread,
                ' often from worker events, and painting would otherwise wait until the handler
                ' returns.
                lblProgressBarStatus.Update()
                lblProgressBarStatus.Show()
                Refresh()
            End If
        Catch Ex As Exception
            dlgMsgBox.DlgMsgBox_show(Ex.ToString)
            inserthandlederror(Ex.ToString, "novalue", "novalue")
        End Try
    End Sub

    Public Sub closeProgressStatus()
        'Hides the progress bar and the status label
        Try
            ' Hiding both controls is what makes the next updateProgressStatus reset the range to
            ' 0 to 100 for the following run.
            lblProgressBarStatus.Visible = False
            progressbarConversionStatus.Visible = False
        Catch Ex As Exception
            dlgMsgBox.DlgMsgBox_show(Ex.ToString)
            inserthandlederror(Ex.ToString, "novalue", "novalue")
        End Try
    End Sub

    'openConvertedFile
    'To open the converted file based on the convert default program
    Public Function openConvertedFile(ByVal fileToOpen)
        ' Opens the file with the desktop's registered program and records the conversion as a
        ' success. A missing file is shown and recorded as a conversion error instead. The result,
        ' True or False, is returned as an untyped Object.
        Try
            If System.IO.File.Exists(fileToOpen.ToString) Then
                ' The desktop handler opens the file with the program registered for its
                ' extension. It is another program, so it gets the file's full path, in which
                ' Mono has mapped the "\" of the program's paths.
                System.Diagnostics.Process.Start("xdg-open", """" & Path.GetFullPath(fileToOpen) & """")
                ' When either office file name is set, that pair is tracked; otherwise ConvertFrom
                ' and totypefile are used.
                If fromofficefile = "" And toofficefile = "" Then
                    errortracking(ConvertFrom, totypefile, "", "success")
                Else
                    errortracking(fromofficefile, toofficefile, "", "success")
                End If
                Return True
            Else
                dlgMsgBox.DlgMsgBox_show(My.Resources.ErrorinConversion, My.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                ' A missing output is tracked with the error text and an empty status, the reverse
                ' of the success calls above.
                errortracking(ConvertFrom, totypefile, My.Resources.ErrorinConversion, "")
                Return False
            End If
        Catch ex As Exception
            ' A failure here, such as xdg-open failing to start, is shown as an open error and
            ' returns False without a tracking call.
            dlgMsgBox.DlgMsgBox_show(My.Resources.ErrorinOpeningconvertedfile, My.Resources.strInfo + " - " + My.Resources.Openingconvertedfile, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Return False
        End Try
    End Function

    'To get the default parameters for corresponding formats
    Public Function getDefaultConversionSubParameters(ByVal convertOptionSelected As String)
        Dim convertSettings As String = ""
        ' The match ignores case, so MP4 and mp4 both return My.Settings.mp4. mov and quicktime
        ' share the QuickTime setting, and some keys map to settings with other names, such as 3gp
        ' to threegp and ipod to ipoditunes.
        Select Case convertOptionSelected.ToLower
            Case "blackberry"
                Return My.Settings.Blackberry
            Case "rockbox"
                Return My.Settings.Rockbox
            Case "palm"
                Return My.Settings.Palm
            Case "zen"
                Return My.Settings.Zen
            Case "avi"
                Return My.Settings.AVI
            Case "mobile"
                Return My.Settings.Mobile
            Case "dv"
                Return My.Settings.DV
            Case "nokia"
                Return My.Settings.Nokia
            Case "mov"
                Return My.Settings.QuickTime
            Case "bravia"
                Return My.Settings.Bravia
            Case "dvd"
                Return My.Settings.Dvd
            Case "ps3"
                Return My.Settings.Ps3
            Case "psp"
                Return My.Settings.Psp
            Case "quicktime"
                Return My.Settings.QuickTime
            Case "lg"
                Return My.Settings.Lg
            Case "android"
                Return My.Settings.Android
            Case "mp3"
                Return My.Settings.Mp3
            Case "mpg"
                Return My.Settings.Mpg
            Case "wmv"
                Return My.Settings.Wmv
            Case "wma"
                Return My.Settings.Wma
            Case "3gp"
                Return My.Settings.threegp
            Case "ipod"
                Return My.Settings.ipoditunes
            Case "ipad"
                Return My.Settings.ipad
            Case "iphone"
                Return My.Settings.iphone
            Case "flv"
                Return My.Settings.flv
            Case "mp4"
                Return My.Settings.mp4
            Case "vcd"
                Return My.Settings.vcd
            Case "ogg"
                Return My.Settings.ogg
            Case "wav"
                Return My.Settings.wav
            Case "mp2"
                Return My.Settings.mp2
            Case "flac"
                Return My.Settings.flac
            Case "aac"
                Return My.Settings.aac
            Case "vob"
                Return My.Settings.vob
            Case "mkv"
                Return My.Settings.mkv
            Case "rm"
                Return My.Settings.rm
            Case "swf"
                Return My.Settings.swf
            Case Else
                ' Any unlisted option returns an empty string rather than Nothing.
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Hover handler for every listed button: the text turns white on entry, and ButtonMouseLeave
    ''' turns it black again. Each listed control must be a GlassButton, or the cast throws.
    ''' </summary>
    Public Sub ButtonMouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles btnHtml.MouseEnter, btnDocx.MouseEnter, btnOdt.MouseEnter, btnOds.MouseEnter, btnXlsx.MouseEnter, btnOdp.MouseEnter, btnPptx.MouseEnter, btnJpg.MouseEnter, btnPng.MouseEnter, btnBmp.MouseEnter, btnExr.MouseEnter, btnh.MouseEnter, btnRaw.MouseEnter, btnPbm.MouseEnter, btnTiff.MouseEnter, btnPcx.MouseEnter, btnPsd.MouseEnter, btnTga.MouseEnter, btnDds.MouseEnter, btnHdr.MouseEnter, btnJp2.MouseEnter, btnPgm.MouseEnter, btnPnm.MouseEnter, btnSgi.MouseEnter, btnBw.MouseEnter, btnRgb.MouseEnter, btnRgba.MouseEnter, btnVtf.MouseEnter, btnAvi.MouseEnter, btnMp3.MouseEnter, btnMpg.MouseEnter, btnFlv.MouseEnter, btnWma.MouseEnter, btnWmv.MouseEnter, btnMp4.MouseEnter, btn3gp.MouseEnter, btnOgg.MouseEnter, btnQuickTime.MouseEnter, btnDv.MouseEnter, btnAndroid.MouseEnter, btnDvd.MouseEnter, btnBlackberry.MouseEnter, btnipod.MouseEnter, btnVcd.MouseEnter, btnLg.MouseEnter, btnPalm.MouseEnter, btnPsp.MouseEnter, btnPs3.MouseEnter, btnZen.MouseEnter, btnRockbox.MouseEnter, btnBravia.MouseEnter, btnMobile.MouseEnter, btnNokia.MouseEnter, btnAac.MouseEnter, btnMp2.MouseEnter, btnWav.MouseEnter, btnFlac.MouseEnter, btnVob.MouseEnter, btnRm.MouseEnter, btnMkv.MouseEnter, btniPad.MouseEnter, btniPhone.MouseEnter, btnDoc.MouseEnter
        DirectCast(sender, GlassButton).ForeColor = Color.White
    End Sub
    Public Sub ButtonMouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnHtml.MouseLeave, btnDocx.MouseLeave, btnOdt.MouseLeave, btnOds.MouseLeave, btnXlsx.MouseLeave, btnOdp.MouseLeave, btnPptx.MouseLeave, btnJpg.MouseLeave, btnPng.MouseLeave, btnBmp.MouseLeave, btnExr.MouseLeave, btnh.MouseLeave, btnRaw.MouseLeave, btnPbm.MouseLeave, btnTiff.MouseLeave, btnPcx.MouseLeave, btnPsd.MouseLeave, btnTga.MouseLeave, btnDds.MouseLeave, btnHdr.MouseLeave, btnJp2.MouseLeave, btnPgm.MouseLeave, btnPnm.MouseLeave, btnSgi.MouseLeave, btnBw.MouseLeave, btnRgb.MouseLeave, btnRgba.MouseLeave, btnVtf.MouseLeave, btnAvi.MouseLeave, btnMp3.MouseLeave, btnMpg.MouseLeave, btnFlv.MouseLeave, btnWma.MouseLeave, btnWmv.MouseLeave, btnMp4.MouseLeave, btn3gp.MouseLeave, btnOgg.MouseLeave, btnQuickTime.MouseLeave, btnDv.MouseLeave, btnAndroid.MouseLeave, btnDvd.MouseLeave, btnBlackberry.MouseLeave, btnipod.MouseLeave, btnVcd.MouseLeave, btnLg.MouseLeave, btnPalm.MouseLeave, btnPsp.MouseLeave, btnPs3.MouseLeave, btnZen.MouseLeave, btnRockbox.MouseLeave, btnBravia.MouseLeave, btnMobile.MouseLeave, btnNokia.MouseLeave, btnAac.MouseLeave, btnMp2.MouseLeave, btnWav.MouseLeave, btnFlac.MouseLeave, btnVob.MouseLeave, btnRm.MouseLeave, btnMkv.MouseLeave, btniPad.MouseLeave, btniPhone.MouseLeave, btnDoc.MouseLeave
        DirectCast(sender, GlassButton).ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Puts the bar at 80 with the cancelling text, then asks each busy worker to cancel. Where the
    ''' DoWork handler waits on a process, killing that process ends WaitForExit. DoWork then sees
    ''' CancellationPending and marks the run cancelled, so the completion handler shows the
    ''' cancelled message.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            updateProgressStatus(80, My.Resources.Cancellingprocess)
            'Checks if background tasks are free
            If BackGroundWorkerFFmpeg.IsBusy = True Then
                'triggers to cancel the execution
                BackGroundWorkerFFmpeg.CancelAsync()
                BackGroundWorkerFFmpeg.Dispose()
                ffmpeg_process.Kill()
            End If
            'Checks if background tasks are free
            If BackgroundWorkerDocumentConversion.IsBusy = True Then
                'triggers to cancel the execution
                BackgroundWorkerDocumentConversion.CancelAsync()
                ' Killing the converter makes WaitForExit in
                ' BackgroundWorkerDocumentConversion_DoWork return, and the pending cancellation
                ' then sets e.Cancel there.
                odfConverterProcess.Kill()
                BackgroundWorkerDocumentConversion.Dispose()
            End If
            'Checks if background tasks are free
            If BackgroundWorkerPdftoHtml.IsBusy = True Then
                'triggers to cancel the execution
                BackgroundWorkerPdftoHtml.CancelAsync()
                BackgroundWorkerPdftoHtml.Dispose()
                pdftohtmlProcess.Kill()
            End If
            'Checks if background tasks are free
            If BackgroundWorkerforpdftodoc.IsBusy = True Then
                'triggers to cancel the execution
                BackgroundWorkerforpdftodoc.CancelAsync()
                BackgroundWorkerforpdftodoc.Dispose()
                pdftodocProcess.Kill()
            End If
            'Checks if background tasks are free
            If BackgroundWorkerforflvtool.IsBusy = True Then
                'triggers to cancel the execution
                BackgroundWorkerforflvtool.CancelAsync()
                BackgroundWorkerforflvtool.Dispose()
                flvtool2process.Kill()
            End If
            'Checks if background tasks are free
            If BackgroundWorkerImage.IsBusy = True Then
                'triggers to cancel the execution
                BackgroundWorkerImage.CancelAsync()
                ' The image worker has no process to kill, and its DoWork does not check
                ' CancellationPending. The DevIL conversion therefore runs to its end and
                ' completes as a success or a failure, not as cancelled.
                BackgroundWorkerImage.Dispose()
            End If
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString, My.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the external document converter on the worker thread and blocks until it exits.
    ''' e.Argument must be an Object array holding the command-line arguments at 0 and the
    ''' converter's path at 1.
    ''' </summary>
    Private Sub BackgroundWorkerDocumentConversion_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerDocumentConversion.DoWork

        Dim arguments As Object() = DirectCast(e.Argument, Object())

        Dim argumentsforProcess As String = arguments(0)
        ' The path is taken as it is: the process start quotes a FileName with spaces itself.
        Dim formsPathtoApp As String = arguments(1)
        Try
            With odfConverterProcess.StartInfo
                .Arguments = argumentsforProcess
                .FileName = formsPathtoApp
                .CreateNoWindow = True
                .UseShellExecute = False
            End With
            odfConverterProcess.Start()
            ' The run counts as a success whenever the process starts and exits, whatever its exit
            ' code, unless cancellation was requested in the meantime.
            odfConverterProcess.WaitForExit()
            If BackgroundWorkerDocumentConversion.CancellationPending Then e.Cancel = True
        Catch ee As Exception
            dlgMsgBox.DlgMsgBox_show(My.Resources.Couldnotconvert + ee.ToString, My.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            errortracking(fromofficefile, toofficefile, ee.ToString, "")
            ' openofficeconnection is set to False on any failure to start or wait for the
            ' converter, before the exception is rethrown.
            openofficeconnection = False
            ' The completion handler then sees the failure, so it opens nothing.
            Throw
        End Try

    End Sub

    Private Sub BackgroundWorkerDocumentConverter_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerDocumentConversion.ProgressChanged
        Dim processvalue As String = NoWhiteSpace(e.UserState.ToString)

        ' Every report puts the bar at 40 and shows the reported text with its whitespace removed
        ' by NoWhiteSpace.
        updateProgressStatus(40, processvalue)

    End Sub

    ''' <summary>
    ''' Shared completion for BackgroundWorkerDocumentConversion, BackgroundWorkerPdftoHtml,
    ''' BackgroundWorkerImage and BackgroundWorkerforpdftodoc. It has no .flv test and calls
    ''' processAfterConversion only on the success branch.
    ''' </summary>
    Private Sub BackgroundWorkerDocumentConversion_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerDocumentConversion.RunWorkerCompleted, BackgroundWorkerPdftoHtml.RunWorkerCompleted, BackgroundWorkerImage.RunWorkerCompleted, BackgroundWorkerforpdftodoc.RunWorkerCompleted
        Try
            If e.Cancelled = True Then
                dlgMsgBox.DlgMsgBox_show(My.Resources.Conversionprocesscancelled, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf e.Error Is Nothing Then
                If My.Settings.OpenConvertedFile = True Then
                    updateProgressStatus(progressbarConversionStatus.Maximum, My.Resources.Openingconvertedfile)
                    ' The file opened is My.Settings.tempfile, which BackgroundWorkerImage_DoWork
                    ' sets for image runs; for the other workers it holds whatever value it had
                    ' before.
                    openConvertedFile(My.Settings.tempfile)
                End If
                processAfterConversion()
            Else
                ' The worker has shown and tracked its failure; e.Result cannot be read when
                ' e.Error is set.
                dlgMsgBox.DlgMsgBox_show(My.Resources.ErrorinConversion, My.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString)
            errortracking(ConvertFrom, totypefile, ex.ToString, "")
        End Try
        ' As in the FFmpeg handler, these steps restore the controls whatever the outcome. Hiding
        ' the bar last means the next run's first update starts from a range of 0 to 100.
        btnCancel.Hide()
        flowpanelFileConversions.Enabled = True
        btnInputBrowse.Enabled = True
        closeProgressStatus()
    End Sub


    ''' <summary>
    ''' Runs an external program with the arguments from e.Argument(0) and waits for it to exit. Its
    ''' FileName comes from the pdftohtmlPath field, not from the path in the array.
    ''' </summary>
    Private Sub BackgroundWorkerPdftoHtml_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerPdftoHtml.DoWork

        Dim arguments As Object() = DirectCast(e.Argument, Object())

        Dim strArguments As String = arguments(0)
        Dim strpdftohtmlPathtoApp As String = arguments(1)
        Try
            With pdftohtmlProcess.StartInfo
                .Arguments = strArguments
                .FileName = pdftohtmlPath
                .CreateNoWindow = True
                .UseShellExecute = False
            End With
            pdftohtmlProcess.Start()
            pdftohtmlProcess.WaitForExit()
            ' As with the document worker, a kill from the cancel button ends the wait, and the
            ' pending cancellation marks the run cancelled.
            If BackgroundWorkerPdftoHtml.CancellationPending Then e.Cancel = True
        Catch ee As Exception
            ' The exception is not rethrown, so e.Error stays Nothing and the completion handler
            ' takes its success branch after this message.
            dlgMsgBox.DlgMsgBox_show(My.Resources.Couldnotconvert + ee.ToString, My.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            errortracking(fromofficefile, toofficefile, ee.ToString, "")
        End Try
    End Sub

    ''' <summary>
    ''' Converts one image with DevIL: it loads the file at e.Argument(0) as a Bitmap and saves it
    ''' to the path at e.Argument(1).
    ''' </summary>
    Private Sub BackgroundWorkerImage_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerImage.DoWork
        Dim arguments As Object() = DirectCast(e.Argument, Object())

        Dim strFileToProcess As String = arguments(0)
        Dim strFileProcessed As String = arguments(1)
        ' Storing the output path before converting lets the completion handler open the new
        ' image; the setting is changed even if the conversion then fails.
        My.Settings.tempfile = strFileProcessed

        Try
            ' The Using block disposes the loaded bitmap after the save, also when SaveBitmap
            ' throws.
            Using bmpNew As System.Drawing.Bitmap = DevIL.DevIL.LoadBitmap(strFileToProcess)
                DevIL.DevIL.SaveBitmap(strFileProcessed, bmpNew)
            End Using
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(My.Resources.Couldnotconvert + ex.ToString, My.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Image failures are tracked under ConvertFrom and totypefile, not the office file
            ' names used by the PDF and document workers.
            errortracking(ConvertFrom, totypefile, ex.ToString, "")
            ' The completion handler then sees the failure, so it opens nothing.
            Throw
        End Try
    End Sub

#End Region
End Class
