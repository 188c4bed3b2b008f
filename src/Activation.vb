Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.Win32
Imports System.Resources
Imports System.ComponentModel
Imports WindowsApplication1.converter
Imports WindowsApplication1
Imports CodeVendor.Controls
Imports System.Security.Permissions
Imports System.Net.NetworkInformation
Imports System.Management
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Activation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigned at the very start of InitializeComponent, so it is Nothing only if construction
    ''' failed before then, which is why Dispose tests it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblCalnoLio As System.Windows.Forms.Label
    Friend WithEvents lblActivationkey_desc As System.Windows.Forms.Label
    Friend WithEvents TrialUpdateLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' btnQuit is added straight to the form rather than to groupboxActivation, so it sits outside
    ''' the group's rounded, painted area.
    ''' </summary>
    Friend WithEvents btnQuit As GlassButton
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Unlike the other controls it is Private, so other forms cannot reach it; its layout is
    ''' suspended while the four buttons and six text boxes are added.
    ''' </summary>
    Private WithEvents groupboxActivation As CodeVendor.Controls.Grouper
    Friend WithEvents btnStartTrial As GlassButton
    Friend WithEvents btnBuyNow As GlassButton
    Friend WithEvents btnRunTrial As GlassButton
    Friend WithEvents btnActivate As GlassButton
    Friend WithEvents txtbox3Authorization As System.Windows.Forms.TextBox
    Friend WithEvents txtbox2Authorization As System.Windows.Forms.TextBox
    Friend WithEvents txtbox3Serial As System.Windows.Forms.TextBox
    Friend WithEvents txtbox2Serial As System.Windows.Forms.TextBox
    Friend WithEvents lblClickActivate_Desc As System.Windows.Forms.Label
    ''' <summary>
    ''' All three serial boxes are ReadOnly, so their text can only be set from code;
    ''' CharacterCasing.Upper also converts text set through the Text property.
    ''' </summary>
    Friend WithEvents txtbox1Serial As System.Windows.Forms.TextBox
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lblActivationKey As System.Windows.Forms.Label
    ''' <summary>
    ''' The authorization boxes are editable and force typed letters to upper case, so code that
    ''' reads them sees upper-case text only.
    ''' </summary>
    Friend WithEvents txtbox1Authorization As System.Windows.Forms.TextBox
    Friend WithEvents BackgroundWorkerfirstuser As System.ComponentModel.BackgroundWorker

    Public dteStartDate As Date
    Public TrialEnabled As Boolean
    Public OnTrial As Boolean
    ''' <summary>
    ''' Long is 64-bit in VB.NET; the explicit 0 is the same as the default value.
    ''' </summary>
    Public lngTimeLeft As Long = 0
    Public dteLastStart As Date
    Public errortrackingdate As Date
    Public blnFirstTime As Boolean
    Public blnSecondTime As Boolean
    Private plainText As String
    Private cipherText As String
    Private passPhrase As String
    Private saltValue As String
    Private hashAlgorithm As String
    Private passwordIterations As Integer
    Private initVector As String
    Private keySize As Integer
    Private converterFrm As New Converter
    ''' <summary>
    ''' Created once per Activation instance, at field-initialization time.
    ''' </summary>
    Private keyGen As New KeyGenerator

    Public Declare Function RemoveMenu Lib "user32" (ByVal hMenu As IntPtr, _
ByVal nPosition As Integer, ByVal wFlags As Long) As IntPtr
    ''' <summary>
    ''' With bRevert False, GetSystemMenu returns the window menu for editing; True restores the
    ''' default menu instead.
    ''' </summary>
    Public Declare Function GetSystemMenu Lib "user32" (ByVal hWnd As IntPtr, _
    ByVal bRevert As Boolean) As IntPtr
    ''' <summary>
    ''' Returns -1 when the handle is not a valid menu, so the count minus one would then be -2.
    ''' </summary>
    Public Declare Function GetMenuItemCount Lib "user32" (ByVal hMenu As IntPtr) As Integer
    ''' <summary>
    ''' A change to the window menu is not shown until the menu bar is redrawn with this call.
    ''' </summary>
    Public Declare Function DrawMenuBar Lib "user32" (ByVal hwnd As IntPtr) As Boolean

    ''' <summary>
    ''' With MF_BYPOSITION, RemoveMenu treats nPosition as a zero-based index, so the last item is
    ''' GetMenuItemCount() - 1.
    ''' </summary>
    Public Const MF_BYPOSITION As Integer = &H400
    ''' <summary>
    ''' A new Process object is created with each form, with no file name or arguments set.
    ''' </summary>
    Public firstuserprocess As New Process
    Public Const MF_REMOVE As Integer = &H1000
    ''' <summary>
    ''' MF_DISABLED makes a menu item unselectable without greying it.
    ''' </summary>
    Public Const MF_DISABLED As Integer = 2
    Private sm As New SecurityManager
    ''' <summary>
    ''' Field initializers run in declaration order before the constructor body, so sm must stay
    ''' declared above this line. Only the first entry of GetSerial() is kept; an empty result
    ''' throws while the form is being constructed.
    ''' </summary>
    Private serialNumbers As String = sm.GetSerial()(0)
    ''' <summary>
    ''' Read once when the form is created; a later change to My.Settings.convertact is not seen by
    ''' this instance.
    ''' </summary>
    Private activationKey As String = My.Settings.convertact

    ''' <summary>
    ''' Field initializers, including the new Converter and the GetSerial() call, have already run
    ''' by the time InitializeComponent starts.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Just My Code makes the debugger step over this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components holds ToolTip1, so disposing it here also releases the tooltip.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' It runs even when disposing is False, so the base Form still releases its window handle
        ' and, on a full dispose, its child controls.
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Activation))
        Me.lblCalnoLio = New System.Windows.Forms.Label()
        Me.lblActivationkey_desc = New System.Windows.Forms.Label()
        Me.TrialUpdateLabel = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtbox3Authorization = New System.Windows.Forms.TextBox()
        Me.txtbox2Authorization = New System.Windows.Forms.TextBox()
        Me.txtbox3Serial = New System.Windows.Forms.TextBox()
        Me.txtbox2Serial = New System.Windows.Forms.TextBox()
        Me.txtbox1Serial = New System.Windows.Forms.TextBox()
        Me.txtbox1Authorization = New System.Windows.Forms.TextBox()
        Me.groupboxActivation = New CodeVendor.Controls.Grouper()
        Me.lblClickActivate_Desc = New System.Windows.Forms.Label()
        Me.lblSerialNumber = New System.Windows.Forms.Label()
        Me.lblActivationKey = New System.Windows.Forms.Label()
        Me.btnStartTrial = New GlassButton()
        Me.btnBuyNow = New GlassButton()
        Me.btnRunTrial = New GlassButton()
        Me.btnActivate = New GlassButton()
        Me.btnQuit = New GlassButton()
        Me.BackgroundWorkerfirstuser = New System.ComponentModel.BackgroundWorker()
        Me.groupboxActivation.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCalnoLio
        '
        resources.ApplyResources(Me.lblCalnoLio, "lblCalnoLio")
        Me.lblCalnoLio.BackColor = System.Drawing.Color.Transparent
        Me.lblCalnoLio.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblCalnoLio.Name = "lblCalnoLio"
        '
        'lblActivationkey_desc
        '
        resources.ApplyResources(Me.lblActivationkey_desc, "lblActivationkey_desc")
        Me.lblActivationkey_desc.BackColor = System.Drawing.Color.Transparent
        Me.lblActivationkey_desc.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblActivationkey_desc.Name = "lblActivationkey_desc"
        '
        'TrialUpdateLabel
        '
        resources.ApplyResources(Me.TrialUpdateLabel, "TrialUpdateLabel")
        Me.TrialUpdateLabel.BackColor = System.Drawing.Color.Transparent
        Me.TrialUpdateLabel.ForeColor = System.Drawing.Color.Black
        Me.TrialUpdateLabel.Name = "TrialUpdateLabel"
        '
        'lblCopyright
        '
        resources.ApplyResources(Me.lblCopyright, "lblCopyright")
        Me.lblCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyright.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblCopyright.Name = "lblCopyright"
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ToolTip1.ForeColor = System.Drawing.Color.White
        '
        'txtbox3Authorization
        '
        resources.ApplyResources(Me.txtbox3Authorization, "txtbox3Authorization")
        Me.txtbox3Authorization.BackColor = System.Drawing.Color.White
        Me.txtbox3Authorization.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtbox3Authorization.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtbox3Authorization.Name = "txtbox3Authorization"
        Me.ToolTip1.SetToolTip(Me.txtbox3Authorization, resources.GetString("txtbox3Authorization.ToolTip"))
        '
        'txtbox2Authorization
        '
        resources.ApplyResources(Me.txtbox2Authorization, "txtbox2Authorization")
        Me.txtbox2Authorization.BackColor = System.Drawing.Color.White
        Me.txtbox2Authorization.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtbox2Authorization.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtbox2Authorization.Name = "txtbox2Authorization"
        Me.ToolTip1.SetToolTip(Me.txtbox2Authorization, resources.GetString("txtbox2Authorization.ToolTip"))
        '
        'txtbox3Serial
        '
        resources.ApplyResources(Me.txtbox3Serial, "txtbox3Serial")
        Me.txtbox3Serial.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtbox3Serial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtbox3Serial.Name = "txtbox3Serial"
        Me.txtbox3Serial.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.txtbox3Serial, resources.GetString("txtbox3Serial.ToolTip"))
        '
        'txtbox2Serial
        '
        resources.ApplyResources(Me.txtbox2Serial, "txtbox2Serial")
        Me.txtbox2Serial.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtbox2Serial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtbox2Serial.Name = "txtbox2Serial"
        Me.txtbox2Serial.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.txtbox2Serial, resources.GetString("txtbox2Serial.ToolTip"))
        '
        'txtbox1Serial
        '
        resources.ApplyResources(Me.txtbox1Serial, "txtbox1Serial")
        Me.txtbox1Serial.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtbox1Serial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtbox1Serial.Name = "txtbox1Serial"
        Me.txtbox1Serial.ReadOnly = True
        Me.ToolTip1.SetToolTip(Me.txtbox1Serial, resources.GetString("txtbox1Serial.ToolTip"))
        '
        'txtbox1Authorization
        '
        resources.ApplyResources(Me.txtbox1Authorization, "txtbox1Authorization")
        Me.txtbox1Authorization.BackColor = System.Drawing.Color.White
        Me.txtbox1Authorization.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtbox1Authorization.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtbox1Authorization.Name = "txtbox1Authorization"
        Me.ToolTip1.SetToolTip(Me.txtbox1Authorization, resources.GetString("txtbox1Authorization.ToolTip"))
        '
        'groupboxActivation
        '
        Me.groupboxActivation.BackgroundColor = System.Drawing.Color.Transparent
        Me.groupboxActivation.BackgroundGradientColor = System.Drawing.Color.White
        Me.groupboxActivation.BackgroundGradientMode = CodeVendor.Controls.Grouper.GroupBoxGradientMode.None
        resources.ApplyResources(Me.groupboxActivation, "groupboxActivation")
        Me.groupboxActivation.BorderColor = System.Drawing.Color.Gray
        Me.groupboxActivation.BorderThickness = 1.0!
        Me.groupboxActivation.Controls.Add(Me.btnStartTrial)
        Me.groupboxActivation.Controls.Add(Me.btnBuyNow)
        Me.groupboxActivation.Controls.Add(Me.btnRunTrial)
        Me.groupboxActivation.Controls.Add(Me.btnActivate)
        Me.groupboxActivation.Controls.Add(Me.txtbox3Authorization)
        Me.groupboxActivation.Controls.Add(Me.txtbox2Authorization)
        Me.groupboxActivation.Controls.Add(Me.txtbox3Serial)
        Me.groupboxActivation.Controls.Add(Me.txtbox2Serial)
        Me.groupboxActivation.Controls.Add(Me.lblClickActivate_Desc)
        Me.groupboxActivation.Controls.Add(Me.txtbox1Serial)
        Me.groupboxActivation.Controls.Add(Me.lblSerialNumber)
        Me.groupboxActivation.Controls.Add(Me.lblActivationKey)
        Me.groupboxActivation.Controls.Add(Me.txtbox1Authorization)
        Me.groupboxActivation.CustomGroupBoxColor = System.Drawing.Color.LightSkyBlue
        Me.groupboxActivation.ForeColor = System.Drawing.Color.Black
        Me.groupboxActivation.GroupImage = Nothing
        Me.groupboxActivation.GroupTitle = "Activation"
        Me.groupboxActivation.Name = "groupboxActivation"
        Me.groupboxActivation.PaintGroupBox = True
        Me.groupboxActivation.RoundCorners = 10
        Me.groupboxActivation.ShadowColor = System.Drawing.Color.DarkGray
        Me.groupboxActivation.ShadowControl = False
        Me.groupboxActivation.ShadowThickness = 3
        '
        'lblClickActivate_Desc
        '
        resources.ApplyResources(Me.lblClickActivate_Desc, "lblClickActivate_Desc")
        Me.lblClickActivate_Desc.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblClickActivate_Desc.Name = "lblClickActivate_Desc"
        '
        'lblSerialNumber
        '
        resources.ApplyResources(Me.lblSerialNumber, "lblSerialNumber")
        Me.lblSerialNumber.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblSerialNumber.Name = "lblSerialNumber"
        '
        'lblActivationKey
        '
        resources.ApplyResources(Me.lblActivationKey, "lblActivationKey")
        Me.lblActivationKey.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblActivationKey.Name = "lblActivationKey"
        '
        'btnStartTrial
        '
        Me.btnStartTrial.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnStartTrial, "btnStartTrial")
        Me.btnStartTrial.ForeColor = System.Drawing.Color.Black
        Me.btnStartTrial.GlowColor = System.Drawing.Color.SkyBlue
        Me.btnStartTrial.InnerBorderColor = System.Drawing.Color.Transparent
        Me.btnStartTrial.Name = "btnStartTrial"
        Me.btnStartTrial.OuterBorderColor = System.Drawing.Color.Navy
        Me.btnStartTrial.ShineColor = System.Drawing.Color.Transparent
        Me.ToolTip1.SetToolTip(Me.btnStartTrial, resources.GetString("btnStartTrial.ToolTip"))
        '
        'btnBuyNow
        '
        Me.btnBuyNow.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnBuyNow, "btnBuyNow")
        Me.btnBuyNow.ForeColor = System.Drawing.Color.Black
        Me.btnBuyNow.GlowColor = System.Drawing.Color.White
        Me.btnBuyNow.InnerBorderColor = System.Drawing.Color.Transparent
        Me.btnBuyNow.Name = "btnBuyNow"
        Me.btnBuyNow.OuterBorderColor = System.Drawing.Color.Navy
        Me.btnBuyNow.ShineColor = System.Drawing.Color.Transparent
        Me.ToolTip1.SetToolTip(Me.btnBuyNow, resources.GetString("btnBuyNow.ToolTip"))
        '
        'btnRunTrial
        '
        Me.btnRunTrial.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnRunTrial, "btnRunTrial")
        Me.btnRunTrial.ForeColor = System.Drawing.Color.Black
        Me.btnRunTrial.GlowColor = System.Drawing.Color.Yellow
        Me.btnRunTrial.InnerBorderColor = System.Drawing.Color.Transparent
        Me.btnRunTrial.Name = "btnRunTrial"
        Me.btnRunTrial.OuterBorderColor = System.Drawing.Color.Navy
        Me.btnRunTrial.ShineColor = System.Drawing.Color.Transparent
        Me.ToolTip1.SetToolTip(Me.btnRunTrial, resources.GetString("btnRunTrial.ToolTip"))
        '
        'btnActivate
        '
        Me.btnActivate.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnActivate, "btnActivate")
        Me.btnActivate.ForeColor = System.Drawing.Color.Black
        Me.btnActivate.GlowColor = System.Drawing.Color.White
        Me.btnActivate.InnerBorderColor = System.Drawing.Color.Transparent
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.OuterBorderColor = System.Drawing.Color.Navy
        Me.btnActivate.ShineColor = System.Drawing.Color.Transparent
        Me.ToolTip1.SetToolTip(Me.btnActivate, resources.GetString("btnActivate.ToolTip"))
        '
        'btnQuit
        '
        Me.btnQuit.AutoEllipsis = True
        Me.btnQuit.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnQuit, "btnQuit")
        Me.btnQuit.ForeColor = System.Drawing.Color.Black
        Me.btnQuit.GlowColor = System.Drawing.Color.Yellow
        Me.btnQuit.Image = My.Resources.Blue_exit
        Me.btnQuit.InnerBorderColor = System.Drawing.Color.Transparent
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.OuterBorderColor = System.Drawing.Color.Navy
        Me.btnQuit.ShineColor = System.Drawing.Color.Transparent
        Me.ToolTip1.SetToolTip(Me.btnQuit, resources.GetString("btnQuit.ToolTip"))
        '
        'Activation
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.Controls.Add(Me.groupboxActivation)
        Me.Controls.Add(Me.btnQuit)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.TrialUpdateLabel)
        Me.Controls.Add(Me.lblActivationkey_desc)
        Me.Controls.Add(Me.lblCalnoLio)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Activation"
        Me.groupboxActivation.ResumeLayout(False)
        Me.groupboxActivation.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
