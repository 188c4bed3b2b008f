' Runs the converters and image conversions on background workers and keeps the progress bar and
' its label in step with them. Each DoWork handler unpacks an object array from e.Argument. Tool
' handlers then set up a shared Process field and block their worker thread until that tool exits,
' while images are loaded and saved in-process. The cancel button reaches those same Process
' fields to kill a running tool, so the blocked worker can return and report cancellation.
' Failures are shown in a dialog and logged; the document and image workers rethrow them, so
' BackgroundWorker hands them to the completion handler as the error.
Imports System.IO
Imports System.Runtime.InteropServices
Imports DevIL.DevIL
Imports System.ComponentModel

Partial Public Class FolderConverter
    Inherits System.Windows.Forms.Form

#Region "Open converted folder"
    ''' <summary>
    ''' Runs after a conversion and opens Explorer on the destination only when the
    ''' OpenConvertedFolder setting is on. The textbox text is passed to Explorer exactly as typed.
    ''' </summary>
    Private Sub checkAndOpenConvertedFolder()

        ' Open Converted Folder
        If My.Settings.OpenConvertedFolder = True Then
            System.Diagnostics.Process.Start("explorer.exe", textboxDestinationFolder.Text)
        End If

    End Sub
#End Region

#Region "Progressbar"

    ''' <summary>
    ''' Shows the bar and label and sets both. ProgressBar throws ArgumentOutOfRangeException when
    ''' progressValue is outside Minimum..Maximum, so callers must stay within the current range.
    ''' </summary>
    Public Sub updateProgressStatus(ByVal progressValue As Integer, ByVal progressStatus As String)
        ' The range is reset to 0..100 only while the bar is hidden, so the first call after
        ' closeProgressStatus restores it. A Maximum a caller changes while the bar is visible is
        ' kept until the bar is hidden again.
        If (Not (progressbarConversionStatus.Visible)) Then
            progressbarConversionStatus.Minimum = 0
            progressbarConversionStatus.Maximum = 100
            progressbarConversionStatus.Visible = True
            lblProgressBarStatus.Visible = True
        End If
        progressbarConversionStatus.Value = progressValue
        lblProgressBarStatus.Text = progressStatus
        ' Update repaints the label at once, so the new status shows even while the UI thread is
        ' busy before it next pumps messages.
        lblProgressBarStatus.Update()
        lblProgressBarStatus.Show()

    End Sub

    ''' <summary>
    ''' Hides the bar and label so the next updateProgressStatus starts again from the 0..100 range.
    ''' Errors are shown and logged here rather than passed to the caller.
    ''' </summary>
    Public Sub closeProgressStatus()
        Try
            lblProgressBarStatus.Visible = False
            progressbarConversionStatus.Visible = False
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString)
            Errortrackingsystem.inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try
    End Sub
#End Region

