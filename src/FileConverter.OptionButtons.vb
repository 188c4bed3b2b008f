Imports CodeVendor.Controls
Imports System.Drawing.Imaging

Partial Public Class FileConverter
    Inherits System.Windows.Forms.Form

#Region "Options"
    ''' <summary>
    ''' Returns the output-format buttons to offer for a file with the given extension. The return
    ''' type is not declared, so it is Object. A matched extension yields a Button array. Any other
    ''' value yields the empty String from the last line. Under Option Strict Off, inFileType is
    ''' also Object.
    ''' </summary>
    Function getOptionButtonsAvailable(ByVal inFileType)
        ' Lower-casing makes the match case-insensitive, so ".JPG" and ".Jpg" both reach the
        ' ".jpg" branch. ToString is called on the argument directly, so passing Nothing throws
        ' NullReferenceException before any Case is tried.
        Dim inFileExt As String = inFileType.ToString.ToLower
        ' Each Case compares the whole string, so the leading dot is required: ".png" matches but
        ' "png" or "image.png" do not. This is the form Path.GetExtension returns. Every branch
        ' builds a new array literal, so callers can reorder or resize the result without
        ' affecting later calls. The elements are still the form's own Button fields, so changing
        ' a returned button, for example its Visible or Enabled state, changes that control on the
        ' form.
        Select Case inFileExt
            ' Office documents map one-to-one to their counterpart: .odt to docx, .docx to odt,
            ' .ods to xlsx, .xlsx to ods, .odp to pptx, .pptx to odp. Each result is a one-element
            ' array.
            Case ".odt" : Dim optionButtonsAvailable() As Button = {Me.btnDocx}
                ' Each Case body is its own block, which is why every branch can declare a local
                ' with the same name, optionButtonsAvailable, without a conflict. The Return
                ' inside the branch exits the function at once, so a matched extension never
                ' reaches the Return "" after End Select.
                Return optionButtonsAvailable
            ' Here the Dim is on its own line rather than after a colon. In Visual Basic the colon
            ' only separates statements, so this branch behaves exactly like its one-line
            ' neighbours.
            Case ".docx"
                Dim optionButtonsAvailable() As Button = {Me.btnOdt}
                ' A .docx source gets a single-element array whose only entry, at index 0, is
                ' btnOdt, the reverse of the .odt case above.
                Return optionButtonsAvailable
            ' btnXlsx is written without Me. An unqualified name resolves to the same form field,
            ' so this is the same control that a Me.btnXlsx reference would name.
            Case ".ods" : Dim optionButtonsAvailable() As Button = {btnXlsx}
                ' The array is returned as Object because the function declares no return type. A
                ' caller that indexes or loops over it works with a Button array holding one
                ' element.
                Return optionButtonsAvailable
            ' An .odp source maps to btnPptx alone. This pairs with the .pptx case on the next
            ' branch, which maps back to btnOdp.
            Case ".odp" : Dim optionButtonsAvailable() As Button = {Me.btnPptx}
                Return optionButtonsAvailable
            ' ".pptx" is matched only after lower-casing, so "Slides.PPTX" also lands here and
            ' yields {btnOdp}.
            Case ".pptx" : Dim optionButtonsAvailable() As Button = {Me.btnOdp}
                Return optionButtonsAvailable
            ' PDF is the only document source with two targets, html and doc, in that order.
            Case ".pdf" : Dim optionButtonsAvailable() As Button = {Me.btnHtml, Me.btnDoc}
                Return optionButtonsAvailable
            ' .xlsx yields {btnOds}, completing the round trip with the .ods case, which yields
            ' {btnXlsx}.
            Case ".xlsx" : Dim optionButtonsAvailable() As Button = {Me.btnOds}
                Return optionButtonsAvailable
            ' The image cases repeat one list of 21 output buttons, each case written out as its
            ' own literal. A new image output button must be added to every image Case separately.
            ' The seven cases from .png to .tga leave out the button for the source's own format,
            ' giving 20 entries; for example .png starts at btnJpg. The later image cases keep all
            ' 21, so a .dds file is offered btnDds as well. btnTiff is the single output button
            ' used for both .tif and .tiff sources.
            Case ".png" : Dim optionButtonsAvailable() As Button = {Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                ' Worked example: for "photo.PNG" the extension ".PNG" is lower-cased to ".png"
                ' and matches here. The result has Length 20 with indexes 0 to 19, and btnTiff
                ' sits at index 9.
                Return optionButtonsAvailable

            ' A .jpg source leaves out btnJpg, so btnPng takes index 0 and btnBmp index 1. The
            ' rest follow in the same order as the .png list.
            Case ".jpg" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' A .bmp source drops btnBmp, so btnExr moves up to index 2, right after btnPng and
            ' btnJpg.
            Case ".bmp" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' An .exr source drops btnExr, which leaves btnBmp followed directly by btnRaw.
            Case ".exr" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' A .pcx source drops btnPcx, so btnPsd comes straight after btnHdr.
            Case ".pcx" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' A .psd source drops btnPsd, so btnTga follows btnPcx.
            Case ".psd" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' A .tga source drops btnTga. This is the last of the 20-entry lists, and btnTiff
            ' comes straight after btnPsd.
            Case ".tga" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' From here on, every image case offers the full 21-button list in the same order.
            ' Element 0 is always btnPng.
            Case ".tif" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                ' A .tif source gets the full list, so btnTiff is offered at index 10 even though
                ' it matches the source's own format.
                Return optionButtonsAvailable
            ' ".tiff" needs its own Case because the match is on the whole string. Lower-casing
            ' still folds ".TIFF" into this branch.
            Case ".tiff" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' A .cut source has no output button of its own format in the list, so every one of
            ' the 21 entries is a different format.
            Case ".cut" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .dcx receives the same 21 buttons in the same order, and btnVtf is the last element
            ' at index 20.
            Case ".dcx" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .dcm matches only this exact string. ".dicom" is handled by a separate Case further
            ' down with an identical list.
            Case ".dcm" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' Because btnDds is present at index 13, a .dds source can be offered a .dds target.
            Case ".dds" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .fit and the later ".fits" are separate strings, so each has its own Case.
            Case ".fit" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' An .ftx source gets the full list with btnPng at index 0.
            Case ".ftx" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .dicom gets the same array contents as .dcm, so the two extensions always offer the
            ' same targets.
            Case ".dicom" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .fits yields 21 buttons identical to .fit.
            Case ".fits" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' Unlike .exr, whose own button is dropped, an .hdr source keeps btnHdr at index 6.
            Case ".hdr" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .icns gets the general image list. None of the 21 buttons names an icon format, so
            ' an icon source is only offered other formats.
            Case ".icns" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .ico is handled the same way as .icns and .cur: 21 buttons, none named for an icon
            ' format.
            Case ".ico" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' A .cur source is given the same 21-button list.
            Case ".cur" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' An .iff source receives the full image list.
            Case ".iff" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .iwi yields the shared 21-entry list.
            Case ".iwi" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' No button named for GIF appears in any image list, so a .gif source can be converted
            ' from but is never offered as a target.
            Case ".gif" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .jpe keeps the full 21 entries including btnJpg at index 1, whereas a .jpg source
            ' gets only 20 with btnJpg removed.
            Case ".jpe" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' Like .jpe, .jpeg includes btnJpg, so a .jpeg file can be converted to jpg while a
            ' .jpg file cannot.
            Case ".jpeg" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' A .jp2 source keeps btnJp2 at index 11.
            Case ".jp2" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .lbm gets the shared list.
            Case ".lbm" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .lif gets the shared 21-entry list.
            Case ".lif" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .mdl is treated as an image source and receives the full list.
            Case ".mdl" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' A .pcd source gets the full 21-button list.
            Case ".pcd" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' A .pic source likewise gets all 21 buttons.
            Case ".pic" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' A .pgm source keeps btnPgm at index 15.
            Case ".pgm" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' A .pbm source keeps btnPbm at index 14.
            Case ".pbm" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' A .pnm source keeps btnPnm at index 16.
            Case ".pnm" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .pix uses the shared list.
            Case ".pix" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .psp uses the shared list; btnPsd at index 8 is a different button.
            Case ".psp" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .pxr yields the same 21 entries.
            Case ".pxr" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .rot yields the same 21 entries.
            Case ".rot" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' An .sgi source keeps btnSgi at index 17.
            Case ".sgi" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' A .bw source keeps btnBw at index 12.
            Case ".bw" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' An .rgb source keeps btnRgb at index 18.
            Case ".rgb" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' An .rgba source keeps btnRgba at index 19.
            Case ".rgba" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' ".texture" is compared in full like every other Case, so only that exact lower-cased
            ' suffix matches.
            Case ".texture" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            Case ".tif" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .tpl gets the shared list.
            Case ".tpl" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .utx gets the shared list.
            Case ".utx" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .wal gets the shared list.
            Case ".wal" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' A .vtf source keeps btnVtf as the last element, at index 20.
            Case ".vtf" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .wdp and .hdp on the next Case return identical 21-button arrays.
            Case ".wdp" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .hdp yields the same array contents as .wdp.
            Case ".hdp" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable
            ' .xpm is the last image Case; after it come the audio and video groups.
            Case ".xpm" : Dim optionButtonsAvailable() As Button = {Me.btnPng, Me.btnJpg, Me.btnBmp, Me.btnExr, Me.btnRaw, Me.btnh, Me.btnHdr, Me.btnPcx, Me.btnPsd, Me.btnTga, Me.btnTiff, Me.btnJp2, Me.btnBw, Me.btnDds, Me.btnPbm, Me.btnPgm, Me.btnPnm, Me.btnSgi, Me.btnRgb, Me.btnRgba, Me.btnVtf}
                Return optionButtonsAvailable

            ' Audio sources share a 9-button list: mp3, wma, ogg, lg, mobile, aac, flac, mp2, wav.
            ' The source's own format is kept, so an .mp3 file is offered Btnmp3. Visual Basic
            ' identifiers are case-insensitive, so Btnmp3 and btnMp3, or btnlg and btnLg, name the
            ' same control.
            Case ".mp3" : Dim optionButtonsAvailable() As Button = {Btnmp3, btnWma, btnogg, btnlg, btnmobile, btnaac, btnflac, btnmp2, btnwav}
                ' For .mp3 the nine-element array holds Btnmp3 at index 0 and btnwav at index 8.
                Return optionButtonsAvailable

            ' .ac3 gets the same nine buttons. None of them is named for ac3, so all nine targets
            ' are other formats.
            Case ".ac3" : Dim optionButtonsAvailable() As Button = {Btnmp3, btnWma, btnogg, btnlg, btnmobile, btnaac, btnflac, btnmp2, btnwav}
                Return optionButtonsAvailable

            ' Video sources share a 34-button list. Besides video containers such as avi, mp4, mkv
            ' and vob, it mixes in audio-only targets (flac, mp2, wav, mp3, wma, ogg) and device
            ' presets such as Android, iPod, PSP and Zen. The source's own format is kept here
            ' too, so .avi offers btnAvi first. The same literal is repeated under each video
            ' Case, so a new video output must be added to each one.
            Case ".avi" : Dim optionButtonsAvailable() As Button = {btnAvi, btnflac, btnmp2, btnwav, Btnmp3, btnmp4, btnmpg, btn3gp, btnflv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btndv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnmobile, btnmkv, btnNokia, btnogg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnrockbox, btnrm, btnswf, btnvob, btnVcd, btnZen}
                ' The 34 entries run from btnAvi at index 0 to btnZen at index 33, and Btnmp3 sits
                ' at index 4.
                Return optionButtonsAvailable

            ' btnwma here and btnWma in the .mp3 and .ac3 cases are the same field, because names
            ' are matched without regard to case.
            Case ".aiff" : Dim optionButtonsAvailable() As Button = {Btnmp3, btnwma, btnogg, btnlg, btnmobile, btnaac, btnflac, btnmp2, btnwav}
                ' An .aiff source gets the nine-entry audio list, which contains no aiff button.
                Return optionButtonsAvailable

            ' .m4a gets the audio list, with btnaac at index 5.
            Case ".m4a" : Dim optionButtonsAvailable() As Button = {Btnmp3, btnwma, btnogg, btnlg, btnmobile, btnaac, btnflac, btnmp2, btnwav}
                Return optionButtonsAvailable

            ' An .ogg source keeps btnogg at index 2 of its nine-element array.
            Case ".ogg" : Dim optionButtonsAvailable() As Button = {Btnmp3, btnwma, btnogg, btnlg, btnmobile, btnaac, btnflac, btnmp2, btnwav}
                Return optionButtonsAvailable

            ' An .mp2 source keeps btnmp2 at index 7.
            Case ".mp2" : Dim optionButtonsAvailable() As Button = {Btnmp3, btnwma, btnogg, btnlg, btnmobile, btnaac, btnflac, btnmp2, btnwav}
                Return optionButtonsAvailable

            ' .au receives the same nine audio buttons.
            Case ".au" : Dim optionButtonsAvailable() As Button = {Btnmp3, btnwma, btnogg, btnlg, btnmobile, btnaac, btnflac, btnmp2, btnwav}
                Return optionButtonsAvailable

            Case ".aiff" : Dim optionButtonsAvailable() As Button = {Btnmp3, btnwma, btnogg, btnlg, btnmobile, btnaac, btnflac, btnmp2, btnwav}
                Return optionButtonsAvailable

            ' .asf and .3g2 fall in the audio group and receive the 9-button audio list, not the
            ' 34-button video list used for .3gp, .wmv and the other video extensions.
            Case ".asf" : Dim optionButtonsAvailable() As Button = {Btnmp3, btnwma, btnogg, btnlg, btnmobile, btnaac, btnflac, btnmp2, btnwav}
                Return optionButtonsAvailable

            ' Worked example: "clip.3g2" gives 9 buttons here, while "clip.3gp" reaches the video
            ' Case further down and gives 34.
            Case ".3g2" : Dim optionButtonsAvailable() As Button = {Btnmp3, btnwma, btnogg, btnlg, btnmobile, btnaac, btnflac, btnmp2, btnwav}
                Return optionButtonsAvailable

            ' A .wma source keeps btnwma at index 1.
            Case ".wma" : Dim optionButtonsAvailable() As Button = {Btnmp3, btnwma, btnogg, btnlg, btnmobile, btnaac, btnflac, btnmp2, btnwav}
                Return optionButtonsAvailable

            ' A .wav source keeps btnwav as its last element, at index 8. This is the final audio
            ' Case.
            Case ".wav" : Dim optionButtonsAvailable() As Button = {Btnmp3, btnwma, btnogg, btnlg, btnmobile, btnaac, btnflac, btnmp2, btnwav}
                Return optionButtonsAvailable

            ' The video group resumes here. .3gp, .flv, .wmv, .mp4, .mpg, .mpeg, .dat, .m4v, .dv,
            ' .mov, .vob, .divx, .rm and .mkv, together with .avi above, share the identical
            ' 34-entry list in the same order.
            Case ".3gp" : Dim optionButtonsAvailable() As Button = {btnAvi, btnflac, btnmp2, btnwav, Btnmp3, btnmp4, btnmpg, btn3gp, btnflv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btndv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnmobile, btnmkv, btnNokia, btnogg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnrockbox, btnrm, btnswf, btnvob, btnVcd, btnZen}
                ' A .3gp source keeps btn3gp at index 7 of the 34-element array.
                Return optionButtonsAvailable
            ' An .flv source keeps btnflv at index 8.
            Case ".flv" : Dim optionButtonsAvailable() As Button = {btnAvi, btnflac, btnmp2, btnwav, Btnmp3, btnmp4, btnmpg, btn3gp, btnflv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btndv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnmobile, btnmkv, btnNokia, btnogg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnrockbox, btnrm, btnswf, btnvob, btnVcd, btnZen}
                Return optionButtonsAvailable
            ' A .wmv source keeps btnWmv at index 10, with btnWma just before it at index 9.
            Case ".wmv" : Dim optionButtonsAvailable() As Button = {btnAvi, btnflac, btnmp2, btnwav, Btnmp3, btnmp4, btnmpg, btn3gp, btnflv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btndv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnmobile, btnmkv, btnNokia, btnogg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnrockbox, btnrm, btnswf, btnvob, btnVcd, btnZen}
                Return optionButtonsAvailable

            ' An .mp4 source keeps btnmp4 at index 5.
            Case ".mp4" : Dim optionButtonsAvailable() As Button = {btnAvi, btnflac, btnmp2, btnwav, Btnmp3, btnmp4, btnmpg, btn3gp, btnflv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btndv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnmobile, btnmkv, btnNokia, btnogg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnrockbox, btnrm, btnswf, btnvob, btnVcd, btnZen}
                Return optionButtonsAvailable
            ' .mpg maps to btnmpg at index 6.
            Case ".mpg" : Dim optionButtonsAvailable() As Button = {btnAvi, btnflac, btnmp2, btnwav, Btnmp3, btnmp4, btnmpg, btn3gp, btnflv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btndv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnmobile, btnmkv, btnNokia, btnogg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnrockbox, btnrm, btnswf, btnvob, btnVcd, btnZen}
                Return optionButtonsAvailable

            ' .mpeg needs its own Case, but there is no separate mpeg button, so it offers btnmpg
            ' at index 6 like .mpg does.
            Case ".mpeg" : Dim optionButtonsAvailable() As Button = {btnAvi, btnflac, btnmp2, btnwav, Btnmp3, btnmp4, btnmpg, btn3gp, btnflv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btndv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnmobile, btnmkv, btnNokia, btnogg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnrockbox, btnrm, btnswf, btnvob, btnVcd, btnZen}
                Return optionButtonsAvailable

            ' .dat yields the full video list. No button is named for dat, and btnVcd sits at
            ' index 32.
            Case ".dat" : Dim optionButtonsAvailable() As Button = {btnAvi, btnflac, btnmp2, btnwav, Btnmp3, btnmp4, btnmpg, btn3gp, btnflv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btndv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnmobile, btnmkv, btnNokia, btnogg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnrockbox, btnrm, btnswf, btnvob, btnVcd, btnZen}
                Return optionButtonsAvailable
            ' .m4v receives the same 34 buttons.
            Case ".m4v" : Dim optionButtonsAvailable() As Button = {btnAvi, btnflac, btnmp2, btnwav, Btnmp3, btnmp4, btnmpg, btn3gp, btnflv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btndv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnmobile, btnmkv, btnNokia, btnogg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnrockbox, btnrm, btnswf, btnvob, btnVcd, btnZen}
                Return optionButtonsAvailable
            ' A .dv source keeps btndv at index 14.
            Case ".dv" : Dim optionButtonsAvailable() As Button = {btnAvi, btnflac, btnmp2, btnwav, Btnmp3, btnmp4, btnmpg, btn3gp, btnflv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btndv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnmobile, btnmkv, btnNokia, btnogg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnrockbox, btnrm, btnswf, btnvob, btnVcd, btnZen}
                Return optionButtonsAvailable
            ' No button in the video list is named after mov, so a .mov source gets the 34 entries
            ' unchanged.
            Case ".mov" : Dim optionButtonsAvailable() As Button = {btnAvi, btnflac, btnmp2, btnwav, Btnmp3, btnmp4, btnmpg, btn3gp, btnflv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btndv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnmobile, btnmkv, btnNokia, btnogg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnrockbox, btnrm, btnswf, btnvob, btnVcd, btnZen}
                Return optionButtonsAvailable

            ' A .vob source keeps btnvob at index 31.
            Case ".vob" : Dim optionButtonsAvailable() As Button = {btnAvi, btnflac, btnmp2, btnwav, Btnmp3, btnmp4, btnmpg, btn3gp, btnflv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btndv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnmobile, btnmkv, btnNokia, btnogg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnrockbox, btnrm, btnswf, btnvob, btnVcd, btnZen}
                Return optionButtonsAvailable

            ' .divx gets the video list, which has no divx button.
            Case ".divx" : Dim optionButtonsAvailable() As Button = {btnAvi, btnflac, btnmp2, btnwav, Btnmp3, btnmp4, btnmpg, btn3gp, btnflv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btndv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnmobile, btnmkv, btnNokia, btnogg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnrockbox, btnrm, btnswf, btnvob, btnVcd, btnZen}
                Return optionButtonsAvailable

            ' An .rm source keeps btnrm at index 29.
            Case ".rm" : Dim optionButtonsAvailable() As Button = {btnAvi, btnflac, btnmp2, btnwav, Btnmp3, btnmp4, btnmpg, btn3gp, btnflv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btndv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnmobile, btnmkv, btnNokia, btnogg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnrockbox, btnrm, btnswf, btnvob, btnVcd, btnZen}
                Return optionButtonsAvailable
            ' .mkv is the last Case, with btnmkv at index 21. Any extension not matched by this
            ' point falls through to the empty-string return below.
            Case ".mkv" : Dim optionButtonsAvailable() As Button = {btnAvi, btnflac, btnmp2, btnwav, Btnmp3, btnmp4, btnmpg, btn3gp, btnflv, btnWma, btnWmv, btnAndroid, btnBlackberry, btnBravia, btndv, btnDvd, btnipod, btniPhone, btniPad, btnLg, btnmobile, btnmkv, btnNokia, btnogg, btnPsp, btnPs3, btnPalm, btnQuickTime, btnrockbox, btnrm, btnswf, btnvob, btnVcd, btnZen}
                Return optionButtonsAvailable

        End Select
        ' This is reached for any extension no Case lists, including an empty string. It returns
        ' an empty String rather than an empty Button array, so a caller that expects an array has
        ' to allow for a String result.
        Return ""
    End Function

#End Region

End Class
