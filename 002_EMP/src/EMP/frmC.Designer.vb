Namespace EMP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmC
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
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblJobTitle = New System.Windows.Forms.Label
        Me.txtJobTitle = New System.Windows.Forms.TextBox
        Me.lblCompany = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.lblState = New System.Windows.Forms.Label
        Me.txtState = New System.Windows.Forms.TextBox
        Me.lblZipPostal = New System.Windows.Forms.Label
        Me.txtZipPostal = New System.Windows.Forms.TextBox
        Me.lblCountry = New System.Windows.Forms.Label
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.lblPhone = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.lblCustom1 = New System.Windows.Forms.Label
        Me.txtCustom1 = New System.Windows.Forms.TextBox
        Me.lblCustom2 = New System.Windows.Forms.Label
        Me.txtCustom2 = New System.Windows.Forms.TextBox
        Me.lblCustom3 = New System.Windows.Forms.Label
        Me.txtCustom3 = New System.Windows.Forms.TextBox
        Me.lblCustom4 = New System.Windows.Forms.Label
        Me.txtCustom4 = New System.Windows.Forms.TextBox
        Me.lblCustom5 = New System.Windows.Forms.Label
        Me.txtCustom5 = New System.Windows.Forms.TextBox
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.chkSubscribed = New System.Windows.Forms.CheckBox
        Me.chkCycle = New System.Windows.Forms.CheckBox
        Me.lblErr = New System.Windows.Forms.Label
        Me.btnSave = New DevComponents.DotNetBar.ButtonX
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX
        Me.SuspendLayout()
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(16, 19)
        Me.lblEmail.Size = New System.Drawing.Size(80, 13)
        Me.lblEmail.TabIndex = 1
        Me.lblEmail.Text = "E-mail"
        Me.lblEmail.Name = "lblEmail"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(104, 16)
        Me.txtEmail.Size = New System.Drawing.Size(200, 20)
        Me.txtEmail.TabIndex = 2
        Me.txtEmail.Name = "txtEmail"
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(16, 45)
        Me.lblFirstName.Size = New System.Drawing.Size(80, 13)
        Me.lblFirstName.TabIndex = 3
        Me.lblFirstName.Text = "First Name"
        Me.lblFirstName.Name = "lblFirstName"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(104, 42)
        Me.txtFirstName.Size = New System.Drawing.Size(200, 20)
        Me.txtFirstName.TabIndex = 4
        Me.txtFirstName.Name = "txtFirstName"
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(16, 71)
        Me.lblLastName.Size = New System.Drawing.Size(80, 13)
        Me.lblLastName.TabIndex = 5
        Me.lblLastName.Text = "Last Name"
        Me.lblLastName.Name = "lblLastName"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(104, 68)
        Me.txtLastName.Size = New System.Drawing.Size(200, 20)
        Me.txtLastName.TabIndex = 6
        Me.txtLastName.Name = "txtLastName"
        '
        'lblJobTitle
        '
        Me.lblJobTitle.AutoSize = True
        Me.lblJobTitle.Location = New System.Drawing.Point(16, 97)
        Me.lblJobTitle.Size = New System.Drawing.Size(80, 13)
        Me.lblJobTitle.TabIndex = 7
        Me.lblJobTitle.Text = "Job Title"
        Me.lblJobTitle.Name = "lblJobTitle"
        '
        'txtJobTitle
        '
        Me.txtJobTitle.Location = New System.Drawing.Point(104, 94)
        Me.txtJobTitle.Size = New System.Drawing.Size(200, 20)
        Me.txtJobTitle.TabIndex = 8
        Me.txtJobTitle.Name = "txtJobTitle"
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Location = New System.Drawing.Point(16, 123)
        Me.lblCompany.Size = New System.Drawing.Size(80, 13)
        Me.lblCompany.TabIndex = 9
        Me.lblCompany.Text = "Company"
        Me.lblCompany.Name = "lblCompany"
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(104, 120)
        Me.txtCompany.Size = New System.Drawing.Size(200, 20)
        Me.txtCompany.TabIndex = 10
        Me.txtCompany.Name = "txtCompany"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(16, 149)
        Me.lblAddress.Size = New System.Drawing.Size(80, 13)
        Me.lblAddress.TabIndex = 11
        Me.lblAddress.Text = "Address"
        Me.lblAddress.Name = "lblAddress"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(104, 146)
        Me.txtAddress.Size = New System.Drawing.Size(200, 20)
        Me.txtAddress.TabIndex = 12
        Me.txtAddress.Name = "txtAddress"
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(16, 175)
        Me.lblCity.Size = New System.Drawing.Size(80, 13)
        Me.lblCity.TabIndex = 13
        Me.lblCity.Text = "City"
        Me.lblCity.Name = "lblCity"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(104, 172)
        Me.txtCity.Size = New System.Drawing.Size(200, 20)
        Me.txtCity.TabIndex = 14
        Me.txtCity.Name = "txtCity"
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(16, 201)
        Me.lblState.Size = New System.Drawing.Size(80, 13)
        Me.lblState.TabIndex = 15
        Me.lblState.Text = "State"
        Me.lblState.Name = "lblState"
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(104, 198)
        Me.txtState.Size = New System.Drawing.Size(200, 20)
        Me.txtState.TabIndex = 16
        Me.txtState.Name = "txtState"
        '
        'lblZipPostal
        '
        Me.lblZipPostal.AutoSize = True
        Me.lblZipPostal.Location = New System.Drawing.Point(16, 227)
        Me.lblZipPostal.Size = New System.Drawing.Size(80, 13)
        Me.lblZipPostal.TabIndex = 17
        Me.lblZipPostal.Text = "Zip / Postal"
        Me.lblZipPostal.Name = "lblZipPostal"
        '
        'txtZipPostal
        '
        Me.txtZipPostal.Location = New System.Drawing.Point(104, 224)
        Me.txtZipPostal.Size = New System.Drawing.Size(200, 20)
        Me.txtZipPostal.TabIndex = 18
        Me.txtZipPostal.Name = "txtZipPostal"
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Location = New System.Drawing.Point(16, 253)
        Me.lblCountry.Size = New System.Drawing.Size(80, 13)
        Me.lblCountry.TabIndex = 19
        Me.lblCountry.Text = "Country"
        Me.lblCountry.Name = "lblCountry"
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(104, 250)
        Me.txtCountry.Size = New System.Drawing.Size(200, 20)
        Me.txtCountry.TabIndex = 20
        Me.txtCountry.Name = "txtCountry"
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(328, 19)
        Me.lblPhone.Size = New System.Drawing.Size(64, 13)
        Me.lblPhone.TabIndex = 21
        Me.lblPhone.Text = "Phone"
        Me.lblPhone.Name = "lblPhone"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(400, 16)
        Me.txtPhone.Size = New System.Drawing.Size(200, 20)
        Me.txtPhone.TabIndex = 22
        Me.txtPhone.Name = "txtPhone"
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.Location = New System.Drawing.Point(328, 45)
        Me.lblFax.Size = New System.Drawing.Size(64, 13)
        Me.lblFax.TabIndex = 23
        Me.lblFax.Text = "Fax"
        Me.lblFax.Name = "lblFax"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(400, 42)
        Me.txtFax.Size = New System.Drawing.Size(200, 20)
        Me.txtFax.TabIndex = 24
        Me.txtFax.Name = "txtFax"
        '
        'lblCustom1
        '
        Me.lblCustom1.AutoSize = True
        Me.lblCustom1.Location = New System.Drawing.Point(328, 71)
        Me.lblCustom1.Size = New System.Drawing.Size(64, 13)
        Me.lblCustom1.TabIndex = 25
        Me.lblCustom1.Text = "Custom 1"
        Me.lblCustom1.Name = "lblCustom1"
        '
        'txtCustom1
        '
        Me.txtCustom1.Location = New System.Drawing.Point(400, 68)
        Me.txtCustom1.Size = New System.Drawing.Size(200, 20)
        Me.txtCustom1.TabIndex = 26
        Me.txtCustom1.Name = "txtCustom1"
        '
        'lblCustom2
        '
        Me.lblCustom2.AutoSize = True
        Me.lblCustom2.Location = New System.Drawing.Point(328, 97)
        Me.lblCustom2.Size = New System.Drawing.Size(64, 13)
        Me.lblCustom2.TabIndex = 27
        Me.lblCustom2.Text = "Custom 2"
        Me.lblCustom2.Name = "lblCustom2"
        '
        'txtCustom2
        '
        Me.txtCustom2.Location = New System.Drawing.Point(400, 94)
        Me.txtCustom2.Size = New System.Drawing.Size(200, 20)
        Me.txtCustom2.TabIndex = 28
        Me.txtCustom2.Name = "txtCustom2"
        '
        'lblCustom3
        '
        Me.lblCustom3.AutoSize = True
        Me.lblCustom3.Location = New System.Drawing.Point(328, 123)
        Me.lblCustom3.Size = New System.Drawing.Size(64, 13)
        Me.lblCustom3.TabIndex = 29
        Me.lblCustom3.Text = "Custom 3"
        Me.lblCustom3.Name = "lblCustom3"
        '
        'txtCustom3
        '
        Me.txtCustom3.Location = New System.Drawing.Point(400, 120)
        Me.txtCustom3.Size = New System.Drawing.Size(200, 20)
        Me.txtCustom3.TabIndex = 30
        Me.txtCustom3.Name = "txtCustom3"
        '
        'lblCustom4
        '
        Me.lblCustom4.AutoSize = True
        Me.lblCustom4.Location = New System.Drawing.Point(328, 149)
        Me.lblCustom4.Size = New System.Drawing.Size(64, 13)
        Me.lblCustom4.TabIndex = 31
        Me.lblCustom4.Text = "Custom 4"
        Me.lblCustom4.Name = "lblCustom4"
        '
        'txtCustom4
        '
        Me.txtCustom4.Location = New System.Drawing.Point(400, 146)
        Me.txtCustom4.Size = New System.Drawing.Size(200, 20)
        Me.txtCustom4.TabIndex = 32
        Me.txtCustom4.Name = "txtCustom4"
        '
        'lblCustom5
        '
        Me.lblCustom5.AutoSize = True
        Me.lblCustom5.Location = New System.Drawing.Point(328, 175)
        Me.lblCustom5.Size = New System.Drawing.Size(64, 13)
        Me.lblCustom5.TabIndex = 33
        Me.lblCustom5.Text = "Custom 5"
        Me.lblCustom5.Name = "lblCustom5"
        '
        'txtCustom5
        '
        Me.txtCustom5.Location = New System.Drawing.Point(400, 172)
        Me.txtCustom5.Size = New System.Drawing.Size(200, 20)
        Me.txtCustom5.TabIndex = 34
        Me.txtCustom5.Name = "txtCustom5"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(328, 201)
        Me.lblNotes.Size = New System.Drawing.Size(64, 13)
        Me.lblNotes.TabIndex = 35
        Me.lblNotes.Text = "Notes"
        Me.lblNotes.Name = "lblNotes"
        '
        'txtNotes
        '
        Me.txtNotes.Multiline = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Location = New System.Drawing.Point(400, 198)
        Me.txtNotes.Size = New System.Drawing.Size(200, 72)
        Me.txtNotes.TabIndex = 36
        Me.txtNotes.Name = "txtNotes"
        '
        'chkSubscribed
        '
        Me.chkSubscribed.AutoSize = True
        Me.chkSubscribed.Location = New System.Drawing.Point(104, 280)
        Me.chkSubscribed.Size = New System.Drawing.Size(80, 17)
        Me.chkSubscribed.Checked = True
        Me.chkSubscribed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSubscribed.TabIndex = 37
        Me.chkSubscribed.Text = "Subscribed"
        Me.chkSubscribed.UseVisualStyleBackColor = True
        Me.chkSubscribed.Name = "chkSubscribed"
        '
        'chkCycle
        '
        Me.chkCycle.AutoSize = True
        Me.chkCycle.Location = New System.Drawing.Point(104, 304)
        Me.chkCycle.Size = New System.Drawing.Size(200, 17)
        Me.chkCycle.TabIndex = 38
        Me.chkCycle.Text = "Add another contact after saving"
        Me.chkCycle.UseVisualStyleBackColor = True
        Me.chkCycle.Name = "chkCycle"
        '
        'lblErr
        '
        Me.lblErr.ForeColor = System.Drawing.Color.Firebrick
        Me.lblErr.Location = New System.Drawing.Point(16, 334)
        Me.lblErr.Size = New System.Drawing.Size(380, 24)
        Me.lblErr.TabIndex = 39
        Me.lblErr.Name = "lblErr"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Location = New System.Drawing.Point(416, 336)
        Me.btnSave.Size = New System.Drawing.Size(88, 24)
        Me.btnSave.TabIndex = 40
        Me.btnSave.Text = "&Save"
        Me.btnSave.Name = "btnSave"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(512, 336)
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 41
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.Name = "btnCancel"
        '
        'frmC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(616, 376)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblErr)
        Me.Controls.Add(Me.chkCycle)
        Me.Controls.Add(Me.chkSubscribed)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtCustom5)
        Me.Controls.Add(Me.lblCustom5)
        Me.Controls.Add(Me.txtCustom4)
        Me.Controls.Add(Me.lblCustom4)
        Me.Controls.Add(Me.txtCustom3)
        Me.Controls.Add(Me.lblCustom3)
        Me.Controls.Add(Me.txtCustom2)
        Me.Controls.Add(Me.lblCustom2)
        Me.Controls.Add(Me.txtCustom1)
        Me.Controls.Add(Me.lblCustom1)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.txtZipPostal)
        Me.Controls.Add(Me.lblZipPostal)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.txtJobTitle)
        Me.Controls.Add(Me.lblJobTitle)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Name = "frmC"
        Me.Text = "     Add New Contact"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblJobTitle As System.Windows.Forms.Label
    Friend WithEvents txtJobTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblZipPostal As System.Windows.Forms.Label
    Friend WithEvents txtZipPostal As System.Windows.Forms.TextBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblCustom1 As System.Windows.Forms.Label
    Friend WithEvents txtCustom1 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustom2 As System.Windows.Forms.Label
    Friend WithEvents txtCustom2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustom3 As System.Windows.Forms.Label
    Friend WithEvents txtCustom3 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustom4 As System.Windows.Forms.Label
    Friend WithEvents txtCustom4 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustom5 As System.Windows.Forms.Label
    Friend WithEvents txtCustom5 As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents chkSubscribed As System.Windows.Forms.CheckBox
    Friend WithEvents chkCycle As System.Windows.Forms.CheckBox
    Friend WithEvents lblErr As System.Windows.Forms.Label
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
End Class
End Namespace
