' Entry point that shows the splash screen and takes a folder or file from the command line. It
' then settles the UI language, reading it from the registry when no setting exists yet, and
' chooses the first form. A stored key that verifies opens the Converter directly. A registry
' install date more than 14 days old shows the Activation form with only the buy option. Otherwise
' the trial state loaded from My.Settings decides how the Activation form is shown.
Imports CalnoLio.My.Resources

Public Module StartModule
    ''' <summary>
    ''' Two-letter code, or "en" when the saved language matches none of the known names.
    ''' </summary>
    Public langCurrently As String
    Public selectedFolder As String = ""
    Public selectedFile As String = ""
    Public themeChanged As String = My.Settings.Theme

    Public Sub Main(ByVal args As String())

        BHCSplashScreen.Show()
        Windows.Forms.Application.EnableVisualStyles()
        Windows.Forms.Application.DoEvents()


        ' "-d path" fills selectedFolder and "-f path" fills selectedFile; any other first
        ' argument is ignored.
        If args IsNot Nothing And Not args.Length = 0 Then
            If args(0).ToString() = "-d" Then
                selectedFolder = args(1).ToString()
            ElseIf args(0).ToString() = "-f" Then
                selectedFile = args(1).ToString()
            End If
        End If

        ' This runs before the Select below, so a language found in the registry takes effect on
        ' this launch.
        If My.Settings.Language = "" Then

            getsetLanguageFromInno()

        End If


        ' The setting holds the localized display name from Resources, not a culture code. A name
        ' that matches nothing leaves the UI culture unchanged.
        Select Case My.Settings.Language
            Case Resources.Chinese
                My.Application.ChangeUICulture("zh-CHS")
                langCurrently = "ch"

            Case Resources.French
                My.Application.ChangeUICulture("fr-FR")
                langCurrently = "fr"

            Case Resources.German
                My.Application.ChangeUICulture("de-DE")
                langCurrently = "de"

            Case Resources.Japanese
                My.Application.ChangeUICulture("ja-JP")
                langCurrently = "jp"

            Case Resources.Russian
                My.Application.ChangeUICulture("ru-RU")
                langCurrently = "ru"

            Case Resources.Spanish
                My.Application.ChangeUICulture("es-ES")
                langCurrently = "es"

            Case Else
                langCurrently = "en"

        End Select


        Dim A As Activation = New Activation

        Dim b As Converter = New Converter


        ' The saved trial state is copied into the form before any check or dialog uses it.
        A.OnTrial = My.Settings.OnTrial
        A.TrialEnabled = My.Settings.TrialEnabled
        A.blnFirstTime = My.Settings.blnFirst
        A.blnSecondTime = My.Settings.blnSecond


        A.dteStartDate = My.Settings.dteStart
        A.dteLastStart = My.Settings.dteLast
        A.errortrackingdate = My.Settings.dteStart.AddDays(5)

        ' A verified key takes priority over an expired install, and both take priority over the
        ' trial logic.
        If checkActivation() Then
            b.btnBuynow.Hide()
            b.ShowDialog()

        ElseIf chkAlreadyInstalledOver() Then

            A.btnStartTrial.Hide()
            A.btnRunTrial.Hide()
            A.TrialUpdateLabel.Text = Resources.ThanksfortrailNowitstimetoBuy

            A.ShowDialog()

        Else

            ' When TrialDateLeft reports more than 14, the start date is reset to today, both in
            ' settings and on the form.
            If CInt(A.TrialDateLeft()) > 14 Then

                My.Settings.dteStart = Now.Date
                A.dteStartDate = My.Settings.dteStart
            End If

            ' Both checks run before the branch below reads TrialEnabled and OnTrial.
            A.TrialDateCheck()
            A.TrialDateFraudCheck()

            ' An enabled trial offers only the run button. A trial that is not enabled and not
            ' running offers the start button. A trial that is running but disabled shows the buy
            ' message.
            If A.TrialEnabled = True Then

                A.btnStartTrial.Hide()
                A.btnRunTrial.Enabled = True
                A.UpdateTrialActivationScreen()
                A.ShowDialog()

            ElseIf A.TrialEnabled = False And A.OnTrial = False Then

                A.btnStartTrial.Enabled = True
                A.btnRunTrial.Hide()
                A.ShowDialog()

            ElseIf A.TrialEnabled = False And A.OnTrial = True Then

                A.btnRunTrial.Hide()
                A.TrialUpdateLabel.Text = Resources.ThanksfortrailNowitstimetoBuy
                A.ShowDialog()

            End If
        End If


    End Sub

    Private Function checkActivation() As Boolean

        ' An empty value means no key was ever stored, so it is rejected without being checked.
        Dim encKey As String = My.Settings.convertact

        If encKey.Length = 0 Then

            'no encrypted Key
            Return False
        End If

        If Activation.checkKey(encKey) Then

            Return True
        End If

        Return False
    End Function

    Private Function chkAlreadyInstalledOver()

        Try

            Dim folder As String

            ' A missing key or value gives Nothing, which counts as not installed before.
            folder = My.Computer.Registry.GetValue(regLocation, "Value", Nothing)


            If folder = Nothing Then

            Else

                Dim datefromReg As Date

                datefromReg = folder

                ' An install date 15 days before today gives 15 > 14 and returns True; exactly 14
                ' days returns False.
                If Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Day, datefromReg.Date, Microsoft.VisualBasic.DateAndTime.Now.Date) > 14 Then


                    Return True

                End If

            End If


        Catch ex As Exception
            ' A read or date-conversion failure is shown and logged, and the function then falls
            ' through to False.
            dlgMsgBox.DlgMsgBox_show(Resources.Probleminreadingregistry & ex.ToString, Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Errortrackingsystem.inserthandlederror(Resources.Probleminreadingregistry & ex.ToString, "novalue", "novalue")
        End Try


        Return False


    End Function

    Private Sub getsetLanguageFromInno()


        Try

            ' ToString throws when the value is missing; the catch below shows a warning and logs
            ' it, and Language keeps its old value.
            Dim lang As String = My.Computer.Registry.GetValue(regLocation, "Language", Nothing).ToString.ToLower


            ' These codes match the ones Main writes to langCurrently. Any unknown code falls back
            ' to English.
            Select Case lang

                Case "ch"

                    My.Settings.Language = Resources.Chinese

                Case "fr"

                    My.Settings.Language = Resources.French

                Case "de"

                    My.Settings.Language = Resources.German

                Case "jp"
                    My.Settings.Language = Resources.Japanese


                Case "ru"
                    My.Settings.Language = Resources.Russian

                Case "es"
                    My.Settings.Language = Resources.Spanish

                Case "en"
                    My.Settings.Language = Resources.English

                Case Else
                    My.Settings.Language = Resources.English


            End Select

        Catch ex As Exception

            dlgMsgBox.DlgMsgBox_show(ex.ToString, Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Errortrackingsystem.inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try


    End Sub

End Module
