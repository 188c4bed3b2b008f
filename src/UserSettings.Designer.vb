<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserSettings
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserSettings))
        Me.lblchangeinLanguageandskinswillbemadeonlyafterapplicationrestart = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.comboboxSkins = New System.Windows.Forms.ComboBox
        Me.comboboxLanguage = New System.Windows.Forms.ComboBox
        Me.comboboxThreads = New System.Windows.Forms.ComboBox
        Me.comboboxAfterConversion = New System.Windows.Forms.ComboBox
        Me.groupboxAVpreference = New CodeVendor.Controls.Grouper
        Me.lblSystemUsage = New System.Windows.Forms.Label
        Me.TabControlEXUserSettings = New Dotnetrix.Controls.TabControlEX
        Me.TabPageEXGeneral = New Dotnetrix.Controls.TabPageEX
        Me.groupboxAfterConversion = New CodeVendor.Controls.Grouper
        Me.groupboxFolderConversionSettings = New CodeVendor.Controls.Grouper
        Me.checkboxRecurseSubDirectories = New System.Windows.Forms.CheckBox
        Me.checkboxOpenfolderafterconversion = New System.Windows.Forms.CheckBox
        Me.groupboxFileConversionSettings = New CodeVendor.Controls.Grouper
        Me.checkboxOpenfileconversion = New System.Windows.Forms.CheckBox
        Me.groupBoxPreference = New CodeVendor.Controls.Grouper
        Me.CheckBoxpdf = New System.Windows.Forms.CheckBox
        Me.lblSkins = New System.Windows.Forms.Label
        Me.checkboxAskAVSettings = New System.Windows.Forms.CheckBox
        Me.checkboxOpenbrowser = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabPageEXAudioVideo = New Dotnetrix.Controls.TabPageEX
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.btnApply = New CodeVendor.Controls.GlassButton
        Me.GlassButton1 = New CodeVendor.Controls.GlassButton
        Me.groupboxAVpreference.SuspendLayout()
        Me.TabControlEXUserSettings.SuspendLayout()
        Me.TabPageEXGeneral.SuspendLayout()
        Me.groupboxAfterConversion.SuspendLayout()
        Me.groupboxFolderConversionSettings.SuspendLayout()
        Me.groupboxFileConversionSettings.SuspendLayout()
        Me.groupBoxPreference.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblchangeinLanguageandskinswillbemadeonlyafterapplicationrestart
        '
        resources.ApplyResources(Me.lblchangeinLanguageandskinswillbemadeonlyafterapplicationrestart, "lblchangeinLanguageandskinswillbemadeonlyafterapplicationrestart")
        Me.lblchangeinLanguageandskinswillbemadeonlyafterapplicationrestart.ForeColor = System.Drawing.Color.DarkMagenta
        Me.lblchangeinLanguageandskinswillbemadeonlyafterapplicationrestart.Name = "lblchangeinLanguageandskinswillbemadeonlyafterapplicationrestart"
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ToolTip1.ForeColor = System.Drawing.Color.White
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.White
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.ForeColor = System.Drawing.Color.Black
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {resources.GetString("ComboBox1.Items"), resources.GetString("ComboBox1.Items1"), resources.GetString("ComboBox1.Items2"), resources.GetString("ComboBox1.Items3")})
        Me.ComboBox1.Name = "ComboBox1"
        Me.ToolTip1.SetToolTip(Me.ComboBox1, resources.GetString("ComboBox1.ToolTip"))
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.Color.White
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.ForeColor = System.Drawing.Color.Black
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {resources.GetString("ComboBox2.Items"), resources.GetString("ComboBox2.Items1"), resources.GetString("ComboBox2.Items2"), resources.GetString("ComboBox2.Items3")})
        Me.ComboBox2.Name = "ComboBox2"
        Me.ToolTip1.SetToolTip(Me.ComboBox2, resources.GetString("ComboBox2.ToolTip"))
        '
        'ComboBox3
        '
        Me.ComboBox3.BackColor = System.Drawing.Color.White
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.ForeColor = System.Drawing.Color.Black
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {resources.GetString("ComboBox3.Items"), resources.GetString("ComboBox3.Items1"), resources.GetString("ComboBox3.Items2"), resources.GetString("ComboBox3.Items3"), resources.GetString("ComboBox3.Items4"), resources.GetString("ComboBox3.Items5"), resources.GetString("ComboBox3.Items6")})
        Me.ComboBox3.Name = "ComboBox3"
        Me.ToolTip1.SetToolTip(Me.ComboBox3, resources.GetString("ComboBox3.ToolTip"))
        '
        'comboboxSkins
        '
        Me.comboboxSkins.BackColor = System.Drawing.Color.White
        Me.comboboxSkins.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.comboboxSkins, "comboboxSkins")
        Me.comboboxSkins.ForeColor = System.Drawing.Color.Black
        Me.comboboxSkins.FormattingEnabled = True
        Me.comboboxSkins.Items.AddRange(New Object() {resources.GetString("comboboxSkins.Items"), resources.GetString("comboboxSkins.Items1"), resources.GetString("comboboxSkins.Items2"), resources.GetString("comboboxSkins.Items3")})
        Me.comboboxSkins.Name = "comboboxSkins"
        Me.ToolTip1.SetToolTip(Me.comboboxSkins, resources.GetString("comboboxSkins.ToolTip"))
        '
        'comboboxLanguage
        '
        Me.comboboxLanguage.BackColor = System.Drawing.Color.White
        Me.comboboxLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.comboboxLanguage, "comboboxLanguage")
        Me.comboboxLanguage.ForeColor = System.Drawing.Color.Black
        Me.comboboxLanguage.FormattingEnabled = True
        Me.comboboxLanguage.Items.AddRange(New Object() {resources.GetString("comboboxLanguage.Items"), resources.GetString("comboboxLanguage.Items1"), resources.GetString("comboboxLanguage.Items2"), resources.GetString("comboboxLanguage.Items3"), resources.GetString("comboboxLanguage.Items4"), resources.GetString("comboboxLanguage.Items5"), resources.GetString("comboboxLanguage.Items6")})
        Me.comboboxLanguage.Name = "comboboxLanguage"
        Me.ToolTip1.SetToolTip(Me.comboboxLanguage, resources.GetString("comboboxLanguage.ToolTip"))
        '
        'comboboxThreads
        '
        Me.comboboxThreads.BackColor = System.Drawing.Color.White
        Me.comboboxThreads.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.comboboxThreads, "comboboxThreads")
        Me.comboboxThreads.ForeColor = System.Drawing.Color.Black
        Me.comboboxThreads.FormattingEnabled = True
        Me.comboboxThreads.Items.AddRange(New Object() {resources.GetString("comboboxThreads.Items"), resources.GetString("comboboxThreads.Items1"), resources.GetString("comboboxThreads.Items2"), resources.GetString("comboboxThreads.Items3")})
        Me.comboboxThreads.Name = "comboboxThreads"
        Me.ToolTip1.SetToolTip(Me.comboboxThreads, resources.GetString("comboboxThreads.ToolTip"))
        '
        'comboboxAfterConversion
        '
        Me.comboboxAfterConversion.BackColor = System.Drawing.Color.White
        Me.comboboxAfterConversion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.comboboxAfterConversion, "comboboxAfterConversion")
        Me.comboboxAfterConversion.ForeColor = System.Drawing.Color.Black
        Me.comboboxAfterConversion.FormattingEnabled = True
        Me.comboboxAfterConversion.Items.AddRange(New Object() {resources.GetString("comboboxAfterConversion.Items"), resources.GetString("comboboxAfterConversion.Items1"), resources.GetString("comboboxAfterConversion.Items2"), resources.GetString("comboboxAfterConversion.Items3"), resources.GetString("comboboxAfterConversion.Items4"), resources.GetString("comboboxAfterConversion.Items5")})
        Me.comboboxAfterConversion.Name = "comboboxAfterConversion"
        Me.ToolTip1.SetToolTip(Me.comboboxAfterConversion, resources.GetString("comboboxAfterConversion.ToolTip"))
        '
        'groupboxAVpreference
        '
        Me.groupboxAVpreference.BackgroundColor = System.Drawing.Color.Transparent
        Me.groupboxAVpreference.BackgroundGradientColor = System.Drawing.Color.White
        Me.groupboxAVpreference.BackgroundGradientMode = CodeVendor.Controls.Grouper.GroupBoxGradientMode.None
        Me.groupboxAVpreference.BorderColor = System.Drawing.Color.Gray
        Me.groupboxAVpreference.BorderThickness = 1.0!
        Me.groupboxAVpreference.Controls.Add(Me.comboboxThreads)
        Me.groupboxAVpreference.Controls.Add(Me.lblSystemUsage)
        Me.groupboxAVpreference.CustomGroupBoxColor = System.Drawing.Color.DarkSlateGray
        resources.ApplyResources(Me.groupboxAVpreference, "groupboxAVpreference")
        Me.groupboxAVpreference.ForeColor = System.Drawing.Color.White
        Me.groupboxAVpreference.GroupImage = Nothing
        Me.groupboxAVpreference.GroupTitle = "Audio/Video"
        Me.groupboxAVpreference.Name = "groupboxAVpreference"
        Me.groupboxAVpreference.PaintGroupBox = True
        Me.groupboxAVpreference.RoundCorners = 10
        Me.groupboxAVpreference.ShadowColor = System.Drawing.Color.DarkGray
        Me.groupboxAVpreference.ShadowControl = False
        Me.groupboxAVpreference.ShadowThickness = 3
        Me.ToolTip1.SetToolTip(Me.groupboxAVpreference, resources.GetString("groupboxAVpreference.ToolTip"))
        '
        'lblSystemUsage
        '
        resources.ApplyResources(Me.lblSystemUsage, "lblSystemUsage")
        Me.lblSystemUsage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSystemUsage.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblSystemUsage.Name = "lblSystemUsage"
        '
        'TabControlEXUserSettings
        '
        Me.TabControlEXUserSettings.BackColor = System.Drawing.Color.Transparent
        Me.TabControlEXUserSettings.Controls.Add(Me.TabPageEXGeneral)
        Me.TabControlEXUserSettings.Controls.Add(Me.TabPageEXAudioVideo)
        resources.ApplyResources(Me.TabControlEXUserSettings, "TabControlEXUserSettings")
        Me.TabControlEXUserSettings.ForeColor = System.Drawing.Color.Black
        Me.TabControlEXUserSettings.Name = "TabControlEXUserSettings"
        Me.TabControlEXUserSettings.SelectedIndex = 0
        '
        'TabPageEXGeneral
        '
        Me.TabPageEXGeneral.Controls.Add(Me.groupboxAfterConversion)
        Me.TabPageEXGeneral.Controls.Add(Me.groupboxFolderConversionSettings)
        Me.TabPageEXGeneral.Controls.Add(Me.groupboxFileConversionSettings)
        Me.TabPageEXGeneral.Controls.Add(Me.groupboxAVpreference)
        Me.TabPageEXGeneral.Controls.Add(Me.groupBoxPreference)
        Me.TabPageEXGeneral.Controls.Add(Me.lblchangeinLanguageandskinswillbemadeonlyafterapplicationrestart)
        Me.TabPageEXGeneral.Controls.Add(Me.btnApply)
        Me.TabPageEXGeneral.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.TabPageEXGeneral, "TabPageEXGeneral")
        Me.TabPageEXGeneral.Name = "TabPageEXGeneral"
        '
        'groupboxAfterConversion
        '
        Me.groupboxAfterConversion.BackgroundColor = System.Drawing.Color.Transparent
        Me.groupboxAfterConversion.BackgroundGradientColor = System.Drawing.Color.White
        Me.groupboxAfterConversion.BackgroundGradientMode = CodeVendor.Controls.Grouper.GroupBoxGradientMode.None
        resources.ApplyResources(Me.groupboxAfterConversion, "groupboxAfterConversion")
        Me.groupboxAfterConversion.BorderColor = System.Drawing.Color.Gray
        Me.groupboxAfterConversion.BorderThickness = 1.0!
        Me.groupboxAfterConversion.Controls.Add(Me.comboboxAfterConversion)
        Me.groupboxAfterConversion.CustomGroupBoxColor = System.Drawing.Color.DarkSlateGray
        Me.groupboxAfterConversion.ForeColor = System.Drawing.Color.White
        Me.groupboxAfterConversion.GroupImage = Nothing
        Me.groupboxAfterConversion.GroupTitle = "After Conversion"
        Me.groupboxAfterConversion.Name = "groupboxAfterConversion"
        Me.groupboxAfterConversion.PaintGroupBox = True
        Me.groupboxAfterConversion.RoundCorners = 10
        Me.groupboxAfterConversion.ShadowColor = System.Drawing.Color.DarkGray
        Me.groupboxAfterConversion.ShadowControl = False
        Me.groupboxAfterConversion.ShadowThickness = 3
        '
        'groupboxFolderConversionSettings
        '
        Me.groupboxFolderConversionSettings.BackgroundColor = System.Drawing.Color.Transparent
        Me.groupboxFolderConversionSettings.BackgroundGradientColor = System.Drawing.Color.White
        Me.groupboxFolderConversionSettings.BackgroundGradientMode = CodeVendor.Controls.Grouper.GroupBoxGradientMode.None
        resources.ApplyResources(Me.groupboxFolderConversionSettings, "groupboxFolderConversionSettings")
        Me.groupboxFolderConversionSettings.BorderColor = System.Drawing.Color.Gray
        Me.groupboxFolderConversionSettings.BorderThickness = 1.0!
        Me.groupboxFolderConversionSettings.Controls.Add(Me.checkboxRecurseSubDirectories)
        Me.groupboxFolderConversionSettings.Controls.Add(Me.checkboxOpenfolderafterconversion)
        Me.groupboxFolderConversionSettings.CustomGroupBoxColor = System.Drawing.Color.DarkSlateGray
        Me.groupboxFolderConversionSettings.ForeColor = System.Drawing.Color.White
        Me.groupboxFolderConversionSettings.GroupImage = Nothing
        Me.groupboxFolderConversionSettings.GroupTitle = "Folder Conversion"
        Me.groupboxFolderConversionSettings.Name = "groupboxFolderConversionSettings"
        Me.groupboxFolderConversionSettings.PaintGroupBox = True
        Me.groupboxFolderConversionSettings.RoundCorners = 10
        Me.groupboxFolderConversionSettings.ShadowColor = System.Drawing.Color.DarkGray
        Me.groupboxFolderConversionSettings.ShadowControl = False
        Me.groupboxFolderConversionSettings.ShadowThickness = 3
        '
        'checkboxRecurseSubDirectories
        '
        resources.ApplyResources(Me.checkboxRecurseSubDirectories, "checkboxRecurseSubDirectories")
        Me.checkboxRecurseSubDirectories.ForeColor = System.Drawing.Color.DarkBlue
        Me.checkboxRecurseSubDirectories.Name = "checkboxRecurseSubDirectories"
        Me.checkboxRecurseSubDirectories.UseVisualStyleBackColor = True
        '
        'checkboxOpenfolderafterconversion
        '
        resources.ApplyResources(Me.checkboxOpenfolderafterconversion, "checkboxOpenfolderafterconversion")
        Me.checkboxOpenfolderafterconversion.ForeColor = System.Drawing.Color.DarkBlue
        Me.checkboxOpenfolderafterconversion.Name = "checkboxOpenfolderafterconversion"
        Me.checkboxOpenfolderafterconversion.UseVisualStyleBackColor = True
        '
        'groupboxFileConversionSettings
        '
        Me.groupboxFileConversionSettings.BackgroundColor = System.Drawing.Color.Transparent
        Me.groupboxFileConversionSettings.BackgroundGradientColor = System.Drawing.Color.White
        Me.groupboxFileConversionSettings.BackgroundGradientMode = CodeVendor.Controls.Grouper.GroupBoxGradientMode.None
        resources.ApplyResources(Me.groupboxFileConversionSettings, "groupboxFileConversionSettings")
        Me.groupboxFileConversionSettings.BorderColor = System.Drawing.Color.Gray
        Me.groupboxFileConversionSettings.BorderThickness = 1.0!
        Me.groupboxFileConversionSettings.Controls.Add(Me.checkboxOpenfileconversion)
        Me.groupboxFileConversionSettings.CustomGroupBoxColor = System.Drawing.Color.DarkSlateGray
        Me.groupboxFileConversionSettings.ForeColor = System.Drawing.Color.White
        Me.groupboxFileConversionSettings.GroupImage = Nothing
        Me.groupboxFileConversionSettings.GroupTitle = "File Conversion"
        Me.groupboxFileConversionSettings.Name = "groupboxFileConversionSettings"
        Me.groupboxFileConversionSettings.PaintGroupBox = True
        Me.groupboxFileConversionSettings.RoundCorners = 10
        Me.groupboxFileConversionSettings.ShadowColor = System.Drawing.Color.DarkGray
        Me.groupboxFileConversionSettings.ShadowControl = False
        Me.groupboxFileConversionSettings.ShadowThickness = 3
        '
        'checkboxOpenfileconversion
        '
        resources.ApplyResources(Me.checkboxOpenfileconversion, "checkboxOpenfileconversion")
        Me.checkboxOpenfileconversion.ForeColor = System.Drawing.Color.DarkBlue
        Me.checkboxOpenfileconversion.Name = "checkboxOpenfileconversion"
        Me.checkboxOpenfileconversion.UseVisualStyleBackColor = True
        '
        'groupBoxPreference
        '
        Me.groupBoxPreference.BackgroundColor = System.Drawing.Color.Transparent
        Me.groupBoxPreference.BackgroundGradientColor = System.Drawing.Color.White
        Me.groupBoxPreference.BackgroundGradientMode = CodeVendor.Controls.Grouper.GroupBoxGradientMode.None
        resources.ApplyResources(Me.groupBoxPreference, "groupBoxPreference")
        Me.groupBoxPreference.BorderColor = System.Drawing.Color.Gray
        Me.groupBoxPreference.BorderThickness = 1.0!
        Me.groupBoxPreference.Controls.Add(Me.CheckBoxpdf)
        Me.groupBoxPreference.Controls.Add(Me.lblSkins)
        Me.groupBoxPreference.Controls.Add(Me.comboboxSkins)
        Me.groupBoxPreference.Controls.Add(Me.checkboxAskAVSettings)
        Me.groupBoxPreference.Controls.Add(Me.checkboxOpenbrowser)
        Me.groupBoxPreference.Controls.Add(Me.Label2)
        Me.groupBoxPreference.Controls.Add(Me.comboboxLanguage)
        Me.groupBoxPreference.CustomGroupBoxColor = System.Drawing.Color.DarkSlateGray
        Me.groupBoxPreference.ForeColor = System.Drawing.Color.White
        Me.groupBoxPreference.GroupImage = Nothing
        Me.groupBoxPreference.GroupTitle = "Preferences"
        Me.groupBoxPreference.Name = "groupBoxPreference"
        Me.groupBoxPreference.PaintGroupBox = True
        Me.groupBoxPreference.RoundCorners = 10
        Me.groupBoxPreference.ShadowColor = System.Drawing.Color.DarkGray
        Me.groupBoxPreference.ShadowControl = False
        Me.groupBoxPreference.ShadowThickness = 3
        '
        'CheckBoxpdf
        '
        resources.ApplyResources(Me.CheckBoxpdf, "CheckBoxpdf")
        Me.CheckBoxpdf.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxpdf.ForeColor = System.Drawing.Color.DarkBlue
        Me.CheckBoxpdf.Name = "CheckBoxpdf"
        Me.CheckBoxpdf.UseVisualStyleBackColor = False
        '
        'lblSkins
        '
        resources.ApplyResources(Me.lblSkins, "lblSkins")
        Me.lblSkins.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblSkins.Name = "lblSkins"
        '
        'checkboxAskAVSettings
        '
        resources.ApplyResources(Me.checkboxAskAVSettings, "checkboxAskAVSettings")
        Me.checkboxAskAVSettings.BackColor = System.Drawing.Color.Transparent
        Me.checkboxAskAVSettings.ForeColor = System.Drawing.Color.DarkBlue
        Me.checkboxAskAVSettings.Name = "checkboxAskAVSettings"
        Me.checkboxAskAVSettings.UseVisualStyleBackColor = False
        '
        'checkboxOpenbrowser
        '
        resources.ApplyResources(Me.checkboxOpenbrowser, "checkboxOpenbrowser")
        Me.checkboxOpenbrowser.BackColor = System.Drawing.Color.Transparent
        Me.checkboxOpenbrowser.ForeColor = System.Drawing.Color.DarkBlue
        Me.checkboxOpenbrowser.Name = "checkboxOpenbrowser"
        Me.checkboxOpenbrowser.UseVisualStyleBackColor = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Name = "Label2"
        '
        'TabPageEXAudioVideo
        '
        resources.ApplyResources(Me.TabPageEXAudioVideo, "TabPageEXAudioVideo")
        Me.TabPageEXAudioVideo.Name = "TabPageEXAudioVideo"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.DarkBlue
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label1.Name = "Label1"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.ComboBox2)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ComboBox3)
        Me.GroupBox2.ForeColor = System.Drawing.Color.DarkBlue
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label3.Name = "Label3"
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.ForeColor = System.Drawing.Color.DarkBlue
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.ForeColor = System.Drawing.Color.DarkBlue
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label4.Name = "Label4"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.CheckBox3)
        Me.GroupBox3.ForeColor = System.Drawing.Color.DarkBlue
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'CheckBox3
        '
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Controls.Add(Me.CheckBox4)
        Me.GroupBox4.ForeColor = System.Drawing.Color.DarkBlue
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'CheckBox4
        '
        resources.ApplyResources(Me.CheckBox4, "CheckBox4")
        Me.CheckBox4.ForeColor = System.Drawing.Color.DarkBlue
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnApply.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnApply, "btnApply")
        Me.btnApply.ForeColor = System.Drawing.Color.Black
        Me.btnApply.GlowColor = System.Drawing.Color.Transparent
        Me.btnApply.InnerBorderColor = System.Drawing.Color.Transparent
        Me.btnApply.Name = "btnApply"
        Me.btnApply.OuterBorderColor = System.Drawing.Color.Navy
        '
        'GlassButton1
        '
        Me.GlassButton1.BackColor = System.Drawing.Color.DodgerBlue
        Me.GlassButton1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.GlassButton1, "GlassButton1")
        Me.GlassButton1.ForeColor = System.Drawing.Color.Black
        Me.GlassButton1.GlowColor = System.Drawing.Color.Transparent
        Me.GlassButton1.InnerBorderColor = System.Drawing.Color.Transparent
        Me.GlassButton1.Name = "GlassButton1"
        Me.GlassButton1.OuterBorderColor = System.Drawing.Color.DodgerBlue
        '
        'UserSettings
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.Controls.Add(Me.TabControlEXUserSettings)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "UserSettings"
        Me.groupboxAVpreference.ResumeLayout(False)
        Me.groupboxAVpreference.PerformLayout()
        Me.TabControlEXUserSettings.ResumeLayout(False)
        Me.TabPageEXGeneral.ResumeLayout(False)
        Me.TabPageEXGeneral.PerformLayout()
        Me.groupboxAfterConversion.ResumeLayout(False)
        Me.groupboxFolderConversionSettings.ResumeLayout(False)
        Me.groupboxFolderConversionSettings.PerformLayout()
        Me.groupboxFileConversionSettings.ResumeLayout(False)
        Me.groupboxFileConversionSettings.PerformLayout()
        Me.groupBoxPreference.ResumeLayout(False)
        Me.groupBoxPreference.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnApply As CodeVendor.Controls.GlassButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblchangeinLanguageandskinswillbemadeonlyafterapplicationrestart As System.Windows.Forms.Label
    Friend WithEvents TabControlEXUserSettings As Dotnetrix.Controls.TabControlEX
    Friend WithEvents TabPageEXGeneral As Dotnetrix.Controls.TabPageEX
    Friend WithEvents TabPageEXAudioVideo As Dotnetrix.Controls.TabPageEX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents GlassButton1 As CodeVendor.Controls.GlassButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Private WithEvents groupBoxPreference As CodeVendor.Controls.Grouper
    Friend WithEvents lblSkins As System.Windows.Forms.Label
    Friend WithEvents comboboxSkins As System.Windows.Forms.ComboBox
    Friend WithEvents checkboxAskAVSettings As System.Windows.Forms.CheckBox
    Friend WithEvents checkboxOpenbrowser As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents comboboxLanguage As System.Windows.Forms.ComboBox
    Private WithEvents groupboxAVpreference As CodeVendor.Controls.Grouper
    Friend WithEvents comboboxThreads As System.Windows.Forms.ComboBox
    Friend WithEvents lblSystemUsage As System.Windows.Forms.Label
    Private WithEvents groupboxFileConversionSettings As CodeVendor.Controls.Grouper
    Private WithEvents groupboxFolderConversionSettings As CodeVendor.Controls.Grouper
    Friend WithEvents checkboxRecurseSubDirectories As System.Windows.Forms.CheckBox
    Friend WithEvents checkboxOpenfolderafterconversion As System.Windows.Forms.CheckBox
    Friend WithEvents checkboxOpenfileconversion As System.Windows.Forms.CheckBox
    Private WithEvents groupboxAfterConversion As CodeVendor.Controls.Grouper
    Friend WithEvents comboboxAfterConversion As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxpdf As System.Windows.Forms.CheckBox
End Class
