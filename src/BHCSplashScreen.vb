''' <summary>
''' Shown first by StartModule.Main and hidden by the Load of Activation or Converter.
''' </summary>
Public Class BHCSplashScreen

    Private Sub BHCSplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = lblVersion.Text & " " & VersionNo
    End Sub

End Class