#Region "MouseCursor"
    ''' <summary>
    ''' One handler serves every format button and turns its text white on hover; ButtonMouseLeave
    ''' turns it back to black. Each control listed must be a GlassButton, or the cast throws.
    ''' </summary>
    Private Sub ButtonMouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoc.MouseEnter, btnHtml.MouseEnter, btnDocx.MouseEnter, btnOdt.MouseEnter, btnOds.MouseEnter, btnOdp.MouseEnter, btnPptx.MouseEnter, btnXlsx.MouseEnter, btnPng.MouseEnter, btnJpg.MouseEnter, btnBmp.MouseEnter, btnExr.MouseEnter, btnh.MouseEnter, btnTiff.MouseEnter, btnRaw.MouseEnter, btnPbm.MouseEnter, btnPcx.MouseEnter, btnPsd.MouseEnter, btnTga.MouseEnter, btnDds.MouseEnter, btnHdr.MouseEnter, btnJp2.MouseEnter, btnPgm.MouseEnter, btnPnm.MouseEnter, btnSgi.MouseEnter, btnBw.MouseEnter, btnRgb.MouseEnter, btnRgba.MouseEnter, btnVtf.MouseEnter, btnAvi.MouseEnter, btnDv.MouseEnter, btnFlv.MouseEnter, btnMp3.MouseEnter, btnWma.MouseEnter, btnMp4.MouseEnter, btn3gp.MouseEnter, btnOgg.MouseEnter, btnQuickTime.MouseEnter, btnAndroid.MouseEnter, btnDvd.MouseEnter, btnipod.MouseEnter, btnBlackberry.MouseEnter, btnVcd.MouseEnter, btnLg.MouseEnter, btnPalm.MouseEnter, btnPsp.MouseEnter, btnPs3.MouseEnter, btnZen.MouseEnter, btnRockbox.MouseEnter, btnBravia.MouseEnter, btnMobile.MouseEnter, btnNokia.MouseEnter, btnMpg.MouseEnter, btnAac.MouseEnter, btnMp2.MouseEnter, btnWav.MouseEnter, btnFlac.MouseEnter, btnRm.MouseEnter, btnMkv.MouseEnter, btnSwfAV.MouseEnter, btniPad.MouseEnter, btniPhone.MouseEnter, btnWmv.MouseEnter
        CType(sender, CodeVendor.Controls.GlassButton).ForeColor = Color.White
    End Sub

    Private Sub ButtonMouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoc.MouseLeave, btnHtml.MouseLeave, btnDocx.MouseLeave, btnOdt.MouseLeave, btnOds.MouseLeave, btnOdp.MouseLeave, btnPptx.MouseLeave, btnXlsx.MouseLeave, btnPng.MouseLeave, btnJpg.MouseLeave, btnBmp.MouseLeave, btnExr.MouseLeave, btnh.MouseLeave, btnTiff.MouseLeave, btnRaw.MouseLeave, btnPbm.MouseLeave, btnPcx.MouseLeave, btnPsd.MouseLeave, btnTga.MouseLeave, btnDds.MouseLeave, btnHdr.MouseLeave, btnJp2.MouseLeave, btnPgm.MouseLeave, btnPnm.MouseLeave, btnSgi.MouseLeave, btnBw.MouseLeave, btnRgb.MouseLeave, btnRgba.MouseLeave, btnVtf.MouseLeave, btnAvi.MouseLeave, btnDv.MouseLeave, btnFlv.MouseLeave, btnMp3.MouseLeave, btnWma.MouseLeave, btnMp4.MouseLeave, btn3gp.MouseLeave, btnOgg.MouseLeave, btnQuickTime.MouseLeave, btnAndroid.MouseLeave, btnDvd.MouseLeave, btnipod.MouseLeave, btnBlackberry.MouseLeave, btnVcd.MouseLeave, btnLg.MouseLeave, btnPalm.MouseLeave, btnPsp.MouseLeave, btnPs3.MouseLeave, btnZen.MouseLeave, btnRockbox.MouseLeave, btnBravia.MouseLeave, btnMobile.MouseLeave, btnNokia.MouseLeave, btnMpg.MouseLeave, btnAac.MouseLeave, btnMp2.MouseLeave, btnWav.MouseLeave, btnFlac.MouseLeave, btnRm.MouseLeave, btnMkv.MouseLeave, btnSwfAV.MouseLeave, btniPad.MouseLeave, btniPhone.MouseLeave, btnWmv.MouseLeave
        CType(sender, CodeVendor.Controls.GlassButton).ForeColor = Color.Black
    End Sub
