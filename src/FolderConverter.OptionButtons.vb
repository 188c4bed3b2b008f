' Maps a source file extension to the output-format buttons the form offers for it. One function
' builds a Button array for each supported source format, each holding references to the form's
' own button controls. It then lowercases the incoming extension and returns the matching array
' from a Select Case. Documents pair with one counterpart, PDF with two targets, and raster images
' with lists of 20 or 21 image buttons. Audio and video extensions share two common lists, and
' unmatched input comes back as an empty String, so callers must test the result's type before
' using it.
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Drawing.Drawing2D
Imports CodeVendor.Controls

Partial Public Class FolderConverter
    Inherits System.Windows.Forms.Form

#Region "Get Output Option Button Links"
    ''' <summary>
    ''' Returns Object so it can hand back either a Button() or a String. The argument may be any
    ''' value whose ToString yields an extension with its leading dot, such as ".PNG"; passing
    ''' Nothing throws NullReferenceException at the ToString call. Every array below is allocated
    ''' on each call even though only one is returned, so the work done does not depend on which
    ''' extension is passed.
    ''' </summary>
    Public Function getOptionButtonsAvailable(ByVal inFileType As Object) As Object
        ' Each document array holds only the counterpart format. ".docx" offers ODT, ".odt" offers
        ' DOCX, and the same swap holds for ODS/XLSX and ODP/PPTX.
        Dim docxButtons() As Button = New Button() {btnOdt}
        ' Each array is new per call, but its elements are the form's live controls. If a caller
        ' hides, disables or relabels a returned button, that change shows in every other list
        ' that contains the same control.
        Dim odtButtons() As Button = New Button() {btnDocx}
        Dim odsButtons() As Button = New Button() {btnXlsx}
        Dim xlsxButtons() As Button = New Button() {btnOds}
        Dim pptxButtons() As Button = New Button() {btnOdp}
        Dim odpButtons() As Button = New Button() {btnPptx}
        ' PDF is the only document source with two targets, and the order here is the order the
        ' caller receives them in.
        Dim pdfButtons() As Button = New Button() {btnHtml, btnDoc}
        ' The full image target list is 21 buttons, btnPng through btnVtf in a fixed order.
        ' bmpButtons drops btnBmp and has 20 entries, so a bitmap source is not offered bitmap as
        ' a target.
        Dim bmpButtons() As Button = New Button() {btnPng, btnJpg, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        ' bwButtons keeps all 21 entries, btnBw included, so a .bw source does list its own
        ' format. The same holds for the other full-length lists such as tiffButtons and
        ' vtfButtons.
        Dim bwButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim curButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim cutButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim dcmButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim dcxButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim ddsButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim dicomButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        ' exrButtons drops btnExr from the full list, leaving 20 targets.
        Dim exrButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim fitButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim fitsButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim ftxButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim gifButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        ' hButtons drops btnh but keeps btnHdr; no Case below returns this array.
        Dim hButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim hdpButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim hdrButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim icnsButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim icoButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim iffButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim iwiButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim jp2Buttons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim jpeButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim jpegButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        ' jpgButtons has 20 entries and starts btnPng, btnBmp because btnJpg is removed from
        ' second place. Code that picks a button by index must not assume positions match across
        ' arrays.
        Dim jpgButtons() As Button = New Button() {btnPng, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim lbmButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim lifButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim mdlButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim otherButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim pbmButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim pcdButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim picButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim pnmButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim pixButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        ' pcxButtons has 20 entries because btnPcx is left out.
        Dim pcxButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim pgmButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        ' pngButtons removes the first entry of the full list, so it begins with btnJpg, and its
        ' 20 entries sit one index earlier than in a full list.
        Dim pngButtons() As Button = New Button() {btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        ' psdButtons has 20 entries because btnPsd is left out.
        Dim psdButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim pspButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim pxrButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        ' rawButtons has 20 entries because btnRaw is left out.
        Dim rawButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim rgbButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim rgbaButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim rotButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim sgiButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim textureButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        ' tgaButtons has 20 entries because btnTga is left out.
        Dim tgaButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim tifButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim tiffButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim tplButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim utxButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim vtfButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim walButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim wdpButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        Dim xpmButtons() As Button = New Button() {btnPng, btnJpg, btnBmp, btnExr, btnRaw, btnh, btnHdr, btnPcx, btnPsd, btnTga, btnTiff, btnJp2, btnBw, btnDds, btnPbm, btnPgm, btnPnm, btnSgi, btnRgb, btnRgba, btnVtf}
        ' audioButtons is one shared list of 9 targets. Every audio extension below returns this
        ' same array instance within a call, so .mp3 and .wav, for example, are offered identical
        ' choices.
        Dim audioButtons() As Button = New Button() {btnMp3, btnWma, btnOgg, btnLg, btnMobile, btnAac, btnFlac, btnMp2, btnWav}
        ' videoButtons has 34 entries, including every audio button except btnAac plus video
        ' format and device buttons. It is returned for each video extension in the Select Case.
        Dim videoButtons() As Button = New Button() {btnAvi, btnFlac, btnMp2, btnWav, btnMp3, btnMp4, btnMpg, btn3gp, btnFlv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btnDv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnMobile, btnMkv, btnNokia, btnOgg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnRockbox, btnRm, btnSwfAV, btnVob, btnVcd, btnZen}
        ' ToString then ToLower makes letter case irrelevant: ".JPG" becomes ".jpg" and returns
        ' jpgButtons. The leading dot is required, so "jpg" without it matches no Case and falls
        ' through to the final Return. ToLower follows the current culture's casing rules.
        Select Case inFileType.ToString.ToLower
            ' Document extensions each return their counterpart array, so an .odt source yields
            ' the single btnDocx button.
            Case ".odt"
                Return odtButtons
            Case ".docx"
                Return docxButtons
            Case ".ods"
                Return odsButtons
            Case ".odp"
                Return odpButtons
            Case ".pptx"
                Return pptxButtons
            Case ".pdf"
                Return pdfButtons
            Case ".xlsx"
                Return xlsxButtons
            ' Image extensions each map to their own array, even where two arrays hold the same
            ' buttons. One format's targets can therefore be edited without changing another's.
            Case ".png"
                Return pngButtons
            Case ".jpg"
                Return jpgButtons
            Case ".bmp"
                Return bmpButtons
            Case ".exr"
                Return exrButtons
            Case ".raw"
                Return rawButtons
            Case ".pcx"
                Return pcxButtons
            Case ".psd"
                Return psdButtons
            Case ".tga"
                Return tgaButtons
            Case ".tif"
                Return tifButtons
            Case ".tiff"
                Return tiffButtons
            Case ".cut"
                Return cutButtons
            Case ".dcx"
                Return dcxButtons
            Case ".dcm"
                Return dcmButtons
            Case ".dds"
                Return ddsButtons
            Case ".fit"
                Return fitButtons
            Case ".ftx"
                Return ftxButtons
            Case ".dicom"
                Return dicomButtons
            Case ".fits"
                Return fitsButtons
            Case ".hdr"
                Return hdrButtons
            Case ".icns"
                Return icnsButtons
            Case ".ico"
                Return icoButtons
            Case ".cur"
                Return curButtons
            Case ".iff"
                Return iffButtons
            Case ".iwi"
                Return iwiButtons
            Case ".gif"
                Return gifButtons
            Case ".jpe"
                Return jpeButtons
            Case ".jpeg"
                Return jpegButtons
            Case ".jp2"
                Return jp2Buttons
            Case ".lbm"
                Return lbmButtons
            Case ".lif"
                Return lifButtons
            Case ".mdl"
                Return mdlButtons
            Case ".pcd"
                Return pcdButtons
            Case ".pic"
                Return picButtons
            Case ".pgm"
                Return pgmButtons
            Case ".pbm"
                Return pbmButtons
            Case ".pnm"
                Return pnmButtons
            Case ".pix"
                Return pixButtons
            Case ".psp"
                Return pspButtons
            Case ".pxr"
                Return pxrButtons
            Case ".rot"
                Return rotButtons
            Case ".sgi"
                Return sgiButtons
            Case ".bw"
                Return bwButtons
            Case ".rgb"
                Return rgbButtons
            Case ".rgba"
                Return rgbaButtons
            Case ".texture"
                Return textureButtons
            Case ".tif"
                Return tifButtons
            Case ".tpl"
                Return tplButtons
            Case ".utx"
                Return utxButtons
            Case ".wal"
                Return walButtons
            Case ".vtf"
                Return vtfButtons
            Case ".wdp"
                Return wdpButtons
            Case ".hdp"
                Return hdpButtons
            Case ".xpm"
                Return xpmButtons
            ' From here, audio extensions return audioButtons and video extensions return
            ' videoButtons. Supporting another audio or video extension needs only another Case
            ' line, not a new array.
            Case ".mp3"
                Return audioButtons
            Case ".ac3"
                Return audioButtons
            ' .avi is the first video extension and gets the 34-button videoButtons list, while
            ' the audio extensions around it get the 9-button list.
            Case ".avi"
                Return videoButtons
            Case ".aiff"
                Return audioButtons
            Case ".m4a"
                Return audioButtons
            Case ".ogg"
                Return audioButtons
            Case ".mp2"
                Return audioButtons
            Case ".au"
                Return audioButtons
            Case ".aiff"
                Return audioButtons
            Case ".asf"
                Return audioButtons
            Case ".3g2"
                Return audioButtons
            Case ".wma"
                Return audioButtons
            Case ".wav"
                Return audioButtons
            Case ".3gp"
                Return videoButtons
            Case ".flv"
                Return videoButtons
            Case ".wmv"
                Return videoButtons
            Case ".mp4"
                Return videoButtons
            Case ".mpg"
                Return videoButtons
            ' This label and the next have no leading dot and return values read from My.Settings
            ' rather than a button array. The caller receives whatever type those settings hold,
            ' so it cannot treat every non-String result as Button().
            Case "ipad"
                Return My.Settings.ipad
            Case "iphone"
                Return My.Settings.iphone
            ' Video extensions resume here and continue to the end of the Select, each returning
            ' videoButtons.
            Case ".mpeg"
                Return videoButtons
            Case ".dat"
                Return videoButtons
            Case ".m4v"
                Return videoButtons
            Case ".dv"
                Return videoButtons
            Case ".mov"
                Return videoButtons
            Case ".vob"
                Return videoButtons
            Case ".divx"
                Return videoButtons
            Case ".rm"
                Return videoButtons
            Case ".mkv"
                Return videoButtons
        End Select
        ' Reached for any extension with no matching Case, such as ".webp". The caller gets a
        ' String, not a Button(), so a DirectCast or CType to Button() on this result raises
        ' InvalidCastException. Checking TypeOf result Is Button() first avoids that.
        Return ""
    End Function
#End Region

End Class
