Namespace MIVOTO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSMTPSettings
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX
        Me.btnSave = New DevComponents.DotNetBar.ButtonX
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtReplyAddr = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSenderEmail = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSender = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkSSL = New System.Windows.Forms.CheckBox
        Me.chkTLS = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.txtPort = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPwd = New System.Windows.Forms.TextBox
        Me.txtUser = New System.Windows.Forms.TextBox
        Me.lblPwd = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTimeout = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnTest = New DevComponents.DotNetBar.ButtonX
        Me.txtSMTPServer = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblSetBy = New System.Windows.Forms.Label
        Me.lblSetByLabel = New System.Windows.Forms.Label
        Me.lblSendLimit = New System.Windows.Forms.Label
        Me.lnkConfig = New System.Windows.Forms.LinkLabel
        Me.lnkTerms = New System.Windows.Forms.LinkLabel
        Me.lblHelp = New System.Windows.Forms.Label
        Me.lblTerms = New System.Windows.Forms.Label
        Me.lblSendLimitLabel = New System.Windows.Forms.Label
        Me.cboSendLimit = New System.Windows.Forms.ComboBox
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rbOther = New System.Windows.Forms.RadioButton
        Me.rbYahoo = New System.Windows.Forms.RadioButton
        Me.rbLive = New System.Windows.Forms.RadioButton
        Me.rbGmail = New System.Windows.Forms.RadioButton
        Me.rbProMail = New System.Windows.Forms.RadioButton
        Me.lblUpgrade = New System.Windows.Forms.LinkLabel
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(611, 472)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "&Cancel"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSave.Location = New System.Drawing.Point(516, 471)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(88, 24)
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "&Save"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.GroupBox2.Controls.Add(Me.txtReplyAddr)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtSenderEmail)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtSender)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Location = New System.Drawing.Point(285, 289)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(414, 172)
        Me.GroupBox2.TabIndex = 52
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "3) ENTER SENDER OPTIONS"
        '
        'txtReplyAddr
        '
        Me.txtReplyAddr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReplyAddr.Location = New System.Drawing.Point(142, 110)
        Me.txtReplyAddr.Name = "txtReplyAddr"
        Me.txtReplyAddr.Size = New System.Drawing.Size(192, 20)
        Me.txtReplyAddr.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.Label9.Location = New System.Drawing.Point(47, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 23)
        Me.Label9.TabIndex = 64
        Me.Label9.Text = "Return Address"
        '
        'txtSenderEmail
        '
        Me.txtSenderEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSenderEmail.Location = New System.Drawing.Point(142, 78)
        Me.txtSenderEmail.Name = "txtSenderEmail"
        Me.txtSenderEmail.Size = New System.Drawing.Size(192, 20)
        Me.txtSenderEmail.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.Label8.Location = New System.Drawing.Point(50, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 23)
        Me.Label8.TabIndex = 62
        Me.Label8.Text = "Sender's Email"
        '
        'txtSender
        '
        Me.txtSender.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSender.Location = New System.Drawing.Point(142, 44)
        Me.txtSender.Name = "txtSender"
        Me.txtSender.Size = New System.Drawing.Size(192, 20)
        Me.txtSender.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.Label7.Location = New System.Drawing.Point(50, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 23)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Sender's Name"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.GroupBox1.Controls.Add(Me.chkSSL)
        Me.GroupBox1.Controls.Add(Me.chkTLS)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.txtPort)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtPwd)
        Me.GroupBox1.Controls.Add(Me.txtUser)
        Me.GroupBox1.Controls.Add(Me.lblPwd)
        Me.GroupBox1.Controls.Add(Me.lblUser)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtTimeout)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnTest)
        Me.GroupBox1.Controls.Add(Me.txtSMTPServer)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(285, 22)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(414, 251)
        Me.GroupBox1.TabIndex = 51
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "2) ENTER USERNAME AND PASSWORD"
        '
        'chkSSL
        '
        Me.chkSSL.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.chkSSL.Location = New System.Drawing.Point(264, 126)
        Me.chkSSL.Name = "chkSSL"
        Me.chkSSL.Size = New System.Drawing.Size(70, 24)
        Me.chkSSL.TabIndex = 6
        Me.chkSSL.Text = "Use SSL"
        Me.chkSSL.UseVisualStyleBackColor = False
        '
        'chkTLS
        '
        Me.chkTLS.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.chkTLS.Location = New System.Drawing.Point(193, 126)
        Me.chkTLS.Name = "chkTLS"
        Me.chkTLS.Size = New System.Drawing.Size(99, 24)
        Me.chkTLS.TabIndex = 5
        Me.chkTLS.Text = "Use TLS"
        Me.chkTLS.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.CheckBox1.Location = New System.Drawing.Point(50, 126)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(147, 24)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "Requires authentication"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'txtPort
        '
        Me.txtPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPort.Location = New System.Drawing.Point(298, 97)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(36, 20)
        Me.txtPort.TabIndex = 3
        Me.txtPort.Text = "25"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.Label4.Location = New System.Drawing.Point(228, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 23)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "SMTP Port:"
        '
        'txtPwd
        '
        Me.txtPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPwd.Location = New System.Drawing.Point(142, 196)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(192, 20)
        Me.txtPwd.TabIndex = 8
        '
        'txtUser
        '
        Me.txtUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUser.Location = New System.Drawing.Point(142, 168)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(192, 20)
        Me.txtUser.TabIndex = 7
        '
        'lblPwd
        '
        Me.lblPwd.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.lblPwd.Location = New System.Drawing.Point(50, 198)
        Me.lblPwd.Name = "lblPwd"
        Me.lblPwd.Size = New System.Drawing.Size(100, 23)
        Me.lblPwd.TabIndex = 58
        Me.lblPwd.Text = "Password"
        '
        'lblUser
        '
        Me.lblUser.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.lblUser.Location = New System.Drawing.Point(50, 170)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(100, 23)
        Me.lblUser.TabIndex = 57
        Me.lblUser.Text = "User Name"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.Label3.Location = New System.Drawing.Point(174, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 23)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "s"
        '
        'txtTimeout
        '
        Me.txtTimeout.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTimeout.Location = New System.Drawing.Point(139, 97)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(36, 20)
        Me.txtTimeout.TabIndex = 2
        Me.txtTimeout.Text = "30"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.Label2.Location = New System.Drawing.Point(50, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Server Timeout"
        '
        'btnTest
        '
        Me.btnTest.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTest.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.btnTest.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnTest.Location = New System.Drawing.Point(336, 57)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(40, 20)
        Me.btnTest.TabIndex = 9
        Me.btnTest.Text = "&Test"
        '
        'txtSMTPServer
        '
        Me.txtSMTPServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMTPServer.Location = New System.Drawing.Point(50, 57)
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.txtSMTPServer.Size = New System.Drawing.Size(284, 20)
        Me.txtSMTPServer.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.Label1.Location = New System.Drawing.Point(50, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "SMTP Server"
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(121, 97)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblSetBy)
        Me.GroupBox3.Controls.Add(Me.lblSetByLabel)
        Me.GroupBox3.Controls.Add(Me.lblSendLimit)
        Me.GroupBox3.Controls.Add(Me.lnkConfig)
        Me.GroupBox3.Controls.Add(Me.lnkTerms)
        Me.GroupBox3.Controls.Add(Me.lblHelp)
        Me.GroupBox3.Controls.Add(Me.lblTerms)
        Me.GroupBox3.Controls.Add(Me.lblSendLimitLabel)
        Me.GroupBox3.Controls.Add(Me.cboSendLimit)
        Me.GroupBox3.Controls.Add(Me.lblInstructions)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 289)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(266, 172)
        Me.GroupBox3.TabIndex = 58
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Details"
        '
        'lblSetBy
        '
        Me.lblSetBy.AutoSize = True
        Me.lblSetBy.Location = New System.Drawing.Point(119, 65)
        Me.lblSetBy.Name = "lblSetBy"
        Me.lblSetBy.Size = New System.Drawing.Size(102, 13)
        Me.lblSetBy.TabIndex = 8
        Me.lblSetBy.Text = "Email Service Policy"
        Me.lblSetBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSetByLabel
        '
        Me.lblSetByLabel.AutoSize = True
        Me.lblSetByLabel.Location = New System.Drawing.Point(11, 65)
        Me.lblSetByLabel.Name = "lblSetByLabel"
        Me.lblSetByLabel.Size = New System.Drawing.Size(62, 13)
        Me.lblSetByLabel.TabIndex = 7
        Me.lblSetByLabel.Text = "Limit set by:"
        Me.lblSetByLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSendLimit
        '
        Me.lblSendLimit.AutoSize = True
        Me.lblSendLimit.ForeColor = System.Drawing.Color.Blue
        Me.lblSendLimit.Location = New System.Drawing.Point(119, 35)
        Me.lblSendLimit.Name = "lblSendLimit"
        Me.lblSendLimit.Size = New System.Drawing.Size(11, 13)
        Me.lblSendLimit.TabIndex = 5
        Me.lblSendLimit.Text = "*"
        Me.lblSendLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkConfig
        '
        Me.lnkConfig.AutoSize = True
        Me.lnkConfig.Location = New System.Drawing.Point(121, 111)
        Me.lnkConfig.Name = "lnkConfig"
        Me.lnkConfig.Size = New System.Drawing.Size(80, 13)
        Me.lnkConfig.TabIndex = 17
        Me.lnkConfig.TabStop = True
        Me.lnkConfig.Text = "Visit Web Page"
        Me.lnkConfig.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkTerms
        '
        Me.lnkTerms.AutoSize = True
        Me.lnkTerms.Location = New System.Drawing.Point(121, 88)
        Me.lnkTerms.Name = "lnkTerms"
        Me.lnkTerms.Size = New System.Drawing.Size(80, 13)
        Me.lnkTerms.TabIndex = 16
        Me.lnkTerms.TabStop = True
        Me.lnkTerms.Text = "Visit Web Page"
        Me.lnkTerms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHelp
        '
        Me.lblHelp.AutoSize = True
        Me.lblHelp.Location = New System.Drawing.Point(11, 111)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(95, 13)
        Me.lblHelp.TabIndex = 2
        Me.lblHelp.Text = "Configuration help:"
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTerms
        '
        Me.lblTerms.AutoSize = True
        Me.lblTerms.Location = New System.Drawing.Point(11, 88)
        Me.lblTerms.Name = "lblTerms"
        Me.lblTerms.Size = New System.Drawing.Size(88, 13)
        Me.lblTerms.TabIndex = 1
        Me.lblTerms.Text = "Terms of service:"
        Me.lblTerms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSendLimitLabel
        '
        Me.lblSendLimitLabel.AutoSize = True
        Me.lblSendLimitLabel.Location = New System.Drawing.Point(11, 39)
        Me.lblSendLimitLabel.Name = "lblSendLimitLabel"
        Me.lblSendLimitLabel.Size = New System.Drawing.Size(101, 13)
        Me.lblSendLimitLabel.TabIndex = 0
        Me.lblSendLimitLabel.Text = "Email Sending Limit:"
        Me.lblSendLimitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboSendLimit
        '
        Me.cboSendLimit.FormattingEnabled = True
        Me.cboSendLimit.Items.AddRange(New Object() {"100", "500", "1000", "2500", "5000", "10000", "25000", "50000", "100000" & Global.Microsoft.VisualBasic.ChrW(9), "150000"})
        Me.cboSendLimit.Location = New System.Drawing.Point(119, 35)
        Me.cboSendLimit.Name = "cboSendLimit"
        Me.cboSendLimit.Size = New System.Drawing.Size(83, 21)
        Me.cboSendLimit.TabIndex = 15
        '
        'lblInstructions
        '
        Me.lblInstructions.Location = New System.Drawing.Point(22, 52)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(221, 59)
        Me.lblInstructions.TabIndex = 7
        Me.lblInstructions.Text = "If you have another mail server you would like to use, please check with their documentation for configuration settings and email sending limits."
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbOther)
        Me.GroupBox4.Controls.Add(Me.rbYahoo)
        Me.GroupBox4.Controls.Add(Me.rbLive)
        Me.GroupBox4.Controls.Add(Me.rbGmail)
        Me.GroupBox4.Controls.Add(Me.rbProMail)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(13, 22)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(266, 251)
        Me.GroupBox4.TabIndex = 59
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "1) SELECT EMAIL SERVICE"
        '
        'rbOther
        '
        Me.rbOther.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbOther.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.rbOther.CheckAlign = System.Drawing.ContentAlignment.BottomRight
        Me.rbOther.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbOther.Image = My.Resources.Resources.mailsend2
        Me.rbOther.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbOther.Location = New System.Drawing.Point(12, 149)
        Me.rbOther.Name = "rbOther"
        Me.rbOther.Padding = New System.Windows.Forms.Padding(0, 0, 50, 0)
        Me.rbOther.Size = New System.Drawing.Size(239, 40)
        Me.rbOther.TabIndex = 62
        Me.rbOther.Text = "     Other Mail Server"
        Me.rbOther.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rbOther.UseVisualStyleBackColor = True
        '
        'rbYahoo
        '
        Me.rbYahoo.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbYahoo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.rbYahoo.CheckAlign = System.Drawing.ContentAlignment.BottomRight
        Me.rbYahoo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbYahoo.Image = My.Resources.Resources.ymail
        Me.rbYahoo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbYahoo.Location = New System.Drawing.Point(12, 67)
        Me.rbYahoo.Name = "rbYahoo"
        Me.rbYahoo.Padding = New System.Windows.Forms.Padding(0, 0, 50, 0)
        Me.rbYahoo.Size = New System.Drawing.Size(239, 40)
        Me.rbYahoo.TabIndex = 61
        Me.rbYahoo.Text = "    Yahoo! Mail"
        Me.rbYahoo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rbYahoo.UseVisualStyleBackColor = True
        '
        'rbLive
        '
        Me.rbLive.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbLive.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.rbLive.CheckAlign = System.Drawing.ContentAlignment.BottomRight
        Me.rbLive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbLive.Image = My.Resources.Resources.livemail
        Me.rbLive.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbLive.Location = New System.Drawing.Point(12, 108)
        Me.rbLive.Name = "rbLive"
        Me.rbLive.Padding = New System.Windows.Forms.Padding(0, 0, 50, 0)
        Me.rbLive.Size = New System.Drawing.Size(239, 40)
        Me.rbLive.TabIndex = 60
        Me.rbLive.Text = "   Window Live"
        Me.rbLive.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rbLive.UseVisualStyleBackColor = True
        '
        'rbGmail
        '
        Me.rbGmail.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbGmail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.rbGmail.CheckAlign = System.Drawing.ContentAlignment.BottomRight
        Me.rbGmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbGmail.Image = My.Resources.Resources.gmail
        Me.rbGmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbGmail.Location = New System.Drawing.Point(12, 26)
        Me.rbGmail.Name = "rbGmail"
        Me.rbGmail.Padding = New System.Windows.Forms.Padding(0, 0, 50, 0)
        Me.rbGmail.Size = New System.Drawing.Size(239, 40)
        Me.rbGmail.TabIndex = 59
        Me.rbGmail.Text = "     Gmail"
        Me.rbGmail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rbGmail.UseVisualStyleBackColor = True
        '
        'rbProMail
        '
        Me.rbProMail.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbProMail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.rbProMail.CheckAlign = System.Drawing.ContentAlignment.BottomRight
        Me.rbProMail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbProMail.Image = My.Resources.Resources.logo1
        Me.rbProMail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbProMail.Location = New System.Drawing.Point(12, 190)
        Me.rbProMail.Name = "rbProMail"
        Me.rbProMail.Size = New System.Drawing.Size(239, 43)
        Me.rbProMail.TabIndex = 58
        Me.rbProMail.Text = "Sign up for our email service"
        Me.rbProMail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rbProMail.UseVisualStyleBackColor = True
        '
        'lblUpgrade
        '
        Me.lblUpgrade.AutoSize = True
        Me.lblUpgrade.Location = New System.Drawing.Point(12, 482)
        Me.lblUpgrade.Name = "lblUpgrade"
        Me.lblUpgrade.Size = New System.Drawing.Size(226, 13)
        Me.lblUpgrade.TabIndex = 18
        Me.lblUpgrade.TabStop = True
        Me.lblUpgrade.Text = "Need help deciding which mail service to use?"
        Me.lblUpgrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSMTPSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(205, 208, 213)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(710, 507)
        Me.Controls.Add(Me.lblUpgrade)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "frmSMTPSettings"
        Me.Text = "SMTP Settings"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtReplyAddr As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSenderEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSender As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents lblPwd As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTimeout As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnTest As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtSMTPServer As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents chkSSL As System.Windows.Forms.CheckBox
    Friend WithEvents chkTLS As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbOther As System.Windows.Forms.RadioButton
    Friend WithEvents rbYahoo As System.Windows.Forms.RadioButton
    Friend WithEvents rbLive As System.Windows.Forms.RadioButton
    Friend WithEvents rbGmail As System.Windows.Forms.RadioButton
    Friend WithEvents lblSendLimitLabel As System.Windows.Forms.Label
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents lblTerms As System.Windows.Forms.Label
    Friend WithEvents lblSendLimit As System.Windows.Forms.Label
    Friend WithEvents lnkConfig As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkTerms As System.Windows.Forms.LinkLabel
    Friend WithEvents cboSendLimit As System.Windows.Forms.ComboBox
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents lblSetBy As System.Windows.Forms.Label
    Friend WithEvents lblSetByLabel As System.Windows.Forms.Label
    Friend WithEvents lblUpgrade As System.Windows.Forms.LinkLabel
    Friend WithEvents rbProMail As System.Windows.Forms.RadioButton
End Class
End Namespace
