<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Converter
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Converter))
        Me.tooltipConverterForm = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnQuit = New CodeVendor.Controls.GlassButton()
        Me.btnUserSettings = New CodeVendor.Controls.GlassButton()
        Me.btnBuynow = New CodeVendor.Controls.GlassButton()
        Me.btnFile = New CodeVendor.Controls.GlassButton()
        Me.btnFolder = New CodeVendor.Controls.GlassButton()
        Me.btnHelp = New CodeVendor.Controls.GlassButton()
        Me.btnFeedback = New CodeVendor.Controls.GlassButton()
        Me.btnAboutus = New CodeVendor.Controls.GlassButton()
        Me.panelDisplay = New System.Windows.Forms.Panel()
        Me.panelHeader = New System.Windows.Forms.Panel()
        Me.tablelayoutpanelConverterFramework = New System.Windows.Forms.TableLayoutPanel()
        Me.panelHeader.SuspendLayout()
        Me.tablelayoutpanelConverterFramework.SuspendLayout()
        Me.SuspendLayout()
        '
        'tooltipConverterForm
        '
        Me.tooltipConverterForm.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tooltipConverterForm.ForeColor = System.Drawing.Color.White
        '
        'btnQuit
        '
        Me.btnQuit.AutoEllipsis = True
        Me.btnQuit.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnQuit, "btnQuit")
        Me.btnQuit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnQuit.FadeOnFocus = True
        Me.btnQuit.ForeColor = System.Drawing.Color.Black
        Me.btnQuit.GlowColor = System.Drawing.Color.White
        Me.btnQuit.Image = My.Resources.Resources.exit_32x32
        Me.btnQuit.InnerBorderColor = System.Drawing.Color.LightSlateGray
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.OuterBorderColor = System.Drawing.Color.SlateGray
        Me.btnQuit.ShineColor = System.Drawing.Color.WhiteSmoke
        Me.tooltipConverterForm.SetToolTip(Me.btnQuit, resources.GetString("btnQuit.ToolTip"))
        '
        'btnUserSettings
        '
        Me.btnUserSettings.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnUserSettings, "btnUserSettings")
        Me.btnUserSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUserSettings.FadeOnFocus = True
        Me.btnUserSettings.ForeColor = System.Drawing.Color.Black
        Me.btnUserSettings.GlowColor = System.Drawing.Color.White
        Me.btnUserSettings.Image = My.Resources.Resources.advancedsettings_32x32
        Me.btnUserSettings.InnerBorderColor = System.Drawing.Color.LightSlateGray
        Me.btnUserSettings.Name = "btnUserSettings"
        Me.btnUserSettings.OuterBorderColor = System.Drawing.Color.SlateGray
        Me.tooltipConverterForm.SetToolTip(Me.btnUserSettings, resources.GetString("btnUserSettings.ToolTip"))
        '
        'btnBuynow
        '
        Me.btnBuynow.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnBuynow, "btnBuynow")
        Me.btnBuynow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBuynow.FadeOnFocus = True
        Me.btnBuynow.ForeColor = System.Drawing.Color.Black
        Me.btnBuynow.GlowColor = System.Drawing.Color.White
        Me.btnBuynow.Image = My.Resources.Resources.BuyNow
        Me.btnBuynow.InnerBorderColor = System.Drawing.Color.LightSlateGray
        Me.btnBuynow.Name = "btnBuynow"
        Me.btnBuynow.OuterBorderColor = System.Drawing.Color.SlateGray
        Me.tooltipConverterForm.SetToolTip(Me.btnBuynow, resources.GetString("btnBuynow.ToolTip"))
        '
        'btnFile
        '
        Me.btnFile.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnFile, "btnFile")
        Me.btnFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFile.FadeOnFocus = True
        Me.btnFile.ForeColor = System.Drawing.Color.Black
        Me.btnFile.GlowColor = System.Drawing.Color.White
        Me.btnFile.Image = My.Resources.Resources.file
        Me.btnFile.InnerBorderColor = System.Drawing.Color.LightSlateGray
        Me.btnFile.Name = "btnFile"
        Me.btnFile.OuterBorderColor = System.Drawing.Color.SlateGray
        Me.tooltipConverterForm.SetToolTip(Me.btnFile, resources.GetString("btnFile.ToolTip"))
        '
        'btnFolder
        '
        Me.btnFolder.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnFolder, "btnFolder")
        Me.btnFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFolder.FadeOnFocus = True
        Me.btnFolder.ForeColor = System.Drawing.Color.Black
        Me.btnFolder.GlowColor = System.Drawing.Color.White
        Me.btnFolder.Image = My.Resources.Resources.FolderConverter
        Me.btnFolder.InnerBorderColor = System.Drawing.Color.LightSlateGray
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.OuterBorderColor = System.Drawing.Color.SlateGray
        Me.tooltipConverterForm.SetToolTip(Me.btnFolder, resources.GetString("btnFolder.ToolTip"))
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.FadeOnFocus = True
        Me.btnHelp.ForeColor = System.Drawing.Color.Black
        Me.btnHelp.GlowColor = System.Drawing.Color.White
        Me.btnHelp.Image = My.Resources.Resources.Help
        Me.btnHelp.InnerBorderColor = System.Drawing.Color.LightSlateGray
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.OuterBorderColor = System.Drawing.Color.SlateGray
        Me.tooltipConverterForm.SetToolTip(Me.btnHelp, resources.GetString("btnHelp.ToolTip"))
        '
        'btnFeedback
        '
        Me.btnFeedback.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnFeedback, "btnFeedback")
        Me.btnFeedback.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFeedback.FadeOnFocus = True
        Me.btnFeedback.ForeColor = System.Drawing.Color.Black
        Me.btnFeedback.GlowColor = System.Drawing.Color.White
        Me.btnFeedback.Image = My.Resources.Resources.Mail
        Me.btnFeedback.InnerBorderColor = System.Drawing.Color.LightSlateGray
        Me.btnFeedback.Name = "btnFeedback"
        Me.btnFeedback.OuterBorderColor = System.Drawing.Color.SlateGray
        Me.tooltipConverterForm.SetToolTip(Me.btnFeedback, resources.GetString("btnFeedback.ToolTip"))
        '
        'btnAboutus
        '
        Me.btnAboutus.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnAboutus, "btnAboutus")
        Me.btnAboutus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAboutus.FadeOnFocus = True
        Me.btnAboutus.ForeColor = System.Drawing.Color.Black
        Me.btnAboutus.GlowColor = System.Drawing.Color.White
        Me.btnAboutus.Image = My.Resources.Resources.AboutUs
        Me.btnAboutus.InnerBorderColor = System.Drawing.Color.LightSlateGray
        Me.btnAboutus.Name = "btnAboutus"
        Me.btnAboutus.OuterBorderColor = System.Drawing.Color.SlateGray
        Me.tooltipConverterForm.SetToolTip(Me.btnAboutus, resources.GetString("btnAboutus.ToolTip"))
        '
        'panelDisplay
        '
        Me.panelDisplay.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.panelDisplay, "panelDisplay")
        Me.panelDisplay.Name = "panelDisplay"
        '
        'panelHeader
        '
        Me.panelHeader.BackColor = System.Drawing.Color.DodgerBlue
        Me.panelHeader.BackgroundImage = My.Resources.Resources.Conversion_lightblue_header
        resources.ApplyResources(Me.panelHeader, "panelHeader")
        Me.panelHeader.Controls.Add(Me.btnQuit)
        Me.panelHeader.Controls.Add(Me.btnUserSettings)
        Me.panelHeader.Controls.Add(Me.btnBuynow)
        Me.panelHeader.Controls.Add(Me.btnFile)
        Me.panelHeader.Controls.Add(Me.btnFolder)
        Me.panelHeader.Controls.Add(Me.btnHelp)
        Me.panelHeader.Controls.Add(Me.btnFeedback)
        Me.panelHeader.Controls.Add(Me.btnAboutus)
        Me.panelHeader.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.panelHeader.Name = "panelHeader"
        '
        'tablelayoutpanelConverterFramework
        '
        Me.tablelayoutpanelConverterFramework.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tablelayoutpanelConverterFramework, "tablelayoutpanelConverterFramework")
        Me.tablelayoutpanelConverterFramework.Controls.Add(Me.panelHeader, 0, 0)
        Me.tablelayoutpanelConverterFramework.Controls.Add(Me.panelDisplay, 0, 1)
        Me.tablelayoutpanelConverterFramework.Name = "tablelayoutpanelConverterFramework"
        '
        'Converter
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tablelayoutpanelConverterFramework)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Converter"
        Me.panelHeader.ResumeLayout(False)
        Me.tablelayoutpanelConverterFramework.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelDisplay As System.Windows.Forms.Panel
    Friend WithEvents panelHeader As System.Windows.Forms.Panel
    Friend WithEvents btnBuynow As CodeVendor.Controls.GlassButton
    Friend WithEvents btnFile As CodeVendor.Controls.GlassButton
    Friend WithEvents btnFolder As CodeVendor.Controls.GlassButton
    Friend WithEvents btnHelp As CodeVendor.Controls.GlassButton
    Friend WithEvents btnFeedback As CodeVendor.Controls.GlassButton
    Friend WithEvents btnAboutus As CodeVendor.Controls.GlassButton
    Friend WithEvents tablelayoutpanelConverterFramework As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnQuit As CodeVendor.Controls.GlassButton
    Friend WithEvents btnUserSettings As CodeVendor.Controls.GlassButton
    Friend WithEvents tooltipConverterForm As System.Windows.Forms.ToolTip

End Class
