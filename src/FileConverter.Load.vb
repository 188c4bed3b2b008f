Imports System
Imports System.IO
Imports System.threading
Imports System.ComponentModel
Imports CodeVendor.Controls
Imports System.Management

Partial Public Class FileConverter
    Inherits System.Windows.Forms.Form

    Private Sub FileConversion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono raises Load again each time the converter puts the page back into its panel; as on
        ' Windows it runs once, so the chosen file and output path survive a page switch.
        Static loaded As Boolean
        If loaded Then Exit Sub
        loaded = True
        Try
            SetTheme()
            Me.GroupBoxfile.GroupTitle = My.Resources.strFileconversion
            ' The output browse button starts disabled on every load, whether or not a file is
            ' already selected.
            btnOutputBrowse.Enabled = False
            dehighlightbrowseButton(btnOutputBrowse)
            ' In VB a String compared with Nothing is treated as an empty string, so both Nothing
            ' and "" skip the detail and warning steps.
            If selectedFile <> Nothing Then
                If File.Exists(selectedFile) = True Then
                    UpdateFileDetails(selectedFile)
                Else
                    ' A path that no longer exists only raises a warning, and the file details are
                    ' left as they were.
                    dlgMsgBox.DlgMsgBox_show(My.Resources.Selectsavalidexistingfiletoconvert, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                End If
            End If
        Catch ex As Exception
            ' Any failure in the steps above is shown to the user in full and then logged, so
            ' loading never throws out of this handler.
            dlgMsgBox.DlgMsgBox_show(ex.ToString)
            inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try
    End Sub

End Class
