Namespace EMP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPOPSettings
    Inherits DevComponents.DotNetBar.Office2007Form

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
        Me.lblServer = New System.Windows.Forms.Label
        Me.txtServer = New System.Windows.Forms.TextBox
        Me.lblPort = New System.Windows.Forms.Label
        Me.txtPort = New System.Windows.Forms.TextBox
        Me.lblUserName = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.chkSSL = New System.Windows.Forms.CheckBox
        Me.lblBounceWords = New System.Windows.Forms.Label
        Me.txtBounceWords = New System.Windows.Forms.TextBox
        Me.lblUnsubscribeWords = New System.Windows.Forms.Label
        Me.txtUnsubscribeWords = New System.Windows.Forms.TextBox
        Me.lblSubscribeWords = New System.Windows.Forms.Label
        Me.txtSubscribeWords = New System.Windows.Forms.TextBox
        Me.chkUnsubscribeMail = New System.Windows.Forms.CheckBox
        Me.chkUnsubscribeWeb = New System.Windows.Forms.CheckBox
        Me.chkSubscribeMail = New System.Windows.Forms.CheckBox
        Me.lblErr = New System.Windows.Forms.Label
        Me.btnTest = New DevComponents.DotNetBar.ButtonX
        Me.btnSave = New DevComponents.DotNetBar.ButtonX
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX
        Me.SuspendLayout()
        '
        'lblServer
        '
        Me.lblServer.AutoSize = True
        Me.lblServer.Location = New System.Drawing.Point(16, 19)
        Me.lblServer.Size = New System.Drawing.Size(110, 13)
        Me.lblServer.TabIndex = 1
        Me.lblServer.Text = "POP3 Server"
        Me.lblServer.Name = "lblServer"
        '
        'txtServer
        '
        Me.txtServer.Location = New System.Drawing.Point(136, 16)
        Me.txtServer.Size = New System.Drawing.Size(240, 20)
        Me.txtServer.TabIndex = 2
        Me.txtServer.Name = "txtServer"
        '
        'lblPort
        '
        Me.lblPort.AutoSize = True
        Me.lblPort.Location = New System.Drawing.Point(16, 45)
        Me.lblPort.Size = New System.Drawing.Size(110, 13)
        Me.lblPort.TabIndex = 3
        Me.lblPort.Text = "Port"
        Me.lblPort.Name = "lblPort"
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(136, 42)
        Me.txtPort.Size = New System.Drawing.Size(56, 20)
        Me.txtPort.TabIndex = 4
        Me.txtPort.Name = "txtPort"
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Location = New System.Drawing.Point(16, 71)
        Me.lblUserName.Size = New System.Drawing.Size(110, 13)
        Me.lblUserName.TabIndex = 5
        Me.lblUserName.Text = "User Name"
        Me.lblUserName.Name = "lblUserName"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(136, 68)
        Me.txtUserName.Size = New System.Drawing.Size(240, 20)
        Me.txtUserName.TabIndex = 6
        Me.txtUserName.Name = "txtUserName"
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(16, 97)
        Me.lblPassword.Size = New System.Drawing.Size(110, 13)
        Me.lblPassword.TabIndex = 7
        Me.lblPassword.Text = "Password"
        Me.lblPassword.Name = "lblPassword"
        '
        'txtPassword
        '
        Me.txtPassword.UseSystemPasswordChar = True
        Me.txtPassword.Location = New System.Drawing.Point(136, 94)
        Me.txtPassword.Size = New System.Drawing.Size(240, 20)
        Me.txtPassword.TabIndex = 8
        Me.txtPassword.Name = "txtPassword"
        '
        'chkSSL
        '
        Me.chkSSL.AutoSize = True
        Me.chkSSL.Location = New System.Drawing.Point(136, 120)
        Me.chkSSL.Size = New System.Drawing.Size(200, 17)
        Me.chkSSL.TabIndex = 9
        Me.chkSSL.Text = "Server requires SSL"
        Me.chkSSL.UseVisualStyleBackColor = True
        Me.chkSSL.Name = "chkSSL"
        '
        'lblBounceWords
        '
        Me.lblBounceWords.AutoSize = True
        Me.lblBounceWords.Location = New System.Drawing.Point(16, 153)
        Me.lblBounceWords.Size = New System.Drawing.Size(110, 13)
        Me.lblBounceWords.TabIndex = 10
        Me.lblBounceWords.Text = "Bounce Words"
        Me.lblBounceWords.Name = "lblBounceWords"
        '
        'txtBounceWords
        '
        Me.txtBounceWords.Location = New System.Drawing.Point(136, 150)
        Me.txtBounceWords.Size = New System.Drawing.Size(240, 20)
        Me.txtBounceWords.TabIndex = 11
        Me.txtBounceWords.Name = "txtBounceWords"
        '
        'lblUnsubscribeWords
        '
        Me.lblUnsubscribeWords.AutoSize = True
        Me.lblUnsubscribeWords.Location = New System.Drawing.Point(16, 179)
        Me.lblUnsubscribeWords.Size = New System.Drawing.Size(110, 13)
        Me.lblUnsubscribeWords.TabIndex = 12
        Me.lblUnsubscribeWords.Text = "Unsubscribe Words"
        Me.lblUnsubscribeWords.Name = "lblUnsubscribeWords"
        '
        'txtUnsubscribeWords
        '
        Me.txtUnsubscribeWords.Location = New System.Drawing.Point(136, 176)
        Me.txtUnsubscribeWords.Size = New System.Drawing.Size(240, 20)
        Me.txtUnsubscribeWords.TabIndex = 13
        Me.txtUnsubscribeWords.Name = "txtUnsubscribeWords"
        '
        'lblSubscribeWords
        '
        Me.lblSubscribeWords.AutoSize = True
        Me.lblSubscribeWords.Location = New System.Drawing.Point(16, 205)
        Me.lblSubscribeWords.Size = New System.Drawing.Size(110, 13)
        Me.lblSubscribeWords.TabIndex = 14
        Me.lblSubscribeWords.Text = "Subscribe Words"
        Me.lblSubscribeWords.Name = "lblSubscribeWords"
        '
        'txtSubscribeWords
        '
        Me.txtSubscribeWords.Location = New System.Drawing.Point(136, 202)
        Me.txtSubscribeWords.Size = New System.Drawing.Size(240, 20)
        Me.txtSubscribeWords.TabIndex = 15
        Me.txtSubscribeWords.Name = "txtSubscribeWords"
        '
        'chkUnsubscribeMail
        '
        Me.chkUnsubscribeMail.AutoSize = True
        Me.chkUnsubscribeMail.Location = New System.Drawing.Point(136, 228)
        Me.chkUnsubscribeMail.Size = New System.Drawing.Size(240, 17)
        Me.chkUnsubscribeMail.TabIndex = 16
        Me.chkUnsubscribeMail.Text = "Unsubscribe by e-mail"
        Me.chkUnsubscribeMail.UseVisualStyleBackColor = True
        Me.chkUnsubscribeMail.Name = "chkUnsubscribeMail"
        '
        'chkUnsubscribeWeb
        '
        Me.chkUnsubscribeWeb.AutoSize = True
        Me.chkUnsubscribeWeb.Location = New System.Drawing.Point(136, 250)
        Me.chkUnsubscribeWeb.Size = New System.Drawing.Size(240, 17)
        Me.chkUnsubscribeWeb.TabIndex = 17
        Me.chkUnsubscribeWeb.Text = "Unsubscribe by web link"
        Me.chkUnsubscribeWeb.UseVisualStyleBackColor = True
        Me.chkUnsubscribeWeb.Name = "chkUnsubscribeWeb"
        '
        'chkSubscribeMail
        '
        Me.chkSubscribeMail.AutoSize = True
        Me.chkSubscribeMail.Location = New System.Drawing.Point(136, 272)
        Me.chkSubscribeMail.Size = New System.Drawing.Size(240, 17)
        Me.chkSubscribeMail.TabIndex = 18
        Me.chkSubscribeMail.Text = "Subscribe by e-mail"
        Me.chkSubscribeMail.UseVisualStyleBackColor = True
        Me.chkSubscribeMail.Name = "chkSubscribeMail"
        '
        'lblErr
        '
        Me.lblErr.ForeColor = System.Drawing.Color.Firebrick
        Me.lblErr.Location = New System.Drawing.Point(16, 298)
        Me.lblErr.Size = New System.Drawing.Size(360, 24)
        Me.lblErr.TabIndex = 19
        Me.lblErr.Name = "lblErr"
        '
        'btnTest
        '
        Me.btnTest.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTest.Location = New System.Drawing.Point(16, 326)
        Me.btnTest.Size = New System.Drawing.Size(88, 24)
        Me.btnTest.TabIndex = 20
        Me.btnTest.Text = "&Test"
        Me.btnTest.Name = "btnTest"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Location = New System.Drawing.Point(192, 326)
        Me.btnSave.Size = New System.Drawing.Size(88, 24)
        Me.btnSave.TabIndex = 21
        Me.btnSave.Text = "&Save"
        Me.btnSave.Name = "btnSave"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(288, 326)
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.Name = "btnCancel"
        '
        'frmPOPSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(392, 366)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.lblErr)
        Me.Controls.Add(Me.chkSubscribeMail)
        Me.Controls.Add(Me.chkUnsubscribeWeb)
        Me.Controls.Add(Me.chkUnsubscribeMail)
        Me.Controls.Add(Me.txtSubscribeWords)
        Me.Controls.Add(Me.lblSubscribeWords)
        Me.Controls.Add(Me.txtUnsubscribeWords)
        Me.Controls.Add(Me.lblUnsubscribeWords)
        Me.Controls.Add(Me.txtBounceWords)
        Me.Controls.Add(Me.lblBounceWords)
        Me.Controls.Add(Me.chkSSL)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.txtPort)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.txtServer)
        Me.Controls.Add(Me.lblServer)
        Me.Name = "frmPOPSettings"
        Me.Text = "    POP Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblServer As System.Windows.Forms.Label
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkSSL As System.Windows.Forms.CheckBox
    Friend WithEvents lblBounceWords As System.Windows.Forms.Label
    Friend WithEvents txtBounceWords As System.Windows.Forms.TextBox
    Friend WithEvents lblUnsubscribeWords As System.Windows.Forms.Label
    Friend WithEvents txtUnsubscribeWords As System.Windows.Forms.TextBox
    Friend WithEvents lblSubscribeWords As System.Windows.Forms.Label
    Friend WithEvents txtSubscribeWords As System.Windows.Forms.TextBox
    Friend WithEvents chkUnsubscribeMail As System.Windows.Forms.CheckBox
    Friend WithEvents chkUnsubscribeWeb As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubscribeMail As System.Windows.Forms.CheckBox
    Friend WithEvents lblErr As System.Windows.Forms.Label
    Friend WithEvents btnTest As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
End Class
End Namespace
