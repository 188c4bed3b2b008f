Imports DevIL
Imports System.IO
Imports System.Threading
Imports CodeVendor.Controls
Partial Public Class FileConverter
    Inherits System.Windows.Forms.Form
    '/***********************************/
    'Declaration for conversion of document with PDF to Html
    Private Sub updateConversionList(ByVal inFileType As String)
        Try
            ' Entries are lowercase with a leading dot, matching Path.GetExtension output after
            ' ToLower. Any type listed here is rejected before the available buttons are even
            ' considered.
            Dim unconvertableList() As String = {".txt", ".doc", ".rtf", ".csv", ".tsv", ".html", ".sxw", ".xls", ".ppt", ".sxc", ".sxi", ".swf", ".svg", ".odg"}
            '.svg is not converted by me as it is just changing the file extension name and content remains same so is .html, .swf, .txt is useless that cannot be changed into doc, .sxc, .sxi, .xls, .ppt, .svg cannot be changed
            Dim buttonItem As Object
            ' The panel is cleared first, so a rejected type leaves no stale conversion buttons
            ' behind.
            flowpanelFileConversions.Controls.Clear()
            Dim buttonList As Object = getOptionButtonsAvailable(inFileType) 'for opened file type shows the buttons which will convert it into different file types
            If unconvertableList.Contains(inFileType.ToLower) Then
                dlgMsgBox.DlgMsgBox_show((My.Resources.Resources.FileTypenotsupported) & ". " & (My.Resources.Resources.Tryfullversion), My.Resources.Resources.UnsupportedFormat, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1) 'prevent conversion this filetype is not supported by the current program version
                textboxSourcePath.Clear()
                textboxDestinationPath.Clear()
                btnOutputBrowse.Enabled = False
                Return
            ElseIf buttonList.ToString() = "" Then
                dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.FileTypenotsupported, My.Resources.Resources.UnsupportedFormat, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                textboxSourcePath.Clear()
                textboxDestinationPath.Clear()
                btnOutputBrowse.Enabled = False
                Return
            Else
                For Each buttonItem In buttonList
                    flowpanelFileConversions.Controls.Add(buttonItem) 'add the button to the flow panel
                Next buttonItem
            End If
            flowpanelFileConversions.Show()
            flowpanelFileConversions.Enabled = True
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString)
            inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try
    End Sub

    Public Sub fnFileDocumentConverter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHtml.Click, btnDocx.Click, btnOdt.Click, btnOds.Click, btnXlsx.Click, btnOdp.Click, btnPptx.Click, btnDoc.Click
        Try
            Dim clickedbutton As Windows.Forms.Button
            clickedbutton = CType(sender, Windows.Forms.Button)
            dehighlightButton(buttonselected)                                                                    'takes care to dehighlight the previous button highlighted
            highlightButton(CType(clickedbutton, GlassButton))                                                   '///passing the param as the same class. No need to typecast
            buttonselected = CType(clickedbutton, GlassButton)                                                   'store the present button

            Dim totype As String = clickedbutton.Text.ToLower 'get the extension name to be converted to
            Dim strSourcefilepath As String = textboxSourcePath.Text
            ' Lowercased, so "A.PDF" takes the PDF branches below as "a.pdf" does.
            Dim strFromfileext As String = Path.GetExtension(textboxSourcePath.Text).ToLower
            ' The document path keys the error table by the extension with its dot, e.g. ".pdf".
            ' The audio/video path uses the extension without it.
            fromofficefile = strFromfileext
            toofficefile = totype
            Dim tableName As String = "table_Errorlist"
            Dim getCount As String = retrievingthecount(tableName)
            ' getCount is a String, and the comparison with 30 converts it at run time. A
            ' non-numeric count throws into the Catch.
            If getCount > 30 Then 'if count > 30 then retreive the errors which occured more than 5times which can happen with format settings file
                retrevingerrorfromtable(tableName)
            End If
            Dim errID As Object
            ' Ensures a row exists for this format pair. A missing value and an empty value both
            ' compare equal to Nothing here, so either one creates the row.
            errID = Retrevingfromerrorfile("ID", fromofficefile, toofficefile) 'value iniitaly check if it is equal to null
            If errID = Nothing Then
                insert(fromofficefile, toofficefile)
            End If
            ' attempt is passed where "ID" is passed above, so its value names the column that
            ' holds the count.
            Dim Num As Object = Retrevingfromerrorfile(attempt, fromofficefile, toofficefile)
            If Num = "" Then
                Num = 0
            End If
            ' Num is an Object, so a stored "2" plus 1 gives 3 by late-bound conversion. An empty
            ' value was turned into 0 just above.
            attemptno = Num + 1
            ' The count is written before any conversion runs, so every click that gets this far
            ' increments it, whatever the outcome.
            updating(attempt, attemptno, fromofficefile, toofficefile)
            ' The target extension is appended to the chosen base name, e.g. "C:\out\report" and
            ' "docx" give "C:\out\report.docx".
            Dim strDestinationFilePath As String = textboxDestinationPath.Text & "." & totype  'get the output path in textboxDestinationPath and add the file extension to get the output filename and path
            If chkFromFileEntered(strSourcefilepath, strDestinationFilePath) Then          'function call which prompt for setting the output start conversion process
                ' Only PDF targets other than HTML have settings to ask for.
                If strFromfileext = ".pdf" And totype <> "html" Then
                    If My.Settings.askPdfConversion = True Then 'if ask for PDF conversion settings settings is on
                        frmPdfSettings.ShowDialog()                                      'like which page to convert etc
                        ' The flag is reset so the next conversion does not start out cancelled.
                        If frmPdfSettings.cancelConversion = True Then
                            frmPdfSettings.cancelConversion = False
                            closeProgressStatus()
                            Exit Sub
                        End If
                    End If
                End If
                updateProgressStatus(10, My.Resources.Resources.Starting)
                highlightButton(CType(clickedbutton, GlassButton))                                                   '///passing the param as the same class. No need to typecast
                updateProgressStatus(30, My.Resources.Resources.Converting)
                'placehere is the startup text of the program.Start the backgraound worker
                If strFromfileext = ".pdf" Then
                    If totype = "html" Then
                        '.html extension folder created for html file and a html sub folder created in that extension folder for holding images and html files
                        strDestinationFilePath = Path.GetDirectoryName(strDestinationFilePath) & "\" & Path.GetFileNameWithoutExtension(strDestinationFilePath)
                        ' The path has just lost its extension, e.g. C:\out\report.html became the
                        ' folder C:\out\report. That folder must exist before pdftohtml writes
                        ' into it.
                        Directory.CreateDirectory(strDestinationFilePath)
                        ' Inside that folder the page keeps the base name, e.g.
                        ' C:\out\report\report.html.
                        strDestinationFilePath = (strDestinationFilePath & "\" & Path.GetFileNameWithoutExtension(strDestinationFilePath)) & ".html"
                        Dim strcommandtoconverttoHtml As String
                        If System.IO.File.Exists(pdftohtmlPath) = False Then
                            dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.Couldnotconvert & My.Resources.Resources.SetupfilesMissing, My.Resources.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                            Exit Sub
                        End If
                        flowpanelFileConversions.Enabled = False
                        btnInputBrowse.Enabled = False
                        btnCancel.Show()
                        updateProgressStatus(30, My.Resources.Resources.Starting)
                        ' The output path is saved before the worker starts, so the setting
                        ' already holds it while the conversion runs.
                        My.Settings.tempfile = strDestinationFilePath
                        My.Settings.Save()
                        ' The output argument is that path without ".html", e.g. "C:\in\a.pdf"
                        ' "C:\out\report\report". The tool adds its own endings.
                        strcommandtoconverttoHtml = ((" """ & strSourcefilepath + """ """) & Path.GetDirectoryName(strDestinationFilePath) + "\") & Path.GetFileNameWithoutExtension(strDestinationFilePath) + """"

                        ' RunWorkerAsync returns at once. The panel stays disabled and Cancel
                        ' stays visible until the worker's completion is handled.
                        BackgroundWorkerPdftoHtml.RunWorkerAsync(New Object() {strcommandtoconverttoHtml, StringExtensions.pdftohtmlPath})
                    End If
                    If totype = "doc" Then
                        If System.IO.File.Exists(pdftool) = False Then
                            dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.Couldnotconvert & My.Resources.Resources.SetupfilesMissing, My.Resources.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                            Exit Sub
                        End If
                        flowpanelFileConversions.Enabled = False
                        btnInputBrowse.Enabled = False
                        btnCancel.Show()
                        updateProgressStatus(30, My.Resources.Resources.Starting)
                        My.Settings.tempfile = strDestinationFilePath
                        My.Settings.Save()
                        'http://www.numberone.com/comnet/cw/pdftool.htm
                        'Syntax: pdftool [option|filename](s) [...]
                        'Options and arguments:
                        '" -t [integer]" convert the PDF into text
                        'Sample: pdftool - t text.pdf
                        '" -D [integer]" convert the PDF into DRF
                        '" -r [integer]" compress the PDF before conversion
                        '" -g [integer]" convert the PDF into GIF
                        '" -J [integer]" convert the PDF into JPEG
                        '" -m [integer]" convert the PDF into PGM
                        '" -h [integer]" convert the PDF into HPGL
                        '" -q" quiet operation
                        '
                        'Sample: pdftool -q -m  -i "H:\input.pdf" -o "H:\convertedfile1.doc"
                        pdfConversionParameters = " -r -q -m  -i """ & strSourcefilepath & """ -o """ & strDestinationFilePath & """"

                        ' Insert(0, ...) puts the settings string in front of the fixed switches,
                        ' e.g. settings "X" give "X -r -q -m -i ...". frmPdfSettings is read even
                        ' when the dialog was not shown, so whatever it last held is used.
                        Dim currentParameters As String = frmPdfSettings.pdfConversionParameters
                        Dim finalCommand = pdfConversionParameters.Insert(0, currentParameters)



                        BackgroundWorkerforpdftodoc.RunWorkerAsync(New Object() {finalCommand, strDestinationFilePath})
                        ' Unlike the HTML branch, this waits here until pdftool is done, with
                        ' DoEvents keeping the form responsive.
                        While BackgroundWorkerforpdftodoc.IsBusy
                            Application.DoEvents()
                        End While

                    End If
                    '.odp,.odt,.ods,.odg,.doc,.docx,.xls,.xlsx,.ppt .pptx formats conversion from other documents which uses odf tool
                Else
                    If System.IO.File.Exists(odfconverterPath) = False Then
                        dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.Couldnotconvert & My.Resources.Resources.SetupfilesMissing, My.Resources.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        Exit Sub
                    End If
                    Dim docConversionParameters As String = " /I """ & strSourcefilepath + """ /O """ & strDestinationFilePath + """ /F  /P "
                    flowpanelFileConversions.Enabled = False
                    btnInputBrowse.Enabled = False
                    btnCancel.Show()
                    updateProgressStatus(30, My.Resources.Resources.Starting)
                    My.Settings.tempfile = strDestinationFilePath
                    My.Settings.Save()
                    BackgroundWorkerDocumentConversion.RunWorkerAsync(New Object() {docConversionParameters, odfconverterPath})
                End If
                ' The conversion may still be running in the background when the highlight is
                ' removed.
                dehighlightButton(CType(clickedbutton, GlassButton))                                                   '///passing the param as the same class. No need to typecast
            End If
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.ErrorinConversion & ex.ToString, My.Resources.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            errortracking(fromofficefile, toofficefile, My.Resources.Resources.ErrorinConversion & ex.ToString)
            flowpanelFileConversions.Enabled = True
            btnInputBrowse.Enabled = True
            btnCancel.Hide()
            closeProgressStatus()
        End Try
    End Sub
    Public Function pdfToHtml(ByVal FromFile As String, ByVal ToFile As String)
        Dim returnFile As String
        Dim filett As String = System.IO.Path.GetTempFileName()
        Try
            pdftohtmlProcess = New Process()
            pdftohtmlProcess.StartInfo.FileName = pdftohtmlPath
            If System.IO.File.Exists(pdftohtmlProcess.StartInfo.FileName) = False Then
                dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.Couldnotconvert & My.Resources.Resources.SetupfilesMissing, My.Resources.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                ' This returns False on failure but a path string on success, so callers have to
                ' tell the two apart.
                Return False
            End If
            pdftohtmlProcess.StartInfo.Arguments = " """ & FromFile & """ """ & Path.GetDirectoryName(ToFile) & "\" & Path.GetFileNameWithoutExtension(ToFile) & """"

            pdftohtmlProcess.StartInfo.CreateNoWindow = True ' stop black console app
            pdftohtmlProcess.StartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden
            pdftohtmlProcess.Start()

            ' This blocks the calling thread until pdftohtml exits.
            pdftohtmlProcess.WaitForExit()
            '/ wait until pdftohtml.exe ends
            pdftohtmlProcess.Close()

            ' The tool names its page with an extra "s", e.g. ToFile C:\out\a.html gives
            ' C:\out\as.html.
            returnFile = (Path.GetDirectoryName(ToFile) & "\" & Path.GetFileNameWithoutExtension(ToFile)) & "s.html"          'appending 's' to the file as pdftohtml tool saves the file with names as filename1 filename2 filename3
            Return returnFile
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show((My.Resources.Resources.CouldnotconvertfromPDF) & ex.ToString, My.Resources.Resources.strError, MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            errortracking(fromofficefile, toofficefile, My.Resources.Resources.CouldnotconvertfromPDF & ex.ToString)
            Return False
        End Try
    End Function

    Public Function App_Path() As String
        'for getting the application path
        Return AppDomain.CurrentDomain.BaseDirectory
    End Function
    Private Sub fnConvertImage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJpg.Click, btnPng.Click, btnBmp.Click, btnExr.Click, btnh.Click, btnRaw.Click, btnPbm.Click, _
                                            btnTiff.Click, btnPcx.Click, btnPsd.Click, btnTga.Click, btnDds.Click, btnHdr.Click, btnJp2.Click, btnPgm.Click, btnPnm.Click, btnSgi.Click, _
                                            btnBw.Click, btnRgb.Click, btnRgba.Click, btnVtf.Click
        Try
            Dim clickedbutton As Windows.Forms.Button                                                       'button used for conversion
            clickedbutton = CType(sender, Windows.Forms.Button)
            dehighlightButton(buttonselected)
            highlightButton(CType(clickedbutton, GlassButton))                                                   '///passing the param as the same class. No need to typecast
            buttonselected = CType(clickedbutton, GlassButton)                                                   'store the present button
            Dim totype As String = clickedbutton.Text.ToLower 'get the extension name
            Dim strDestinationFilePath As String = textboxDestinationPath.Text & "." & totype   'get the output path in textboxDestinationPath and add the file extension to get the output filename and path
            Dim strFromFilepath As String = textboxSourcePath.Text                               'getting the file path of the opened file
            If chkFromFileEntered(strFromFilepath, strDestinationFilePath) Then           'function call which prompt for setting the output start conversion process
                updateProgressStatus(10, My.Resources.Resources.Starting)
                flowpanelFileConversions.Enabled = False
                btnInputBrowse.Enabled = False
                updateProgressStatus(30, My.Resources.Resources.Converting)
                ' Image conversions never show the Cancel button.
                BackgroundWorkerImage.RunWorkerAsync(New Object() {strFromFilepath, strDestinationFilePath})
            End If
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString, My.Resources.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            errortracking(ConvertFrom, totypefile, ex.ToString)
            flowpanelFileConversions.Enabled = True
            btnInputBrowse.Enabled = True
            btnCancel.Hide()
            closeProgressStatus()
        End Try
    End Sub
    ''' <summary>
    ''' DevIL picks the output format from the extension of ToFile, which ends with the clicked
    ''' button's text. Returns True on success and False after reporting the error.
    ''' </summary>
    Public Function ConvertImage(ByVal FromFile, ByVal ToFile)
        Try
            Using outImage As Bitmap = DevIL.DevIL.LoadBitmap(FromFile)
                DevIL.DevIL.SaveBitmap(ToFile, outImage)
            End Using
            Return True
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.ErrorinConversion, My.Resources.Resources.strError, MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            errortracking(ConvertFrom, totypefile, ex.ToString)
            Return False
        End Try
    End Function
    Private Sub fnConvertAudioVideo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAvi.Click, btnMp3.Click, btnMpg.Click, btnFlv.Click, btnWma.Click, btnWmv.Click, btnMp4.Click, btn3gp.Click, _
                                                                                                btnOgg.Click, btnQuickTime.Click, btnDv.Click, btnAndroid.Click, btnDvd.Click, btnBlackberry.Click, btnipod.Click, btnVcd.Click, btnLg.Click, _
                                                                                                btnPalm.Click, btnPsp.Click, btnPs3.Click, btnZen.Click, btnRockbox.Click, btnBravia.Click, btnMobile.Click, btnNokia.Click, btnAac.Click, _
                                                                                                btnMp2.Click, btnWav.Click, btnFlac.Click, btnVob.Click, btnRm.Click, btnMkv.Click, btniPad.Click, btniPhone.Click, btnSwf.Click

        Try
            Dim clickedbutton As Windows.Forms.Button
            clickedbutton = CType(sender, Windows.Forms.Button)                                                 'button used for conversion
            dehighlightButton(buttonselected)                                                                    'takes care to dehighlight the previous button highlighted
            highlightButton(CType(clickedbutton, GlassButton))                                                   '///passing the param as the same class. No need to typecast
            buttonselected = CType(clickedbutton, GlassButton) 'store the present button
            Dim strFromfilepath As String = textboxSourcePath.Text
            ' Left empty for this first check because the real output name depends on the
            ' extension chosen in the settings. The check is repeated further down once the name
            ' is known.
            Dim strDestinationFilePath As String = "" 'get the output path in textboxDestinationPath and add the file extension to get the output filename and path

            If chkFromFileEntered(strFromfilepath, strDestinationFilePath) Then     'function call which prompt for setting the output start conversion process
                updateProgressStatus(10, My.Resources.Resources.Starting)           'call to update progress such as writing the text Starting on the progress bar and setting the progress valuE
                Dim setvalues As String = ""                                        'for storing the values if asking for format conversion options is set to on
                Dim fileExttoconvert As String
                If My.Settings.askAVConversionSettings Then                         'if the setting option for asking conversion option is turned on from menusettings
                    ' Preloading from the clicked button and the source file fills the dialog with
                    ' that format's values.
                    frmAVSettings.AVsettings_Preload(clickedbutton, Me, strFromfilepath) 'loading the settings value from the file extension
                    frmAVSettings.ShowDialog() 'else load the settings when the button is clicked and save the value in the file which will be loaded once the application runs again this code is at menusettings
                    clickedbutton.Enabled = True
                    ' The list is rebuilt after the dialog closes and the clicked button is
                    ' highlighted again. This happens before the cancel check, so the buttons are
                    ' back even when the user cancels.
                    updateConversionList((Path.GetExtension(strFromfilepath)))  'updates the conversion list for the opened file type
                    highlightButton(CType(clickedbutton, GlassButton))            'after the settings box is opened and closed then again highlights the button which was clicked
                    If frmAVSettings.cancelConversion = True Then
                        frmAVSettings.cancelConversion = False
                        closeProgressStatus()
                        Exit Sub
                    End If
                    setvalues = frmAVSettings.avconversionParameters
                    ' The parameter string carries the ffmpeg options in part 0 and the output
                    ' extension in part 1. With no second part, the index throws and the Catch
                    ' re-enables the form.
                    Dim paramParts As String() = setvalues.splitSeperatedByString(",")
                    fileExttoconvert = paramParts(1)
                    setvalues = paramParts(0)
                    ' The extension comes from the settings rather than from the button text,
                    ' because several buttons name a device rather than a file type.
                    strDestinationFilePath = textboxDestinationPath.Text & "." & fileExttoconvert

                Else
                    setvalues = frmAVSettings.getAVConversionParameters(getDefaultConversionSubParameters(clickedbutton.Text.ToLower))
                    Dim paramParts As String() = setvalues.splitSeperatedByString(",")
                    fileExttoconvert = paramParts(1)
                    setvalues = paramParts(0)
                    strDestinationFilePath = textboxDestinationPath.Text & "." & fileExttoconvert
                End If
                updateProgressStatus(30, My.Resources.Resources.Starting)
                If System.IO.File.Exists(strFromfilepath) Then 'can pass to a function
                    Dim strFilename As String
                    Dim CropInd As Integer                            'crop start indicator
                    Dim cropEnd As Integer              'crop Ending index
                    CropInd = strFromfilepath.LastIndexOf("\")      'get the last occurance of backspace
                    cropEnd = strFromfilepath.LastIndexOf(".")     'get the last occurance of dot
                    strFilename = strFromfilepath.ToString  'convert the filename to a string
                    Dim pathLength As Integer               'stores the total length of string
                    pathLength = strFilename.Length
                    ' This is the text after the last dot, without the dot, e.g. "C:\v\clip.avi"
                    ' gives "avi". With no dot, cropEnd is -1 and the whole path is kept.
                    ConvertFrom = strFromfilepath.Substring((cropEnd + 1), pathLength - (cropEnd + 1))

                End If
                ' The button text is stored as shown, not lowercased, so error rows for
                ' audio/video are keyed by it.
                totypefile = clickedbutton.Text

                Dim tableName As String = "table_Errorlist"
                Dim getCount As String = retrievingthecount(tableName)  'to get too many issues report in the table
                datesettings(tableName)  'clears the date of the entry from the Datasheet  after 5 days
                If getCount > 30 Then 'if count > 30 then retireve the error which occured more than 5 times etc this can occur if the format settings file
                    retrevingerrorfromtable(tableName)
                End If
                Dim errID As Object 'stores the id of the error occured which will be used to uniauely define the type of error and also indicate an increment of repeated error

                errID = Retrevingfromerrorfile("ID", ConvertFrom, totypefile) 'value iniitaly check if it is equal to null when id retrieved from the error file
                If errID = Nothing Then 'if error has occured for the first time then a new id will be created
                    insert(ConvertFrom, totypefile) 'a new id is cerated in the table error_List
                End If
                Dim Num As Object = Retrevingfromerrorfile(attempt, ConvertFrom, totypefile)

                If Num = "" Then
                    Num = 0
                End If
                attemptno = Num + 1 'increments the error count
                updating(attempt, attemptno, ConvertFrom, totypefile) 'updating the table with number of errorattempts
                Dim probeProcess As New Process
                probeProcess.StartInfo.UseShellExecute = False
                probeProcess.StartInfo.RedirectStandardError = True
                probeProcess.StartInfo.RedirectStandardOutput = True
                probeProcess.StartInfo.CreateNoWindow = True
                probeProcess.StartInfo.FileName = StringExtensions.ffmpegPath
                Dim durationtext As String
                probeProcess.StartInfo.Arguments = " -i " & ControlChars.Quote & strFromfilepath & ControlChars.Quote
                probeProcess.Start()
                ' ffmpeg given only -i prints the stream details, including the Duration line, to
                ' standard error. Reading to the end before WaitForExit keeps the child from
                ' stalling on a full pipe.
                durationtext = probeProcess.StandardError.ReadToEnd()
                probeProcess.WaitForExit()
                Dim index As Integer = durationtext.IndexOf("Duration")
                If index >= 0 Then
                    ' "Duration: 00:00:00.00" is exactly 21 characters: "Duration:", a space and
                    ' an 11-character time. A zero-length file therefore yields exactly the string
                    ' tested below. This throws if fewer than 21 characters follow the match.
                    content = durationtext.Substring(index, 21)
                End If
                probeProcess.WaitForExit()
                probeProcess.Close()

                ' No Duration line, or a zero duration, means there is nothing to convert. content
                ' is a field and can keep an earlier file's value, so the index < 0 test is what
                ' catches a missing line.
                If content = "Duration: 00:00:00.00" Or index < 0 Then
                    closeProgressStatus()
                    dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.Fileisempty, My.Resources.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If


                ' Second check, now with the complete destination path built from the chosen
                ' extension.
                If chkFromFileEntered(strFromfilepath, strDestinationFilePath) Then           'function call which prompt for setting the output start conversion process
                    ' Layout: -i "source", then the options, then -y "destination". The -y makes
                    ' ffmpeg overwrite an existing output without prompting, since nothing answers
                    ' its standard input.
                    Dim Conversioncommand As Object = " -i " & ControlChars.Quote & strFromfilepath & ControlChars.Quote & " " & setvalues & " -y " & _
                            ControlChars.Quote & strDestinationFilePath & ControlChars.Quote
                    flowpanelFileConversions.Enabled = False                    'disable the button panel
                    btnInputBrowse.Enabled = False
                    btnCancel.Show()
                    My.Settings.tempfile = strDestinationFilePath
                    My.Settings.Save()
                    ' Both flags are set before RunWorkerAsync. ReportProgress in DoWork throws
                    ' unless WorkerReportsProgress is True.
                    BackGroundWorkerFFmpeg.WorkerSupportsCancellation = True
                    BackGroundWorkerFFmpeg.WorkerReportsProgress = True
                    BackGroundWorkerFFmpeg.RunWorkerAsync(New Object() {Conversioncommand, StringExtensions.ffmpegPath})
                    ' This blocks the handler until ffmpeg has finished, while DoEvents keeps the
                    ' window painting. The panel and browse button are already disabled, so their
                    ' clicks cannot start a second run meanwhile.
                    While BackGroundWorkerFFmpeg.IsBusy                         'if background worker is doing something
                        Application.DoEvents()                                  'keep looping
                    End While
                    Dim fixfile As String
                    ' The comparison is case-sensitive against the button text. flvtool runs only
                    ' after the ffmpeg wait above has ended, so the output file is complete.
                    If clickedbutton.Text = "Flv" Then                                          'if converting to Flash video conver it so that the video position can be changed. For seekable videos
                        If System.IO.File.Exists(flvtool) Then                  'check if the tool flvtool2 is present
                            fixfile = " -CU " & ControlChars.Quote & strDestinationFilePath & ControlChars.Quote
                            BackgroundWorkerforflvtool.RunWorkerAsync(New Object() {fixfile})    'conversion of the flv file so that it is seekable
                            While BackgroundWorkerforflvtool.IsBusy             'if background worker is doing something
                                Application.DoEvents()                          'keep looping
                            End While
                        End If
                    End If
                Else
                    flowpanelFileConversions.Enabled = True                     'enable the buttonpanel
                    btnInputBrowse.Enabled = True
                    btnCancel.Hide()
                    closeProgressStatus()
                End If
            End If

        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString, My.Resources.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            errortracking(ConvertFrom, totypefile, ex.ToString)
            flowpanelFileConversions.Enabled = True
            btnInputBrowse.Enabled = True
            btnCancel.Hide()
            closeProgressStatus()
        End Try
    End Sub
    Private Sub BackgroundWorkerFFmpeg_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackGroundWorkerFFmpeg.DoWork
        Dim arg = CType(e.Argument, Object())
        Dim parameters As String = CType(arg(0), String)
        Dim workerFFMpegfileName = CType(arg(1), String)
        Try
            ' ffmpeg_process is used as it stands. If it is Nothing here, the Catch reports the
            ' failure and no process starts.
            With ffmpeg_process.StartInfo
                .Arguments = parameters
                .FileName = workerFFMpegfileName
                .UseShellExecute = False
                .RedirectStandardOutput = True ' using read to avoid deadlocks on the next loop because a hang will happen
                .CreateNoWindow = True
                .RedirectStandardError = True
            End With
            ffmpeg_process.Start() ' start the process
            ' The priority chosen on the settings page: 0 BelowNormal, 1 Normal, 2 AboveNormal, 3 High.
            ' Linux lets only root raise a priority: when the system refuses it, ffmpeg runs on at the one it has.
            Try
                ffmpeg_process.PriorityClass = Choose(My.Settings.Threads + 1, ProcessPriorityClass.BelowNormal, ProcessPriorityClass.Normal, ProcessPriorityClass.AboveNormal, ProcessPriorityClass.High)
            Catch ex As System.ComponentModel.Win32Exception
            End Try
            Dim errorReader As StreamReader = ffmpeg_process.StandardError
            Dim line As String

            ' One line of ffmpeg's standard error is read and reported every 500 ms, with a
            ' percentage of 0 and the text as user state. The loop ends as soon as the process
            ' exits.
            While Not ffmpeg_process.HasExited
                line = errorReader.ReadLine()
                BackGroundWorkerFFmpeg.ReportProgress(0, line)
                Thread.Sleep(500)
            End While
            ' Cancel asks the worker to stop before it kills ffmpeg, so the run ends as cancelled.
            If BackGroundWorkerFFmpeg.CancellationPending Then e.Cancel = True

        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(My.Resources.Resources.Couldnotconvert & ex.ToString, My.Resources.Resources.strError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            inserthandlederror(ex.ToString, "novalue", "novalue")
        End Try
    End Sub
End Class
