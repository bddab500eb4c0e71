Namespace EMP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCanSpam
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblCityStateZip = New System.Windows.Forms.Label
        Me.txtCityStateZip = New System.Windows.Forms.TextBox
        Me.lblCountry = New System.Windows.Forms.Label
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.lblUnsubscribeEmail = New System.Windows.Forms.Label
        Me.txtUnsubscribeEmail = New System.Windows.Forms.TextBox
        Me.lblErr = New System.Windows.Forms.Label
        Me.btnSave = New DevComponents.DotNetBar.ButtonX
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 12)
        Me.Label1.Size = New System.Drawing.Size(420, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Your postal address and unsubscribe address (required by the CAN-SPAM Act):"
        Me.Label1.Name = "Label1"
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Location = New System.Drawing.Point(16, 43)
        Me.lblCompany.Size = New System.Drawing.Size(110, 13)
        Me.lblCompany.TabIndex = 2
        Me.lblCompany.Text = "Company"
        Me.lblCompany.Name = "lblCompany"
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(136, 40)
        Me.txtCompany.Size = New System.Drawing.Size(280, 20)
        Me.txtCompany.TabIndex = 3
        Me.txtCompany.Name = "txtCompany"
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(16, 69)
        Me.lblFirstName.Size = New System.Drawing.Size(110, 13)
        Me.lblFirstName.TabIndex = 4
        Me.lblFirstName.Text = "First Name"
        Me.lblFirstName.Name = "lblFirstName"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(136, 66)
        Me.txtFirstName.Size = New System.Drawing.Size(280, 20)
        Me.txtFirstName.TabIndex = 5
        Me.txtFirstName.Name = "txtFirstName"
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(16, 95)
        Me.lblLastName.Size = New System.Drawing.Size(110, 13)
        Me.lblLastName.TabIndex = 6
        Me.lblLastName.Text = "Last Name"
        Me.lblLastName.Name = "lblLastName"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(136, 92)
        Me.txtLastName.Size = New System.Drawing.Size(280, 20)
        Me.txtLastName.TabIndex = 7
        Me.txtLastName.Name = "txtLastName"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(16, 121)
        Me.lblAddress.Size = New System.Drawing.Size(110, 13)
        Me.lblAddress.TabIndex = 8
        Me.lblAddress.Text = "Address"
        Me.lblAddress.Name = "lblAddress"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(136, 118)
        Me.txtAddress.Size = New System.Drawing.Size(280, 20)
        Me.txtAddress.TabIndex = 9
        Me.txtAddress.Name = "txtAddress"
        '
        'lblCityStateZip
        '
        Me.lblCityStateZip.AutoSize = True
        Me.lblCityStateZip.Location = New System.Drawing.Point(16, 147)
        Me.lblCityStateZip.Size = New System.Drawing.Size(110, 13)
        Me.lblCityStateZip.TabIndex = 10
        Me.lblCityStateZip.Text = "City, State, Zip"
        Me.lblCityStateZip.Name = "lblCityStateZip"
        '
        'txtCityStateZip
        '
        Me.txtCityStateZip.Location = New System.Drawing.Point(136, 144)
        Me.txtCityStateZip.Size = New System.Drawing.Size(280, 20)
        Me.txtCityStateZip.TabIndex = 11
        Me.txtCityStateZip.Name = "txtCityStateZip"
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Location = New System.Drawing.Point(16, 173)
        Me.lblCountry.Size = New System.Drawing.Size(110, 13)
        Me.lblCountry.TabIndex = 12
        Me.lblCountry.Text = "Country"
        Me.lblCountry.Name = "lblCountry"
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(136, 170)
        Me.txtCountry.Size = New System.Drawing.Size(280, 20)
        Me.txtCountry.TabIndex = 13
        Me.txtCountry.Name = "txtCountry"
        '
        'lblUnsubscribeEmail
        '
        Me.lblUnsubscribeEmail.AutoSize = True
        Me.lblUnsubscribeEmail.Location = New System.Drawing.Point(16, 199)
        Me.lblUnsubscribeEmail.Size = New System.Drawing.Size(110, 13)
        Me.lblUnsubscribeEmail.TabIndex = 14
        Me.lblUnsubscribeEmail.Text = "Unsubscribe E-mail"
        Me.lblUnsubscribeEmail.Name = "lblUnsubscribeEmail"
        '
        'txtUnsubscribeEmail
        '
        Me.txtUnsubscribeEmail.Location = New System.Drawing.Point(136, 196)
        Me.txtUnsubscribeEmail.Size = New System.Drawing.Size(280, 20)
        Me.txtUnsubscribeEmail.TabIndex = 15
        Me.txtUnsubscribeEmail.Name = "txtUnsubscribeEmail"
        '
        'lblErr
        '
        Me.lblErr.ForeColor = System.Drawing.Color.Firebrick
        Me.lblErr.Location = New System.Drawing.Point(16, 224)
        Me.lblErr.Size = New System.Drawing.Size(300, 24)
        Me.lblErr.TabIndex = 16
        Me.lblErr.Name = "lblErr"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Location = New System.Drawing.Point(232, 250)
        Me.btnSave.Size = New System.Drawing.Size(88, 24)
        Me.btnSave.TabIndex = 17
        Me.btnSave.Text = "&Save"
        Me.btnSave.Name = "btnSave"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(328, 250)
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.Name = "btnCancel"
        '
        'frmCanSpam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(432, 290)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblErr)
        Me.Controls.Add(Me.txtUnsubscribeEmail)
        Me.Controls.Add(Me.lblUnsubscribeEmail)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.txtCityStateZip)
        Me.Controls.Add(Me.lblCityStateZip)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmCanSpam"
        Me.Text = "    CAN-SPAM Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblCityStateZip As System.Windows.Forms.Label
    Friend WithEvents txtCityStateZip As System.Windows.Forms.TextBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents lblUnsubscribeEmail As System.Windows.Forms.Label
    Friend WithEvents txtUnsubscribeEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblErr As System.Windows.Forms.Label
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
End Class
End Namespace
