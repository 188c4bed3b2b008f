<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AVSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AVSettings))
        Me.groupboxAVSettings = New CodeVendor.Controls.Grouper
        Me.listboxFormats = New System.Windows.Forms.ListBox
        Me.lblOptions = New System.Windows.Forms.Label
        Me.textboxOptions = New System.Windows.Forms.TextBox
        Me.lblSampleRate = New System.Windows.Forms.Label
        Me.comboboxSampleRate = New System.Windows.Forms.ComboBox
        Me.lblSystemUsage = New System.Windows.Forms.Label
        Me.btnOK = New CodeVendor.Controls.GlassButton
        Me.btnCancel = New CodeVendor.Controls.GlassButton
        Me.groupboxAVSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupboxAVSettings
        '
        Me.groupboxAVSettings.BackgroundColor = System.Drawing.Color.Transparent
        Me.groupboxAVSettings.BackgroundGradientColor = System.Drawing.Color.White
        Me.groupboxAVSettings.BackgroundGradientMode = CodeVendor.Controls.Grouper.GroupBoxGradientMode.None
        resources.ApplyResources(Me.groupboxAVSettings, "groupboxAVSettings")
        Me.groupboxAVSettings.BorderColor = System.Drawing.Color.Gray
        Me.groupboxAVSettings.BorderThickness = 1.0!
        Me.groupboxAVSettings.Controls.Add(Me.listboxFormats)
        Me.groupboxAVSettings.Controls.Add(Me.lblOptions)
        Me.groupboxAVSettings.Controls.Add(Me.textboxOptions)
        Me.groupboxAVSettings.Controls.Add(Me.lblSampleRate)
        Me.groupboxAVSettings.Controls.Add(Me.comboboxSampleRate)
        Me.groupboxAVSettings.Controls.Add(Me.lblSystemUsage)
        Me.groupboxAVSettings.CustomGroupBoxColor = System.Drawing.Color.DarkSlateGray
        Me.groupboxAVSettings.ForeColor = System.Drawing.Color.White
        Me.groupboxAVSettings.GroupImage = Nothing
        Me.groupboxAVSettings.Name = "groupboxAVSettings"
        Me.groupboxAVSettings.PaintGroupBox = True
        Me.groupboxAVSettings.RoundCorners = 10
        Me.groupboxAVSettings.ShadowColor = System.Drawing.Color.DarkGray
        Me.groupboxAVSettings.ShadowControl = False
        Me.groupboxAVSettings.ShadowThickness = 3
        '
        'listboxFormats
        '
        resources.ApplyResources(Me.listboxFormats, "listboxFormats")
        Me.listboxFormats.BackColor = System.Drawing.Color.White
        Me.listboxFormats.ForeColor = System.Drawing.Color.Black
        Me.listboxFormats.Name = "listboxFormats"
        '
        'lblOptions
        '
        resources.ApplyResources(Me.lblOptions, "lblOptions")
        Me.lblOptions.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblOptions.Name = "lblOptions"
        '
        'textboxOptions
        '
        resources.ApplyResources(Me.textboxOptions, "textboxOptions")
        Me.textboxOptions.Multiline = True
        Me.textboxOptions.ForeColor = System.Drawing.Color.Black
        Me.textboxOptions.Name = "textboxOptions"
        '
        'lblSampleRate
        '
        resources.ApplyResources(Me.lblSampleRate, "lblSampleRate")
        Me.lblSampleRate.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblSampleRate.Name = "lblSampleRate"
        '
        'comboboxSampleRate
        '
        Me.comboboxSampleRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.comboboxSampleRate, "comboboxSampleRate")
        Me.comboboxSampleRate.ForeColor = System.Drawing.Color.Black
        Me.comboboxSampleRate.Name = "comboboxSampleRate"
        '
        'lblSystemUsage
        '
        resources.ApplyResources(Me.lblSystemUsage, "lblSystemUsage")
        Me.lblSystemUsage.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblSystemUsage.Name = "lblSystemUsage"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.DodgerBlue
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.GlowColor = System.Drawing.Color.Transparent
        Me.btnOK.Image = My.Resources.ok_16x16
        Me.btnOK.InnerBorderColor = System.Drawing.Color.Transparent
        Me.btnOK.Name = "btnOK"
        Me.btnOK.OuterBorderColor = System.Drawing.Color.DodgerBlue
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.DodgerBlue
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.GlowColor = System.Drawing.Color.Transparent
        Me.btnCancel.Image = My.Resources.cancel_16x16
        Me.btnCancel.InnerBorderColor = System.Drawing.Color.Transparent
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.OuterBorderColor = System.Drawing.Color.DodgerBlue
        '
        'AVSettings
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.groupboxAVSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AVSettings"
        Me.ShowInTaskbar = False
        Me.groupboxAVSettings.ResumeLayout(False)
        Me.groupboxAVSettings.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupboxAVSettings As CodeVendor.Controls.Grouper
    Friend WithEvents listboxFormats As System.Windows.Forms.ListBox
    Friend WithEvents lblOptions As System.Windows.Forms.Label
    Friend WithEvents textboxOptions As System.Windows.Forms.TextBox
    Friend WithEvents lblSampleRate As System.Windows.Forms.Label
    Friend WithEvents comboboxSampleRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblSystemUsage As System.Windows.Forms.Label
    Friend WithEvents btnOK As CodeVendor.Controls.GlassButton
    Friend WithEvents btnCancel As CodeVendor.Controls.GlassButton
End Class
