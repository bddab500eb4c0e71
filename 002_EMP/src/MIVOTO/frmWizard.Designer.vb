Namespace MIVOTO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWizard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWizard))
        Me.Wizard1 = New DevComponents.DotNetBar.Wizard
        Me.WizardPage1 = New DevComponents.DotNetBar.WizardPage
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblIntro = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.WizardPage3 = New DevComponents.DotNetBar.WizardPage
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.chkSMTPTLS = New System.Windows.Forms.CheckBox
        Me.chkSMTPSSL = New System.Windows.Forms.CheckBox
        Me.txtSMTPPort = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSMTPPwd = New System.Windows.Forms.TextBox
        Me.txtSMTPUser = New System.Windows.Forms.TextBox
        Me.lblPwd = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.chkSMTPAuth = New System.Windows.Forms.CheckBox
        Me.txtTimeout = New System.Windows.Forms.TextBox
        Me.txtSMTPServer = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.WizardPage4 = New DevComponents.DotNetBar.WizardPage
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtReplyAddr = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSenderEmail = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSender = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnTest = New DevComponents.DotNetBar.ButtonX
        Me.Wizard1.SuspendLayout()
        Me.WizardPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Wizard1
        '
        Me.Wizard1.BackColor = System.Drawing.SystemColors.Control
        Me.Wizard1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Wizard1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Wizard1.FinishButtonTabIndex = 3
        '
        '
        '
        Me.Wizard1.FooterStyle.BackColor = System.Drawing.SystemColors.Control
        Me.Wizard1.FooterStyle.BackColorGradientAngle = 90
        Me.Wizard1.FooterStyle.BorderBottomWidth = 1
        Me.Wizard1.FooterStyle.BorderColor = System.Drawing.SystemColors.Control
        Me.Wizard1.FooterStyle.BorderLeftWidth = 1
        Me.Wizard1.FooterStyle.BorderRightWidth = 1
        Me.Wizard1.FooterStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Etched
        Me.Wizard1.FooterStyle.BorderTopColor = System.Drawing.SystemColors.Control
        Me.Wizard1.FooterStyle.BorderTopWidth = 1
        Me.Wizard1.FooterStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Wizard1.FooterStyle.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Wizard1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Wizard1.HeaderImageSize = New System.Drawing.Size(48, 48)
        '
        '
        '
        Me.Wizard1.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Wizard1.HeaderStyle.BackColorGradientAngle = 90
        Me.Wizard1.HeaderStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Etched
        Me.Wizard1.HeaderStyle.BorderBottomWidth = 1
        Me.Wizard1.HeaderStyle.BorderColor = System.Drawing.SystemColors.Control
        Me.Wizard1.HeaderStyle.BorderLeftWidth = 1
        Me.Wizard1.HeaderStyle.BorderRightWidth = 1
        Me.Wizard1.HeaderStyle.BorderTopWidth = 1
        Me.Wizard1.HeaderStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Wizard1.HeaderStyle.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Wizard1.HelpButtonVisible = False
        Me.Wizard1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        Me.Wizard1.Location = New System.Drawing.Point(0, 0)
        Me.Wizard1.Name = "Wizard1"
        Me.Wizard1.Size = New System.Drawing.Size(712, 393)
        Me.Wizard1.TabIndex = 0
        Me.Wizard1.WizardPages.AddRange(New DevComponents.DotNetBar.WizardPage() {Me.WizardPage1, Me.WizardPage3, Me.WizardPage4})
        '
        'WizardPage1
        '
        Me.WizardPage1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.WizardPage1.BackColor = System.Drawing.Color.White
        Me.WizardPage1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.WizardPage1.Controls.Add(Me.PictureBox1)
        Me.WizardPage1.Controls.Add(Me.Label1)
        Me.WizardPage1.Controls.Add(Me.lblIntro)
        Me.WizardPage1.Controls.Add(Me.Label3)
        Me.WizardPage1.InteriorPage = False
        Me.WizardPage1.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage1.Name = "WizardPage1"
        Me.WizardPage1.Size = New System.Drawing.Size(712, 347)
        '
        '
        '
        Me.WizardPage1.Style.BackColor = System.Drawing.Color.White
        Me.WizardPage1.Style.BackgroundImagePosition = DevComponents.DotNetBar.eStyleBackgroundImage.TopLeft
        Me.WizardPage1.TabIndex = 7
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.My.Resources.Resources.Config
        Me.PictureBox1.Location = New System.Drawing.Point(26, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(261, 309)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.Label1.Location = New System.Drawing.Point(299, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(399, 42)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Set Up Your Outgoing Mail"
        '
        'lblIntro
        '
        Me.lblIntro.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIntro.BackColor = System.Drawing.Color.Transparent
        Me.lblIntro.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntro.Location = New System.Drawing.Point(300, 110)
        Me.lblIntro.Name = "lblIntro"
        Me.lblIntro.Size = New System.Drawing.Size(380, 94)
        Me.lblIntro.TabIndex = 1
        Me.lblIntro.Text = "This wizard will guide you through a simple process of setting up your outgoing b" & _
            "ulk email account so that you can send your email campaign."
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(301, 316)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "To continue, click Next."
        '
        'WizardPage3
        '
        Me.WizardPage3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.WizardPage3.AntiAlias = False
        Me.WizardPage3.Controls.Add(Me.Label7)
        Me.WizardPage3.Controls.Add(Me.ComboBox1)
        Me.WizardPage3.Controls.Add(Me.Label2)
        Me.WizardPage3.Controls.Add(Me.PictureBox2)
        Me.WizardPage3.Controls.Add(Me.LinkLabel1)
        Me.WizardPage3.Controls.Add(Me.chkSMTPTLS)
        Me.WizardPage3.Controls.Add(Me.chkSMTPSSL)
        Me.WizardPage3.Controls.Add(Me.txtSMTPPort)
        Me.WizardPage3.Controls.Add(Me.Label4)
        Me.WizardPage3.Controls.Add(Me.txtSMTPPwd)
        Me.WizardPage3.Controls.Add(Me.txtSMTPUser)
        Me.WizardPage3.Controls.Add(Me.lblPwd)
        Me.WizardPage3.Controls.Add(Me.lblUser)
        Me.WizardPage3.Controls.Add(Me.chkSMTPAuth)
        Me.WizardPage3.Controls.Add(Me.txtTimeout)
        Me.WizardPage3.Controls.Add(Me.txtSMTPServer)
        Me.WizardPage3.Controls.Add(Me.Label6)
        Me.WizardPage3.Controls.Add(Me.Label5)
        Me.WizardPage3.Location = New System.Drawing.Point(7, 72)
        Me.WizardPage3.Name = "WizardPage3"
        Me.WizardPage3.PageDescription = "Simply enter your ProMail username and password."
        Me.WizardPage3.PageTitle = "ProMail Settings"
        Me.WizardPage3.Size = New System.Drawing.Size(698, 263)
        Me.WizardPage3.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(183, 251)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 13)
        Me.Label7.TabIndex = 81
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"100", "500", "1000", "2000", "4000", "10,000", "25,000", "50,000", "100,000", "150,000"})
        Me.ComboBox1.Location = New System.Drawing.Point(183, 223)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(318, 21)
        Me.ComboBox1.TabIndex = 80
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(90, 223)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 40)
        Me.Label2.TabIndex = 79
        Me.Label2.Text = "Emails Per Month"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.My.Resources.Resources.ProMailSmall1
        Me.PictureBox2.Location = New System.Drawing.Point(527, 123)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 67)
        Me.PictureBox2.TabIndex = 77
        Me.PictureBox2.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(526, 193)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(101, 13)
        Me.LinkLabel1.TabIndex = 76
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Get A Free Account"
        '
        'chkSMTPTLS
        '
        Me.chkSMTPTLS.BackColor = System.Drawing.Color.Transparent
        Me.chkSMTPTLS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMTPTLS.Location = New System.Drawing.Point(205, 95)
        Me.chkSMTPTLS.Name = "chkSMTPTLS"
        Me.chkSMTPTLS.Size = New System.Drawing.Size(248, 24)
        Me.chkSMTPTLS.TabIndex = 75
        Me.chkSMTPTLS.Text = "Use TLS"
        Me.chkSMTPTLS.UseVisualStyleBackColor = False
        '
        'chkSMTPSSL
        '
        Me.chkSMTPSSL.BackColor = System.Drawing.Color.Transparent
        Me.chkSMTPSSL.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMTPSSL.Location = New System.Drawing.Point(90, 95)
        Me.chkSMTPSSL.Name = "chkSMTPSSL"
        Me.chkSMTPSSL.Size = New System.Drawing.Size(96, 24)
        Me.chkSMTPSSL.TabIndex = 65
        Me.chkSMTPSSL.Text = "Use SSL"
        Me.chkSMTPSSL.UseVisualStyleBackColor = False
        '
        'txtSMTPPort
        '
        Me.txtSMTPPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMTPPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMTPPort.Location = New System.Drawing.Point(354, 61)
        Me.txtSMTPPort.Name = "txtSMTPPort"
        Me.txtSMTPPort.Size = New System.Drawing.Size(36, 23)
        Me.txtSMTPPort.TabIndex = 64
        Me.txtSMTPPort.Text = "25"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(305, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 23)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "Port"
        '
        'txtSMTPPwd
        '
        Me.txtSMTPPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMTPPwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMTPPwd.Location = New System.Drawing.Point(183, 183)
        Me.txtSMTPPwd.Name = "txtSMTPPwd"
        Me.txtSMTPPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSMTPPwd.Size = New System.Drawing.Size(318, 23)
        Me.txtSMTPPwd.TabIndex = 68
        '
        'txtSMTPUser
        '
        Me.txtSMTPUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMTPUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMTPUser.Location = New System.Drawing.Point(183, 142)
        Me.txtSMTPUser.Name = "txtSMTPUser"
        Me.txtSMTPUser.Size = New System.Drawing.Size(318, 23)
        Me.txtSMTPUser.TabIndex = 67
        '
        'lblPwd
        '
        Me.lblPwd.BackColor = System.Drawing.Color.Transparent
        Me.lblPwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPwd.Location = New System.Drawing.Point(90, 185)
        Me.lblPwd.Name = "lblPwd"
        Me.lblPwd.Size = New System.Drawing.Size(100, 23)
        Me.lblPwd.TabIndex = 73
        Me.lblPwd.Text = "Password"
        '
        'lblUser
        '
        Me.lblUser.BackColor = System.Drawing.Color.Transparent
        Me.lblUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.Location = New System.Drawing.Point(90, 142)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(100, 23)
        Me.lblUser.TabIndex = 72
        Me.lblUser.Text = "User Name"
        '
        'chkSMTPAuth
        '
        Me.chkSMTPAuth.BackColor = System.Drawing.Color.Transparent
        Me.chkSMTPAuth.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMTPAuth.Location = New System.Drawing.Point(393, -8)
        Me.chkSMTPAuth.Name = "chkSMTPAuth"
        Me.chkSMTPAuth.Size = New System.Drawing.Size(248, 24)
        Me.chkSMTPAuth.TabIndex = 66
        Me.chkSMTPAuth.Text = "My server requires authentication"
        Me.chkSMTPAuth.UseVisualStyleBackColor = False
        Me.chkSMTPAuth.Visible = False
        '
        'txtTimeout
        '
        Me.txtTimeout.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeout.Location = New System.Drawing.Point(205, 59)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(36, 23)
        Me.txtTimeout.TabIndex = 63
        Me.txtTimeout.Text = "30"
        '
        'txtSMTPServer
        '
        Me.txtSMTPServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMTPServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMTPServer.Location = New System.Drawing.Point(86, 22)
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.txtSMTPServer.Size = New System.Drawing.Size(488, 23)
        Me.txtSMTPServer.TabIndex = 62
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(86, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(252, 23)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "ProMail Server"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(86, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 23)
        Me.Label5.TabIndex = 71
        Me.Label5.Text = "Server Timeout"
        '
        'WizardPage4
        '
        Me.WizardPage4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.WizardPage4.AntiAlias = False
        Me.WizardPage4.Controls.Add(Me.Label11)
        Me.WizardPage4.Controls.Add(Me.txtReplyAddr)
        Me.WizardPage4.Controls.Add(Me.Label9)
        Me.WizardPage4.Controls.Add(Me.txtSenderEmail)
        Me.WizardPage4.Controls.Add(Me.Label8)
        Me.WizardPage4.Controls.Add(Me.txtSender)
        Me.WizardPage4.Controls.Add(Me.Label10)
        Me.WizardPage4.Location = New System.Drawing.Point(7, 72)
        Me.WizardPage4.Name = "WizardPage4"
        Me.WizardPage4.PageDescription = "Enter the name and email to display to the recipient."
        Me.WizardPage4.PageTitle = "Send Options"
        Me.WizardPage4.Size = New System.Drawing.Size(698, 263)
        Me.WizardPage4.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(59, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(584, 116)
        Me.Label11.TabIndex = 71
        Me.Label11.Text = resources.GetString("Label11.Text")
        '
        'txtReplyAddr
        '
        Me.txtReplyAddr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReplyAddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplyAddr.Location = New System.Drawing.Point(243, 202)
        Me.txtReplyAddr.Name = "txtReplyAddr"
        Me.txtReplyAddr.Size = New System.Drawing.Size(338, 23)
        Me.txtReplyAddr.TabIndex = 67
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(32, 201)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(205, 23)
        Me.Label9.TabIndex = 70
        Me.Label9.Text = "Return Email Address"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSenderEmail
        '
        Me.txtSenderEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSenderEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenderEmail.Location = New System.Drawing.Point(243, 168)
        Me.txtSenderEmail.Name = "txtSenderEmail"
        Me.txtSenderEmail.Size = New System.Drawing.Size(338, 23)
        Me.txtSenderEmail.TabIndex = 66
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(35, 170)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(202, 23)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "Sender's Email Address"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSender
        '
        Me.txtSender.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSender.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSender.Location = New System.Drawing.Point(243, 134)
        Me.txtSender.Name = "txtSender"
        Me.txtSender.Size = New System.Drawing.Size(338, 23)
        Me.txtSender.TabIndex = 65
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(29, 139)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(208, 23)
        Me.Label10.TabIndex = 68
        Me.Label10.Text = "Your Name or Company"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnTest
        '
        Me.btnTest.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTest.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnTest.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTest.Location = New System.Drawing.Point(361, 68)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(40, 20)
        Me.btnTest.TabIndex = 69
        Me.btnTest.Text = "&Test"
        Me.btnTest.Visible = False
        '
        'frmWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(712, 393)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.Wizard1)
        Me.Name = "frmWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup Wizard"
        Me.Wizard1.ResumeLayout(False)
        Me.WizardPage1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage3.ResumeLayout(False)
        Me.WizardPage3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPage4.ResumeLayout(False)
        Me.WizardPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Wizard1 As DevComponents.DotNetBar.Wizard
    Friend WithEvents WizardPage1 As DevComponents.DotNetBar.WizardPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblIntro As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents WizardPage3 As DevComponents.DotNetBar.WizardPage
    Friend WithEvents chkSMTPSSL As System.Windows.Forms.CheckBox
    Friend WithEvents txtSMTPPort As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPPwd As System.Windows.Forms.TextBox
    Friend WithEvents txtSMTPUser As System.Windows.Forms.TextBox
    Friend WithEvents lblPwd As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents chkSMTPAuth As System.Windows.Forms.CheckBox
    Friend WithEvents txtTimeout As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnTest As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtSMTPServer As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents WizardPage4 As DevComponents.DotNetBar.WizardPage
    Friend WithEvents txtReplyAddr As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSenderEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSender As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkSMTPTLS As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
End Namespace
