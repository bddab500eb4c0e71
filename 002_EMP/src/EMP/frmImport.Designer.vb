Namespace EMP
Partial Class frmImport
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optFile As System.Windows.Forms.RadioButton
    Friend WithEvents optUnsubscribed As System.Windows.Forms.RadioButton
    Friend WithEvents optSubscribed As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnImport As DevComponents.DotNetBar.ButtonX
    Friend WithEvents gbParameters As System.Windows.Forms.GroupBox
    Friend WithEvents btnBrowse As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents txtDelimiter As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dg As System.Windows.Forms.DataGrid
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkField As System.Windows.Forms.CheckBox
    Friend WithEvents chkIgnore As System.Windows.Forms.CheckBox
    Friend WithEvents cmFieldChooser As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents btnStatus As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmEncoding As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImport))
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX
        Me.btnImport = New DevComponents.DotNetBar.ButtonX
        Me.gbParameters = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optFile = New System.Windows.Forms.RadioButton
        Me.optUnsubscribed = New System.Windows.Forms.RadioButton
        Me.optSubscribed = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkField = New System.Windows.Forms.CheckBox
        Me.chkIgnore = New System.Windows.Forms.CheckBox
        Me.btnBrowse = New DevComponents.DotNetBar.ButtonX
        Me.txtFile = New System.Windows.Forms.TextBox
        Me.txtDelimiter = New System.Windows.Forms.TextBox
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dg = New System.Windows.Forms.DataGrid
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog
        Me.cmFieldChooser = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.MenuItem31 = New System.Windows.Forms.MenuItem
        Me.MenuItem29 = New System.Windows.Forms.MenuItem
        Me.Bar1 = New DevComponents.DotNetBar.Bar
        Me.btnStatus = New DevComponents.DotNetBar.ButtonItem
        Me.cmEncoding = New System.Windows.Forms.ContextMenu
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.gbParameters.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(610, 457)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 38
        Me.btnCancel.Text = "&Cancel"
        '
        'btnImport
        '
        Me.btnImport.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnImport.Location = New System.Drawing.Point(516, 457)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(88, 24)
        Me.btnImport.TabIndex = 37
        Me.btnImport.Text = "&Import"
        '
        'gbParameters
        '
        Me.gbParameters.Controls.Add(Me.Panel1)
        Me.gbParameters.Controls.Add(Me.Label7)
        Me.gbParameters.Controls.Add(Me.Label4)
        Me.gbParameters.Controls.Add(Me.Label1)
        Me.gbParameters.Controls.Add(Me.chkField)
        Me.gbParameters.Controls.Add(Me.chkIgnore)
        Me.gbParameters.Controls.Add(Me.btnBrowse)
        Me.gbParameters.Controls.Add(Me.txtFile)
        Me.gbParameters.Controls.Add(Me.txtDelimiter)
        Me.gbParameters.Controls.Add(Me.cboType)
        Me.gbParameters.Controls.Add(Me.Label5)
        Me.gbParameters.Controls.Add(Me.Label6)
        Me.gbParameters.Controls.Add(Me.Label8)
        Me.gbParameters.Location = New System.Drawing.Point(16, 16)
        Me.gbParameters.Name = "gbParameters"
        Me.gbParameters.Size = New System.Drawing.Size(706, 176)
        Me.gbParameters.TabIndex = 39
        Me.gbParameters.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optFile)
        Me.Panel1.Controls.Add(Me.optUnsubscribed)
        Me.Panel1.Controls.Add(Me.optSubscribed)
        Me.Panel1.Location = New System.Drawing.Point(376, 137)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(300, 33)
        Me.Panel1.TabIndex = 49
        '
        'optFile
        '
        Me.optFile.AutoSize = True
        Me.optFile.Location = New System.Drawing.Point(192, 4)
        Me.optFile.Name = "optFile"
        Me.optFile.Size = New System.Drawing.Size(89, 17)
        Me.optFile.TabIndex = 2
        Me.optFile.TabStop = True
        Me.optFile.Text = "Use File Data"
        Me.optFile.UseVisualStyleBackColor = True
        '
        'optUnsubscribed
        '
        Me.optUnsubscribed.AutoSize = True
        Me.optUnsubscribed.Location = New System.Drawing.Point(101, 4)
        Me.optUnsubscribed.Name = "optUnsubscribed"
        Me.optUnsubscribed.Size = New System.Drawing.Size(90, 17)
        Me.optUnsubscribed.TabIndex = 1
        Me.optUnsubscribed.TabStop = True
        Me.optUnsubscribed.Text = "Unsubscribed"
        Me.optUnsubscribed.UseVisualStyleBackColor = True
        '
        'optSubscribed
        '
        Me.optSubscribed.AutoSize = True
        Me.optSubscribed.Checked = True
        Me.optSubscribed.Location = New System.Drawing.Point(4, 4)
        Me.optSubscribed.Name = "optSubscribed"
        Me.optSubscribed.Size = New System.Drawing.Size(78, 17)
        Me.optSubscribed.TabIndex = 0
        Me.optSubscribed.TabStop = True
        Me.optSubscribed.Text = "Subscribed"
        Me.optSubscribed.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(373, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 13)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Mark imported contacts as:"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(104, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(372, 23)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Select import file and provide settings" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(16, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 23)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "     Step One:"
        '
        'chkField
        '
        Me.chkField.Location = New System.Drawing.Point(376, 88)
        Me.chkField.Name = "chkField"
        Me.chkField.Size = New System.Drawing.Size(281, 24)
        Me.chkField.TabIndex = 44
        Me.chkField.Text = "First row contains column headers"
        '
        'chkIgnore
        '
        Me.chkIgnore.Location = New System.Drawing.Point(376, 56)
        Me.chkIgnore.Name = "chkIgnore"
        Me.chkIgnore.Size = New System.Drawing.Size(281, 24)
        Me.chkIgnore.TabIndex = 43
        Me.chkIgnore.Text = "Ignore contacts that already exist in this group."
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBrowse.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Location = New System.Drawing.Point(328, 120)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(28, 20)
        Me.btnBrowse.TabIndex = 42
        Me.btnBrowse.Text = "..."
        '
        'txtFile
        '
        Me.txtFile.Location = New System.Drawing.Point(16, 120)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(312, 20)
        Me.txtFile.TabIndex = 41
        '
        'txtDelimiter
        '
        Me.txtDelimiter.Enabled = False
        Me.txtDelimiter.Location = New System.Drawing.Point(248, 64)
        Me.txtDelimiter.MaxLength = 1
        Me.txtDelimiter.Name = "txtDelimiter"
        Me.txtDelimiter.Size = New System.Drawing.Size(100, 20)
        Me.txtDelimiter.TabIndex = 40
        '
        'cboType
        '
        Me.cboType.Location = New System.Drawing.Point(16, 64)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(216, 21)
        Me.cboType.TabIndex = 39
        Me.cboType.Text = "*"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 23)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Input file:"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(248, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 23)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Delimiter:"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 23)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "File type:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dg)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 208)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(706, 243)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(104, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(372, 23)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Preview data and click the column headers to match columns"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(16, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 23)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "    Step Two:"
        '
        'dg
        '
        Me.dg.DataMember = ""
        Me.dg.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dg.Location = New System.Drawing.Point(8, 32)
        Me.dg.Name = "dg"
        Me.dg.Size = New System.Drawing.Size(692, 205)
        Me.dg.TabIndex = 37
        '
        'cmFieldChooser
        '
        Me.cmFieldChooser.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem17, Me.MenuItem7, Me.MenuItem8, Me.MenuItem9, Me.MenuItem10, Me.MenuItem11, Me.MenuItem18, Me.MenuItem12, Me.MenuItem13, Me.MenuItem14, Me.MenuItem15, Me.MenuItem16, Me.MenuItem30, Me.MenuItem31, Me.MenuItem29})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Id"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Email"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "FirstName"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "LastName"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "JobTitle"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 5
        Me.MenuItem6.Text = "Company"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 6
        Me.MenuItem17.Text = "Address"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 7
        Me.MenuItem7.Text = "City"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 8
        Me.MenuItem8.Text = "State"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 9
        Me.MenuItem9.Text = "ZipPostal"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 10
        Me.MenuItem10.Text = "Country"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 11
        Me.MenuItem11.Text = "Phone"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 12
        Me.MenuItem18.Text = "Fax"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 13
        Me.MenuItem12.Text = "Custom1"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 14
        Me.MenuItem13.Text = "Custom2"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 15
        Me.MenuItem14.Text = "Custom3"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 16
        Me.MenuItem15.Text = "Custom4"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 17
        Me.MenuItem16.Text = "Custom5"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 18
        Me.MenuItem30.Text = "Subscribed"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 19
        Me.MenuItem31.Text = "SubscribeDate"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 20
        Me.MenuItem29.Text = "Notes"
        '
        'Bar1
        '
        Me.Bar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Bar1.BarType = DevComponents.DotNetBar.eBarType.StatusBar
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnStatus})
        Me.Bar1.Location = New System.Drawing.Point(0, 487)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(734, 25)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Bar1.TabIndex = 41
        Me.Bar1.TabStop = False
        '
        'btnStatus
        '
        Me.btnStatus.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.TextOnlyAlways
        Me.btnStatus.ForeColor = System.Drawing.Color.Black
        Me.btnStatus.ImagePaddingHorizontal = 8
        Me.btnStatus.Name = "btnStatus"
        Me.btnStatus.Text = "ButtonItem1"
        '
        'cmEncoding
        '
        Me.cmEncoding.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem19, Me.MenuItem20, Me.MenuItem22, Me.MenuItem21, Me.MenuItem23, Me.MenuItem24, Me.MenuItem25, Me.MenuItem26})
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 0
        Me.MenuItem19.Text = "Western (ISO-8559-1)"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 1
        Me.MenuItem20.Text = "Unicode (UTF-8)"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 2
        Me.MenuItem22.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem27, Me.MenuItem28})
        Me.MenuItem22.Text = "West European"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 0
        Me.MenuItem27.Text = "ISO-8559-1"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 1
        Me.MenuItem28.Text = "ISO-8559-15"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 3
        Me.MenuItem21.Text = "East European"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 4
        Me.MenuItem23.Text = "East Asian"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 5
        Me.MenuItem24.Text = "SE and SW Asian"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 6
        Me.MenuItem25.Text = "Middle Eastern"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 7
        Me.MenuItem26.Text = "Unicode"
        '
        'frmImport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(734, 512)
        Me.Controls.Add(Me.Bar1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbParameters)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnImport)
        Me.Name = "frmImport"
        Me.Text = "Import Contacts"
        Me.gbParameters.ResumeLayout(False)
        Me.gbParameters.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
