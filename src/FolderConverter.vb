' Designer-side partial of a Windows Form for converting whole folders of files. It declares the
' form's controls: target-format glass buttons, source and destination folder boxes with browse
' buttons, a source file-type combo box and two background workers. It also holds public
' conversion state that other code can reach: one Process object per external tool, a cancel flag,
' the selected button and an office connection context.
Imports System.ComponentModel
Imports DevIL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FolderConverter
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' The container is released only on an explicit dispose (disposing True), and only
            ' when it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnWav As GlassButton
    Friend WithEvents btnFlac As GlassButton
    Friend WithEvents btnVob As GlassButton
    Friend WithEvents btnRm As GlassButton
    Friend WithEvents lblSelectafiletypetoconvert As System.Windows.Forms.Label
    Friend WithEvents btnToFldrBrowse As GlassButton
    Friend WithEvents btnFrmfldBrowse As GlassButton
    Friend WithEvents lblBrowsefoldertoputconvertedfiles As System.Windows.Forms.Label
    Friend WithEvents lblBrowsethefoldertoconvertallfilesofatype As System.Windows.Forms.Label
    Friend WithEvents lblToFolder As System.Windows.Forms.Label
    Friend WithEvents textboxDestinationFolder As System.Windows.Forms.TextBox
    Friend WithEvents textboxSourceFolder As System.Windows.Forms.TextBox
    Friend WithEvents lblFromFolder As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents comboboxFromFileType As System.Windows.Forms.ComboBox
    Friend WithEvents btnMkv As GlassButton
    Friend WithEvents btnSwfAV As GlassButton
    Friend WithEvents btniPad As GlassButton
    Friend WithEvents btniPhone As GlassButton
    Friend WithEvents BackgroundWorkerforpdftodoc As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorkerforflvtool As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnDoc As GlassButton

#Region "variables for folderconversions"
    'sets the variables for folder conversions
    Dim sSrcfolder As String
    Public conversionStatusLbl As String = ""
    Dim frmFile As FileConverter
    ''' <summary>
    ''' These Process objects are built with the form but not started, and they are Public so other
    ''' classes can configure, start or stop them.
    ''' </summary>
    Public odfConverterProcess As New Process
    Public pdftohtmlProcess As New Process
    Public ffmpeg_process As New Process
    Public pdftodocProcess As New Process
    Public flvtool2process As New Process
    ''' <summary>
    ''' Starts False, so nothing counts as cancelled until code sets it.
    ''' </summary>
    Public operationCanceled As Boolean
    ''' <summary>
    ''' Starts as a new button rather than Nothing, so reading it before any selection does not
    ''' throw.
    ''' </summary>
    Public buttonselected As New GlassButton
    Public openoffice As unoidl.com.sun.star.uno.XComponentContext
    Public openofficeconnection As Boolean
    Private frmPdfSettings As New PdfSettings
    Private tmpHtmlFile As String = ""
    Public processstateinformation As Boolean = True
#End Region

    ''' <summary>
    ''' Field initializers above run before this body, and InitializeComponent must finish before
    ''' any WithEvents control is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
