' Converts each file of one chosen type that GetFilesRecursive returns for the source folder into
' another format, one file at a time, with one button per target format or device. Three click
' handlers share one pattern: validate the entries, mark the clicked button, gather the files,
' lock the folder controls, then for each file build a destination path and a command line and
' hand them to a BackgroundWorker, pumping the message loop until that worker is idle.
' operationCanceled, checked at the top of each pass, ends a batch early. The ffmpeg worker
' streams the tool's error output to a progress handler that turns durations and time stamps into
' a bar position. One completion handler reports the outcome of each worker run.
Imports System.ComponentModel
Imports System.IO
Imports CodeVendor.Controls
Imports System.Threading
Imports System.Windows.Forms

Partial Public Class FolderConverter
    Inherits System.Windows.Forms.Form

#Region "Folder Conversions "

    ''' <summary>
    ''' Handles the document buttons; the lower-cased button caption is the target extension. PDF
    ''' sources go to the html or doc worker, and every other source goes to the document conversion
    ''' worker with odfconverterPath. A PDF source with any other target converts nothing but still
    ''' reaches the success report below.
    ''' </summary>
    Public Sub FnFolderDocumentConverter(ByVal sender As Object, ByVal e As EventArgs) Handles _
                btnOdt.Click, btnDocx.Click, btnHtml.Click, btnDoc.Click, btnOds.Click, btnOdp.Click, btnXlsx.Click, btnPptx.Click

        Try
            Dim clickedbutton As System.Windows.Forms.Button
            clickedbutton = CType(sender, System.Windows.Forms.Button)
            ' When validation fails, nothing is converted; the unlocking code after End Try still
            ' runs.
            If validateUserEntry() Then
                ' The previously selected button is un-highlighted before buttonselected is
                ' replaced, so only the last clicked button stays marked.
                dehighlightButton(buttonselected)
                'highlight the selected button
                highlightButton(clickedbutton)
                buttonselected = clickedbutton
                Dim redirectText As String
                Dim tofiletype As String = clickedbutton.Text.ToLower
                ' A combobox text of ".pdf" gives the pattern "*.pdf", which feeds
                ' GetFilesRecursive and the case-insensitive PDF test below.
                Dim fromfiletype As String = "*" + comboboxFromFileType.Text

                Dim filenamefrmfolder = GetFilesRecursive(textboxSourceFolder.Text, fromfiletype).ToArray
                ' With no matching file the method leaves here, before any control is disabled, so
                ' nothing needs restoring.
                If filenamefrmfolder.Length = 0 Then
                    dlgMsgBox.DlgMsgBox_show(My.Resources.FileDoesnotExistinDirectory, My.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If

                'get an array of all the files with the file extension as input from the folder
                If fromfiletype.ToLower = "*.pdf" Then
                    ' The html branch gives each PDF its own output folder, named like the target
                    ' file.
                    If tofiletype = "html" Then
                        Dim itemtoconvertcount As Integer = filenamefrmfolder.Length   ' get the number of files to be converted
                        Dim itemIterator As Integer = 1

                        ' The source, destination and type controls are locked so they cannot
                        ' change mid-batch; the Cancel button appears and the cancel flag from an
                        ' earlier batch is cleared.
                        flowpanelFldrConversions.Enabled = False
                        btnFrmfldBrowse.Enabled = False
                        textboxDestinationFolder.Enabled = False
                        comboboxFromFileType.Enabled = False
                        btnToFldrBrowse.Enabled = False
                        btnCancel.Show()
                        operationCanceled = False
                        Dim outputFileName As String
                        For Each sourceFile As Object In filenamefrmfolder
                            If operationCanceled Then Exit For
                            ' The percentage is computed before the file is converted: with 3
                            ' files the passes show 33, 67 (Math.Round of 66.67) and 100.
                            updateProgressStatus(Math.Round(itemIterator / itemtoconvertcount * 100), My.Resources.Converting + itemIterator.ToString + "/" + itemtoconvertcount.ToString + "- " + sourceFile)
                            outputFileName = textboxDestinationFolder.Text + "\" + Path.GetFileName(Path.ChangeExtension(sourceFile, "." + tofiletype))
                            ' The collision test uses Directory.Exists because the output here is
                            ' a folder: if "report.html" is taken, the SameFileName text goes
                            ' before ".html", repeated until the name is free.
                            While Directory.Exists(outputFileName)
                                outputFileName = Path.GetDirectoryName(outputFileName) + "\" + Path.GetFileNameWithoutExtension(outputFileName) + My.Resources.SameFileName + Path.GetExtension(outputFileName)
                            End While
                            Directory.CreateDirectory(outputFileName)
                            ' "C:\in\report.pdf" with destination "C:\out" gives the folder
                            ' "C:\out\report.html" and the base path "C:\out\report.html\report".
                            outputFileName = outputFileName + "\" + Path.GetFileNameWithoutExtension(outputFileName)

                            ' The command is the quoted source and the quoted base path, each
                            ' preceded by a space, e.g. ` "C:\in\report.pdf"
                            ' "C:\out\report.html\report"`; the directory and file-name calls
                            ' rebuild the same base path.
                            redirectText = " " + (Chr(34) & sourceFile) + (Chr(34) & " ") + (Chr(34) + (Path.GetDirectoryName(outputFileName)) + "\" + Path.GetFileNameWithoutExtension(outputFileName) + Chr(34))
                            BackgroundWorkerPdftoHtml.WorkerSupportsCancellation = True
                            BackgroundWorkerPdftoHtml.WorkerReportsProgress = True
                            BackgroundWorkerPdftoHtml.RunWorkerAsync(New Object() {redirectText, pdftohtmlPath})
                            ' Pumping the message loop keeps the Cancel button, progress and
                            ' completion events working while only one file runs at a time;
                            ' RunWorkerAsync on a worker that is still busy throws
                            ' InvalidOperationException.
                            While BackgroundWorkerPdftoHtml.IsBusy
                                Application.DoEvents()
                            End While
                            itemIterator = itemIterator + 1
                        Next
                    End If

                    If tofiletype = "doc" Then
                        Dim itemtoconvertcount As Integer = filenamefrmfolder.Length   ' get the number of files to be converted
                        Dim itemIterator As Integer = 1
                        Dim pdfSetttingsParam As String
                        Dim outputFileName As String
                        Dim arguments As String
                        flowpanelFldrConversions.Enabled = False
                        btnFrmfldBrowse.Enabled = False
                        textboxDestinationFolder.Enabled = False
                        comboboxFromFileType.Enabled = False
                        btnToFldrBrowse.Enabled = False
                        btnCancel.Show()
                        operationCanceled = False
                        For Each sourceFile As Object In filenamefrmfolder
                            If operationCanceled Then Exit For
                            updateProgressStatus(Math.Round(itemIterator / itemtoconvertcount * 100), My.Resources.Converting + itemIterator.ToString + "/" + itemtoconvertcount.ToString + "- " + sourceFile)
                            ' Here the folder is named after the source without its extension and
                            ' has no renaming loop; CreateDirectory returns without error when the
                            ' folder already exists.
                            outputFileName = textboxDestinationFolder.Text + "\" + Path.GetFileNameWithoutExtension(sourceFile)
                            Directory.CreateDirectory(outputFileName)
                            outputFileName = outputFileName + "\" + Path.GetFileNameWithoutExtension(outputFileName)
                            ' For "C:\in\a.pdf" this gives ` -r -q -m  -i "C:\in\a.pdf" -o
                            ' "C:\out\a\a"`.
                            arguments = " -r" + " -q" + " -m " + " -i """ + sourceFile + """ -o """ + outputFileName + """"
                            pdfSetttingsParam = frmPdfSettings.pdfConversionParameters
                            ' Insert(0, ...) puts the settings text before the fixed switches. It
                            ' is read again for each file, so it reflects frmPdfSettings at that
                            ' moment.
                            arguments = arguments.Insert(0, pdfSetttingsParam)  'additional arguments 
                            BackgroundWorkerforpdftodoc.RunWorkerAsync(New Object() {arguments, outputFileName})
                            While BackgroundWorkerforpdftodoc.IsBusy
                                Application.DoEvents()
                            End While
                            itemIterator = itemIterator + 1
                        Next
                    End If
                Else
                    ' Every source type other than PDF takes this path, with the target extension
                    ' taken from the button caption.
                    Dim itemtoconvertcount As Integer = filenamefrmfolder.Length   ' get the number of files to be converted
                    Dim itemIterator As Integer = 1
                    Dim outputFileName As String
                    Dim arguments As String
                    flowpanelFldrConversions.Enabled = False
                    btnFrmfldBrowse.Enabled = False
                    textboxDestinationFolder.Enabled = False
                    comboboxFromFileType.Enabled = False
                    btnToFldrBrowse.Enabled = False
                    btnCancel.Show()
                    operationCanceled = False
                    For Each sourceFile As Object In filenamefrmfolder
                        If operationCanceled Then Exit For
                        updateProgressStatus(Math.Round(itemIterator / itemtoconvertcount * 100), My.Resources.Converting + itemIterator.ToString + "/" + itemtoconvertcount.ToString + "- " + sourceFile)
                        outputFileName = textboxDestinationFolder.Text + "\" + Path.GetFileName(Path.ChangeExtension(sourceFile, "." + tofiletype))
                        While File.Exists(outputFileName)
                            ' On a collision the SameFileName text is inserted before the
                            ' extension, until the name is free.
                            outputFileName = Path.GetDirectoryName(outputFileName) + "\" + Path.GetFileNameWithoutExtension(outputFileName) + My.Resources.SameFileName + Path.GetExtension(outputFileName)
                        End While
                        ' For "C:\in\a.odt" with the Docx button this gives ` /I "C:\in\a.odt" /O
                        ' "C:\out\a.docx" /F  /P `.
                        arguments = " /I " + Chr(34) + sourceFile + Chr(34) + " /O " + Chr(34) + outputFileName + Chr(34) + " /F " + " /P "
                        'call thread for each batch of file conversion 
                        BackgroundWorkerDocumentConversion.WorkerSupportsCancellation = True
                        BackgroundWorkerDocumentConversion.WorkerReportsProgress = True
                        ' The worker receives the command text together with odfconverterPath in
                        ' one object array.
                        BackgroundWorkerDocumentConversion.RunWorkerAsync(New Object() {arguments, odfconverterPath})
                        While BackgroundWorkerDocumentConversion.IsBusy
                            Application.DoEvents()
                        End While
                        itemIterator = itemIterator + 1
                    Next
                End If
                ' Reached after a cancelled batch too, and after a PDF batch that matched neither
                ' html nor doc.
                updateProgressStatus(100, My.Resources.ConvertedSuccessfully)
                ' operationCanceled is read after the loop, so a cancelled batch neither opens the
                ' destination folder nor runs the post-conversion step.
                If Not operationCanceled Then
                    checkAndOpenConvertedFolder()
                    processAfterConversion()
                End If
            End If
        Catch ex As Exception
            ' Any exception ends the remaining batch. Examples are a failed path build, a
            ' directory creation error or a RunWorkerAsync failure. The full exception text is
            ' shown and also logged through inserthandlederror.
            dlgMsgBox.DlgMsgBox_show(My.Resources.Selectavalidconversion + ex.ToString, My.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            inserthandlederror(My.Resources.Selectavalidconversion + ex.ToString, "novalue", "novalue")
        End Try
        ' Runs after success, a failed validation and a failure in the batch, so the controls are
        ' never left disabled.
        flowpanelFldrConversions.Enabled = True
        btnFrmfldBrowse.Enabled = True
        textboxDestinationFolder.Enabled = True
        comboboxFromFileType.Enabled = True
        btnToFldrBrowse.Enabled = True
        btnCancel.Hide()

        ' The status display is closed on every path that reaches here, including a failed
        ' validation.
        closeProgressStatus()

    End Sub


    ''' <summary>
    ''' Runs the same per-file loop for image targets, with no Try. The worker receives only the
    ''' source and the final output path, without command text. With no matching file the loop is
    ''' skipped, and success is still reported and the post-conversion steps still run.
    ''' </summary>
    Private Sub fnConvertImage(ByVal sender As Object, ByVal e As EventArgs) Handles _
        btnJpg.Click, btnPng.Click, btnBmp.Click, btnTiff.Click, btnExr.Click, _
        btnh.Click, btnPcx.Click, btnPbm.Click, btnPgm.Click, btnPnm.Click, btnSgi.Click, btnBw.Click, _
        btnTga.Click, btnDds.Click, btnHdr.Click, btnJp2.Click, btnPsd.Click, btnVtf.Click, btnRgb.Click, btnRgba.Click, btnRaw.Click
        'start conversion of source file to particular format that requires just command: input file name and output file name
        If validateUserEntry() Then
            Dim clickedbutton As System.Windows.Forms.Button
            clickedbutton = CType(sender, System.Windows.Forms.Button)
            dehighlightButton(buttonselected)
            'highlight the selected button
            highlightButton(clickedbutton)
            buttonselected = clickedbutton
            Dim outputFileType As String = clickedbutton.Text.ToLower
            ' The lower-cased caption becomes the extension, e.g. the Jpg button gives ".jpg".
            Dim conversionExtension As String = "." + outputFileType
            Dim fromfiletype As String = "*" + comboboxFromFileType.Text
            Dim filenamefrmfolder = GetFilesRecursive(textboxSourceFolder.Text, fromfiletype).ToArray

            Dim itemtoconvertcount As Integer = filenamefrmfolder.Length
            Dim itemIterator As Integer = 1
            Dim outputFileName As String
            flowpanelFldrConversions.Enabled = False
            btnFrmfldBrowse.Enabled = False
            textboxDestinationFolder.Enabled = False
            comboboxFromFileType.Enabled = False
            btnToFldrBrowse.Enabled = False
            btnCancel.Show()
            operationCanceled = False
            For Each sourceFile As Object In filenamefrmfolder
                If operationCanceled Then Exit For
                updateProgressStatus(Math.Round(itemIterator / itemtoconvertcount * 100), My.Resources.Converting + itemIterator.ToString + "/" + itemtoconvertcount.ToString + "- " + sourceFile)
                ' GetFileName drops any subfolder, so "C:\in\sub\photo.png" becomes
                ' "C:\out\photo.jpg": every output lands directly in the destination folder.
                outputFileName = textboxDestinationFolder.Text + "\" + Path.GetFileName(Path.ChangeExtension(sourceFile, conversionExtension))
                ' Because files are converted in order, a second source with the same name finds
                ' the first output present and is renamed instead of overwriting it.
                While File.Exists(outputFileName)
                    outputFileName = Path.GetDirectoryName(outputFileName) + "\" + Path.GetFileNameWithoutExtension(outputFileName) + My.Resources.SameFileName + Path.GetExtension(outputFileName)
                End While
                ' The object array holds the source and output paths in that order for the image
                ' worker.
                BackgroundWorkerImage.RunWorkerAsync(New Object() {sourceFile, outputFileName})
                While BackgroundWorkerImage.IsBusy
                    Application.DoEvents()
                End While
                itemIterator = itemIterator + 1
            Next
            updateProgressStatus(100, My.Resources.ConvertedSuccessfully)
            If Not operationCanceled Then
                checkAndOpenConvertedFolder()
                processAfterConversion()
            End If
        End If
        flowpanelFldrConversions.Enabled = True
        btnFrmfldBrowse.Enabled = True
        textboxDestinationFolder.Enabled = True
        comboboxFromFileType.Enabled = True
        btnToFldrBrowse.Enabled = True
        btnCancel.Hide()
        closeProgressStatus()

    End Sub


    ''' <summary>
    ''' Converts audio or video through ffmpeg. The parameters come either from the AVSettings
    ''' dialog or from defaults for the button caption. Flv outputs are passed afterwards through
    ''' flvtool when it is present.
    ''' </summary>
    Private Sub fnConvertAudioVideo(ByVal sender As Object, ByVal e As EventArgs) Handles _
        btnAvi.Click, btnMp3.Click, btnMp2.Click, btnMpg.Click, btnFlv.Click, btnWma.Click, btnWmv.Click, btnMp4.Click, btn3gp.Click, btnOgg.Click, btnAac.Click, _
        btnQuickTime.Click, btnDv.Click, btnAndroid.Click, btnDvd.Click, btnBlackberry.Click, btnipod.Click, btnVcd.Click, btnLg.Click, btnPalm.Click, btnPsp.Click, btnPs3.Click, _
        btnZen.Click, btnRockbox.Click, btnBravia.Click, btnMobile.Click, btnNokia.Click, btnWav.Click, btnFlac.Click, btnVob.Click, btnRm.Click, btnMkv.Click, btnSwfAV.Click, btniPad.Click, btniPhone.Click

        Try
            'Meats validation checking for Inputs to start the process.

            If validateUserEntry() Then

                'start video conversion through ffmpeg
                Dim clickedbutton As System.Windows.Forms.Button

                ' This flag is read after each ffmpeg run to decide whether the flvtool step may
                ' run.
                processstateinformation = True
                'Assignment of content in the btn control category
                clickedbutton = CType(sender, System.Windows.Forms.Button)
                dehighlightButton(buttonselected)
                'highlight the selected button
                highlightButton(clickedbutton)
                buttonselected = clickedbutton

                Dim conversionParams As String = ""
                ' The AVSettings instance serves both branches: as a dialog when the setting asks
                ' for it, and otherwise only to build the parameter string.
                Dim avsettingsWindow As New AVSettings
                Dim targetFileExtension As String
                If My.Settings.askAVConversionSettings Then
                    ' After the modal dialog the button is enabled again, the conversion list is
                    ' rebuilt for the current source type and the button is highlighted again.
                    avsettingsWindow.AVsettings_Preload(clickedbutton, Me, "")
                    avsettingsWindow.ShowDialog()
                    clickedbutton.Enabled = True
                    updateConversionList(comboboxFromFileType.Text)
                    highlightButton(clickedbutton)
                    ' A cancelled dialog leaves before any control is disabled; the flag is reset
                    ' so the same instance would not read as cancelled again.
                    If avsettingsWindow.cancelConversion = True Then
                        avsettingsWindow.cancelConversion = False
                        Exit Sub
                    End If
                    conversionParams = avsettingsWindow.avconversionParameters
                    ' Both sources return "parameters,extension" and only the first comma splits
                    ' it: "-vcodec mpeg4 -b 800k,avi" gives the extension "avi" and the parameters
                    ' "-vcodec mpeg4 -b 800k". Without a comma, Substring(0, -1) throws, and the
                    ' Catch below reports it.
                    targetFileExtension = conversionParams.Substring(conversionParams.IndexOf(",") + 1)
                    conversionParams = conversionParams.Substring(0, conversionParams.IndexOf(","))
                Else
                    conversionParams = avsettingsWindow.getAVConversionParameters(FileConverter.getDefaultConversionSubParameters(clickedbutton.Text.ToLower))
                    targetFileExtension = conversionParams.Substring(conversionParams.IndexOf(",") + 1)
                    conversionParams = conversionParams.Substring(0, conversionParams.IndexOf(","))
                End If

                Dim fromfiletype As String = "*" + comboboxFromFileType.Text
                Dim filenamefrmfolder = GetFilesRecursive(textboxSourceFolder.Text, fromfiletype).ToArray
                ' A leading dot is added so Path.ChangeExtension receives ".avi".
                Dim toFiletype As String = "." + targetFileExtension
                Dim itemtoconvertcount As Integer = filenamefrmfolder.Length
                Dim itemIterator As Integer = 1

                flowpanelFldrConversions.Enabled = False
                btnFrmfldBrowse.Enabled = False
                textboxDestinationFolder.Enabled = False
                comboboxFromFileType.Enabled = False
                btnToFldrBrowse.Enabled = False
                btnCancel.Show()
                operationCanceled = False
                For Each sourceFile As Object In filenamefrmfolder
                    If operationCanceled Then Exit For
                    Dim processstatus = My.Resources.Converting + itemIterator.ToString + "/" + itemtoconvertcount.ToString + "- " + sourceFile
                    ' The status text is kept in My.Settings.tempfolder because the progress
                    ' handler, which runs separately for each ffmpeg line, prefixes its own status
                    ' with it.
                    My.Settings.tempfolder = processstatus
                    ' The bar restarts at 0 for each file; ffmpeg's output moves it from there.
                    updateProgressStatus(0, processstatus)
                    Dim outputFileName As String
                    outputFileName = (textboxDestinationFolder.Text + "\" + Path.GetFileName(Path.ChangeExtension(sourceFile, toFiletype)))
                    While File.Exists(outputFileName)
                        outputFileName = Path.GetDirectoryName(outputFileName) + "\" + Path.GetFileNameWithoutExtension(outputFileName) + My.Resources.SameFileName + Path.GetExtension(outputFileName)
                    End While
                    ' For example, ` -i "C:\in\a.mkv" -vcodec mpeg4 -b 800k -y "C:\out\a.avi"`; -y
                    ' lets ffmpeg overwrite without prompting, though the renaming loop has
                    ' already chosen a free name.
                    Dim redirectText As Object = " -i " + Chr(34) + sourceFile + Chr(34) + " " + conversionParams + " -y " + Chr(34) + outputFileName + Chr(34)
                    BackgroundWorker1.WorkerSupportsCancellation = True
                    BackgroundWorker1.WorkerReportsProgress = True
                    ' DoWork reads only the first element, so the second stays Nothing.
                    BackgroundWorker1.RunWorkerAsync(New Object() {redirectText, Nothing})
                    While BackgroundWorker1.IsBusy
                        Application.DoEvents()
                    End While
                    'Check if its a flv movie,.  if yes, then flvtool set meta info
                    If (processstateinformation = True) And (clickedbutton.Text = "Flv") Then
                        If File.Exists(StringExtensions.flvtool) Then
                            ' The flvtool command is -CU followed by the quoted output file, e.g.
                            ' ` -CU "C:\out\a.flv"`.
                            Dim metaTagText As String = " -CU " + Chr(34) + outputFileName + Chr(34)
                            BackgroundWorkerforflvtool.RunWorkerAsync(New Object() {metaTagText})
                            While BackgroundWorkerforflvtool.IsBusy
                                Application.DoEvents()
                            End While
                        End If
                    End If
                    itemIterator = itemIterator + 1
                    'keep looping until all the files are processed in the folder
                Next
                ' Unlike the other two handlers, this one does not set the bar to 100 after the
                ' loop.
                If Not operationCanceled Then
                    checkAndOpenConvertedFolder()
                    processAfterConversion()
                End If
            End If
        Catch ex As Exception
            ' The full exception text is shown as a warning; unlike the document handler, this
            ' Catch does not log it.
            dlgMsgBox.DlgMsgBox_show(ex.ToString, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        flowpanelFldrConversions.Enabled = True
        btnFrmfldBrowse.Enabled = True
        textboxDestinationFolder.Enabled = True
        comboboxFromFileType.Enabled = True
        btnToFldrBrowse.Enabled = True
        btnCancel.Hide()
        closeProgressStatus()
    End Sub


#Region "Mediaplayer controls - FFmpeg"

    ''' <summary>
    ''' Runs on a worker thread for one file. ffmpeg_process is a form field whose StartInfo is
    ''' overwritten for each file. Its standard error is polled until the process exits.
    ''' </summary>
    Private Sub BackgroundWorkerFFmpeg_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            Dim args() As Object = CType(e.Argument, Object())
            Dim Conversion_Command = args(0)
            Dim errorReader As StreamReader = Nothing
            With ffmpeg_process.StartInfo
                .Arguments = Conversion_Command
                .FileName = ffmpegPath
                .CreateNoWindow = True
                ' Redirecting the output streams requires UseShellExecute False; CreateNoWindow
                ' keeps ffmpeg's console hidden.
                .UseShellExecute = False
                .RedirectStandardOutput = True
                .RedirectStandardError = True
            End With
            ffmpeg_process.Start()
            ' The priority chosen on the settings page: 0 BelowNormal, 1 Normal, 2 AboveNormal, 3 High.
            ' Linux lets only root raise a priority: when the system refuses it, ffmpeg runs on at the one it has.
            Try
                ' Choose is 1-based, so Threads is offset by one to select the first entry for 0.
                ffmpeg_process.PriorityClass = Choose(My.Settings.Threads + 1, ProcessPriorityClass.BelowNormal, ProcessPriorityClass.Normal, ProcessPriorityClass.AboveNormal, ProcessPriorityClass.High)
            Catch ex As System.ComponentModel.Win32Exception
            End Try
            'Read ffmpeg output
            errorReader = ffmpeg_process.StandardError
            Dim line As String
            ' ffmpeg writes its log and progress lines to standard error. One line is read per
            ' pass and passed as the progress user state with percentage 0, then the thread sleeps
            ' half a second, which limits how often the UI is updated.
            While Not ffmpeg_process.HasExited
                line = errorReader.ReadLine
                BackgroundWorker1.ReportProgress(0, line)
                Thread.Sleep(500)
            End While
            ' Cancel asks the worker to stop before it kills ffmpeg, so the file ends as cancelled.
            If BackgroundWorker1.CancellationPending Then e.Cancel = True
            'Update progress bar 
        Catch ex As Exception
            ' The dialog and log entry come first, then the controls are restored, then the
            ' exception is rethrown.
            dlgMsgBox.DlgMsgBox_show(ex.ToString, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            inserthandlederror(ex.ToString, "novalue", "novalue")
            ' The form's controls belong to the UI thread, so they are changed there.
            Me.Invoke(Sub()
                          flowpanelFldrConversions.Enabled = True
                          btnFrmfldBrowse.Enabled = True
                          textboxDestinationFolder.Enabled = True
                          comboboxFromFileType.Enabled = True
                          btnToFldrBrowse.Enabled = True
                          btnCancel.Hide()
                          closeProgressStatus()
                      End Sub)
            ' The completion handler then reports the file as failed, not as finished.
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Runs on the UI thread for each line that DoWork reports. A "Duration:" line sets the bar's
    ''' range in seconds, and each progress line containing "size=" moves the bar and rebuilds the
    ''' status text.
    ''' </summary>
    Private Sub BackgroundWorkerFFmpeg_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        Try
            Dim output As String = e.UserState.ToString

            'Get the total duration of the file
            If output.Contains("Duration:") Then
                ' Whitespace is removed first, so "  Duration: 00:01:30.50, start: 0.0" becomes
                ' "Duration:00:01:30.50,start:0.0", and the text between "Duration:" and the next
                ' comma, "00:01:30.50", goes to calculateDurationInSeconds.
                Dim duration As String = StringExtensions.calculateDurationInSeconds((StringExtensions.SubStringBetween(StringExtensions.NoWhiteSpace(output), "Duration:", ",")))
                ' When the duration comes back as 0, a maximum of 100 is used instead.
                If duration <> 0 Then
                    progressbarConversionStatus.Maximum = CInt(duration)
                Else
                    progressbarConversionStatus.Maximum = 100
                End If
            End If

            'Update current position in status bar
            If (output.IndexOf("size=") <> -1) Then
                Dim sizeText As String = StringExtensions.SubStringBetween(StringExtensions.NoWhiteSpace(output), "size=", "kB")
                ' Takes the text between "time=" and "bitrate" with whitespace removed and rounds
                ' it to whole seconds, e.g. "time=45.67bitrate" gives 46 whatever the machine's
                ' number format. This is compared against
                ' the Maximum, which holds the duration in seconds.
                Dim currentTime As Integer = CULng(Decimal.Parse(StringExtensions.SubStringBetween(StringExtensions.NoWhiteSpace(output), "time=", "bitrate"), Globalization.CultureInfo.InvariantCulture))
                ' With no usable duration the true position is unknown, so the bar is parked at
                ' half.
                If progressbarConversionStatus.Maximum = 100 Then
                    currentTime = 50
                End If
                ' With Maximum 92 and currentTime 46 the text is the stored file status, then
                ' "50%", then convertsecondstoTime("46") for the remaining time; Int truncates, so
                ' 45.9% shows as 45%.
                updateProgressStatus(currentTime, My.Settings.tempfolder + ", " + Int(CDbl(currentTime) / CDbl(progressbarConversionStatus.Maximum) * 100).ToString + "%" + ", " + StringExtensions.convertsecondstoTime((progressbarConversionStatus.Maximum - currentTime).ToString))
            End If
        Catch ex As Exception
            ' A line that fails to parse is shown as a warning and logged, and the next reported
            ' line is handled normally.
            dlgMsgBox.DlgMsgBox_show(ex.ToString, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try

    End Sub

    ''' <summary>
    ''' Shared by all five workers, so success or error is reported once per file. A worker whose
    ''' DoWork fails rethrows after its own report, so e.Error is set.
    ''' </summary>
    Private Sub BackgroundWorkerFFmpeg_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted, BackgroundWorkerDocumentConversion.RunWorkerCompleted, BackgroundWorkerPdftoHtml.RunWorkerCompleted, BackgroundWorkerforflvtool.RunWorkerCompleted, BackgroundWorkerImage.RunWorkerCompleted

        ' Runs on the UI thread after each worker run. e.Cancelled is tested first, so a run that
        ' was cancelled is reported as cancelled even if it also ended with an error.
        Try
            If e.Cancelled Then
                dlgMsgBox.DlgMsgBox_show(My.Resources.Conversionprocesscancelled, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                If Not (e.Error Is Nothing) Then
                    dlgMsgBox.DlgMsgBox_show(e.Error.ToString, My.Resources.ErrorinConversion, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    ' The bar is filled to its current Maximum, which for ffmpeg is the duration
                    ' in seconds and otherwise the last range that was set.
                    updateProgressStatus(progressbarConversionStatus.Maximum, My.Resources.Finishedconversionsuccessfully)
                End If
            End If
        Catch ex As Exception
            ' An error raised while reporting is itself shown and logged, so a failure here does
            ' not escape the handler.
            dlgMsgBox.DlgMsgBox_show(ex.ToString, My.Resources.ErrorinConversion, MessageBoxButtons.OK, MessageBoxIcon.Error)
            inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try
    End Sub
#End Region
#End Region

End Class