#End Region

    ''' <summary>
    ''' For each busy worker, cancelling sets CancellationPending and then kills its tool. Killing
    ''' the process is what lets WaitForExit in that worker return, after which the worker marks
    ''' itself cancelled.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Try
            ' The bar jumps to 80 when cancelling starts, or to its end when an audio or video
            ' file's length in seconds made its Maximum smaller.
            updateProgressStatus(Math.Min(80, progressbarConversionStatus.Maximum), My.Resources.Resources.Cancellingprocess)
            ' Hiding the button straight away keeps a second click from running the cancel steps
            ' again.
            btnCancel.Hide()
            If Me.BackgroundWorker1.IsBusy = True Then

                BackgroundWorker1.CancelAsync()
                backgroundworker1.Dispose()
                Dim processState As Boolean
                ' HasExited is read first so Kill runs only on a process that is still running.
                processState = ffmpeg_process.HasExited
                If processState = False Then
                    ffmpeg_process.Kill()
                End If

                ' Reset only when the ffmpeg worker was busy; the other workers do not touch it.
                processstateinformation = False

            End If

            If Me.BackgroundWorkerDocumentConversion.IsBusy = True Then

                BackgroundWorkerDocumentConversion.CancelAsync()
                If Not odfConverterProcess.HasExited Then odfConverterProcess.Kill()
                backgroundworkerdocumentconversion.Dispose()

            End If

            If Me.BackgroundWorkerPdftoHtml.IsBusy = True Then
                backgroundworkerpdftohtml.CancelAsync()
                backgroundworkerpdftohtml.Dispose()
                If Not pdftohtmlProcess.HasExited Then pdftohtmlProcess.Kill()

            End If

            If Me.BackgroundWorkerforflvtool.IsBusy = True Then
                backgroundworkerforflvtool.CancelAsync()
                backgroundworkerforflvtool.Dispose()
                Dim processState As Boolean
                processState = flvtool2process.HasExited
                If processState = False Then
                    flvtool2process.Kill()
                End If
            End If

            ' Image conversion has no external process to kill, and its DoWork never reads
            ' CancellationPending, so the file being converted still finishes.
            If Me.BackgroundWorkerImage.IsBusy = True Then
                backgroundworkerimage.CancelAsync()
                backgroundworkerimage.Dispose()

            End If

        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString, My.Resources.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Errortrackingsystem.inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try

        ' Set after the Try block, so the cancel is recorded even if one of the steps above threw.
        operationCanceled = True

    End Sub

    ''' <summary>
    ''' Starting document conversions
    ''' </summary>
    Private Sub BackgroundWorkerDocumentConversion_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerDocumentConversion.DoWork
        ' args(0) holds the converter's command-line arguments and args(1) the converter
        ' executable to run.
        Dim args As Object() = CType(e.Argument, Object())

        Dim converter_Arguments As String = args(0)
        Dim path_To_Converter As String = args(1)
        ' Starting Conversion. Taken out of the function so we can 
        ' wrap it inside a thread.

        Try
            With odfConverterProcess.StartInfo()

                .Arguments = converter_Arguments
                .FileName = path_To_Converter
                .CreateNoWindow = True
                ' With UseShellExecute off, FileName must be the path of an executable file, and
                ' CreateNoWindow then keeps a console window from opening.
                .UseShellExecute = False
            End With

            odfConverterProcess.Start()
            odfConverterProcess.WaitForExit()
            ' Checked only after the process exits. A cancel that killed it therefore ends here
            ' with e.Cancel set, and the completion handler sees Cancelled instead of a finished
            ' file.
            If BackgroundWorkerDocumentConversion.CancellationPending Then e.Cancel = True

        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.Couldnotconvert & ex.ToString, My.Resources.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Errortrackingsystem.inserthandlederror(ex.ToString, "novalue", "novalue")
            ' Cleared on every failure, including one where the converter could not be started at
            ' all.
            openofficeconnection = False
            ' The completion handler then reports the file as failed, not as finished.
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Update Progress Status Based on User State
    ''' </summary>
    Private Sub BackgroundWorkerDocumentConverter_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerDocumentConversion.ProgressChanged
        ' The bar is fixed at 40 whatever the progress value is, and only the UserState text,
        ' passed through NoWhiteSpace, changes. UserState must not be Nothing, or ToString throws.
        Dim status_message As String
        status_message = StringExtensions.NoWhiteSpace(e.UserState.ToString)
        updateProgressStatus(40, status_message)
    End Sub

    ''' <summary>
    ''' Show a message if for some reason the thread fails to exit.
    ''' </summary>
    Private Sub BackgroundWorkerPdftoHtml_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerPdftoHtml.DoWork

        ' sender is only needed if we add a progress bar
        Dim args As Object() = CType(e.Argument, Object())
        ' args(0) holds the arguments. The executable comes from StringExtensions.pdftohtmlPath,
        ' not from args(1).
        Dim pdftohtml_Arguments As String = args(0)
        Dim path_To_pdftohtml As String = args(1)

        Try
            With pdftohtmlProcess.StartInfo()
                .Arguments = pdftohtml_Arguments
                .FileName = StringExtensions.pdftohtmlPath
                .CreateNoWindow = True
                .UseShellExecute = False
            End With

            pdftohtmlProcess.Start()
            pdftohtmlProcess.WaitForExit()
            ' As in the document worker, cancellation is only seen after the killed process has
            ' exited.
            If BackgroundWorkerPdftoHtml.CancellationPending Then e.Cancel = True

        Catch ex As Exception
            ' Unlike the document and image workers, this one does not rethrow, so a failed run
            ' completes without an Error.
            dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.Couldnotconvert & ex.ToString, My.Resources.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Errortrackingsystem.inserthandlederror(My.Resources.Resources.Couldnotconvert & ex.ToString, "novalue", "novalue")
        End Try


    End Sub

    Private Sub BackgroundWorkerImage_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerImage.DoWork
        Dim args As Object() = CType(e.Argument, Object())
        Dim filetoconvert As String = args(0)
        Dim destinationfile As String = args(1)
        ' Stored before the conversion starts, so the setting names this destination even when
        ' loading or saving fails.
        My.Settings.tempfile = destinationfile

        Try

            ' DevIL picks the formats from the file contents and the destination name. The Using
            ' block disposes the bitmap even when SaveBitmap throws.
            Using bmp As Bitmap = DevIL.DevIL.LoadBitmap(filetoconvert)
                DevIL.DevIL.SaveBitmap(destinationfile, bmp)
            End Using

        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.Couldnotconvert & ex.ToString, My.Resources.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Errortrackingsystem.inserthandlederror(My.Resources.Resources.Couldnotconvert & ex.ToString, "novalue", "novalue")
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' A destination that does not exist brings up a warning and falls back to the source folder's
    ''' text.
    ''' </summary>
    Private Sub textboxDestinationFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not IO.Directory.Exists(textboxDestinationFolder.Text) Then
            dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.Selectvalidtofolder, My.Resources.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            textboxDestinationFolder.Text = textboxSourceFolder.Text
        End If
    End Sub
    ''' <summary>
    ''' A source that does not exist only brings up a warning and keeps the typed text. Folder
    ''' details are refreshed only for a directory that exists.
    ''' </summary>
    Private Sub textboxSourceFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not IO.Directory.Exists(textboxSourceFolder.Text) Then
            dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.Selectvalidtofolder, My.Resources.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        Else
            updateFolderDetails(textboxSourceFolder.Text)

        End If
    End Sub
    ''' <summary>
    ''' args(0) holds the arguments and args(1) the output path the tool was given.
    ''' </summary>
    Private Sub BackgroundWorkerforpdftodoc_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerforpdftodoc.DoWork
        Dim args As Object() = CType(e.Argument, Object())
        Dim pdftool_Arguments As String = args(0)
        Dim getfilename As Object
        Dim outputfile As String = args(1)

        Try
            With pdftodocProcess.StartInfo()
                .Arguments = pdftool_Arguments
                .FileName = StringExtensions.pdftool
                .CreateNoWindow = False
                ' With UseShellExecute on, CreateNoWindow has no effect, so the tool runs in a
                ' window of its own.
                .UseShellExecute = True
            End With
            pdftodocProcess.Start()
            pdftodocProcess.WaitForExit()
            ' This is built only after the converter exits, by adding .doc to the output path the
            ' tool was given. For example, dest\report\report gives dest\report\report.doc.
            getfilename = Path.GetDirectoryName(outputfile) & "\" & Path.GetFileNameWithoutExtension(outputfile) & ".doc"

        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.Couldnotconvert & ex.ToString, My.Resources.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Logged against the ConvertFrom and totypefile values, not as a handled error, and
            ' not rethrown, so the worker completes normally.
            Errortrackingsystem.errortracking(Errortrackingsystem.ConvertFrom, Errortrackingsystem.totypefile, ex.ToString, "")
        End Try

    End Sub

    ''' <summary>
    ''' Only args(0) is read, since the executable comes from StringExtensions.flvtool.
    ''' </summary>
    Private Sub BackgroundWorkerforflvtool_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerforflvtool.DoWork
        Dim args As Object() = CType(e.Argument, Object())
        Dim flvtool2_Arguments As String = args(0)

        Try
            With flvtool2process.StartInfo()
                .Arguments = flvtool2_Arguments
                .FileName = StringExtensions.flvtool
                .CreateNoWindow = False
                .UseShellExecute = True
            End With
            flvtool2process.Start()
            ' Blocks this worker until flvtool2 exits or the cancel button kills it. No
            ' CancellationPending check follows, so a killed run completes like a finished one.
            flvtool2process.WaitForExit()

        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.Couldnotconvert & ex.ToString, My.Resources.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' As in the pdf-to-doc worker, the error is logged and not rethrown.
            Errortrackingsystem.errortracking(Errortrackingsystem.ConvertFrom, Errortrackingsystem.totypefile, ex.ToString, "")
        End Try

    End Sub


End Class
