Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.IO
Imports System.IO.Path
Imports System.Runtime.ConstrainedExecution

Partial Public Class FolderConverter
    Inherits System.Windows.Forms.Form

    'function to handle from folder scenario on combo box change
#Region "Folder:From folder combo box:selected index changed"
    ''' <summary>
    ''' This function updates conversion list depending on the selected item from combo box
    ''' </summary>
    ''' <param name="sender">Sender.</param>
    ''' <param name="e">Event argument.</param>
    ''' <remarks></remarks>
    Private Sub FromFldrComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles comboboxFromFileType.SelectedIndexChanged
        ' Requires a selected item, because SelectedItem is Nothing when no item is selected and
        ' ToString would then fail.
        UpdateConversionList(comboboxFromFileType.SelectedItem.ToString)
    End Sub

    ''' <summary>
    ''' This function updates conversion list depending on the selected item from combo box
    ''' </summary>
    ''' <param name="inFileType">In file type.</param>
    ''' <remarks>No specific remarks</remarks>
    Private Sub UpdateConversionList(ByVal inFileType As String)

        ' Clears the previous type's buttons first so options from an earlier selection do not
        ' pile up in the panel.
        flowpanelFldrConversions.Controls.Clear()
        Dim fileTypeButtonsAvailable As Object = getOptionButtonsAvailable(inFileType)
        Dim groupElement As Object

        ' An empty text result marks an unsupported type; any other result is walked as a
        ' collection of buttons.
        If fileTypeButtonsAvailable.ToString = "" Then
            flowpanelFldrConversions.Controls.Clear()
            ' Destination browsing stays off while the chosen type has no conversions.
            btnToFldrBrowse.Enabled = False
            dlgMsgBox.DlgMsgBox_show(My.Resources.FileTypenotsupported, My.Resources.UnsupportedFormat, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            For Each groupElement In fileTypeButtonsAvailable
                ' Each element must be a Control for Add to accept it; adding a control moves it
                ' out of any earlier parent.
                flowpanelFldrConversions.Controls.Add(groupElement)
            Next
            ' Makes sure the new buttons are visible and usable.
            flowpanelFldrConversions.Show()
            flowpanelFldrConversions.Enabled = True
        End If

    End Sub

#End Region

End Class
