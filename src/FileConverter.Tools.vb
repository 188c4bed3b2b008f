' Handlers for a Windows Forms file-converter form: they check the source and destination path
' boxes, restyle disabled browse buttons to match the current theme, read a media file's length
' through the Windows Shell, and run external conversion tools on background workers. Editing the
' source path leads either to UpdateFileDetails or to chkFromFileEntered. Each DoWork handler
' unpacks an Object array argument, starts a form-level Process object through the shell and
' blocks until it exits. Failures are shown in dlgMsgBox and passed to errortracking.
Imports System.Drawing.Imaging
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.ComponentModel.Design
Imports System.ComponentModel
Imports System.IO
Imports System.Xml.Serialization
Imports System.Security.AccessControl
Imports System.Xml.XPath

Partial Public Class FileConverter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the destination's folder does not exist, the user is warned and the box is reset to the
    ''' source's folder plus the source name without its extension, so source "C:\in\a.pdf" gives
    ''' "C:\in\a".
    ''' </summary>
    Private Sub textboxDestinationPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not Directory.Exists(Path.GetDirectoryName(textboxDestinationPath.Text)) Then
            dlgMsgBox.DlgMsgBox_show(My.Resources.Selectvalidtofolder, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Information)
            textboxDestinationPath.Text = Path.GetDirectoryName(textboxSourcePath.Text) & "\" & Path.GetFileNameWithoutExtension(textboxSourcePath.Text)

        End If

    End Sub

    Private Sub textboxSourcePath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' An existing file refreshes the details shown for it; any other text goes to
        ' chkFromFileEntered with no event arguments.
        If File.Exists(textboxSourcePath.Text) Then

            UpdateFileDetails(textboxSourcePath.Text)
        Else
            chkFromFileEntered(textboxSourcePath.Text, Nothing)


        End If
    End Sub

    ''' <summary>
    ''' Only disabled buttons are changed, and enabled ones are left as they are. BlueWheels just
    ''' darkens the border and keeps the background image. The other three named themes clear the
    ''' image and turn the button grey, and any other theme leaves the button untouched.
    ''' </summary>
    Private Sub dehighlightbrowseButton(ByVal inputButton As GlassButton)
        If My.Settings.Theme = My.Resources.BlueWheels Then
            If (inputButton.Enabled.Equals(False)) Then
                inputButton.OuterBorderColor = Color.DarkSlateGray
            End If

        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            If (inputButton.Enabled.Equals(False)) Then
                inputButton.BackgroundImage = Nothing
                inputButton.OuterBorderColor = Color.DimGray

                inputButton.ForeColor = Color.DimGray
                inputButton.BackColor = Color.Silver
            End If
        ElseIf My.Settings.Theme = My.Resources.LightGreen Then
            If (inputButton.Enabled.Equals(False)) Then
                inputButton.BackgroundImage = Nothing
                inputButton.OuterBorderColor = Color.DimGray

                inputButton.ForeColor = Color.DimGray
                inputButton.BackColor = Color.Silver
            End If

        ElseIf My.Settings.Theme = My.Resources.LightBlue Then
            If (inputButton.Enabled.Equals(False)) Then
                inputButton.BackgroundImage = Nothing
                inputButton.OuterBorderColor = Color.DimGray

                inputButton.ForeColor = Color.DimGray
                inputButton.BackColor = Color.Silver
            End If

        End If
    End Sub



    ''' <summary>
    '''  This function returns the length of the SWF/SHOCKWAVE movie in ... minutes:seconds
    ''' </summary>
    Public Function GetDuration(ByVal MovieFullPath As String) As String
        ' These are typed as Object, so every Shell member used below is late-bound and resolved
        ' only at run time.
        Dim Item As Object = Nothing
        Dim objShell As Object = Nothing
        Dim objFolder As Object = Nothing
        Dim FileLenght As String = ""

        If File.Exists(MovieFullPath) Then
            ' The Shell COM object is created for each call, and the file's folder is scanned item
            ' by item until a display name equals the file name.
            objShell = CreateObject("Shell.Application")
            objFolder = objShell.Namespace(Path.GetDirectoryName(MovieFullPath))
            For Each Item In objFolder.Items
                Dim filePath As String = Path.GetFileName(MovieFullPath)
                If Item.Name = Path.GetFileName(MovieFullPath) Then
                    ' Returns what the Shell reports in its Length column (27 since Windows Vista) for
                    ' the item whose name matches; no match or a missing file gives "".
                    FileLenght = objFolder.GetDetailsOf(Item, 27).ToString
                    Exit For
                End If
            Next
        Else
            FileLenght = ""
        End If
        Return FileLenght

    End Function


    ' This event handler slugs off the pdf to doc converting process
    Private Sub BackgroundWorkerPdftoDoc_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) _
        Handles BackgroundWorkerforpdftodoc.DoWork
        ' e.Argument must be an Object array: the tool arguments at index 0 and the destination
        ' file path at index 1.
        Dim arguments As Object() = CType(e.Argument, Object())
        Dim ProcessParameter As String = CStr(arguments(0))
        Dim toFileLocation As String = CStr(arguments(1))
        Try

            ' With UseShellExecute True the tool starts through the shell, and CreateNoWindow then
            ' has no effect.
            With pdftodocProcess.StartInfo
                .Arguments = ProcessParameter
                .FileName = pdftool
                .CreateNoWindow = False
                .UseShellExecute = True
            End With

            pdftodocProcess.Start()
            ' This blocks the worker thread, not the UI thread, until the tool finishes.
            pdftodocProcess.WaitForExit()
            ' Cancellation is checked only after the tool has exited, so a pending cancel does not
            ' stop the running process; it only marks the result as cancelled.
            If BackgroundWorkerforpdftodoc.CancellationPending Then e.Cancel = True

            ' Derived from the destination path with its extension made ".doc": "C:\out\a.doc"
            ' gives "C:\out\a.doc".
            tmpDocFile = Path.GetDirectoryName(toFileLocation) & "\" & Path.GetFileNameWithoutExtension(toFileLocation) & ".doc"
        Catch ex As Exception
            ' The full exception text is appended to the message, and the failure is then logged
            ' against the form's fromofficefile and toofficefile values.
            dlgMsgBox.DlgMsgBox_show(My.Resources.Couldnotconvert & ex.ToString, My.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            errortracking(fromofficefile, toofficefile, ex.ToString, "")
        End Try
    End Sub

    ' This event handler slugs off the flvtool2 process
    Private Sub BackgroundWorkerforflvtool_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) _
        Handles BackgroundWorkerforflvtool.DoWork
        ' Only index 0, the tool's argument string, is read here.
        Dim arguments As Object() = CType(e.Argument, Object())
        Dim ProcessParameter As String = CStr(arguments(0))
        Try
            With flvtool2process.StartInfo
                .Arguments = ProcessParameter
                .FileName = flvtool
                .CreateNoWindow = False
                .UseShellExecute = True
            End With
            ' This reuses the form-level flvtool2process, so its StartInfo is reset before each
            ' run.
            flvtool2process.Start()
            flvtool2process.WaitForExit()
            If BackgroundWorkerforflvtool.CancellationPending Then e.Cancel = True
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(My.Resources.Couldnotconvert & ex.ToString, My.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            ' This logs against ConvertFrom and totypefile, not the office-file fields used by the
            ' PDF worker.
            errortracking(ConvertFrom, totypefile, ex.ToString, "")
        End Try
    End Sub

End Class
