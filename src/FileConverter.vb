' Holds the designer-side fields of a Windows Forms window: its buttons, two background workers,
' several external Process objects, two settings dialogs, counters and strings, plus the
' constructor and Dispose. Every field initializer runs on each New, before InitializeComponent,
' so the Process and dialog objects, the serial lookup and the settings read all happen when the
' form is created. Dispose releases the designer component container and then the base form.
Imports System.Windows.Forms
Imports System.Management
Imports System.CodeDom.Compiler
Imports CodeVendor.Controls
Imports cli_uretypes
Imports CalnoLio.Functions
Imports System.IO.Path
Imports DevIL
Imports CalnoLio.C_Structs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FileConverter
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach handlers to whatever instance is assigned to each
    ''' field, and reassigning a field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents btnRaw As GlassButton
    Friend WithEvents btnPbm As GlassButton
    Friend WithEvents btnTiff As GlassButton
    Friend WithEvents btnPcx As GlassButton
    Friend WithEvents btnPsd As GlassButton
    Friend WithEvents btnTga As GlassButton
    Friend WithEvents btnDds As GlassButton
    Friend WithEvents btnHdr As GlassButton
    Friend WithEvents btnJp2 As GlassButton
    Friend WithEvents btnPgm As GlassButton
    Friend WithEvents btnPnm As GlassButton
    Friend WithEvents btnSgi As GlassButton
    Friend WithEvents btnBw As GlassButton
    Friend WithEvents btnRgb As GlassButton
    Friend WithEvents btnRgba As GlassButton
    Friend WithEvents btnVtf As GlassButton
    Friend WithEvents btnAvi As GlassButton
    Friend WithEvents btnMp3 As GlassButton
    Friend WithEvents btnMpg As GlassButton
    Friend WithEvents btnFlv As GlassButton
    Friend WithEvents btnWma As GlassButton
    Friend WithEvents btnWmv As GlassButton
    Friend WithEvents btnMp4 As GlassButton
    Friend WithEvents btn3gp As GlassButton
    Friend WithEvents btnOgg As GlassButton
    Friend WithEvents btnQuickTime As GlassButton
    Friend WithEvents btnDv As GlassButton
    Friend WithEvents btnAndroid As GlassButton
    Friend WithEvents btnDvd As GlassButton
    Friend WithEvents btnBlackberry As GlassButton
    Friend WithEvents btnipod As GlassButton
    Friend WithEvents btnVcd As GlassButton
    Friend WithEvents btnLg As GlassButton
    Friend WithEvents btnPalm As GlassButton
    Friend WithEvents btnPsp As GlassButton
    Friend WithEvents btnPs3 As GlassButton
    Friend WithEvents btnZen As GlassButton
    Friend WithEvents btnRockbox As GlassButton
    Friend WithEvents btnBravia As GlassButton
    Friend WithEvents btnMobile As GlassButton
    Friend WithEvents btnNokia As GlassButton
    Friend WithEvents btnAac As GlassButton
    Friend WithEvents btnMp2 As GlassButton
    Friend WithEvents btnWav As GlassButton
    Friend WithEvents btnFlac As GlassButton
    Friend WithEvents btnVob As GlassButton
    Friend WithEvents btnRm As GlassButton
    Friend WithEvents btnMkv As GlassButton
    Friend WithEvents btniPad As GlassButton
    Friend WithEvents btniPhone As GlassButton
    Friend WithEvents btnSwf As GlassButton
    Friend WithEvents BackgroundWorkerforpdftodoc As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorkerforflvtool As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnDoc As GlassButton

    ''' <summary>
    ''' These Process objects are created with the form but not started here, so each exists even if
    ''' its tool is never run.
    ''' </summary>
    Public pdftohtmlProcess As New Process
    Public odfConverterProcess As New Process
    Public pdftodocProcess As New Process
    Public ffmpeg_process As New Process
    Public flvtool2process As New Process

    Private frmAVSettings As New AVSettings
    Private frmPdfSettings As New PdfSettings
    Public tmpDocFile As String = ""

    ''' <summary>
    ''' Starts as a fresh button rather than Nothing, so reading it before any assignment does not
    ''' throw.
    ''' </summary>
    Public buttonselected As New GlassButton
    ''' <summary>
    ''' The counters start at zero for each form instance and are not shared between forms.
    ''' </summary>
    Public attemptno As Integer = 0
    Public failureno As Integer = 0
    Public successno As Integer = 0

    Public pdfConversionParameters As String = ""
    Public attempt As String = "Attempt"
    Public failure As String = "Failure"
    Public success As String = "Success"
    Public siteLink As String = ""

    Public exceptionerror As String = "Handlederror"
    Public sss As String = "run"
    Private sm As New SecurityManager
    ''' <summary>
    ''' VB runs field initializers in declaration order, so this depends on sm being declared above
    ''' it. Only element 0 of GetSerial's result is kept, and an empty result would throw during
    ''' construction.
    ''' </summary>
    Private serialNumbers As String = sm.GetSerial()(0)
    ''' <summary>
    ''' The setting is read once at construction, so later changes to it are not seen by this field.
    ''' </summary>
    Private activationKey As String = My.Settings.convertact

    Public value As Integer
    Public totypefile, tofl As String
    Public ConvertFrom, Contenttopost As String
    Private fromofficefile As String
    Private toofficefile As String
    Public content As String
    Public openoffice As unoidl.com.sun.star.uno.XComponentContext
    Public openofficeconnection As Boolean

    ''' <summary>
    ''' By the time InitializeComponent runs, all field initializers above have already run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            ' components is Nothing when the designer added none. When disposing is False, managed
            ' objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
