Namespace EMP
Partial Class frmCampaignWiz
    Inherits DevComponents.DotNetBar.Office2007Form

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tabStripMain = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.lstTemplates = New System.Windows.Forms.ListView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.wbRaw = New System.Windows.Forms.WebBrowser
        Me.pnlTopTemplate = New System.Windows.Forms.Panel
        Me.lblName = New System.Windows.Forms.Label
        Me.txtCampaignName = New System.Windows.Forms.TextBox
        Me.lblTemplateInstructions = New System.Windows.Forms.Label
        Me.tab1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.pnlMessageBottom = New System.Windows.Forms.Panel
        Me.tabControlMessage = New DevComponents.DotNetBar.TabControl
        Me.tabControlHTML = New DevComponents.DotNetBar.TabControlPanel
        Me.btnImages = New DevComponents.DotNetBar.ButtonX
        Me.btnPersonalize = New DevComponents.DotNetBar.ButtonX
        Me.btnCanSpam = New DevComponents.DotNetBar.ButtonX
        Me.btnInsertAddress = New DevComponents.DotNetBar.ButtonItem
        Me.btnUnsubscribe = New DevComponents.DotNetBar.ButtonItem
        Me.btnPreview = New DevComponents.DotNetBar.ButtonX
        Me.wbEdit = New System.Windows.Forms.WebBrowser
        Me.tabHTML = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.tabcontrolplain = New DevComponents.DotNetBar.TabControlPanel
        Me.toolStripPlain = New System.Windows.Forms.ToolStrip
        Me.lblPlainText = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnAuto = New System.Windows.Forms.ToolStripButton
        Me.txtPlain = New System.Windows.Forms.TextBox
        Me.tabPlain = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.pnlTopMessage = New System.Windows.Forms.Panel
        Me.lblMessageInstruction = New System.Windows.Forms.Label
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.btnSubject = New DevComponents.DotNetBar.ButtonX
        Me.btnAttach = New DevComponents.DotNetBar.ButtonX
        Me.txtAttach = New System.Windows.Forms.TextBox
        Me.lbClear = New System.Windows.Forms.LinkLabel
        Me.tab2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel
        Me.pnlBottomGroups = New System.Windows.Forms.Panel
        Me.lstGroups = New System.Windows.Forms.CheckedListBox
        Me.pnlTopGroups = New System.Windows.Forms.Panel
        Me.lblGroupInstructions = New System.Windows.Forms.Label
        Me.tab3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.pnlSummary = New DevComponents.DotNetBar.TabControlPanel
        Me.pnlTopSummary = New System.Windows.Forms.Panel
        Me.lblSendInstructions = New System.Windows.Forms.Label
        Me.lblSettingsGroup = New System.Windows.Forms.Label
        Me.lnkEditGroups = New System.Windows.Forms.LinkLabel
        Me.lblSettingsSubject = New System.Windows.Forms.Label
        Me.lnkEditSubject = New System.Windows.Forms.LinkLabel
        Me.lblSettingsTracking = New System.Windows.Forms.Label
        Me.lnkEditTracking = New System.Windows.Forms.LinkLabel
        Me.lblSettingsThrottling = New System.Windows.Forms.Label
        Me.lnkEditThrottle = New System.Windows.Forms.LinkLabel
        Me.lblSettingsSchedule = New System.Windows.Forms.Label
        Me.lnkEditSched = New System.Windows.Forms.LinkLabel
        Me.pnlSend = New System.Windows.Forms.Panel
        Me.lblReady = New System.Windows.Forms.Label
        Me.btnSend = New DevComponents.DotNetBar.ButtonX
        Me.lblTest = New System.Windows.Forms.Label
        Me.txtTestEmail = New System.Windows.Forms.TextBox
        Me.btnTest = New DevComponents.DotNetBar.ButtonX
        Me.tab4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.pnlNav = New System.Windows.Forms.Panel
        Me.btnSave = New DevComponents.DotNetBar.ButtonX
        Me.btnSaveExit = New DevComponents.DotNetBar.ButtonX
        Me.btnPrev = New DevComponents.DotNetBar.ButtonX
        Me.btnNext = New DevComponents.DotNetBar.ButtonX
        Me.BalloonTip1 = New DevComponents.DotNetBar.BalloonTip
        Me.fdAttach = New System.Windows.Forms.OpenFileDialog
        CType(Me.tabStripMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStripMain.SuspendLayout()
        CType(Me.tabControlMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabControlMessage.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabStripMain: one tab per step, named tab1..tab4 (the step number is read from the name)
        '
        Me.tabStripMain.Controls.Add(Me.TabControlPanel1)
        Me.tabStripMain.Controls.Add(Me.TabControlPanel2)
        Me.tabStripMain.Controls.Add(Me.TabControlPanel3)
        Me.tabStripMain.Controls.Add(Me.pnlSummary)
        Me.tabStripMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabStripMain.Name = "tabStripMain"
        Me.tabStripMain.SelectedTabIndex = 0
        Me.tabStripMain.TabIndex = 0
        Me.tabStripMain.Tabs.Add(Me.tab1)
        Me.tabStripMain.Tabs.Add(Me.tab2)
        Me.tabStripMain.Tabs.Add(Me.tab3)
        Me.tabStripMain.Tabs.Add(Me.tab4)
        '
        'TabControlPanel1 (step 1: name and template)
        '
        Me.TabControlPanel1.Controls.Add(Me.pnlBottom)
        Me.TabControlPanel1.Controls.Add(Me.pnlTopTemplate)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.TabItem = Me.tab1
        Me.tab1.AttachedControl = Me.TabControlPanel1
        Me.tab1.Name = "tab1"
        Me.tab1.Text = "1. Name and Template"
        Me.pnlTopTemplate.Controls.Add(Me.lblName)
        Me.pnlTopTemplate.Controls.Add(Me.txtCampaignName)
        Me.pnlTopTemplate.Controls.Add(Me.lblTemplateInstructions)
        Me.pnlTopTemplate.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopTemplate.Name = "pnlTopTemplate"
        Me.pnlTopTemplate.Size = New System.Drawing.Size(760, 70)
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(12, 14)
        Me.lblName.Name = "lblName"
        Me.lblName.Text = "Campaign name:"
        Me.txtCampaignName.Location = New System.Drawing.Point(110, 11)
        Me.txtCampaignName.MaxLength = 50
        Me.txtCampaignName.Name = "txtCampaignName"
        Me.txtCampaignName.Size = New System.Drawing.Size(400, 20)
        Me.txtCampaignName.TabIndex = 0
        Me.lblTemplateInstructions.AutoSize = True
        Me.lblTemplateInstructions.Location = New System.Drawing.Point(12, 44)
        Me.lblTemplateInstructions.Name = "lblTemplateInstructions"
        Me.lblTemplateInstructions.Text = "Choose a template for the message, then click Next."
        Me.pnlBottom.Controls.Add(Me.lstTemplates)
        Me.pnlBottom.Controls.Add(Me.wbRaw)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBottom.Name = "pnlBottom"
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(120, 90)
        Me.lstTemplates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstTemplates.HideSelection = False
        Me.lstTemplates.LargeImageList = Me.ImageList1
        Me.lstTemplates.MultiSelect = False
        Me.lstTemplates.Name = "lstTemplates"
        Me.lstTemplates.TabIndex = 1
        'wbRaw only loads the chosen template's page; it is not shown
        Me.wbRaw.Name = "wbRaw"
        Me.wbRaw.Visible = False
        '
        'TabControlPanel2 (step 2: the message)
        '
        Me.TabControlPanel2.Controls.Add(Me.pnlMessageBottom)
        Me.TabControlPanel2.Controls.Add(Me.pnlTopMessage)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.TabItem = Me.tab2
        Me.tab2.AttachedControl = Me.TabControlPanel2
        Me.tab2.Name = "tab2"
        Me.tab2.Text = "2. Message"
        Me.pnlTopMessage.Controls.Add(Me.lblMessageInstruction)
        Me.pnlTopMessage.Controls.Add(Me.txtSubject)
        Me.pnlTopMessage.Controls.Add(Me.btnSubject)
        Me.pnlTopMessage.Controls.Add(Me.btnAttach)
        Me.pnlTopMessage.Controls.Add(Me.txtAttach)
        Me.pnlTopMessage.Controls.Add(Me.lbClear)
        Me.pnlTopMessage.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopMessage.Name = "pnlTopMessage"
        Me.pnlTopMessage.Size = New System.Drawing.Size(760, 92)
        Me.lblMessageInstruction.AutoSize = True
        Me.lblMessageInstruction.Location = New System.Drawing.Point(12, 8)
        Me.lblMessageInstruction.Name = "lblMessageInstruction"
        Me.lblMessageInstruction.Text = "Enter the subject line (the Subject button inserts contact fields) and write the message below."
        'btnSubject and txtSubject share the width of pnlMessageBottom (DoResize)
        Me.btnSubject.Location = New System.Drawing.Point(8, 26)
        Me.btnSubject.Name = "btnSubject"
        Me.btnSubject.Size = New System.Drawing.Size(110, 24)
        Me.btnSubject.TabIndex = 0
        Me.btnSubject.Text = "Subject " & ChrW(&H25BE)
        Me.txtSubject.Location = New System.Drawing.Point(120, 28)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(600, 20)
        Me.txtSubject.TabIndex = 1
        Me.btnAttach.Location = New System.Drawing.Point(8, 58)
        Me.btnAttach.Name = "btnAttach"
        Me.btnAttach.Size = New System.Drawing.Size(110, 24)
        Me.btnAttach.TabIndex = 2
        Me.btnAttach.Text = "Attach File..."
        Me.txtAttach.Location = New System.Drawing.Point(120, 60)
        Me.txtAttach.Name = "txtAttach"
        Me.txtAttach.Size = New System.Drawing.Size(560, 20)
        Me.txtAttach.TabIndex = 3
        Me.lbClear.AutoSize = True
        Me.lbClear.Location = New System.Drawing.Point(690, 63)
        Me.lbClear.Name = "lbClear"
        Me.lbClear.TabIndex = 4
        Me.lbClear.TabStop = True
        Me.lbClear.Text = "Clear"
        Me.fdAttach.Multiselect = True
        Me.pnlMessageBottom.Controls.Add(Me.tabControlMessage)
        Me.pnlMessageBottom.Location = New System.Drawing.Point(8, 92)
        Me.pnlMessageBottom.Name = "pnlMessageBottom"
        Me.pnlMessageBottom.Size = New System.Drawing.Size(740, 380)
        Me.tabControlMessage.Controls.Add(Me.tabControlHTML)
        Me.tabControlMessage.Controls.Add(Me.tabcontrolplain)
        Me.tabControlMessage.Location = New System.Drawing.Point(0, 0)
        Me.tabControlMessage.Name = "tabControlMessage"
        Me.tabControlMessage.SelectedTabIndex = 0
        Me.tabControlMessage.Size = New System.Drawing.Size(740, 380)
        Me.tabControlMessage.TabIndex = 5
        Me.tabControlMessage.Tabs.Add(Me.tabHTML)
        Me.tabControlMessage.Tabs.Add(Me.tabPlain)
        Me.tabControlHTML.Controls.Add(Me.btnImages)
        Me.tabControlHTML.Controls.Add(Me.btnPersonalize)
        Me.tabControlHTML.Controls.Add(Me.btnCanSpam)
        Me.tabControlHTML.Controls.Add(Me.btnPreview)
        Me.tabControlHTML.Controls.Add(Me.wbEdit)
        Me.tabControlHTML.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControlHTML.Name = "tabControlHTML"
        Me.tabControlHTML.TabItem = Me.tabHTML
        Me.tabHTML.AttachedControl = Me.tabControlHTML
        Me.tabHTML.Name = "tabHTML"
        Me.tabHTML.Text = "HTML Message"
        'the four buttons are lined up from the right edge by DoResize
        Me.btnImages.Location = New System.Drawing.Point(300, 4)
        Me.btnImages.Name = "btnImages"
        Me.btnImages.Size = New System.Drawing.Size(100, 24)
        Me.btnImages.TabIndex = 0
        Me.btnImages.Text = "Host Images"
        Me.btnPersonalize.AutoExpandOnClick = True
        Me.btnPersonalize.Location = New System.Drawing.Point(400, 4)
        Me.btnPersonalize.Name = "btnPersonalize"
        Me.btnPersonalize.Size = New System.Drawing.Size(100, 24)
        Me.btnPersonalize.TabIndex = 1
        Me.btnPersonalize.Text = "Personalize " & ChrW(&H25BE)
        Me.btnCanSpam.AutoExpandOnClick = True
        Me.btnCanSpam.Location = New System.Drawing.Point(500, 4)
        Me.btnCanSpam.Name = "btnCanSpam"
        Me.btnCanSpam.Size = New System.Drawing.Size(100, 24)
        Me.btnCanSpam.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnInsertAddress, Me.btnUnsubscribe})
        Me.btnCanSpam.TabIndex = 2
        Me.btnCanSpam.Text = "CAN-SPAM " & ChrW(&H25BE)
        Me.btnInsertAddress.Name = "btnInsertAddress"
        Me.btnInsertAddress.Text = "Insert Postal Address"
        Me.btnUnsubscribe.Name = "btnUnsubscribe"
        Me.btnUnsubscribe.Text = "Insert Unsubscribe Link"
        Me.btnPreview.Location = New System.Drawing.Point(600, 4)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(100, 24)
        Me.btnPreview.TabIndex = 3
        Me.btnPreview.Text = "Preview"
        Me.wbEdit.Location = New System.Drawing.Point(4, 32)
        Me.wbEdit.Name = "wbEdit"
        Me.wbEdit.Size = New System.Drawing.Size(730, 300)
        Me.wbEdit.TabIndex = 4
        Me.tabcontrolplain.Controls.Add(Me.toolStripPlain)
        Me.tabcontrolplain.Controls.Add(Me.txtPlain)
        Me.tabcontrolplain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabcontrolplain.Name = "tabcontrolplain"
        Me.tabcontrolplain.TabItem = Me.tabPlain
        Me.tabPlain.AttachedControl = Me.tabcontrolplain
        Me.tabPlain.Name = "tabPlain"
        Me.tabPlain.Text = "Plain Text Message"
        Me.toolStripPlain.Dock = System.Windows.Forms.DockStyle.None
        Me.toolStripPlain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolStripPlain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblPlainText, Me.ToolStripSeparator1, Me.btnAuto})
        Me.toolStripPlain.Name = "toolStripPlain"
        Me.lblPlainText.Name = "lblPlainText"
        Me.lblPlainText.Text = "Plain text version"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.btnAuto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnAuto.Name = "btnAuto"
        Me.btnAuto.Text = "Create from HTML"
        Me.txtPlain.Location = New System.Drawing.Point(4, 32)
        Me.txtPlain.Multiline = True
        Me.txtPlain.Name = "txtPlain"
        Me.txtPlain.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPlain.Size = New System.Drawing.Size(730, 300)
        Me.txtPlain.TabIndex = 0
        '
        'TabControlPanel3 (step 3: groups)
        '
        Me.TabControlPanel3.Controls.Add(Me.pnlBottomGroups)
        Me.TabControlPanel3.Controls.Add(Me.pnlTopGroups)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.TabItem = Me.tab3
        Me.tab3.AttachedControl = Me.TabControlPanel3
        Me.tab3.Name = "tab3"
        Me.tab3.Text = "3. Groups"
        Me.pnlTopGroups.Controls.Add(Me.lblGroupInstructions)
        Me.pnlTopGroups.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopGroups.Name = "pnlTopGroups"
        Me.pnlTopGroups.Size = New System.Drawing.Size(760, 36)
        Me.lblGroupInstructions.AutoSize = True
        Me.lblGroupInstructions.Location = New System.Drawing.Point(12, 12)
        Me.lblGroupInstructions.Name = "lblGroupInstructions"
        Me.lblGroupInstructions.Text = "Check the groups that will receive this campaign."
        Me.pnlBottomGroups.Controls.Add(Me.lstGroups)
        Me.pnlBottomGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBottomGroups.Name = "pnlBottomGroups"
        Me.pnlBottomGroups.Padding = New System.Windows.Forms.Padding(12, 0, 12, 12)
        Me.lstGroups.CheckOnClick = True
        Me.lstGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstGroups.Name = "lstGroups"
        Me.lstGroups.TabIndex = 0
        '
        'pnlSummary (step 4: summary, test and send); each edit link is moved beside its label by LoadSummary
        '
        Me.pnlSummary.Controls.Add(Me.pnlTopSummary)
        Me.pnlSummary.Controls.Add(Me.lblSettingsGroup)
        Me.pnlSummary.Controls.Add(Me.lnkEditGroups)
        Me.pnlSummary.Controls.Add(Me.lblSettingsSubject)
        Me.pnlSummary.Controls.Add(Me.lnkEditSubject)
        Me.pnlSummary.Controls.Add(Me.lblSettingsTracking)
        Me.pnlSummary.Controls.Add(Me.lnkEditTracking)
        Me.pnlSummary.Controls.Add(Me.lblSettingsThrottling)
        Me.pnlSummary.Controls.Add(Me.lnkEditThrottle)
        Me.pnlSummary.Controls.Add(Me.lblSettingsSchedule)
        Me.pnlSummary.Controls.Add(Me.lnkEditSched)
        Me.pnlSummary.Controls.Add(Me.pnlSend)
        Me.pnlSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSummary.Name = "pnlSummary"
        Me.pnlSummary.TabItem = Me.tab4
        Me.tab4.AttachedControl = Me.pnlSummary
        Me.tab4.Name = "tab4"
        Me.tab4.Text = "4. Summary"
        Me.pnlTopSummary.Controls.Add(Me.lblSendInstructions)
        Me.pnlTopSummary.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopSummary.Name = "pnlTopSummary"
        Me.pnlTopSummary.Size = New System.Drawing.Size(760, 36)
        Me.lblSendInstructions.AutoSize = True
        Me.lblSendInstructions.Location = New System.Drawing.Point(12, 12)
        Me.lblSendInstructions.Name = "lblSendInstructions"
        Me.lblSendInstructions.Text = "Check the campaign below, send a test message, then send the campaign."
        Me.lblSettingsGroup.AutoSize = True
        Me.lblSettingsGroup.Location = New System.Drawing.Point(12, 50)
        Me.lblSettingsGroup.Name = "lblSettingsGroup"
        Me.lnkEditGroups.AutoSize = True
        Me.lnkEditGroups.Location = New System.Drawing.Point(400, 50)
        Me.lnkEditGroups.Name = "lnkEditGroups"
        Me.lnkEditGroups.Text = "change"
        Me.lblSettingsSubject.AutoSize = True
        Me.lblSettingsSubject.Location = New System.Drawing.Point(12, 80)
        Me.lblSettingsSubject.Name = "lblSettingsSubject"
        Me.lnkEditSubject.AutoSize = True
        Me.lnkEditSubject.Location = New System.Drawing.Point(400, 80)
        Me.lnkEditSubject.Name = "lnkEditSubject"
        Me.lnkEditSubject.Text = "change"
        Me.lblSettingsTracking.AutoSize = True
        Me.lblSettingsTracking.Location = New System.Drawing.Point(12, 110)
        Me.lblSettingsTracking.Name = "lblSettingsTracking"
        Me.lnkEditTracking.AutoSize = True
        Me.lnkEditTracking.Location = New System.Drawing.Point(400, 110)
        Me.lnkEditTracking.Name = "lnkEditTracking"
        Me.lnkEditTracking.Text = "change"
        Me.lblSettingsThrottling.AutoSize = True
        Me.lblSettingsThrottling.Location = New System.Drawing.Point(12, 140)
        Me.lblSettingsThrottling.Name = "lblSettingsThrottling"
        Me.lnkEditThrottle.AutoSize = True
        Me.lnkEditThrottle.Location = New System.Drawing.Point(400, 140)
        Me.lnkEditThrottle.Name = "lnkEditThrottle"
        Me.lnkEditThrottle.Text = "change"
        Me.lblSettingsSchedule.AutoSize = True
        Me.lblSettingsSchedule.Location = New System.Drawing.Point(12, 170)
        Me.lblSettingsSchedule.Name = "lblSettingsSchedule"
        Me.lnkEditSched.AutoSize = True
        Me.lnkEditSched.Location = New System.Drawing.Point(400, 170)
        Me.lnkEditSched.Name = "lnkEditSched"
        Me.lnkEditSched.Text = "change"
        Me.pnlSend.Controls.Add(Me.lblReady)
        Me.pnlSend.Controls.Add(Me.btnSend)
        Me.pnlSend.Controls.Add(Me.lblTest)
        Me.pnlSend.Controls.Add(Me.txtTestEmail)
        Me.pnlSend.Controls.Add(Me.btnTest)
        Me.pnlSend.Location = New System.Drawing.Point(12, 204)
        Me.pnlSend.Name = "pnlSend"
        Me.pnlSend.Size = New System.Drawing.Size(560, 140)
        Me.lblTest.AutoSize = True
        Me.lblTest.Location = New System.Drawing.Point(0, 4)
        Me.lblTest.Name = "lblTest"
        Me.lblTest.Text = "Enter email addresses, separated by commas, and send a test message."
        Me.txtTestEmail.Location = New System.Drawing.Point(0, 24)
        Me.txtTestEmail.Name = "txtTestEmail"
        Me.txtTestEmail.Size = New System.Drawing.Size(380, 20)
        Me.txtTestEmail.TabIndex = 0
        Me.btnTest.Location = New System.Drawing.Point(390, 22)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(110, 24)
        Me.btnTest.TabIndex = 1
        Me.btnTest.Text = "Send Test"
        Me.lblReady.AutoSize = True
        Me.lblReady.Location = New System.Drawing.Point(0, 70)
        Me.lblReady.Name = "lblReady"
        Me.lblReady.Text = "Ready? Send the campaign to its groups now."
        Me.btnSend.Location = New System.Drawing.Point(0, 90)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(140, 30)
        Me.btnSend.TabIndex = 2
        Me.btnSend.Text = "Send Campaign"
        '
        'pnlNav: save buttons on the left, Prev/Next placed on the right by DoResize
        '
        Me.pnlNav.Controls.Add(Me.btnSave)
        Me.pnlNav.Controls.Add(Me.btnSaveExit)
        Me.pnlNav.Controls.Add(Me.btnPrev)
        Me.pnlNav.Controls.Add(Me.btnNext)
        Me.pnlNav.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlNav.Name = "pnlNav"
        Me.pnlNav.Size = New System.Drawing.Size(760, 44)
        Me.btnSave.Location = New System.Drawing.Point(12, 10)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(88, 24)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "&Save"
        Me.btnSaveExit.Location = New System.Drawing.Point(110, 10)
        Me.btnSaveExit.Name = "btnSaveExit"
        Me.btnSaveExit.Size = New System.Drawing.Size(100, 24)
        Me.btnSaveExit.TabIndex = 3
        Me.btnSaveExit.Text = "Save && &Close"
        Me.btnPrev.Location = New System.Drawing.Point(560, 10)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(88, 24)
        Me.btnPrev.TabIndex = 1
        Me.btnPrev.Text = "< &Prev"
        Me.btnNext.Location = New System.Drawing.Point(655, 10)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(88, 24)
        Me.btnNext.TabIndex = 0
        Me.btnNext.Text = "&Next >"
        '
        'frmCampaignWiz
        '
        Me.ClientSize = New System.Drawing.Size(780, 600)
        Me.Controls.Add(Me.tabStripMain)
        Me.Controls.Add(Me.pnlNav)
        Me.MinimumSize = New System.Drawing.Size(700, 500)
        Me.Name = "frmCampaignWiz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Campaign Wizard"
        CType(Me.tabControlMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabControlMessage.ResumeLayout(False)
        CType(Me.tabStripMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabStripMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabStripMain As DevComponents.DotNetBar.TabControl
    Friend WithEvents pnlSummary As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tab4 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tab3 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tab2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tab1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents pnlNav As System.Windows.Forms.Panel
    Friend WithEvents btnNext As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TabControlPanel12 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents pnlMessageBottom As System.Windows.Forms.Panel
    Friend WithEvents tabControlMessage As DevComponents.DotNetBar.TabControl
    Friend WithEvents tabControlHTML As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tabHTML As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel6 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tabcontrolplain As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tabPlain As DevComponents.DotNetBar.TabItem
    Friend WithEvents btnAttach As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtAttach As System.Windows.Forms.TextBox
    Friend WithEvents btnSubject As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtPlain As System.Windows.Forms.TextBox
    Friend WithEvents fdAttach As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblMessageInstruction As System.Windows.Forms.Label
    Friend WithEvents lblSendInstructions As System.Windows.Forms.Label
    Friend WithEvents btnSend As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblTest As System.Windows.Forms.Label
    Friend WithEvents txtTestEmail As System.Windows.Forms.TextBox
    Friend WithEvents btnTest As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblReady As System.Windows.Forms.Label
    Friend WithEvents lblSettingsGroup As System.Windows.Forms.Label
    Friend WithEvents lnkEditSched As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkEditThrottle As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkEditTracking As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkEditSubject As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkEditGroups As System.Windows.Forms.LinkLabel
    Friend WithEvents ReflectionImage5 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents lblSettingsSchedule As System.Windows.Forms.Label
    Friend WithEvents ReflectionImage4 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents lblSettingsThrottling As System.Windows.Forms.Label
    Friend WithEvents ReflectionImage3 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents lblSettingsTracking As System.Windows.Forms.Label
    Friend WithEvents ReflectionImage2 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents lblSettingsSubject As System.Windows.Forms.Label
    Friend WithEvents ReflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents BalloonTip1 As DevComponents.DotNetBar.BalloonTip
    Friend WithEvents btnSaveExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnPrev As DevComponents.DotNetBar.ButtonX
    Friend WithEvents dlgColor As System.Windows.Forms.ColorDialog
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents lstTemplates As System.Windows.Forms.ListView
    Friend WithEvents wbRaw As System.Windows.Forms.WebBrowser
    Friend WithEvents pnlTopTemplate As System.Windows.Forms.Panel
    Friend WithEvents lblTemplateInstructions As System.Windows.Forms.Label
    Friend WithEvents pnlBottomGroups As System.Windows.Forms.Panel
    Friend WithEvents lstGroups As System.Windows.Forms.CheckedListBox
    Friend WithEvents pnlTopGroups As System.Windows.Forms.Panel
    Friend WithEvents lblGroupInstructions As System.Windows.Forms.Label
    Friend WithEvents pnlTopSummary As System.Windows.Forms.Panel
End Class
End Namespace
