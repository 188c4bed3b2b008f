' A dialog that gathers PDF conversion options and turns them into a command-line style parameter
' string. On load it applies the saved theme, selects default spacing, zoom and all pages, and
' disables the page range boxes. The page combo box turns those boxes on and off. OK reads the
' boxes, checks the page range, builds the string, saves the settings and closes. Cancel only sets
' the cancel flag and closes, so the public fields are what is left to read once the form is gone.
Imports CodeVendor

Public Class PdfSettings

    ''' <summary>
    ''' Only Cancel sets this flag, and OK never changes it, so a True value after closing means
    ''' Cancel was pressed.
    ''' </summary>
    Public cancelConversion As Boolean

    ''' <summary>
    ''' OK sets " -f start -l end -b spacing -z zoom", each with a leading space. For example,
    ''' pages 2 to 5 give " -f 2 -l 5 -b ... -z ...", and all pages give " -b ... -z ...".
    ''' </summary>
    Public pdfConversionParameters As String = ""
    ''' <summary>
    ''' These copies of the box texts are taken at OK and are public, so they can still be read
    ''' after the form closes.
    ''' </summary>
    Public spacenumber As String = ""
    Public zoomnumber As String = ""
    Public startpagevalue As String = ""
    Public endpagevalue As String = ""
    ''' <summary>
    ''' These Integer forms of the page boxes are used only for the start-versus-end check.
    ''' </summary>
    Dim endpageval As Integer
    Dim startpageval As Integer


    ''' <summary>
    ''' The saved theme name is compared with resource strings and the first match wins. Any other
    ''' name falls to the last branch, which only recolours the two group boxes and the general
    ''' group's text.
    ''' </summary>
    Private Sub SetTheme()
        If My.Settings.Theme = My.Resources.BlueWheels Then
            Me.BackgroundImage = My.Resources.bluewheels_usersettings
            groupBoxPreference.ForeColor = Color.White
            groupboxgeneral.ForeColor = Color.White
            lblPageRange.ForeColor = Color.White
            lblspacebtweencharector.ForeColor = Color.White
            Lblfrom.ForeColor = Color.White
            Lblto.ForeColor = Color.White
            Lbloutput.ForeColor = Color.White
            btnOK.ForeColor = Color.White
            btnCancel.ForeColor = Color.White
            groupBoxPreference.CustomGroupBoxColor = Color.Black
            groupboxgeneral.CustomGroupBoxColor = Color.Black
            groupBoxPreference.BorderColor = Color.White
            groupboxgeneral.BorderColor = Color.White
            ' Labels in the preference group are recoloured by type, so every label placed there
            ' follows the theme without being named.
            For Each ctrl As Control In groupBoxPreference.Controls
                If TypeOf ctrl Is Label Then
                    DirectCast(ctrl, Label).ForeColor = Color.White
                End If
            Next
        Else
            If My.Settings.Theme = My.Resources.PinkFlower Then
                Me.BackColor = Color.LavenderBlush
                groupBoxPreference.ForeColor = Color.White
                groupboxgeneral.ForeColor = Color.White
                groupBoxPreference.CustomGroupBoxColor = Color.DarkRed
                groupboxgeneral.CustomGroupBoxColor = Color.DarkRed
                lblPageRange.ForeColor = Color.Crimson
                lblspacebtweencharector.ForeColor = Color.Crimson
                Lblfrom.ForeColor = Color.Crimson
                Lblto.ForeColor = Color.Crimson
                Lbloutput.ForeColor = Color.Crimson
                btnOK.ForeColor = Color.Crimson
                btnCancel.ForeColor = Color.Crimson
                groupBoxPreference.BorderColor = Color.Gray
                groupboxgeneral.BorderColor = Color.Gray


                For Each ctrl As Control In groupBoxPreference.Controls
                    If TypeOf ctrl Is Label Then
                        DirectCast(ctrl, Label).ForeColor = Color.Crimson
                    End If
                Next
            Else
                If My.Settings.Theme = My.Resources.LightGreen Then
                    Me.BackColor = Color.Honeydew
                    groupBoxPreference.CustomGroupBoxColor = Color.DarkSlateGray
                    groupboxgeneral.CustomGroupBoxColor = Color.DarkSlateGray
                Else
                    groupBoxPreference.CustomGroupBoxColor = Color.DarkSlateGray
                    groupboxgeneral.CustomGroupBoxColor = Color.DarkSlateGray
                    groupboxgeneral.ForeColor = Color.White

                End If
            End If
        End If
    End Sub

    Private Sub comboboxforpages_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboboxforpages.SelectedIndexChanged
        ' Index 1 means a page range and index 0 means all pages. Any other index leaves the boxes
        ' as they are.
        If comboboxforpages.SelectedIndex = 1 Then
            startpage.Enabled = True
            endpage.Enabled = True
            Lblfrom.Enabled = True
            Lblto.Enabled = True
        End If
        If comboboxforpages.SelectedIndex = 0 Then
            startpage.Enabled = False
            endpage.Enabled = False
            Lblfrom.Enabled = False
            Lblto.Enabled = False
        End If
    End Sub

    Private Sub PdfSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetTheme()

        groupBoxPreference.GroupTitle = My.Resources.strReconstructionmode
        groupboxgeneral.GroupTitle = My.Resources.strGeneral

        ' Defaults are chosen by list position, not by value.
        Domainspacebetweencharacters.SelectedIndex = 100
        Domainforzoomin.SelectedIndex = 50
        ' Moving from no selection to index 0 raises SelectedIndexChanged, which already disables
        ' the page boxes, and the block below disables them directly as well.
        comboboxforpages.SelectedIndex = 0
        If comboboxforpages.SelectedIndex = 0 Then
            startpage.Enabled = False
            endpage.Enabled = False
            Lblfrom.Enabled = False
            Lblto.Enabled = False
        End If
        btnOK.Text = My.Resources.Ok
        btnCancel.Text = My.Resources.Cancel
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The flag is set before Close, so it already holds True when the closed form is read.
        cancelConversion = True
        Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim DlgMsgBoxText As String = ""
        ' Set anew on each OK, so an earlier conversion's page range is not kept.
        pdfConversionParameters = ""

        spacenumber = Domainspacebetweencharacters.Text
        zoomnumber = Domainforzoomin.Text
        startpagevalue = startpage.Text
        endpagevalue = endpage.Text


        ' The page boxes count only when a page range is chosen: with all pages they are disabled
        ' but keep their text. In VB a String compared with Nothing is also True when it is empty,
        ' so this block runs unless both page boxes are empty.
        If comboboxforpages.SelectedIndex = 1 And Not (startpagevalue = Nothing And endpagevalue = Nothing) Then
            ' Both boxes must hold whole-number text here. For example, start 2 and end 5 pass the
            ' check below and add " -f 2 -l 5".
            endpageval = Convert.ToInt32(endpagevalue)
            startpageval = Convert.ToInt32(startpagevalue)

            ' With start 5 and end 2, the message is shown, settings are reloaded and the form
            ' stays open. The parameter string is still empty, so OK can be pressed again.
            If startpageval > endpageval Then
                DlgMsgBoxText = My.Resources.Startpageisgreaterthanendpageentervalidrange
                dlgMsgBox.DlgMsgBox_show(DlgMsgBoxText)

                My.Settings.Reload()
                Return
            End If
            If startpagevalue <> Nothing Then
                pdfConversionParameters &= " -f " & startpagevalue
            End If
            If endpagevalue <> Nothing Then
                pdfConversionParameters &= " -l " & endpagevalue
            End If
        End If
        spacenumber = Domainspacebetweencharacters.Text
        ' Spacing and zoom are appended after any page flags, so a range gives " -f 2 -l 5 -b ..."
        ' and all pages gives only the last two flags.
        pdfConversionParameters &= " -b " & spacenumber
        zoomnumber = Domainforzoomin.Text
        pdfConversionParameters &= " -z " & zoomnumber

        ' Settings are saved only on an OK that passes the range check; Cancel closes without
        ' saving.
        My.Settings.Save()
        Close()
    End Sub
End Class
