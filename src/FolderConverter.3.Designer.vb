Partial Class FolderConverter
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnPnm As CodeVendor.Controls.GlassButton
    Friend WithEvents btnSgi As CodeVendor.Controls.GlassButton
    Friend WithEvents btnBw As CodeVendor.Controls.GlassButton
    Friend WithEvents btnRgb As CodeVendor.Controls.GlassButton
    Friend WithEvents btnRgba As CodeVendor.Controls.GlassButton
    Friend WithEvents btnVtf As CodeVendor.Controls.GlassButton
    Friend WithEvents btnAvi As CodeVendor.Controls.GlassButton
    Friend WithEvents btnMp3 As CodeVendor.Controls.GlassButton
    Friend WithEvents btnMpg As CodeVendor.Controls.GlassButton
    Friend WithEvents btnFlv As CodeVendor.Controls.GlassButton
    Friend WithEvents btnWma As CodeVendor.Controls.GlassButton
    Friend WithEvents btnWmv As CodeVendor.Controls.GlassButton
    Friend WithEvents btnMp4 As CodeVendor.Controls.GlassButton
    Friend WithEvents btn3gp As CodeVendor.Controls.GlassButton
    Friend WithEvents btnOgg As CodeVendor.Controls.GlassButton
    Friend WithEvents btnQuickTime As CodeVendor.Controls.GlassButton
    Friend WithEvents btnDv As CodeVendor.Controls.GlassButton
    Friend WithEvents btnAndroid As CodeVendor.Controls.GlassButton
    Friend WithEvents btnDvd As CodeVendor.Controls.GlassButton
    Friend WithEvents btnBlackberry As CodeVendor.Controls.GlassButton
    Friend WithEvents btnipod As CodeVendor.Controls.GlassButton
    Friend WithEvents btnVcd As CodeVendor.Controls.GlassButton
    Friend WithEvents btnLg As CodeVendor.Controls.GlassButton
    Friend WithEvents btnPalm As CodeVendor.Controls.GlassButton
    Friend WithEvents btnPsp As CodeVendor.Controls.GlassButton
    Friend WithEvents btnPs3 As CodeVendor.Controls.GlassButton
    Friend WithEvents btnZen As CodeVendor.Controls.GlassButton
    Friend WithEvents btnRockbox As CodeVendor.Controls.GlassButton
    Friend WithEvents btnBravia As CodeVendor.Controls.GlassButton
    Friend WithEvents btnMobile As CodeVendor.Controls.GlassButton
    Friend WithEvents btnNokia As CodeVendor.Controls.GlassButton
    Friend WithEvents btnAac As CodeVendor.Controls.GlassButton
    Friend WithEvents btnMp2 As CodeVendor.Controls.GlassButton
End Class
