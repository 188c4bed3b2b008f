''' <summary>
''' Page with the product name, version, build, copyright and the product and company links.
''' </summary>
Public Class AboutBox

    Private Sub SetTheme()
        If My.Settings.Theme = My.Resources.BlueWheels Then
            Me.BackColor = Color.Black
            groupboxAbout.CustomGroupBoxColor = Color.Black
            groupboxAbout.BorderColor = Color.White
            For Each ctrl As Control In groupboxAbout.Controls
                ' LinkLabel derives from Label, so this test must come before the Label test; in
                ' the other order link labels would only get a white ForeColor and keep their
                ' default link color.
                If TypeOf ctrl Is LinkLabel Then
                    DirectCast(ctrl, LinkLabel).LinkColor = Color.White
                ElseIf TypeOf ctrl Is Label Then
                    ctrl.ForeColor = Color.White
                End If
            Next
        ElseIf My.Settings.Theme = My.Resources.PinkFlower Then
            Me.BackColor = Color.LavenderBlush
            groupboxAbout.CustomGroupBoxColor = Color.DarkRed
        ElseIf My.Settings.Theme = My.Resources.LightGreen Then
            Me.BackColor = Color.Honeydew
        End If
    End Sub

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The theme is applied before the texts are filled, so it only sets colors and never
        ' overwrites any text set below.
        SetTheme()
        lblProductName.Text = Application.ProductName
        ' The designer text holds {0} for the version and {1} for the build.
        lblVersion.Text = String.Format(lblVersion.Text, VersionNo, Buildid)
        ' The link labels show the same addresses that their click handlers open.
        linklabelProduct.Text = productSitelink
        linklabelCompany.Text = companySitelink
    End Sub

    Private Sub linklabelProduct_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linklabelProduct.LinkClicked
        ' The address goes to xdg-open, the desktop's opener for links, so the default browser
        ' shows the page.
        Process.Start("xdg-open", productSitelink)
    End Sub

    Private Sub linklabelCompany_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linklabelCompany.LinkClicked
        Process.Start("xdg-open", companySitelink)
    End Sub
End Class
