Partial Class FolderConverter
    Inherits System.Windows.Forms.Form

    Friend WithEvents folderConvert As GlassButton
    Friend WithEvents ToDlgButton As GlassButton
    Friend WithEvents folDialogButton As GlassButton
    Friend WithEvents GlassButton1 As GlassButton
    Friend WithEvents InputButton As GlassButton
    Private WithEvents GroupBoxFolder As CodeVendor.Controls.Grouper
    Friend WithEvents btnPdfold As GlassButton
    Friend WithEvents BackgroundWorkerImage As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorkerPdftoHtml As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorkerDocumentConversion As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker

    Friend WithEvents tooltipFolderConversion As System.Windows.Forms.ToolTip
    Friend WithEvents btnCancel As GlassButton
    Friend WithEvents lblProgressBarStatus As System.Windows.Forms.Label
    Friend WithEvents progressbarConversionStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents flowpanelFldrConversions As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnHtml As GlassButton
    Friend WithEvents btnDocx As GlassButton
    Friend WithEvents btnOdt As GlassButton
    Friend WithEvents btnOds As GlassButton
    Friend WithEvents btnXlsx As GlassButton
    Friend WithEvents btnOdp As GlassButton
    Friend WithEvents btnPptx As GlassButton
    Friend WithEvents btnJpg As GlassButton
    Friend WithEvents btnPng As GlassButton
    Friend WithEvents btnBmp As GlassButton
    Friend WithEvents btnExr As GlassButton
    Friend WithEvents btnh As GlassButton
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
End Class
