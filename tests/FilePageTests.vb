Imports System.Drawing

''' <summary>Job 6: the File page's conversions through its own format buttons, and the rules they rest on.</summary>
Public Class FilePageTests
    Implements IDisposable
    ''' <summary>
    ''' Each test gets its own folder under the temp path, named with the first 8 hex digits of a
    ''' new GUID. xUnit builds a new instance of the class for every test and calls Dispose after
    ''' it, so the folder lasts exactly one test.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "filepage" & Guid.NewGuid().ToString("N").Substring(0, 8))

    Public Sub New()
        Directory.CreateDirectory(dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The recursive delete also removes subfolders the converters wrote, such as a PDF's HTML
        ' folder and the LibreOffice profile under "lo".
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>Opens the File page on a file of the test's folder as "-f file" does.</summary>
    Private Function Open(ByVal name As String) As FileConverter
        ' The path is set before the form is built and cleared after Show, so later forms in this
        ' or another test do not pick it up.
        StartModule.selectedFile = Path.Combine(dir, name)
        Dim p As New FileConverter
        p.Show()
        StartModule.selectedFile = ""
        Return p
    End Function

    ''' <summary>Clicks the offered button with this text and pumps until the page is usable again.</summary>
    Private Sub Convert(ByVal p As FileConverter, ByVal text As String)
        ' First throws when no offered button has this text, so asking for a format the page does
        ' not offer fails the test. Cast(Of Button) expects the panel to hold only buttons.
        p.flowpanelFileConversions.Controls.Cast(Of Button).First(Function(b) b.Text = text).PerformClick()
        ' The panel being enabled again marks the end of the conversion, whether it succeeded,
        ' failed or was cancelled. PumpUntil must return True or the test fails.
        Assert.True(Desktop.PumpUntil(Function() p.flowpanelFileConversions.Enabled))
    End Sub

    Private Function Seconds(ByVal name As String) As Double
        ' With csv=p=0, ffprobe prints only the bare duration, such as "2.000000". It is parsed
        ' with the invariant culture because ffprobe writes a dot, which a culture such as de-DE
        ' would read as a thousands separator.
        Return Double.Parse(Run("ffprobe", "-v error -show_entries format=duration -of csv=p=0 " & Path.Combine(dir, name)), Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Writes a PDF with one line of text on each page.</summary>
    Private Sub MakePdf(ByVal name As String, ByVal ParamArray pages() As String)
        ' Object numbers are the list index plus one. 1 is the catalog, 2 is the page tree (a
        ' placeholder filled in once the page count is known) and 3 is the Helvetica font that
        ' every page names F1.
        Dim o As New List(Of String) From {"<</Type/Catalog/Pages 2 0 R>>", "", "<</Type/Font/Subtype/Type1/BaseFont/Helvetica>>"}
        For Each t In pages
            ' Each content stream draws its text in 24-point F1, starting 72 points from the left
            ' and 700 from the bottom of a 612 by 792 page.
            Dim s = "BT /F1 24 Tf 72 700 Td (" & t & ") Tj ET"
            ' The page object takes number o.Count + 1 and its stream takes o.Count + 2. For the
            ' first page o.Count is 3, so page 4 points at contents 5; the second page becomes 6
            ' with contents 7.
            o.Add("<</Type/Page/Parent 2 0 R/MediaBox[0 0 612 792]/Resources<</Font<</F1 3 0 R>>>>/Contents " & (o.Count + 2) & " 0 R>>")
            o.Add("<</Length " & s.Length & ">>stream" & vbLf & s & vbLf & "endstream")
        Next
        ' The Kids list follows the same numbering, 4 + 2 * i, so two pages give "4 0 R 6 0 R" and
        ' Count 2.
        o(1) = "<</Type/Pages/Count " & pages.Length & "/Kids[" & String.Join(" ", Enumerable.Range(0, pages.Length).Select(Function(i) (4 + 2 * i) & " 0 R")) & "]>>"
        Dim pdf = "%PDF-1.4" & vbLf, x = ""
        For i = 0 To o.Count - 1
            ' Each cross-reference entry records the offset where its object starts, taken before
            ' the object is appended and padded to ten digits. With the ASCII text the tests pass,
            ' characters equal bytes, and each entry is the 20 bytes the format expects.
            x &= pdf.Length.ToString("D10") & " 00000 n " & vbLf
            pdf &= (i + 1) & " 0 obj" & vbLf & o(i) & vbLf & "endobj" & vbLf
        Next
        ' The table starts with the free entry for object 0, so Size is o.Count + 1. startxref is
        ' pdf.Length at this point, which is the offset of the "xref" keyword.
        File.WriteAllText(Path.Combine(dir, name), pdf & "xref" & vbLf & "0 " & (o.Count + 1) & vbLf & "0000000000 65535 f " & vbLf & x & "trailer<</Size " & (o.Count + 1) & "/Root 1 0 R>>" & vbLf & "startxref" & vbLf & pdf.Length & vbLf & "%%EOF")
    End Sub

    <Fact>
    Public Sub ImageConvertsThroughEachButtonDevILReadsBack()
        Desktop.Reset()
        ' A 7 by 5 image has different width and height, so a conversion that swapped or resized
        ' them fails the size check.
        Using b As New Bitmap(7, 5)
            b.Save(Path.Combine(dir, "pic.png"), Imaging.ImageFormat.Png)
        End Using
        Dim p = Open("pic.png")
        ' Every button writes next to the source as "pic." plus its text in lower case, such as
        ' pic.jpg or pic.rgba. Each result is read back with DevIL to check its size.
        For Each t In "Jpg Bmp Hdr Pcx Psd Tga Tiff Bw Dds Pbm Pgm Pnm Sgi Rgb Rgba Exr Jp2".Split(" "c)
            Convert(p, t)
            Assert.Equal(New Size(7, 5), DevIL.DevIL.LoadBitmap(Path.Combine(dir, "pic." & t.ToLower)).Size)
        Next
        ' None of the seventeen conversions may raise a message box.
        Assert.Empty(Desktop.Messages)
    End Sub

    <Fact>
    Public Sub NotAnImageShowsTheErrorAndThePageStaysUsable()
        Desktop.Reset()
        ' The file has a .png name but holds text, so converting it must fail.
        File.WriteAllText(Path.Combine(dir, "fake.png"), "text")
        Dim p = Open("fake.png")
        Convert(p, "Jpg")
        ' Exactly two messages appear: the first begins with the could-not-convert text, and the
        ' second is the conversion-error text.
        Assert.Equal(2, Desktop.Messages.Count)
        Assert.StartsWith(CalnoLio.My.Resources.Couldnotconvert, Desktop.Messages(0))
        Assert.Equal(CalnoLio.My.Resources.ErrorinConversion, Desktop.Messages(1))
        ' After the failure, browsing is enabled again and the progress bar is hidden.
        Assert.True(p.btnInputBrowse.Enabled)
        Assert.False(p.progressbarConversionStatus.Visible)
    End Sub

    <Fact>
    Public Sub DocumentConvertsOdtToDocxWhichIsOpened()
        Desktop.Reset()
        Dim record = Path.GetTempFileName()
        ' The last assertion reads back, from this file, the command used to open the finished
        ' conversion.
        Environment.SetEnvironmentVariable("CALNOLIO_RECORD", record)
        File.WriteAllText(Path.Combine(dir, "memo.txt"), "memo")
        ' LibreOffice gets its own profile inside the test folder through -env:UserInstallation
        ' and runs headless. It turns memo.txt into memo.odt in the same folder.
        Run("soffice", "-env:UserInstallation=file://" & dir & "/lo --headless --convert-to odt --outdir " & dir & " " & Path.Combine(dir, "memo.txt"))
        Convert(Open("memo.odt"), "Docx")
        ' A .docx is a ZIP archive whose entry names are stored as plain text, so finding
        ' "word/document.xml" shows that a Word package was written.
        Assert.Contains("word/document.xml", File.ReadAllText(Path.Combine(dir, "memo.docx")))
        Assert.Empty(Desktop.Messages)
        ' The opener is another program: it gets the file's real path.
        Assert.Equal("xdg-open " & Path.Combine(dir, "memo.docx"), File.ReadAllText(record).Trim())
    End Sub

    <Fact>
    Public Sub PdfToHtmlMakesAFolderWithThePages()
        Desktop.Reset()
        ' The HTML goes into a folder named after the PDF, in a file named with the base name plus
        ' "s.html", and must hold the text of the last page too.
        MakePdf("book.pdf", "one", "two")
        Convert(Open("book.pdf"), "Html")
        Assert.Contains("two", File.ReadAllText(Path.Combine(dir, "book", "books.html")))
        ' An extension in capitals is the same PDF.
        MakePdf("NOTE.PDF", "three")
        Convert(Open("NOTE.PDF"), "Html")
        Assert.Contains("three", File.ReadAllText(Path.Combine(dir, "NOTE", "NOTEs.html")))
        Assert.Empty(Desktop.Messages)
    End Sub

    <Fact>
    Public Sub PdfToDocTakesTheRangeFromTheSettingsAndRefusesAReversedOne()
        Desktop.Reset()
        MakePdf("book.pdf", "one", "two", "three")
        Dim p = Open("book.pdf")
        Dim stayed As Boolean
        ' The handler queues its work with BeginInvoke, so the clicks happen once the settings
        ' dialog has been shown rather than inside the Shown call.
        Desktop.OnShown(GetType(PdfSettings)) = Sub(f) f.BeginInvoke(New Action(Sub()
                                                                                   Dim s = DirectCast(f, PdfSettings)
                                                                                   ' Index 1 chooses a page range. A start of 3 with an
                                                                                   ' end of 2 is reversed, so OK must refuse it, keep
                                                                                   ' the dialog visible and show the
                                                                                   ' start-greater-than-end message once.
                                                                                   s.comboboxforpages.SelectedIndex = 1
                                                                                   s.startpage.Value = 3
                                                                                   s.endpage.Value = 2
                                                                                   s.btnOK.PerformClick()
                                                                                   stayed = s.Visible
                                                                                   ' A start of 2 with an end of 2 is a one-page range,
                                                                                   ' so the DOC holds "two" and not "three".
                                                                                   s.startpage.Value = 2
                                                                                   s.btnOK.PerformClick()
                                                                               End Sub))
        Convert(p, "Doc")
        Assert.True(stayed)
        Assert.Equal({CalnoLio.My.Resources.Startpageisgreaterthanendpageentervalidrange}, Desktop.Messages)
        ' The DOC is read as UTF-16 (Encoding.Unicode), the form in which the page words are
        ' found.
        Dim doc = File.ReadAllText(Path.Combine(dir, "book.doc"), System.Text.Encoding.Unicode)
        Assert.Contains("two", doc)
        Assert.DoesNotContain("three", doc)
        ' A range typed and then given up for all pages, on the next conversion, converts all pages.
        Desktop.OnShown(GetType(PdfSettings)) = Sub(f) f.BeginInvoke(New Action(Sub()
                                                                                   Dim s = DirectCast(f, PdfSettings)
                                                                                   s.comboboxforpages.SelectedIndex = 1
                                                                                   s.startpage.Value = 3
                                                                                   s.endpage.Value = 3
                                                                                   ' The range 3 to 3 is typed, then index 0 is chosen
                                                                                   ' again before OK.
                                                                                   s.comboboxforpages.SelectedIndex = 0
                                                                                   s.btnOK.PerformClick()
                                                                               End Sub))
        Convert(p, "Doc")
        ' book.doc already exists from the first run, so this result is written as book(1).doc and
        ' must hold both the first and the last page.
        doc = File.ReadAllText(Path.Combine(dir, "book(1).doc"), System.Text.Encoding.Unicode)
        Assert.Contains("one", doc)
        Assert.Contains("three", doc)
    End Sub

    <Fact>
    Public Sub AudioAndVideoConvertThroughTheirButtons()
        Desktop.Reset()
        ' lavfi's sine source gives a two-second tone. The clip adds a 160 by 120 test pattern
        ' with a two-second tone as its audio.
        Run("ffmpeg", "-v error -f lavfi -i sine=d=2 " & Path.Combine(dir, "tone.au"))
        Run("ffmpeg", "-v error -f lavfi -i testsrc=d=2:s=160x120 -f lavfi -i sine=d=2 " & Path.Combine(dir, "clip.mkv"))
        Dim p = Open("tone.au")
        For Each t In {"Mp3", "Wav", "Ogg"}
            Convert(p, t)
        Next
        p = Open("clip.mkv")
        ' The Dvd button writes clip.mpg, which the length check below reads.
        For Each t In {"Avi", "Mp4", "Flv", "Dvd"}
            Convert(p, t)
        Next
        For Each f In {"tone.mp3", "tone.wav", "tone.ogg", "clip.avi", "clip.mp4", "clip.flv", "clip.mpg"}
            ' Every output must keep the two-second length within half a second either way.
            Assert.InRange(Seconds(f), 1.5, 2.5)
        Next
        ' The FLV must carry keyframe index metadata, whose "filepositions" property name appears
        ' as text in the file.
        Assert.Contains("filepositions", File.ReadAllText(Path.Combine(dir, "clip.flv")))
        Assert.Empty(Desktop.Messages)
    End Sub

    ''' <summary>
    ''' Cancel ends an audio, a document and a PDF to DOC conversion as cancelled and opens nothing;
    ''' ffmpeg runs at the priority chosen on the settings page (High).
    ''' </summary>
    <Fact>
    Public Sub CancelStopsALongConversionWhileTheBarMoves()
        Desktop.Reset()
        ' Threads = 3 is the setting this test pairs with a raised ffmpeg priority, checked below
        ' as a negative niceness.
        CalnoLio.My.Settings.Threads = 3
        CalnoLio.My.Settings.askPdfConversion = False
        Dim record = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("CALNOLIO_RECORD", record)
        ' A two-hour tone at 8000 Hz and 8 kbit/s keeps the source small but makes the conversion
        ' long enough to cancel mid-way.
        Run("ffmpeg", "-v error -f lavfi -i sine=d=7200:r=8000 -b:a 8k " & Path.Combine(dir, "long.mp3"))
        Dim p = Open("long.mp3")
        Dim bar = p.progressbarConversionStatus, moved = 0, nice = 0
        ' This Timer raises Tick on the UI thread, every 100 ms, while Convert pumps messages.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' A Maximum above 7000 means the 7200-second length has been read
                               ' into the bar, and a Value above 30 means the conversion has
                               ' progressed. Only then are the progress and ffmpeg's niceness
                               ' sampled and Cancel clicked.
                               If bar.Maximum > 7000 AndAlso bar.Value > 30 Then
                                   t.Stop()
                                   moved = bar.Value
                                   nice = Desktop.Nice(p.ffmpeg_process.Id)
                                   p.btnCancel.PerformClick()
                               End If
                           End Sub
        t.Start()
        Convert(p, "Ogg")
        ' The cancelled .ogg is kept. It must be at least as long as the progress seen at the
        ' click but no longer than 7000 of the full 7200 seconds.
        Assert.InRange(Seconds("long.ogg"), moved, 7000)
        ' A negative niceness means ffmpeg ran above normal priority.
        Assert.True(nice < 0)
        ' A document and a PDF to DOC conversion, cancelled once their tool has started.
        File.WriteAllText(Path.Combine(dir, "memo.odt"), "memo")
        MakePdf("book.pdf", "one")
        For Each job In {"memo.odt Docx", "book.pdf Doc"}
            Dim q = Open(job.Split(" "c)(0))
            ' The timer watches the process used for that kind of job: the ODF converter for the
            ' document and the PDF-to-DOC process for the PDF.
            Dim tool = If(job.StartsWith("memo"), q.odfConverterProcess, q.pdftodocProcess)
            Dim c As New Timer With {.Interval = 100}
            AddHandler c.Tick, Sub()
                                   Try
                                       ' HasExited throws InvalidOperationException while no
                                       ' process has been started, so polling continues until the
                                       ' tool is running and then cancels once.
                                       If tool.HasExited Then Return
                                   Catch ex As InvalidOperationException
                                       Return ' not started yet
                                   End Try
                                   c.Stop()
                                   q.btnCancel.PerformClick()
                               End Sub
            c.Start()
            Convert(q, job.Split(" "c)(1))
        Next
        ' Three cancellations give three identical messages. The record file stays empty because
        ' no result is opened.
        Assert.Equal(Enumerable.Repeat(CalnoLio.My.Resources.Conversionprocesscancelled, 3), Desktop.Messages)
        Assert.Equal("", File.ReadAllText(record))
    End Sub

    ''' <summary>ffmpeg writes the length with a dot, also where the number format has a dot for thousands.</summary>
    <Fact>
    Public Sub TheLengthIsReadWhateverTheNumberFormat()
        Desktop.Reset()
        ' The length is 600.5 seconds, and the bar's Maximum must be 600 under de-DE. Reading
        ' "600.5" with that culture's dot as a thousands separator would give 6005 instead.
        Run("ffmpeg", "-v error -f lavfi -i sine=d=600.5 " & Path.Combine(dir, "tone.au"))
        Dim p = Open("tone.au")
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Convert(p, "Ogg")
        Finally
            ' The culture is restored in Finally, so a failing conversion does not leave later
            ' tests running under de-DE.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Equal(600, p.progressbarConversionStatus.Maximum)
    End Sub

    <Fact>
    Public Sub ConvertingTwiceGivesAFreeName()
        Desktop.Reset()
        Run("ffmpeg", "-v error -f lavfi -i sine=d=1 " & Path.Combine(dir, "tone.au"))
        Dim p = Open("tone.au")
        Convert(p, "Mp3")
        ' The second run must not overwrite tone.mp3 but write tone(1).mp3, leaving exactly two
        ' MP3 files.
        Convert(p, "Mp3")
        Assert.True(File.Exists(Path.Combine(dir, "tone(1).mp3")))
        Assert.Equal(2, Directory.GetFiles(dir, "*.mp3").Length)
    End Sub

    <Fact>
    Public Sub EmptyMediaFileIsRefused()
        Desktop.Reset()
        ' A zero-byte source must give only the file-is-empty message and no output file.
        File.WriteAllBytes(Path.Combine(dir, "empty.mp3"), {})
        Convert(Open("empty.mp3"), "Wav")
        Assert.Equal({CalnoLio.My.Resources.Fileisempty}, Desktop.Messages)
        Assert.False(File.Exists(Path.Combine(dir, "empty.wav")))
    End Sub

    <Theory>
    <InlineData("a.pdf", "Html Doc")>
    <InlineData("a.png", "Jpg Bmp Exr Raw H Hdr Pcx Psd Tga Tiff Jp2 Bw Dds Pbm Pgm Pnm Sgi Rgb Rgba Vtf")>
    <InlineData("a.au", "Mp3 Wma Ogg Lg Mobile Aac Flac Mp2 Wav")>
    <InlineData("a.mkv", "Avi Flac Mp2 Wav Mp3 Mp4 Mpg 3gp Flv Wma Wmv Android Blackberry Bravia Dv Dvd iPod iPhone iPad Lg Mobile Mkv Nokia Ogg Psp Ps3 Palm QuickTime Rockbox Rm Swf Vob Vcd Zen")>
    Public Sub OffersTheButtonsOfTheSourceKind(ByVal name As String, ByVal texts As String)
        Desktop.Reset()
        ' The files are empty, so the offered buttons depend on the extension alone. The joined
        ' texts are compared as one string, so button order matters too.
        File.WriteAllText(Path.Combine(dir, name), "")
        Assert.Equal(texts, String.Join(" ", Open(name).flowpanelFileConversions.Controls.Cast(Of Control).Select(Function(b) b.Text)))
    End Sub

    <Fact>
    Public Sub UnsupportedTypesAreRefused()
        Desktop.Reset()
        ' Both types are refused with different messages: for the .txt, the try-full-version text
        ' follows ". ".
        File.WriteAllText(Path.Combine(dir, "a.txt"), "")
        File.WriteAllText(Path.Combine(dir, "a.xyz"), "")
        For Each p In {Open("a.txt"), Open("a.xyz")}
            Assert.Equal(0, p.flowpanelFileConversions.Controls.Count)
            ' A refused file is not kept as the source: the path box stays empty and no button is
            ' offered.
            Assert.Equal("", p.textboxSourcePath.Text)
        Next
        Assert.Equal({CalnoLio.My.Resources.FileTypenotsupported & ". " & CalnoLio.My.Resources.Tryfullversion, CalnoLio.My.Resources.FileTypenotsupported}, Desktop.Messages)
    End Sub
End Class
