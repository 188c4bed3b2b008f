<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutBox))
        Me.groupboxAbout = New CodeVendor.Controls.Grouper
        Me.lblProductName = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.lblProduct = New System.Windows.Forms.Label
        Me.linklabelProduct = New System.Windows.Forms.LinkLabel
        Me.lblCompany = New System.Windows.Forms.Label
        Me.linklabelCompany = New System.Windows.Forms.LinkLabel
        Me.groupboxAbout.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupboxAbout
        '
        Me.groupboxAbout.BackgroundColor = System.Drawing.Color.Transparent
        Me.groupboxAbout.BackgroundGradientColor = System.Drawing.Color.White
        Me.groupboxAbout.BackgroundGradientMode = CodeVendor.Controls.Grouper.GroupBoxGradientMode.None
        resources.ApplyResources(Me.groupboxAbout, "groupboxAbout")
        Me.groupboxAbout.BorderColor = System.Drawing.Color.Gray
        Me.groupboxAbout.BorderThickness = 1.0!
        Me.groupboxAbout.Controls.Add(Me.lblProductName)
        Me.groupboxAbout.Controls.Add(Me.lblVersion)
        Me.groupboxAbout.Controls.Add(Me.lblCopyright)
        Me.groupboxAbout.Controls.Add(Me.lblProduct)
        Me.groupboxAbout.Controls.Add(Me.linklabelProduct)
        Me.groupboxAbout.Controls.Add(Me.lblCompany)
        Me.groupboxAbout.Controls.Add(Me.linklabelCompany)
        Me.groupboxAbout.CustomGroupBoxColor = System.Drawing.Color.DarkSlateGray
        Me.groupboxAbout.ForeColor = System.Drawing.Color.White
        Me.groupboxAbout.GroupImage = Nothing
        Me.groupboxAbout.Name = "groupboxAbout"
        Me.groupboxAbout.PaintGroupBox = True
        Me.groupboxAbout.RoundCorners = 10
        Me.groupboxAbout.ShadowColor = System.Drawing.Color.DarkGray
        Me.groupboxAbout.ShadowControl = False
        Me.groupboxAbout.ShadowThickness = 3
        '
        'lblProductName
        '
        resources.ApplyResources(Me.lblProductName, "lblProductName")
        Me.lblProductName.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblProductName.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblProductName.Name = "lblProductName"
        '
        'lblVersion
        '
        resources.ApplyResources(Me.lblVersion, "lblVersion")
        Me.lblVersion.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblVersion.Name = "lblVersion"
        '
        'lblCopyright
        '
        resources.ApplyResources(Me.lblCopyright, "lblCopyright")
        Me.lblCopyright.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblCopyright.Name = "lblCopyright"
        '
        'lblProduct
        '
        resources.ApplyResources(Me.lblProduct, "lblProduct")
        Me.lblProduct.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblProduct.Name = "lblProduct"
        '
        'linklabelProduct
        '
        resources.ApplyResources(Me.linklabelProduct, "linklabelProduct")
        Me.linklabelProduct.Name = "linklabelProduct"
        '
        'lblCompany
        '
        resources.ApplyResources(Me.lblCompany, "lblCompany")
        Me.lblCompany.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblCompany.Name = "lblCompany"
        '
        'linklabelCompany
        '
        resources.ApplyResources(Me.linklabelCompany, "linklabelCompany")
        Me.linklabelCompany.Name = "linklabelCompany"
        '
        'AboutBox
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.Controls.Add(Me.groupboxAbout)
        Me.Name = "AboutBox"
        Me.groupboxAbout.ResumeLayout(False)
        Me.groupboxAbout.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupboxAbout As CodeVendor.Controls.Grouper
    Friend WithEvents lblProductName As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents linklabelProduct As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents linklabelCompany As System.Windows.Forms.LinkLabel
End Class
