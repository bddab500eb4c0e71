Imports DevComponents.DotNetBar

Namespace EMP
Partial Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Friend WithEvents MS As MailSender
    Friend WithEvents btnBackup As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar4 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnSMTPSettings As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPopSettings As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents dg As System.Windows.Forms.DataGrid
    Friend WithEvents lblMonthly As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tmrQuota As System.Windows.Forms.Timer
    Friend WithEvents toolsCampaign As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCloseActivity As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCanSpam As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDeleteDups As ButtonItem
    Friend WithEvents btnCampaignWizard As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar5 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnUnsub As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnBounceCheck As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar8 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnRptSummary As ButtonItem
    Friend WithEvents btnRptBounce As ButtonItem
    Friend WithEvents btnRptUnsubscribe As ButtonItem
    Friend WithEvents btnRptSuccess As ButtonItem
    Friend WithEvents btnRptFailure As ButtonItem
    Friend WithEvents btnDupeCampaign As ButtonItem
    Friend WithEvents btnReadCheck As ButtonItem
    Friend WithEvents btnDupe As ButtonItem
    Friend WithEvents wb As System.Windows.Forms.WebBrowser
    Friend WithEvents btnContact As ButtonItem
    Friend WithEvents btnCampaginRename As ButtonItem
    Friend WithEvents btnView As ButtonItem
    Friend WithEvents btnRecentCampaigns As ButtonItem
    Friend WithEvents btnAllCampaigns As ButtonItem
    Friend WithEvents bwEmail As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnReads As ButtonItem
    Friend WithEvents RibbonBar2 As RibbonBar
    Friend WithEvents btnEditContact As ButtonItem
    Friend WithEvents btnDeleteContact As ButtonItem
    Friend WithEvents btnMove As ButtonItem
    Friend WithEvents btnSubscribeForm As ButtonItem
    Friend WithEvents btnImport As ButtonItem
    Friend WithEvents btnImportFromCopy As ButtonItem
    Friend WithEvents btnImportFromFile As ButtonItem
    Friend WithEvents RibbonBar9 As RibbonBar
    Friend WithEvents btnSearch As ButtonItem
End Class
End Namespace
