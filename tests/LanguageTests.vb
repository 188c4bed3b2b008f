Imports System.Globalization
Imports System.Threading

''' <summary>Job 12: the language chosen in the settings is the one the next start shows.</summary>
Public Class LanguageTests

    <Fact>
    Public Sub FrenchReachesTheFormsAndMessagesAndTheButtonsStillConvert()
        Dim before As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Dim dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Try
            Desktop.Reset()
            ' The setting holds the resource text for French, the value the settings page stores.
            CalnoLio.My.Settings.Language = CalnoLio.My.Resources.French
            Dim label As String = Nothing
            ' The label is read in the Shown handler, and the close is queued so it runs after
            ' Shown returns.
            Desktop.OnShown(GetType(Activation)) = Sub(f)
                                                     label = DirectCast(f, Activation).lblActivationKey.Text
                                                     f.BeginInvoke(New Action(AddressOf f.Close))
                                                 End Sub
            StartModule.Main(New String() {})
            Assert.Equal("Clé d'activation :", label)
            Using b As New Drawing.Bitmap(4, 3)
                b.Save(Path.Combine(dir, "pic.png"))
            End Using
            StartModule.selectedFile = Path.Combine(dir, "pic.png")
            Dim p As New FileConverter
            p.Show()
            StartModule.selectedFile = ""
            ' The button is still found by "Jpg", so format names are the same in French.
            p.flowpanelFileConversions.Controls.Cast(Of Button).First(Function(x) x.Text = "Jpg").PerformClick()
            Assert.True(Desktop.PumpUntil(Function() p.flowpanelFileConversions.Enabled))
            Assert.True(File.Exists(Path.Combine(dir, "pic.jpg")))
            ' The only message must be the quit question, in French, asked when Activation closed.
            Assert.Equal("Voulez-vous vraiment quitter l'application ?", Desktop.Messages.Single())
        Finally
            ' Restoring the UI culture and setting langCurrently back to "en" keeps later tests,
            ' which compare with resources, in English.
            Thread.CurrentThread.CurrentUICulture = before
            StartModule.langCurrently = "en"
            Directory.Delete(dir, True)
        End Try
    End Sub
End Class
