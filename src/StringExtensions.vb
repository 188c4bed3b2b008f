' Holds application-wide settings as public module fields: document-folder and registry locations,
' paths to bundled tools, the accepted file extensions, a file-dialog filter, and sample-rate
' choices. It also provides string helpers that cut, split and splice text around marker strings.
' calculateDurationInSeconds builds on splitSeperatedByString and SubStringBetween to turn an
' "HH:MM:SS.ff" time into whole seconds, and convertsecondstoTime goes the other way. Most helpers
' catch their own exceptions, show a warning dialog, log through Errortrackingsystem and return a
' fallback (an empty string or the input), so callers get a value instead of an exception.
Imports System.Text.RegularExpressions
Module StringExtensions
    'General Constants
    Public presetsXmlLocation As String = FileIO.SpecialDirectories.MyDocuments + "\Ixteto\DrameLor Converter Lite\V3.0\Presets.xml"
    Public presetsXmlOriginalLocation As String = FileIO.SpecialDirectories.MyDocuments + "\Ixteto\DrameLor Converter Lite\V3.0\PresetsOriginal.xml"
    Public regLocation As String = "HKEY_LOCAL_MACHINE\Software\Ixteto\DrameLor Converter Lite\V3.0"
    Public Buildid As String = "0305122100"
    Public VersionNo As String = "3.0"
    Public productSitelink As String = "http://www.calnolio.example"
    Public companySitelink As String = "http://www.ixteto.example"
    Public buynowSitelink As String = "http://www.calnolio.example/buy-now.html"
    ''' <summary>
    ''' These two addresses end in "?", ready for a query string to be appended.
    ''' </summary>
    Public feedbackSitelink As String = "http://dramelor.ixteto.example/feedback.php?"
    Public errortrackingSitelink As String = "http://dramelor.ixteto.example/errortracking.php?"
    ''' <summary>
    ''' Tool and help paths are joined to App_Path by plain concatenation, with no separator added
    ''' between them.
    ''' </summary>
    Public helpPath As String = FileOperations.App_Path() + "System\Help.chm"
    Public dramelorerrortracking As String = FileIO.SpecialDirectories.MyDocuments + "\Ixteto\DrameLor Converter Lite\V3.0\error_tracking.mdb"
    'Executables
    Public ffmpegPath = FileOperations.App_Path() + "Lib\FFmpeg\ffmpeg.exe"
    Public flvtool = FileOperations.App_Path() + "Lib\FFmpeg\flvtool2.exe"
    Public odfconverterPath = FileOperations.App_Path() + "Lib\OdfConverter\odfConverter.exe"
    Public pdftool = FileOperations.App_Path() + "Lib\pdftool\pdf2word.exe"
    Public pdftohtmlPath = FileOperations.App_Path() + "Lib\pdftohtml\pdftohtml.exe"
    ''' <summary>
    ''' Extensions are lowercase with a leading dot. This array and supportedFileList below are kept
    ''' separately, and neither is built from the other, so a new type must be added to both.
    ''' </summary>
    Public supportedfileTypes() As String = {".txt", ".doc", ".docx", ".odt", ".sxw", ".rtf", ".sxc", ".wpd", ".html", ".xlsx", ".ods", ".xls", ".csv", ".tsv", ".odp", ".pptx", ".sxi", ".ppt", ".odg", ".pdf", ".png", ".jpg", ".bmp", ".exr", ".raw", ".pal", ".pcx", ".psd", ".h", ".tga", ".tif", ".tiff", ".cut", ".dcx", ".dcm", ".dds", ".fit", ".ftx", ".ftx", ".dicom", ".fits", ".hdr", ".icns", ".ico", ".cur", ".iff", ".iwi", ".gif", ".jpe", ".jpeg", ".jp2", ".lbm", ".lif", ".mdl", ".pcd", ".pic", ".pgm", ".pbm", ".pnm", ".pix", ".psp", ".pxr", ".rot", ".sgi", ".bw", ".rgb", ".rgba", ".texture", ".tif", ".tpl", ".wal", ".vtf", ".wdp", ".hdp", ".xpm", ".mp3", ".avi", ".aiff", ".3gp", ".flv", ".wma", ".wmv", ".mp4", ".mpg", ".m4v", ".m4a", ".dv", ".ac3", ".wav", ".mov", ".mp2", ".3g2", ".au", ".asf", ".mpeg", ".divx", ".vob", ".dat", ".mkv"}
    ''' <summary>
    ''' Uses the file-dialog filter format: pairs of "description|patterns", with the patterns
    ''' separated by ";" and each pair separated by "|".
    ''' </summary>
    Public supportedFileList As String = "Supported Files | *.docx; *.odt; *.xlsx; *.ods; *.divx; *.vob;*.odp; *.pptx; *.pdf; *.png; *.jpg; *.bmp; *.exr;*.pal; *.pcx; *.psd; *.tga; *.tif; *.tiff; *.cut; *.dcx; *.dcm; *.dds; *.fit; *.ftx; *.ftx; *.dicom;*.fits; *.hdr; *.icns; *.ico; *.cur; *.iff; *.iwi; *.cur; *.gif; *.jpe; *.jpeg; *.jp2; *.lbm; *.lif;*.mdl; *.pcd; *.pic; *.pgm; *.pbm; *.pnm; *.pix; *.psp; *.pxr; *.rot; *.sgi; *.bw; *.rgb; *.rgba;  *.texture; *.tif; *.tpl; *.wal; *.vtf; *.wdp; *.hdp; *.xpm; *.mp3; *.avi; *.aiff; *.3gp; *.flv; *.wma;*.wmv; *.mp4; *.mpg; *.m4v; *.m4a; *.dv; *.ac3; *.wav; *.mov; *.mp2;*.au;*.asf; *.3g2; *.mpeg; *.dat;*.divx; *.vob;*.mkv;|Document files | *.docx; *.odt; *.xlsx; *.ods;*.odp; *.pptx;*.pdf;|Image files | *.png; *.jpg; *.bmp; *.exr;*.pal; *.pcx; *.psd; *.tga; *.tif; *.tiff; *.cut; *.dcx; *.dcm; *.dds; *.fit; *.ftx; *.ftx; *.dicom;*.fits; *.hdr; *.icns; *.ico; *.cur; *.iff; *.iwi; *.cur; *.gif; *.jpe; *.jpeg; *.jp2; *.lbm; *.lif;*.mdl; *.pcd; *.pic; *.pgm; *.pbm; *.pnm; *.pix; *.psp; *.pxr; *.rot; *.sgi; *.bw; *.rgb; *.rgba;  *.texture; *.tif; *.tpl; *.wal; *.vtf; *.wdp; *.hdp; *.xpm;|Audio files | *.ac3; *.m4a; *.wma; *.aiff; *.3g2; *.mp2; *.wav; *.mp3; *.ogg;*.au;*.asf;|Video files | *.avi;*.3gp; *.flv;*.wmv; *.mp4; *.mpg; *.m4v;*.dv;*.mov; *.mpeg; *.dat;*.divx; *.vob;*.mkv;|All files (*.*)|*.*"
    ''' <summary>
    ''' Rates are in hertz, stored as strings, with "Default" as the first entry. The swf list
    ''' offers only 11025, 22050 and 44100.
    ''' </summary>
    Public SampleRates() As String = {"Default", "8000", "11025", "12000", "16000", "22050", "24000", "32000", "44100", "48000"}
    Public swfSampleRates() As String = {"Default", "11025", "22050", "44100"}
    <System.Runtime.CompilerServices.Extension()>
    Public Function Chunk(ByVal str As String, ByVal chunkSize As Integer) As String()
        Dim n As New List(Of String)()
        Dim i As Integer = 1
        Do
            Dim line As String = Mid(str, i, chunkSize)
            If line = String.Empty Then
                Exit Do
            End If
            n.Add(line)
            i += chunkSize
        Loop
        Return n.ToArray()
    End Function
    Public Function NoWhiteSpace(ByVal strText As String) As String
        ' Only the literal space character is removed; tabs and line breaks stay. IgnoreCase has
        ' no effect on a space.
        Dim strNoSpaces As String = Regex.Replace(strText, " ", String.Empty, RegexOptions.IgnoreCase)
        Return strNoSpaces
    End Function
    Public Function SubStringBetween(ByVal stringIn As String, ByVal fromChar As String, ByVal toChar As String) As String
        Try
            Dim strOut As String = ""
            ' When fromChar is missing, IndexOf gives -1, so indexFrom equals fromChar.Length - 1
            ' and the check below returns "".
            Dim indexFrom As Integer = stringIn.IndexOf(fromChar) + fromChar.Length
            If indexFrom = fromChar.Length - 1 Then
                Return strOut
            End If
            ' This searches the whole string, so an earlier toChar sends control to the Else
            ' branch. For "01:02:03.45" with ":" and ":", indexFrom is 3 and indexTo is 2. The
            ' search then reruns on "02:03.45" and returns "02".
            Dim indexTo As Integer = stringIn.IndexOf(toChar)
            If indexFrom < indexTo Then
                indexTo = indexTo - indexFrom ' set the number of chars
                strOut = stringIn.Substring(indexFrom, indexTo)
            Else
                ' If toChar is absent after fromChar, everything after fromChar is returned.
                stringIn = stringIn.Substring(indexFrom)
                indexTo = stringIn.IndexOf(toChar)
                If indexTo = -1 Then
                    indexTo = stringIn.Length
                End If
                strOut = stringIn.Substring(0, indexTo)
            End If
            Return strOut
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Errortrackingsystem.inserthandlederror(ex.ToString, "novalue", "novalue")
            Return ""
        End Try
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function splitSeperatedByString(ByVal stringIn, ByVal seperator)
        Try
            ' The parameters are untyped, so these calls are late-bound. A missing separator gives
            ' two empty strings, so index (1) still works.
            Dim i As Integer = stringIn.ToString.IndexOf(seperator)
            Dim arrList As New List(Of String)
            If i = -1 Then
                arrList.Add("")
                arrList.Add("")
                Return arrList.ToArray
            End If
            arrList.Add(stringIn.Substring(0, i))
            ' Skips exactly one character after the match. "03.45" split on "." gives "03" and
            ' "45".
            arrList.Add(stringIn.Substring(i + 1))
            Return arrList.ToArray
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Errortrackingsystem.inserthandlederror(ex.ToString, "novalue", "novalue")
            ' The catch returns the input itself, not a two-element array.
            Return stringIn
        End Try
    End Function
    Public Function replaceSubStringBetween(ByVal stringIn As String, ByVal newString As String, ByVal fromChar As String, ByVal toChar As String)
        Try
            Dim indexFrom As Integer = stringIn.IndexOf(fromChar) + fromChar.Length
            Dim strRemaining As String = stringIn
            If indexFrom = fromChar.Length - 1 Then
                Return stringIn
            End If
            ' The first part keeps fromChar, and strLastPart keeps toChar, so only the text
            ' between them is replaced. "-ab 128k -ar 44100," with "-ab ", " " and "192k" becomes
            ' "-ab 192k -ar 44100,".
            Dim strFirstPart As String = strRemaining.Substring(0, indexFrom)
            strRemaining = strRemaining.Substring(indexFrom)
            Dim indexTo As Integer = strRemaining.IndexOf(toChar)
            If indexTo = -1 Then
                ' Falls back to the next comma. If there is no comma either, Substring(-1) throws,
                ' and the catch returns the input unchanged.
                toChar = ","
                indexTo = strRemaining.IndexOf(toChar)
            End If
            Dim strLastPart As String = strRemaining.Substring(indexTo)
            stringIn = strFirstPart + newString + strLastPart
            Return stringIn
        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Errortrackingsystem.inserthandlederror(ex.ToString, "novalue", "novalue")
            Return stringIn
        End Try
    End Function
    Public Function replaceSubStringBetweenOrConcat(ByVal stringIn As String, ByVal newString As String, ByVal fromChar As String, ByVal toChar As String)
        Try
            Dim indexFrom As Integer = stringIn.IndexOf(fromChar) + fromChar.Length
            Dim strRemaining As String = stringIn
            If indexFrom = fromChar.Length - 1 Then
                ' When fromChar is absent, " " + fromChar + newString is inserted before the first
                ' comma. "x,y" with "-r " and "25" becomes "x -r 25,y". Without a comma,
                ' Substring(0, -1) throws, and the input comes back unchanged.
                Dim indexComma As Integer = strRemaining.IndexOf(",")
                Dim ss As String = strRemaining.Substring(0, indexComma)
                Dim sm As String = strRemaining.Substring(indexComma)
                ss = ss + " " + fromChar + newString
                stringIn = ss + sm
                Return stringIn
            End If
            Dim strFirstPart As String = strRemaining.Substring(0, indexFrom)
            strRemaining = strRemaining.Substring(indexFrom)
            Dim indexTo As Integer = strRemaining.IndexOf(toChar)
            If indexTo = -1 Then
                toChar = ","
                indexTo = strRemaining.IndexOf(toChar)
            End If
            Dim strLastPart As String = strRemaining.Substring(indexTo)
            stringIn = strFirstPart + newString + strLastPart
            Return stringIn

        Catch ex As Exception
            dlgMsgBox.DlgMsgBox_show(ex.ToString, My.Resources.Warning, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Errortrackingsystem.inserthandlederror(ex.ToString, "novalue", "novalue")
            Return stringIn
        End Try
    End Function
    Public Function calculateDurationInSeconds(ByVal strDuration As String)
        Try
            ' Expects "HH:MM:SS.ff". For "01:02:03.45" the seconds part is "03.45", so the result
            ' is 3600 + 120 + 3 = 3723. Fix drops the fraction, and any parse failure returns 0. The
            ' seconds are read with ffmpeg's dot whatever the machine's number format.
            Dim strHours As String = splitSeperatedByString(strDuration, ":")(0)
            ' The minutes are the text between the first and second colons.
            Dim strMinutes As String = SubStringBetween(strDuration, ":", ":")
            ' The length is the total minus the hours, the minutes and the two colons. For
            ' "01:02:03.45" that is 11 - (2 + 2 + 2) = 5, which gives "03.45".
            Dim strSeconds As String = strDuration.Substring(strDuration.LastIndexOf(":") + 1, strDuration.Length - (strHours.Length + strMinutes.Length + 2))
            Dim strMilliSeconds As String = splitSeperatedByString(strDuration, ".")(1)
            ' The sum is a ULong, and assigning it to the Integer throws OverflowException above
            ' Integer.MaxValue, which lands in the catch.
            Dim intDuration As Integer = (CULng(Fix(CDec(strHours))) * 3600) + (CULng(Fix(CDec(strMinutes))) * 60) + CULng(Fix(Decimal.Parse(strSeconds, Globalization.CultureInfo.InvariantCulture)))

            Return intDuration
        Catch ex As Exception
            Return 0
        End Try

    End Function
    Public Function convertsecondstoTime(ByVal strTimeinSeconds As String)
        ' CInt throws on non-numeric input, and nothing here catches it. Hours is the hour part
        ' within a day, so days are dropped: 90000 seconds gives "1:0:0".
        Dim ts As New TimeSpan(0, 0, CInt(strTimeinSeconds))
        ' The fields are not zero-padded, so 3723 gives "1:2:3".
        Dim strTime = ts.Hours.ToString() + ":" + ts.Minutes.ToString() + ":" + ts.Seconds.ToString()
        Return strTime
    End Function
End Module
