Namespace EMP
Partial Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.RibbonControl1 = New DevComponents.DotNetBar.RibbonControl
        Me.rbOptions = New DevComponents.DotNetBar.RibbonPanel
        Me.RibbonBar7 = New DevComponents.DotNetBar.RibbonBar
        Me.btnCampaignWizard = New DevComponents.DotNetBar.ButtonItem
        Me.btnEditCamp = New DevComponents.DotNetBar.ButtonItem
        Me.btnDeleteCamp = New DevComponents.DotNetBar.ButtonItem
        Me.btnDupe = New DevComponents.DotNetBar.ButtonItem
        Me.btnView = New DevComponents.DotNetBar.ButtonItem
        Me.btnRecentCampaigns = New DevComponents.DotNetBar.ButtonItem
        Me.btnAllCampaigns = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonPanel6 = New DevComponents.DotNetBar.RibbonPanel
        Me.rbHelp = New DevComponents.DotNetBar.RibbonBar
        Me.btnContact = New DevComponents.DotNetBar.ButtonItem
        Me.btnHelp = New DevComponents.DotNetBar.ButtonItem
        Me.btnBackup = New DevComponents.DotNetBar.ButtonItem
        Me.btnUpgrade = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonPanel2 = New DevComponents.DotNetBar.RibbonPanel
        Me.RibbonBar4 = New DevComponents.DotNetBar.RibbonBar
        Me.btnSMTPSettings = New DevComponents.DotNetBar.ButtonItem
        Me.btnPopSettings = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonBar6 = New DevComponents.DotNetBar.RibbonBar
        Me.btnCanSpam = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonPanel5 = New DevComponents.DotNetBar.RibbonPanel
        Me.RibbonBar8 = New DevComponents.DotNetBar.RibbonBar
        Me.btnRptSummary = New DevComponents.DotNetBar.ButtonItem
        Me.btnRptBounce = New DevComponents.DotNetBar.ButtonItem
        Me.btnRptUnsubscribe = New DevComponents.DotNetBar.ButtonItem
        Me.btnRptSuccess = New DevComponents.DotNetBar.ButtonItem
        Me.btnRptFailure = New DevComponents.DotNetBar.ButtonItem
        Me.btnReadCheck = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonBar5 = New DevComponents.DotNetBar.RibbonBar
        Me.btnUnsub = New DevComponents.DotNetBar.ButtonItem
        Me.btnBounceCheck = New DevComponents.DotNetBar.ButtonItem
        Me.btnReads = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonPanel1 = New DevComponents.DotNetBar.RibbonPanel
        Me.RibbonBar9 = New DevComponents.DotNetBar.RibbonBar
        Me.btnSubscribe = New DevComponents.DotNetBar.ButtonItem
        Me.btnExport = New DevComponents.DotNetBar.ButtonItem
        Me.btnSearch = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonBar2 = New DevComponents.DotNetBar.RibbonBar
        Me.btnEditContact = New DevComponents.DotNetBar.ButtonItem
        Me.btnDeleteContact = New DevComponents.DotNetBar.ButtonItem
        Me.btnMove = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonBar1 = New DevComponents.DotNetBar.RibbonBar
        Me.btnNewContact = New DevComponents.DotNetBar.ButtonItem
        Me.btnSubscribeForm = New DevComponents.DotNetBar.ButtonItem
        Me.btnImport = New DevComponents.DotNetBar.ButtonItem
        Me.btnImportFromCopy = New DevComponents.DotNetBar.ButtonItem
        Me.btnImportFromFile = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonBar3 = New DevComponents.DotNetBar.RibbonBar
        Me.btnNewGroup = New DevComponents.DotNetBar.ButtonItem
        Me.btnEditGroup = New DevComponents.DotNetBar.ButtonItem
        Me.btnDeleteGroup = New DevComponents.DotNetBar.ButtonItem
        Me.btnDeleteDups = New DevComponents.DotNetBar.ButtonItem
        Me.ctxContacts = New DevComponents.DotNetBar.ContextMenuBar
        Me.ctxContactsMenu = New DevComponents.DotNetBar.ButtonItem
        Me.mnuEditContact = New DevComponents.DotNetBar.ButtonItem
        Me.mnuDeleteContact = New DevComponents.DotNetBar.ButtonItem
        Me.mnuMoveContact = New DevComponents.DotNetBar.ButtonItem
        Me.mnuSelectAllContacts = New DevComponents.DotNetBar.ButtonItem
        Me.mnuMarkAs = New DevComponents.DotNetBar.ButtonItem
        Me.mnuSubscribed = New DevComponents.DotNetBar.ButtonItem
        Me.mnuUnsubscribed = New DevComponents.DotNetBar.ButtonItem
        Me.ctxCampaignsMenu = New DevComponents.DotNetBar.ButtonItem
        Me.mnuEditCampaign = New DevComponents.DotNetBar.ButtonItem
        Me.btnCampaginRename = New DevComponents.DotNetBar.ButtonItem
        Me.btnDupeCampaign = New DevComponents.DotNetBar.ButtonItem
        Me.mnuDeleteCampaign = New DevComponents.DotNetBar.ButtonItem
        Me.mnuSelectAllCampaigns = New DevComponents.DotNetBar.ButtonItem
        Me.dg = New System.Windows.Forms.DataGrid
        Me.rbnCampaign = New DevComponents.DotNetBar.RibbonTabItem
        Me.rbnContacts = New DevComponents.DotNetBar.RibbonTabItem
        Me.rbnReports = New DevComponents.DotNetBar.RibbonTabItem
        Me.rbnSettings = New DevComponents.DotNetBar.RibbonTabItem
        Me.rbnHelpMe = New DevComponents.DotNetBar.RibbonTabItem
        Me.Office2007StartButton1 = New DevComponents.DotNetBar.Office2007StartButton
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer
        Me.ItemContainer2 = New DevComponents.DotNetBar.ItemContainer
        Me.ItemContainer3 = New DevComponents.DotNetBar.ItemContainer
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem
        Me.btnColor = New DevComponents.DotNetBar.ButtonItem
        Me.btnBlue = New DevComponents.DotNetBar.ButtonItem
        Me.btnBlack = New DevComponents.DotNetBar.ButtonItem
        Me.btnSilver = New DevComponents.DotNetBar.ButtonItem
        Me.btnExit = New DevComponents.DotNetBar.ButtonItem
        Me.QatCustomizeItem1 = New DevComponents.DotNetBar.QatCustomizeItem
        Me.DockContainerItem2 = New DevComponents.DotNetBar.DockContainerItem
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.wb = New System.Windows.Forms.WebBrowser
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.NavigationPane1 = New DevComponents.DotNetBar.NavigationPane
        Me.navGroups = New DevComponents.DotNetBar.NavigationPanePanel
        Me.lstGroups = New System.Windows.Forms.ListView
        Me.imgTVGroups = New System.Windows.Forms.ImageList(Me.components)
        Me.btnGroups = New DevComponents.DotNetBar.ButtonItem
        Me.sBar = New DevComponents.DotNetBar.Bar
        Me.ButtonItem25 = New DevComponents.DotNetBar.ButtonItem
        Me.lblStatus = New DevComponents.DotNetBar.LabelItem
        Me.lblErr = New DevComponents.DotNetBar.LabelItem
        Me.lblMonthly = New DevComponents.DotNetBar.ButtonItem
        Me.PanelDockContainer1 = New DevComponents.DotNetBar.PanelDockContainer
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.tmrScheduled = New System.Timers.Timer
        Me.bwContacts = New System.ComponentModel.BackgroundWorker
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx
        Me.tcActivity = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.toolsCampaign = New System.Windows.Forms.ToolStrip
        Me.btnCloseActivity = New System.Windows.Forms.ToolStripButton
        Me.txtResults = New System.Windows.Forms.TextBox
        Me.tabActivity = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.tmrQuota = New System.Windows.Forms.Timer(Me.components)
        Me.bwEmail = New System.ComponentModel.BackgroundWorker
        Me.RibbonControl1.SuspendLayout()
        Me.rbOptions.SuspendLayout()
        Me.RibbonPanel6.SuspendLayout()
        Me.RibbonPanel2.SuspendLayout()
        Me.RibbonPanel5.SuspendLayout()
        Me.RibbonPanel1.SuspendLayout()
        CType(Me.ctxContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx2.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.NavigationPane1.SuspendLayout()
        Me.navGroups.SuspendLayout()
        CType(Me.sBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tmrScheduled, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        CType(Me.tcActivity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcActivity.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.toolsCampaign.SuspendLayout()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.CaptionVisible = True
        Me.RibbonControl1.Controls.Add(Me.rbOptions)
        Me.RibbonControl1.Controls.Add(Me.RibbonPanel1)
        Me.RibbonControl1.Controls.Add(Me.RibbonPanel2)
        Me.RibbonControl1.Controls.Add(Me.RibbonPanel5)
        Me.RibbonControl1.Controls.Add(Me.RibbonPanel6)
        Me.RibbonControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RibbonControl1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonControl1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.rbnCampaign, Me.rbnContacts, Me.rbnReports, Me.rbnSettings, Me.rbnHelpMe})
        Me.RibbonControl1.KeyTipsFont = New System.Drawing.Font("Tahoma", 7.0!)
        Me.RibbonControl1.Location = New System.Drawing.Point(4, 1)
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black
        Me.RibbonControl1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.RibbonControl1.QuickToolbarItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Office2007StartButton1, Me.QatCustomizeItem1})
        Me.RibbonControl1.Size = New System.Drawing.Size(1264, 154)
        Me.RibbonControl1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonControl1.TabGroupHeight = 14
        Me.RibbonControl1.TabIndex = 0
        Me.RibbonControl1.Text = "RibbonControl1"
        '
        'rbOptions
        '
        Me.rbOptions.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.rbOptions.Controls.Add(Me.RibbonBar7)
        Me.rbOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbOptions.Location = New System.Drawing.Point(0, 55)
        Me.rbOptions.Name = "rbOptions"
        Me.rbOptions.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.rbOptions.Size = New System.Drawing.Size(1264, 97)
        Me.rbOptions.TabIndex = 4
        '
        'RibbonBar7
        '
        Me.RibbonBar7.AutoOverflowEnabled = True
        Me.RibbonBar7.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonBar7.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnCampaignWizard, Me.btnEditCamp, Me.btnDeleteCamp, Me.btnDupe, Me.btnView})
        Me.RibbonBar7.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar7.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar7.Name = "RibbonBar7"
        Me.RibbonBar7.Size = New System.Drawing.Size(337, 94)
        Me.RibbonBar7.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar7.TabIndex = 0
        Me.RibbonBar7.Text = "Email Campaigns"
        '
        'btnCampaignWizard
        '
        Me.btnCampaignWizard.Icon = CType(resources.GetObject("btnCampaignWizard.Icon"), System.Drawing.Icon)
        Me.btnCampaignWizard.ImagePaddingHorizontal = 16
        Me.btnCampaignWizard.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnCampaignWizard.Name = "btnCampaignWizard"
        Me.btnCampaignWizard.RibbonWordWrap = False
        Me.btnCampaignWizard.Text = "New " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Campaign"
        Me.btnCampaignWizard.Tooltip = "Create a new email campaign using the Campaign Wizard."
        '
        'btnEditCamp
        '
        Me.btnEditCamp.Image = My.Resources.Resources.wi0001_24
        Me.btnEditCamp.ImagePaddingHorizontal = 8
        Me.btnEditCamp.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnEditCamp.Name = "btnEditCamp"
        Me.btnEditCamp.RibbonWordWrap = False
        Me.btnEditCamp.Text = "View/Edit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Campaign"
        Me.btnEditCamp.Tooltip = "Select a campaign in the grid below, then  View/Edit the campaign."
        '
        'btnDeleteCamp
        '
        Me.btnDeleteCamp.Image = My.Resources.Resources.Symbol_Delete_24
        Me.btnDeleteCamp.ImagePaddingHorizontal = 8
        Me.btnDeleteCamp.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnDeleteCamp.Name = "btnDeleteCamp"
        Me.btnDeleteCamp.RibbonWordWrap = False
        Me.btnDeleteCamp.Text = "Delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Campaign"
        Me.btnDeleteCamp.Tooltip = "Select a campaign in the grid below, then delete the campaign."
        '
        'btnDupe
        '
        Me.btnDupe.Image = My.Resources.Resources.Paste24
        Me.btnDupe.ImagePaddingHorizontal = 8
        Me.btnDupe.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnDupe.Name = "btnDupe"
        Me.btnDupe.RibbonWordWrap = False
        Me.btnDupe.Text = "Duplicate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Campaign"
        Me.btnDupe.Tooltip = "Select a campaign in the grid below, duplicate the campaign."
        '
        'btnView
        '
        Me.btnView.AutoExpandOnClick = True
        Me.btnView.Image = My.Resources.Resources.watch1
        Me.btnView.ImagePaddingHorizontal = 30
        Me.btnView.ImagePaddingVertical = 12
        Me.btnView.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnView.Name = "btnView"
        Me.btnView.RibbonWordWrap = False
        Me.btnView.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnRecentCampaigns, Me.btnAllCampaigns})
        Me.btnView.Text = "Show"
        Me.btnView.Tooltip = "Select a campaign in the grid below, duplicate the campaign."
        '
        'btnRecentCampaigns
        '
        Me.btnRecentCampaigns.ImagePaddingHorizontal = 8
        Me.btnRecentCampaigns.Name = "btnRecentCampaigns"
        Me.btnRecentCampaigns.Text = "Recent Campaigns"
        '
        'btnAllCampaigns
        '
        Me.btnAllCampaigns.ImagePaddingHorizontal = 8
        Me.btnAllCampaigns.Name = "btnAllCampaigns"
        Me.btnAllCampaigns.Text = "All Campaigns"
        '
        'RibbonPanel6
        '
        Me.RibbonPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonPanel6.Controls.Add(Me.rbHelp)
        Me.RibbonPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel6.Location = New System.Drawing.Point(0, 55)
        Me.RibbonPanel6.Name = "RibbonPanel6"
        Me.RibbonPanel6.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel6.Size = New System.Drawing.Size(1264, 97)
        Me.RibbonPanel6.TabIndex = 6
        Me.RibbonPanel6.Visible = False
        '
        'rbHelp
        '
        Me.rbHelp.AutoOverflowEnabled = True
        Me.rbHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.rbHelp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbHelp.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnContact, Me.btnHelp, Me.btnBackup, Me.btnUpgrade})
        Me.rbHelp.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.rbHelp.Location = New System.Drawing.Point(3, 0)
        Me.rbHelp.Name = "rbHelp"
        Me.rbHelp.Padding = New System.Windows.Forms.Padding(200, 0, 0, 0)
        Me.rbHelp.Size = New System.Drawing.Size(334, 94)
        Me.rbHelp.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.rbHelp.TabIndex = 5
        Me.rbHelp.Text = "Help"
        '
        'btnContact
        '
        Me.btnContact.Image = CType(resources.GetObject("btnContact.Image"), System.Drawing.Image)
        Me.btnContact.ImagePaddingHorizontal = 8
        Me.btnContact.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnContact.Name = "btnContact"
        Me.btnContact.RibbonWordWrap = False
        Me.btnContact.Text = "Help Options"
        Me.btnContact.Tooltip = "Go back to the main Help Options screen."
        '
        'btnHelp
        '
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.ImagePaddingHorizontal = 8
        Me.btnHelp.ImagePaddingVertical = 0
        Me.btnHelp.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RibbonWordWrap = False
        Me.btnHelp.Text = "Visit Website"
        Me.btnHelp.Tooltip = "Visit our website."
        '
        'btnBackup
        '
        Me.btnBackup.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnBackup.Image = My.Resources.Resources.Database32
        Me.btnBackup.ImagePaddingHorizontal = 24
        Me.btnBackup.ImagePaddingVertical = 8
        Me.btnBackup.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.SubItemsExpandWidth = 14
        Me.btnBackup.Text = "Back up " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Database"
        Me.btnBackup.Tooltip = "Back up your Email Marketing Pro database periodically, or before an upgrade!"
        '
        'btnUpgrade
        '
        Me.btnUpgrade.Image = CType(resources.GetObject("btnUpgrade.Image"), System.Drawing.Image)
        Me.btnUpgrade.ImagePaddingHorizontal = 8
        Me.btnUpgrade.ImagePaddingVertical = 7
        Me.btnUpgrade.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnUpgrade.Name = "btnUpgrade"
        Me.btnUpgrade.RibbonWordWrap = False
        Me.btnUpgrade.Text = "Upgrade Now"
        Me.btnUpgrade.Tooltip = "Upgrade Now to add more features or credits."
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonPanel2.Controls.Add(Me.RibbonBar4)
        Me.RibbonPanel2.Controls.Add(Me.RibbonBar6)
        Me.RibbonPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel2.Location = New System.Drawing.Point(0, 55)
        Me.RibbonPanel2.Name = "RibbonPanel2"
        Me.RibbonPanel2.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel2.Size = New System.Drawing.Size(1264, 97)
        Me.RibbonPanel2.TabIndex = 2
        Me.RibbonPanel2.Visible = False
        '
        'RibbonBar4
        '
        Me.RibbonBar4.AutoOverflowEnabled = True
        Me.RibbonBar4.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonBar4.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnSMTPSettings, Me.btnPopSettings})
        Me.RibbonBar4.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar4.Location = New System.Drawing.Point(71, 0)
        Me.RibbonBar4.Name = "RibbonBar4"
        Me.RibbonBar4.Size = New System.Drawing.Size(181, 94)
        Me.RibbonBar4.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar4.TabIndex = 3
        Me.RibbonBar4.Text = "Email Service"
        '
        'btnSMTPSettings
        '
        Me.btnSMTPSettings.Icon = CType(resources.GetObject("btnSMTPSettings.Icon"), System.Drawing.Icon)
        Me.btnSMTPSettings.ImagePaddingHorizontal = 8
        Me.btnSMTPSettings.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnSMTPSettings.Name = "btnSMTPSettings"
        Me.btnSMTPSettings.RibbonWordWrap = False
        Me.btnSMTPSettings.Text = "Outgoing Mail " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Settings"
        Me.btnSMTPSettings.Tooltip = "Configure your mail settings to send out email."
        '
        'btnPopSettings
        '
        Me.btnPopSettings.Icon = CType(resources.GetObject("btnPopSettings.Icon"), System.Drawing.Icon)
        Me.btnPopSettings.ImagePaddingHorizontal = 8
        Me.btnPopSettings.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnPopSettings.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnPopSettings.Name = "btnPopSettings"
        Me.btnPopSettings.RibbonWordWrap = False
        Me.btnPopSettings.Text = "Incoming Mail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Settings"
        Me.btnPopSettings.Tooltip = "Configure your incoming (POP) settings to check your incoming email for subscrib" & _
            "e requests, bounce-backs, and unsubscribe requests."
        '
        'RibbonBar6
        '
        Me.RibbonBar6.AutoOverflowEnabled = True
        Me.RibbonBar6.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonBar6.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnCanSpam})
        Me.RibbonBar6.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar6.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar6.Name = "RibbonBar6"
        Me.RibbonBar6.Size = New System.Drawing.Size(68, 94)
        Me.RibbonBar6.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar6.TabIndex = 0
        '
        'btnCanSpam
        '
        Me.btnCanSpam.Image = My.Resources.Resources.Delete32
        Me.btnCanSpam.ImagePaddingHorizontal = 30
        Me.btnCanSpam.ImagePaddingVertical = 8
        Me.btnCanSpam.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnCanSpam.Name = "btnCanSpam"
        Me.btnCanSpam.Text = "CAN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SPAM "
        Me.btnCanSpam.Tooltip = "Enter your business name, address, and unsubscribe email address for CAN-SPAM co" & _
            "mpliancy."
        '
        'RibbonPanel5
        '
        Me.RibbonPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonPanel5.Controls.Add(Me.RibbonBar8)
        Me.RibbonPanel5.Controls.Add(Me.RibbonBar5)
        Me.RibbonPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel5.Location = New System.Drawing.Point(0, 55)
        Me.RibbonPanel5.Name = "RibbonPanel5"
        Me.RibbonPanel5.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel5.Size = New System.Drawing.Size(1264, 97)
        Me.RibbonPanel5.TabIndex = 5
        Me.RibbonPanel5.Visible = False
        '
        'RibbonBar8
        '
        Me.RibbonBar8.AutoOverflowEnabled = True
        Me.RibbonBar8.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonBar8.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnRptSummary, Me.btnRptBounce, Me.btnRptUnsubscribe, Me.btnRptSuccess, Me.btnRptFailure, Me.btnReadCheck})
        Me.RibbonBar8.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar8.Location = New System.Drawing.Point(294, 0)
        Me.RibbonBar8.Name = "RibbonBar8"
        Me.RibbonBar8.Size = New System.Drawing.Size(536, 94)
        Me.RibbonBar8.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar8.TabIndex = 4
        Me.RibbonBar8.Text = "Run Reports"
        '
        'btnRptSummary
        '
        Me.btnRptSummary.Icon = CType(resources.GetObject("btnRptSummary.Icon"), System.Drawing.Icon)
        Me.btnRptSummary.ImagePaddingHorizontal = 8
        Me.btnRptSummary.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnRptSummary.Name = "btnRptSummary"
        Me.btnRptSummary.RibbonWordWrap = False
        Me.btnRptSummary.Text = "Campaign Summary"
        Me.btnRptSummary.Tooltip = "Select a campaign in the campaigns grid below. Then view a summary report."
        '
        'btnRptBounce
        '
        Me.btnRptBounce.Icon = CType(resources.GetObject("btnRptBounce.Icon"), System.Drawing.Icon)
        Me.btnRptBounce.ImagePaddingHorizontal = 8
        Me.btnRptBounce.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnRptBounce.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnRptBounce.Name = "btnRptBounce"
        Me.btnRptBounce.RibbonWordWrap = False
        Me.btnRptBounce.Text = "Bounce Back"
        Me.btnRptBounce.Tooltip = "Select a campaign in the campaigns grid below then view a report of bounced emai" & _
            "ls."
        '
        'btnRptUnsubscribe
        '
        Me.btnRptUnsubscribe.Image = My.Resources.Resources.personminus
        Me.btnRptUnsubscribe.ImagePaddingHorizontal = 8
        Me.btnRptUnsubscribe.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnRptUnsubscribe.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnRptUnsubscribe.Name = "btnRptUnsubscribe"
        Me.btnRptUnsubscribe.Text = "Unsubscribe"
        Me.btnRptUnsubscribe.Tooltip = "Select a campaign in the campaigns grid below then view who unsubscribed from yo" & _
            "ur list."
        '
        'btnRptSuccess
        '
        Me.btnRptSuccess.Icon = CType(resources.GetObject("btnRptSuccess.Icon"), System.Drawing.Icon)
        Me.btnRptSuccess.ImagePaddingHorizontal = 8
        Me.btnRptSuccess.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnRptSuccess.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnRptSuccess.Name = "btnRptSuccess"
        Me.btnRptSuccess.RibbonWordWrap = False
        Me.btnRptSuccess.Text = "Send Success"
        Me.btnRptSuccess.Tooltip = "Select a campaign in the campaigns then run a report showing emails successfully" & _
            " sent."
        '
        'btnRptFailure
        '
        Me.btnRptFailure.Icon = CType(resources.GetObject("btnRptFailure.Icon"), System.Drawing.Icon)
        Me.btnRptFailure.ImagePaddingHorizontal = 8
        Me.btnRptFailure.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnRptFailure.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnRptFailure.Name = "btnRptFailure"
        Me.btnRptFailure.RibbonWordWrap = False
        Me.btnRptFailure.Text = "Send Failures"
        Me.btnRptFailure.Tooltip = "Select a campaign in the campaigns grid below the view a report of emails that fa" & _
            "iled to send."
        '
        'btnReadCheck
        '
        Me.btnReadCheck.Image = My.Resources.Resources.Document321
        Me.btnReadCheck.ImagePaddingHorizontal = 8
        Me.btnReadCheck.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnReadCheck.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnReadCheck.Name = "btnReadCheck"
        Me.btnReadCheck.RibbonWordWrap = False
        Me.btnReadCheck.Text = "Read (open) "
        Me.btnReadCheck.Tooltip = "Run a check to see who read (opened) your emails. ProMail customers only."
        '
        'RibbonBar5
        '
        Me.RibbonBar5.AutoOverflowEnabled = True
        Me.RibbonBar5.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonBar5.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnUnsub, Me.btnBounceCheck, Me.btnReads})
        Me.RibbonBar5.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar5.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar5.Name = "RibbonBar5"
        Me.RibbonBar5.Size = New System.Drawing.Size(291, 94)
        Me.RibbonBar5.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar5.TabIndex = 3
        Me.RibbonBar5.Text = "Download Statistics"
        '
        'btnUnsub
        '
        Me.btnUnsub.Image = My.Resources.Resources.personminus
        Me.btnUnsub.ImagePaddingHorizontal = 8
        Me.btnUnsub.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnUnsub.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnUnsub.Name = "btnUnsub"
        Me.btnUnsub.RibbonWordWrap = False
        Me.btnUnsub.Text = "Unsubscribe Check"
        Me.btnUnsub.Tooltip = "Run a check to unsubscribe contacts from your lists."
        '
        'btnBounceCheck
        '
        Me.btnBounceCheck.Icon = CType(resources.GetObject("btnBounceCheck.Icon"), System.Drawing.Icon)
        Me.btnBounceCheck.ImagePaddingHorizontal = 8
        Me.btnBounceCheck.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnBounceCheck.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnBounceCheck.Name = "btnBounceCheck"
        Me.btnBounceCheck.RibbonWordWrap = False
        Me.btnBounceCheck.Text = "Bounce Check"
        Me.btnBounceCheck.Tooltip = "Run a check to see what emails bounced. "
        '
        'btnReads
        '
        Me.btnReads.Image = My.Resources.Resources.Document321
        Me.btnReads.ImagePaddingHorizontal = 8
        Me.btnReads.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnReads.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnReads.Name = "btnReads"
        Me.btnReads.RibbonWordWrap = False
        Me.btnReads.Text = "Read (open)  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Check"
        Me.btnReads.Tooltip = "Run a check to see who read (opened) your emails. ProMail customers only."
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonPanel1.Controls.Add(Me.RibbonBar9)
        Me.RibbonPanel1.Controls.Add(Me.RibbonBar2)
        Me.RibbonPanel1.Controls.Add(Me.RibbonBar1)
        Me.RibbonPanel1.Controls.Add(Me.RibbonBar3)
        Me.RibbonPanel1.Controls.Add(Me.ctxContacts)
        Me.RibbonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel1.Location = New System.Drawing.Point(0, 55)
        Me.RibbonPanel1.Name = "RibbonPanel1"
        Me.RibbonPanel1.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel1.Size = New System.Drawing.Size(1264, 97)
        Me.RibbonPanel1.TabIndex = 1
        Me.RibbonPanel1.Visible = False
        '
        'RibbonBar9
        '
        Me.RibbonBar9.AutoOverflowEnabled = True
        Me.RibbonBar9.AutoSizeItems = False
        Me.RibbonBar9.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar9.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.RibbonBar9.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnSubscribe, Me.btnExport, Me.btnSearch})
        Me.RibbonBar9.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar9.Location = New System.Drawing.Point(711, 0)
        Me.RibbonBar9.Name = "RibbonBar9"
        Me.RibbonBar9.Size = New System.Drawing.Size(254, 94)
        Me.RibbonBar9.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar9.TabIndex = 7
        Me.RibbonBar9.Text = "Tools"
        '
        'btnSubscribe
        '
        Me.btnSubscribe.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSubscribe.Image = CType(resources.GetObject("btnSubscribe.Image"), System.Drawing.Image)
        Me.btnSubscribe.ImagePaddingHorizontal = 24
        Me.btnSubscribe.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnSubscribe.Name = "btnSubscribe"
        Me.btnSubscribe.SubItemsExpandWidth = 14
        Me.btnSubscribe.Text = "Subscribe Check"
        Me.btnSubscribe.Tooltip = "Check for new subscribers via email."
        '
        'btnExport
        '
        Me.btnExport.Icon = CType(resources.GetObject("btnExport.Icon"), System.Drawing.Icon)
        Me.btnExport.ImagePaddingHorizontal = 8
        Me.btnExport.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Text = "Export Contacts"
        Me.btnExport.Tooltip = "Export contacts to a tab-delimited or comma-delimited file."
        '
        'btnSearch
        '
        Me.btnSearch.Icon = CType(resources.GetObject("btnSearch.Icon"), System.Drawing.Icon)
        Me.btnSearch.ImagePaddingHorizontal = 8
        Me.btnSearch.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.RibbonWordWrap = False
        Me.btnSearch.Text = "Search Contacts"
        Me.btnSearch.Tooltip = "Search for contacts by name, email address, and other criteria."
        '
        'RibbonBar2
        '
        Me.RibbonBar2.AutoOverflowEnabled = True
        Me.RibbonBar2.AutoSizeItems = False
        Me.RibbonBar2.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar2.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.RibbonBar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnEditContact, Me.btnDeleteContact, Me.btnMove})
        Me.RibbonBar2.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar2.Location = New System.Drawing.Point(442, 0)
        Me.RibbonBar2.Name = "RibbonBar2"
        Me.RibbonBar2.Size = New System.Drawing.Size(269, 94)
        Me.RibbonBar2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar2.TabIndex = 6
        Me.RibbonBar2.Text = "Actions"
        '
        'btnEditContact
        '
        Me.btnEditContact.Icon = CType(resources.GetObject("btnEditContact.Icon"), System.Drawing.Icon)
        Me.btnEditContact.ImagePaddingHorizontal = 8
        Me.btnEditContact.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnEditContact.Name = "btnEditContact"
        Me.btnEditContact.RibbonWordWrap = False
        Me.btnEditContact.Text = "Edit Contact"
        Me.btnEditContact.Tooltip = "Select a contact below and click here to edit contact details."
        '
        'btnDeleteContact
        '
        Me.btnDeleteContact.Icon = CType(resources.GetObject("btnDeleteContact.Icon"), System.Drawing.Icon)
        Me.btnDeleteContact.ImagePaddingHorizontal = 8
        Me.btnDeleteContact.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnDeleteContact.Name = "btnDeleteContact"
        Me.btnDeleteContact.RibbonWordWrap = False
        Me.btnDeleteContact.Text = "Delete Contact"
        Me.btnDeleteContact.Tooltip = "Select a contact below and click here to delete it."
        '
        'btnMove
        '
        Me.btnMove.Icon = CType(resources.GetObject("btnMove.Icon"), System.Drawing.Icon)
        Me.btnMove.ImagePaddingHorizontal = 8
        Me.btnMove.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnMove.Name = "btnMove"
        Me.btnMove.RibbonWordWrap = False
        Me.btnMove.Text = "Move Contact"
        Me.btnMove.Tooltip = "Select a contact below and click here to move it."
        '
        'RibbonBar1
        '
        Me.RibbonBar1.AutoOverflowEnabled = True
        Me.RibbonBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar1.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.RibbonBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnNewContact, Me.btnSubscribeForm, Me.btnImport})
        Me.RibbonBar1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar1.Location = New System.Drawing.Point(213, 0)
        Me.RibbonBar1.Name = "RibbonBar1"
        Me.RibbonBar1.Size = New System.Drawing.Size(229, 94)
        Me.RibbonBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar1.TabIndex = 3
        Me.RibbonBar1.Text = "Add More Contacts"
        '
        'btnNewContact
        '
        Me.btnNewContact.Icon = CType(resources.GetObject("btnNewContact.Icon"), System.Drawing.Icon)
        Me.btnNewContact.ImagePaddingHorizontal = 8
        Me.btnNewContact.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnNewContact.Name = "btnNewContact"
        Me.btnNewContact.RibbonWordWrap = False
        Me.btnNewContact.Text = "New Contact"
        Me.btnNewContact.Tooltip = "Enter a new contact using the data entry screen."
        '
        'btnSubscribeForm
        '
        Me.btnSubscribeForm.Image = My.Resources.Resources.Document32
        Me.btnSubscribeForm.ImagePaddingHorizontal = 24
        Me.btnSubscribeForm.ImagePaddingVertical = 8
        Me.btnSubscribeForm.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnSubscribeForm.Name = "btnSubscribeForm"
        Me.btnSubscribeForm.Text = "Subscribe Form"
        Me.btnSubscribeForm.Tooltip = "Create a subscribe form that emails you when someone signs up for your mailing l" & _
            "ist."
        '
        'btnImport
        '
        Me.btnImport.Icon = CType(resources.GetObject("btnImport.Icon"), System.Drawing.Icon)
        Me.btnImport.ImagePaddingHorizontal = 8
        Me.btnImport.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnImport.Name = "btnImport"
        Me.btnImport.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnImportFromCopy, Me.btnImportFromFile})
        Me.btnImport.Text = "Import Contacts"
        Me.btnImport.Tooltip = "Import contacts via copy / paste or from a file or Access database."
        '
        'btnImportFromCopy
        '
        Me.btnImportFromCopy.ImagePaddingHorizontal = 8
        Me.btnImportFromCopy.Name = "btnImportFromCopy"
        Me.btnImportFromCopy.Text = "Copy and Paste"
        '
        'btnImportFromFile
        '
        Me.btnImportFromFile.ImagePaddingHorizontal = 8
        Me.btnImportFromFile.Name = "btnImportFromFile"
        Me.btnImportFromFile.Text = "From File  or Database"
        '
        'RibbonBar3
        '
        Me.RibbonBar3.AutoOverflowEnabled = True
        Me.RibbonBar3.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar3.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.RibbonBar3.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnNewGroup, Me.btnEditGroup, Me.btnDeleteGroup, Me.btnDeleteDups})
        Me.RibbonBar3.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar3.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar3.Name = "RibbonBar3"
        Me.RibbonBar3.Size = New System.Drawing.Size(210, 94)
        Me.RibbonBar3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar3.TabIndex = 1
        Me.RibbonBar3.Text = "Groups"
        '
        'btnNewGroup
        '
        Me.btnNewGroup.Icon = CType(resources.GetObject("btnNewGroup.Icon"), System.Drawing.Icon)
        Me.btnNewGroup.ImagePaddingHorizontal = 8
        Me.btnNewGroup.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnNewGroup.Name = "btnNewGroup"
        Me.btnNewGroup.Text = "New Group"
        Me.btnNewGroup.Tooltip = "Create a new group."
        '
        'btnEditGroup
        '
        Me.btnEditGroup.Icon = CType(resources.GetObject("btnEditGroup.Icon"), System.Drawing.Icon)
        Me.btnEditGroup.ImagePaddingHorizontal = 8
        Me.btnEditGroup.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnEditGroup.Name = "btnEditGroup"
        Me.btnEditGroup.Text = "Edit Group"
        Me.btnEditGroup.Tooltip = "Select a group below and then click here to change the name."
        '
        'btnDeleteGroup
        '
        Me.btnDeleteGroup.Icon = CType(resources.GetObject("btnDeleteGroup.Icon"), System.Drawing.Icon)
        Me.btnDeleteGroup.ImagePaddingHorizontal = 8
        Me.btnDeleteGroup.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnDeleteGroup.Name = "btnDeleteGroup"
        Me.btnDeleteGroup.Text = "Delete Group"
        Me.btnDeleteGroup.Tooltip = "Select a group below and click here to delete the group and all the contacts in " & _
            "it."
        '
        'btnDeleteDups
        '
        Me.btnDeleteDups.Icon = CType(resources.GetObject("btnDeleteDups.Icon"), System.Drawing.Icon)
        Me.btnDeleteDups.ImagePaddingHorizontal = 8
        Me.btnDeleteDups.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btnDeleteDups.Name = "btnDeleteDups"
        Me.btnDeleteDups.Text = "Find Duplicates"
        Me.btnDeleteDups.Tooltip = "Find duplicate email addresses in this group."
        '
        'ctxContacts
        '
        Me.ctxContacts.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.ctxContacts.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ctxContactsMenu, Me.ctxCampaignsMenu})
        Me.ctxContacts.Location = New System.Drawing.Point(1013, 32)
        Me.ctxContacts.Name = "ctxContacts"
        Me.ctxContacts.Size = New System.Drawing.Size(75, 47)
        Me.ctxContacts.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ctxContacts.TabIndex = 1
        Me.ctxContacts.TabStop = False
        Me.ctxContacts.Text = "ContextMenuBar1"
        '
        'ctxContactsMenu
        '
        Me.ctxContactsMenu.AutoExpandOnClick = True
        Me.ctxContactsMenu.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.ctxContactsMenu.ImagePaddingHorizontal = 8
        Me.ctxContactsMenu.Name = "ctxContactsMenu"
        Me.ctxContactsMenu.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuEditContact, Me.mnuDeleteContact, Me.mnuMoveContact, Me.mnuSelectAllContacts, Me.mnuMarkAs})
        Me.ctxContactsMenu.Text = "Options"
        '
        'mnuEditContact
        '
        Me.mnuEditContact.BeginGroup = True
        Me.mnuEditContact.Icon = CType(resources.GetObject("mnuEditContact.Icon"), System.Drawing.Icon)
        Me.mnuEditContact.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.mnuEditContact.ImagePaddingHorizontal = 8
        Me.mnuEditContact.Name = "mnuEditContact"
        Me.mnuEditContact.Text = "Edit Contact"
        '
        'mnuDeleteContact
        '
        Me.mnuDeleteContact.Icon = CType(resources.GetObject("mnuDeleteContact.Icon"), System.Drawing.Icon)
        Me.mnuDeleteContact.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.mnuDeleteContact.ImagePaddingHorizontal = 8
        Me.mnuDeleteContact.Name = "mnuDeleteContact"
        Me.mnuDeleteContact.Text = "Delete Contact"
        '
        'mnuMoveContact
        '
        Me.mnuMoveContact.Icon = CType(resources.GetObject("mnuMoveContact.Icon"), System.Drawing.Icon)
        Me.mnuMoveContact.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.mnuMoveContact.ImagePaddingHorizontal = 8
        Me.mnuMoveContact.Name = "mnuMoveContact"
        Me.mnuMoveContact.Text = "Move Contact"
        '
        'mnuSelectAllContacts
        '
        Me.mnuSelectAllContacts.ImagePaddingHorizontal = 8
        Me.mnuSelectAllContacts.Name = "mnuSelectAllContacts"
        Me.mnuSelectAllContacts.Text = "Select All"
        '
        'mnuMarkAs
        '
        Me.mnuMarkAs.BeginGroup = True
        Me.mnuMarkAs.ImagePaddingHorizontal = 8
        Me.mnuMarkAs.Name = "mnuMarkAs"
        Me.mnuMarkAs.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuSubscribed, Me.mnuUnsubscribed})
        Me.mnuMarkAs.Text = "Mark As"
        '
        'mnuSubscribed
        '
        Me.mnuSubscribed.ImagePaddingHorizontal = 8
        Me.mnuSubscribed.Name = "mnuSubscribed"
        Me.mnuSubscribed.Text = "Subscribed"
        '
        'mnuUnsubscribed
        '
        Me.mnuUnsubscribed.ImagePaddingHorizontal = 8
        Me.mnuUnsubscribed.Name = "mnuUnsubscribed"
        Me.mnuUnsubscribed.Text = "Unsubscribed"
        '
        'ctxCampaignsMenu
        '
        Me.ctxCampaignsMenu.AutoExpandOnClick = True
        Me.ctxCampaignsMenu.ImagePaddingHorizontal = 8
        Me.ctxCampaignsMenu.Name = "ctxCampaignsMenu"
        Me.ctxCampaignsMenu.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuEditCampaign, Me.btnCampaginRename, Me.btnDupeCampaign, Me.mnuDeleteCampaign, Me.mnuSelectAllCampaigns})
        Me.ctxCampaignsMenu.Text = "Options"
        '
        'mnuEditCampaign
        '
        Me.mnuEditCampaign.BeginGroup = True
        Me.mnuEditCampaign.Icon = CType(resources.GetObject("mnuEditCampaign.Icon"), System.Drawing.Icon)
        Me.mnuEditCampaign.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.mnuEditCampaign.ImagePaddingHorizontal = 8
        Me.mnuEditCampaign.Name = "mnuEditCampaign"
        Me.mnuEditCampaign.Text = "View / Edit Campaign"
        '
        'btnCampaginRename
        '
        Me.btnCampaginRename.ImagePaddingHorizontal = 8
        Me.btnCampaginRename.Name = "btnCampaginRename"
        Me.btnCampaginRename.Text = "Rename Campaign"
        '
        'btnDupeCampaign
        '
        Me.btnDupeCampaign.ImagePaddingHorizontal = 8
        Me.btnDupeCampaign.Name = "btnDupeCampaign"
        Me.btnDupeCampaign.Text = "Duplicate Campaign"
        '
        'mnuDeleteCampaign
        '
        Me.mnuDeleteCampaign.Icon = CType(resources.GetObject("mnuDeleteCampaign.Icon"), System.Drawing.Icon)
        Me.mnuDeleteCampaign.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.mnuDeleteCampaign.ImagePaddingHorizontal = 8
        Me.mnuDeleteCampaign.Name = "mnuDeleteCampaign"
        Me.mnuDeleteCampaign.Text = "Delete Campaign"
        '
        'mnuSelectAllCampaigns
        '
        Me.mnuSelectAllCampaigns.ImagePaddingHorizontal = 8
        Me.mnuSelectAllCampaigns.Name = "mnuSelectAllCampaigns"
        Me.mnuSelectAllCampaigns.Text = "Select All"
        '
        'dg
        '
        Me.dg.BackgroundColor = System.Drawing.Color.White
        Me.dg.CaptionBackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.dg.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ctxContacts.SetContextMenuEx(Me.dg, Me.ctxCampaignsMenu)
        Me.dg.DataMember = ""
        Me.dg.Font = New System.Drawing.Font("Verdana", 9.5!)
        Me.dg.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dg.Location = New System.Drawing.Point(0, 0)
        Me.dg.Name = "dg"
        Me.dg.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.dg.ReadOnly = True
        Me.dg.Size = New System.Drawing.Size(403, 219)
        Me.dg.TabIndex = 0
        '
        'rbnCampaign
        '
        Me.rbnCampaign.Checked = True
        Me.rbnCampaign.ImagePaddingHorizontal = 8
        Me.rbnCampaign.Name = "rbnCampaign"
        Me.rbnCampaign.Panel = Me.rbOptions
        Me.rbnCampaign.Text = "Campaigns"
        '
        'rbnContacts
        '
        Me.rbnContacts.ImagePaddingHorizontal = 8
        Me.rbnContacts.Name = "rbnContacts"
        Me.rbnContacts.Panel = Me.RibbonPanel1
        Me.rbnContacts.Text = "Contacts"
        '
        'rbnReports
        '
        Me.rbnReports.ImagePaddingHorizontal = 8
        Me.rbnReports.Name = "rbnReports"
        Me.rbnReports.Panel = Me.RibbonPanel5
        Me.rbnReports.Text = "Statistics"
        '
        'rbnSettings
        '
        Me.rbnSettings.ImagePaddingHorizontal = 8
        Me.rbnSettings.Name = "rbnSettings"
        Me.rbnSettings.Panel = Me.RibbonPanel2
        Me.rbnSettings.Text = "Settings"
        '
        'rbnHelpMe
        '
        Me.rbnHelpMe.ImagePaddingHorizontal = 8
        Me.rbnHelpMe.Name = "rbnHelpMe"
        Me.rbnHelpMe.Panel = Me.RibbonPanel6
        Me.rbnHelpMe.Text = "Help"
        '
        'Office2007StartButton1
        '
        Me.Office2007StartButton1.AutoExpandOnClick = True
        Me.Office2007StartButton1.CanCustomize = False
        Me.Office2007StartButton1.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.Office2007StartButton1.Icon = CType(resources.GetObject("Office2007StartButton1.Icon"), System.Drawing.Icon)
        Me.Office2007StartButton1.Image = CType(resources.GetObject("Office2007StartButton1.Image"), System.Drawing.Image)
        Me.Office2007StartButton1.ImagePaddingHorizontal = 2
        Me.Office2007StartButton1.ImagePaddingVertical = 2
        Me.Office2007StartButton1.Name = "Office2007StartButton1"
        Me.Office2007StartButton1.ShowSubItems = False
        Me.Office2007StartButton1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer1})
        Me.Office2007StartButton1.Text = "&File"
        '
        'ItemContainer1
        '
        Me.ItemContainer1.BackgroundStyle.Class = "RibbonFileMenuContainer"
        Me.ItemContainer1.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer1.MinimumSize = New System.Drawing.Size(0, 0)
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer2, Me.btnExit})
        '
        'ItemContainer2
        '
        Me.ItemContainer2.BackgroundStyle.Class = "RibbonFileMenuTwoColumnContainer"
        Me.ItemContainer2.ItemSpacing = 0
        Me.ItemContainer2.MinimumSize = New System.Drawing.Size(0, 0)
        Me.ItemContainer2.Name = "ItemContainer2"
        Me.ItemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer3})
        '
        'ItemContainer3
        '
        Me.ItemContainer3.BackgroundStyle.Class = "RibbonFileMenuColumnOneContainer"
        Me.ItemContainer3.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer3.MinimumSize = New System.Drawing.Size(120, 0)
        Me.ItemContainer3.Name = "ItemContainer3"
        Me.ItemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem3, Me.btnColor})
        '
        'ButtonItem3
        '
        Me.ButtonItem3.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem3.Icon = CType(resources.GetObject("ButtonItem3.Icon"), System.Drawing.Icon)
        Me.ButtonItem3.Image = CType(resources.GetObject("ButtonItem3.Image"), System.Drawing.Image)
        Me.ButtonItem3.ImagePaddingHorizontal = 8
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.SubItemsExpandWidth = 24
        Me.ButtonItem3.Text = "&New Campaign"
        '
        'btnColor
        '
        Me.btnColor.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnColor.Icon = CType(resources.GetObject("btnColor.Icon"), System.Drawing.Icon)
        Me.btnColor.Image = CType(resources.GetObject("btnColor.Image"), System.Drawing.Image)
        Me.btnColor.ImagePaddingHorizontal = 8
        Me.btnColor.Name = "btnColor"
        Me.btnColor.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnBlue, Me.btnBlack, Me.btnSilver})
        Me.btnColor.SubItemsExpandWidth = 24
        Me.btnColor.Text = "Change Theme"
        '
        'btnBlue
        '
        Me.btnBlue.ImagePaddingHorizontal = 8
        Me.btnBlue.Name = "btnBlue"
        Me.btnBlue.Text = "Blue"
        '
        'btnBlack
        '
        Me.btnBlack.ImagePaddingHorizontal = 8
        Me.btnBlack.Name = "btnBlack"
        Me.btnBlack.Text = "Black"
        '
        'btnSilver
        '
        Me.btnSilver.ImagePaddingHorizontal = 8
        Me.btnSilver.Name = "btnSilver"
        Me.btnSilver.Text = "Silver"
        '
        'btnExit
        '
        Me.btnExit.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImagePaddingHorizontal = 8
        Me.btnExit.Name = "btnExit"
        Me.btnExit.SubItemsExpandWidth = 24
        Me.btnExit.Text = "E&xit"
        '
        'QatCustomizeItem1
        '
        Me.QatCustomizeItem1.Name = "QatCustomizeItem1"
        '
        'DockContainerItem2
        '
        Me.DockContainerItem2.Name = "DockContainerItem2"
        Me.DockContainerItem2.Text = "DockContainerItem2"
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2000
        Me.PanelEx2.Controls.Add(Me.dg)
        Me.PanelEx2.Controls.Add(Me.wb)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(196, 155)
        Me.PanelEx2.Margin = New System.Windows.Forms.Padding(2)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1072, 386)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 4
        '
        'wb
        '
        Me.wb.Location = New System.Drawing.Point(0, 0)
        Me.wb.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb.Name = "wb"
        Me.wb.ScriptErrorsSuppressed = True
        Me.wb.Size = New System.Drawing.Size(368, 211)
        Me.wb.TabIndex = 3
        Me.wb.WebBrowserShortcutsEnabled = False
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.NavigationPane1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEx1.Location = New System.Drawing.Point(4, 155)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.PanelEx1.Size = New System.Drawing.Size(192, 386)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 5
        '
        'NavigationPane1
        '
        Me.NavigationPane1.AutoScroll = True
        Me.NavigationPane1.Controls.Add(Me.navGroups)
        Me.NavigationPane1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NavigationPane1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavigationPane1.ItemPaddingBottom = 2
        Me.NavigationPane1.ItemPaddingTop = 2
        Me.NavigationPane1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnGroups})
        Me.NavigationPane1.Location = New System.Drawing.Point(0, 0)
        Me.NavigationPane1.Name = "NavigationPane1"
        Me.NavigationPane1.NavigationBarHeight = 59
        Me.NavigationPane1.Padding = New System.Windows.Forms.Padding(1)
        Me.NavigationPane1.Size = New System.Drawing.Size(187, 386)
        Me.NavigationPane1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.NavigationPane1.TabIndex = 0
        Me.NavigationPane1.TitlePanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.NavigationPane1.TitlePanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.NavigationPane1.TitlePanel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NavigationPane1.TitlePanel.Location = New System.Drawing.Point(1, 1)
        Me.NavigationPane1.TitlePanel.Name = "panelTitle"
        Me.NavigationPane1.TitlePanel.Size = New System.Drawing.Size(185, 24)
        Me.NavigationPane1.TitlePanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.NavigationPane1.TitlePanel.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.NavigationPane1.TitlePanel.Style.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.NavigationPane1.TitlePanel.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.NavigationPane1.TitlePanel.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.NavigationPane1.TitlePanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.NavigationPane1.TitlePanel.Style.GradientAngle = 90
        Me.NavigationPane1.TitlePanel.Style.MarginLeft = 4
        Me.NavigationPane1.TitlePanel.TabIndex = 0
        Me.NavigationPane1.TitlePanel.Text = "Groups"
        '
        'navGroups
        '
        Me.navGroups.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.navGroups.Controls.Add(Me.lstGroups)
        Me.navGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navGroups.Location = New System.Drawing.Point(1, 25)
        Me.navGroups.Name = "navGroups"
        Me.navGroups.ParentItem = Me.btnGroups
        Me.navGroups.Size = New System.Drawing.Size(185, 301)
        Me.navGroups.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.navGroups.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.navGroups.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.navGroups.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.navGroups.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.navGroups.Style.GradientAngle = 90
        Me.navGroups.TabIndex = 2
        '
        'lstGroups
        '
        Me.lstGroups.AllowDrop = True
        Me.lstGroups.BackColor = System.Drawing.Color.White
        Me.lstGroups.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lstGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstGroups.Font = New System.Drawing.Font("Verdana", 9.5!)
        Me.lstGroups.HideSelection = False
        Me.lstGroups.Location = New System.Drawing.Point(0, 0)
        Me.lstGroups.MultiSelect = False
        Me.lstGroups.Name = "lstGroups"
        Me.lstGroups.Size = New System.Drawing.Size(185, 301)
        Me.lstGroups.SmallImageList = Me.imgTVGroups
        Me.lstGroups.TabIndex = 1
        Me.lstGroups.UseCompatibleStateImageBehavior = False
        Me.lstGroups.View = System.Windows.Forms.View.List
        '
        'imgTVGroups
        '
        Me.imgTVGroups.ImageStream = CType(resources.GetObject("imgTVGroups.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTVGroups.TransparentColor = System.Drawing.Color.Transparent
        Me.imgTVGroups.Images.SetKeyName(0, "")
        Me.imgTVGroups.Images.SetKeyName(1, "")
        Me.imgTVGroups.Images.SetKeyName(2, "")
        Me.imgTVGroups.Images.SetKeyName(3, "")
        '
        'btnGroups
        '
        Me.btnGroups.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnGroups.Checked = True
        Me.btnGroups.Image = CType(resources.GetObject("btnGroups.Image"), System.Drawing.Image)
        Me.btnGroups.ImagePaddingHorizontal = 8
        Me.btnGroups.Name = "btnGroups"
        Me.btnGroups.OptionGroup = "navBar"
        Me.btnGroups.Text = "Groups"
        '
        'sBar
        '
        Me.sBar.AccessibleDescription = "DotNetBar Bar (sBar)"
        Me.sBar.AccessibleName = "DotNetBar Bar"
        Me.sBar.AccessibleRole = System.Windows.Forms.AccessibleRole.StatusBar
        Me.sBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.sBar.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.sBar.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.ResizeHandle
        Me.sBar.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem25, Me.lblStatus, Me.lblErr, Me.lblMonthly})
        Me.sBar.Location = New System.Drawing.Point(4, 541)
        Me.sBar.Name = "sBar"
        Me.sBar.Size = New System.Drawing.Size(1264, 25)
        Me.sBar.Stretch = True
        Me.sBar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.sBar.TabIndex = 2
        Me.sBar.TabStop = False
        Me.sBar.Text = "Bar1"
        '
        'ButtonItem25
        '
        Me.ButtonItem25.ImagePaddingHorizontal = 8
        Me.ButtonItem25.Name = "ButtonItem25"
        Me.ButtonItem25.ShowSubItems = False
        Me.ButtonItem25.Text = "Status:"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        '
        'lblErr
        '
        Me.lblErr.Name = "lblErr"
        Me.lblErr.Text = "***"
        Me.lblErr.Visible = False
        '
        'lblMonthly
        '
        Me.lblMonthly.ImagePaddingHorizontal = 8
        Me.lblMonthly.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.lblMonthly.Name = "lblMonthly"
        Me.lblMonthly.Text = "Welcome, user."
        '
        'PanelDockContainer1
        '
        Me.PanelDockContainer1.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.PanelDockContainer1.Location = New System.Drawing.Point(3, 23)
        Me.PanelDockContainer1.Name = "PanelDockContainer1"
        Me.PanelDockContainer1.Size = New System.Drawing.Size(96, 533)
        Me.PanelDockContainer1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDockContainer1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelDockContainer1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.PanelDockContainer1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelDockContainer1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelDockContainer1.Style.GradientAngle = 90
        Me.PanelDockContainer1.TabIndex = 0
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'tmrScheduled
        '
        Me.tmrScheduled.Interval = 60000
        Me.tmrScheduled.SynchronizingObject = Me
        '
        'bwContacts
        '
        Me.bwContacts.WorkerReportsProgress = True
        Me.bwContacts.WorkerSupportsCancellation = True
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.Controls.Add(Me.tcActivity)
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelEx3.Location = New System.Drawing.Point(196, 381)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(1072, 160)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 6
        Me.PanelEx3.Text = "PanelEx3"
        Me.PanelEx3.Visible = False
        '
        'tcActivity
        '
        Me.tcActivity.BackColor = System.Drawing.Color.Transparent
        Me.tcActivity.CanReorderTabs = True
        Me.tcActivity.Controls.Add(Me.TabControlPanel1)
        Me.tcActivity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcActivity.Location = New System.Drawing.Point(0, 0)
        Me.tcActivity.Name = "tcActivity"
        Me.tcActivity.SelectedTabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tcActivity.SelectedTabIndex = 0
        Me.tcActivity.Size = New System.Drawing.Size(1072, 160)
        Me.tcActivity.Style = DevComponents.DotNetBar.eTabStripStyle.VS2005
        Me.tcActivity.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Bottom
        Me.tcActivity.TabIndex = 0
        Me.tcActivity.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.tcActivity.Tabs.Add(Me.tabActivity)
        Me.tcActivity.Text = "TabControl1"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.toolsCampaign)
        Me.TabControlPanel1.Controls.Add(Me.txtResults)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(1072, 138)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Top), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = -90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.tabActivity
        '
        'toolsCampaign
        '
        Me.toolsCampaign.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.toolsCampaign.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCloseActivity})
        Me.toolsCampaign.Location = New System.Drawing.Point(1, 1)
        Me.toolsCampaign.Name = "toolsCampaign"
        Me.toolsCampaign.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.toolsCampaign.Size = New System.Drawing.Size(1070, 25)
        Me.toolsCampaign.TabIndex = 25
        Me.toolsCampaign.Text = "Campaign Controls"
        '
        'btnCloseActivity
        '
        Me.btnCloseActivity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCloseActivity.Image = My.Resources.Resources.ni0018_16
        Me.btnCloseActivity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCloseActivity.Name = "btnCloseActivity"
        Me.btnCloseActivity.Size = New System.Drawing.Size(23, 22)
        Me.btnCloseActivity.Text = "Cancel"
        '
        'txtResults
        '
        Me.txtResults.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtResults.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.txtResults.Location = New System.Drawing.Point(1, 29)
        Me.txtResults.Multiline = True
        Me.txtResults.Name = "txtResults"
        Me.txtResults.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResults.Size = New System.Drawing.Size(1070, 108)
        Me.txtResults.TabIndex = 23
        '
        'tabActivity
        '
        Me.tabActivity.AttachedControl = Me.TabControlPanel1
        Me.tabActivity.Name = "tabActivity"
        Me.tabActivity.Text = "Activity"
        '
        'tmrQuota
        '
        Me.tmrQuota.Enabled = True
        Me.tmrQuota.Interval = 60000
        '
        'bwEmail
        '
        Me.bwEmail.WorkerReportsProgress = True
        Me.bwEmail.WorkerSupportsCancellation = True
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1272, 568)
        Me.Controls.Add(Me.PanelEx3)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.sBar)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "Email Marketing Pro"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.RibbonControl1.ResumeLayout(False)
        Me.rbOptions.ResumeLayout(False)
        Me.RibbonPanel6.ResumeLayout(False)
        Me.RibbonPanel2.ResumeLayout(False)
        Me.RibbonPanel5.ResumeLayout(False)
        Me.RibbonPanel1.ResumeLayout(False)
        CType(Me.ctxContacts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.NavigationPane1.ResumeLayout(False)
        Me.navGroups.ResumeLayout(False)
        CType(Me.sBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tmrScheduled, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx3.ResumeLayout(False)
        CType(Me.tcActivity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcActivity.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        Me.TabControlPanel1.PerformLayout()
        Me.toolsCampaign.ResumeLayout(False)
        Me.toolsCampaign.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
