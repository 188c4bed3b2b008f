Partial Public Class FileConverter
    Inherits System.Windows.Forms.Form

    Friend WithEvents tooltipFileConverter As System.Windows.Forms.ToolTip
#Region "Windows Form Designer generated code"
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

    Friend WithEvents BackGroundWorkerFFmpeg As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorkerDocumentConversion As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorkerPdftoHtml As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorkerImage As System.ComponentModel.BackgroundWorker
    Private WithEvents GroupBoxfile As CodeVendor.Controls.Grouper
    Friend WithEvents lblProgressBarStatus As System.Windows.Forms.Label
    Friend WithEvents progressbarConversionStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents tablepanelFileDetails As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents fileName As System.Windows.Forms.Label
    Friend WithEvents lblFileTypeValue As System.Windows.Forms.Label
    Friend WithEvents lblLastModifiedValue As System.Windows.Forms.Label
    Friend WithEvents lblLastModified As System.Windows.Forms.Label
    Friend WithEvents lblFileNameValue As System.Windows.Forms.Label
    Friend WithEvents lblFileLengthValue As System.Windows.Forms.Label
    Friend WithEvents lblFileSize As System.Windows.Forms.Label
    Friend WithEvents lblFileType As System.Windows.Forms.Label
    Friend WithEvents btnCancel As CodeVendor.Controls.GlassButton
    Friend WithEvents lblConvertedfilepath As System.Windows.Forms.Label
    Friend WithEvents lblBrowsethefileforconversion As System.Windows.Forms.Label
    Friend WithEvents btnOutputBrowse As CodeVendor.Controls.GlassButton
    Friend WithEvents btnInputBrowse As CodeVendor.Controls.GlassButton
    Friend WithEvents lblConvertedOutput As System.Windows.Forms.Label
    Friend WithEvents textboxDestinationPath As System.Windows.Forms.TextBox
    Friend WithEvents lblConversionInput As System.Windows.Forms.Label
    Friend WithEvents textboxSourcePath As System.Windows.Forms.TextBox
    Friend WithEvents flowpanelFileConversions As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnHtml As CodeVendor.Controls.GlassButton
    Friend WithEvents btnDocx As CodeVendor.Controls.GlassButton
    Friend WithEvents btnOdt As CodeVendor.Controls.GlassButton
    Friend WithEvents btnOds As CodeVendor.Controls.GlassButton
    Friend WithEvents btnXlsx As CodeVendor.Controls.GlassButton
    Friend WithEvents btnTsv As CodeVendor.Controls.GlassButton
    Friend WithEvents btnOdp As CodeVendor.Controls.GlassButton
    Friend WithEvents btnPptx As CodeVendor.Controls.GlassButton
    Friend WithEvents btnJpg As CodeVendor.Controls.GlassButton
    Friend WithEvents btnPng As CodeVendor.Controls.GlassButton
    Friend WithEvents btnBmp As CodeVendor.Controls.GlassButton
    Friend WithEvents btnExr As CodeVendor.Controls.GlassButton
    Friend WithEvents btnh As CodeVendor.Controls.GlassButton
#End Region
End Class
