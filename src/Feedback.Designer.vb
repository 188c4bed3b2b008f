<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Feedback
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Feedback))
        Me.groupboxFeedback = New CodeVendor.Controls.Grouper
        Me.lblFeedback = New System.Windows.Forms.Label
        Me.textboxFeedback = New System.Windows.Forms.TextBox
        Me.btnSend = New CodeVendor.Controls.GlassButton
        Me.groupboxFeedback.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupboxFeedback
        '
        Me.groupboxFeedback.BackgroundColor = System.Drawing.Color.Transparent
        Me.groupboxFeedback.BackgroundGradientColor = System.Drawing.Color.White
        Me.groupboxFeedback.BackgroundGradientMode = CodeVendor.Controls.Grouper.GroupBoxGradientMode.None
        resources.ApplyResources(Me.groupboxFeedback, "groupboxFeedback")
        Me.groupboxFeedback.BorderColor = System.Drawing.Color.Gray
        Me.groupboxFeedback.BorderThickness = 1.0!
        Me.groupboxFeedback.Controls.Add(Me.lblFeedback)
        Me.groupboxFeedback.Controls.Add(Me.textboxFeedback)
        Me.groupboxFeedback.Controls.Add(Me.btnSend)
        Me.groupboxFeedback.CustomGroupBoxColor = System.Drawing.Color.DarkSlateGray
        Me.groupboxFeedback.ForeColor = System.Drawing.Color.White
        Me.groupboxFeedback.GroupImage = Nothing
        Me.groupboxFeedback.Name = "groupboxFeedback"
        Me.groupboxFeedback.PaintGroupBox = True
        Me.groupboxFeedback.RoundCorners = 10
        Me.groupboxFeedback.ShadowColor = System.Drawing.Color.DarkGray
        Me.groupboxFeedback.ShadowControl = False
        Me.groupboxFeedback.ShadowThickness = 3
        '
        'lblFeedback
        '
        resources.ApplyResources(Me.lblFeedback, "lblFeedback")
        Me.lblFeedback.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblFeedback.Name = "lblFeedback"
        '
        'textboxFeedback
        '
        resources.ApplyResources(Me.textboxFeedback, "textboxFeedback")
        Me.textboxFeedback.Multiline = True
        Me.textboxFeedback.ForeColor = System.Drawing.Color.Black
        Me.textboxFeedback.Name = "textboxFeedback"
        Me.textboxFeedback.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'btnSend
        '
        Me.btnSend.BackColor = System.Drawing.Color.DodgerBlue
        resources.ApplyResources(Me.btnSend, "btnSend")
        Me.btnSend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSend.ForeColor = System.Drawing.Color.Black
        Me.btnSend.GlowColor = System.Drawing.Color.Transparent
        Me.btnSend.InnerBorderColor = System.Drawing.Color.Transparent
        Me.btnSend.Name = "btnSend"
        Me.btnSend.OuterBorderColor = System.Drawing.Color.DodgerBlue
        '
        'Feedback
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.Controls.Add(Me.groupboxFeedback)
        Me.Name = "Feedback"
        Me.groupboxFeedback.ResumeLayout(False)
        Me.groupboxFeedback.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupboxFeedback As CodeVendor.Controls.Grouper
    Friend WithEvents lblFeedback As System.Windows.Forms.Label
    Friend WithEvents textboxFeedback As System.Windows.Forms.TextBox
    Friend WithEvents btnSend As CodeVendor.Controls.GlassButton
End Class
