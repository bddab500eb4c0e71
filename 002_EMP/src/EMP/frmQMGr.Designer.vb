Namespace EMP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQMGr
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
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtQDir As System.Windows.Forms.TextBox
    Friend WithEvents txtSentDir As System.Windows.Forms.TextBox
    Friend WithEvents txtLogDir As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtUndDir As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxThreads As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkUninstall As System.Windows.Forms.CheckBox
    Friend WithEvents chkSave As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtQDir = New System.Windows.Forms.TextBox
        Me.txtSentDir = New System.Windows.Forms.TextBox
        Me.txtLogDir = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX
        Me.btnSave = New DevComponents.DotNetBar.ButtonX
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtMaxThreads = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtUndDir = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkUninstall = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkSave = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(48, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Queue Directory:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(21, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(127, 24)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Undelivered Directory:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(48, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Sent Directory:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtQDir
        '
        Me.txtQDir.BackColor = System.Drawing.Color.White
        Me.txtQDir.Location = New System.Drawing.Point(150, 40)
        Me.txtQDir.Name = "txtQDir"
        Me.txtQDir.Size = New System.Drawing.Size(345, 20)
        Me.txtQDir.TabIndex = 1
        '
        'txtSentDir
        '
        Me.txtSentDir.BackColor = System.Drawing.Color.White
        Me.txtSentDir.Location = New System.Drawing.Point(150, 101)
        Me.txtSentDir.Name = "txtSentDir"
        Me.txtSentDir.Size = New System.Drawing.Size(345, 20)
        Me.txtSentDir.TabIndex = 3
        '
        'txtLogDir
        '
        Me.txtLogDir.BackColor = System.Drawing.Color.White
        Me.txtLogDir.Location = New System.Drawing.Point(150, 131)
        Me.txtLogDir.Name = "txtLogDir"
        Me.txtLogDir.Size = New System.Drawing.Size(345, 20)
        Me.txtLogDir.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(48, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 23)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Log Directory:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(438, 361)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "&Cancel"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSave.Location = New System.Drawing.Point(345, 361)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(88, 24)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&OK"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkSave)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtMaxThreads)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtUndDir)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtLogDir)
        Me.GroupBox1.Controls.Add(Me.txtSentDir)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtQDir)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(517, 218)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Email Queue Settings"
        '
        'txtMaxThreads
        '
        Me.txtMaxThreads.BackColor = System.Drawing.Color.White
        Me.txtMaxThreads.Location = New System.Drawing.Point(150, 159)
        Me.txtMaxThreads.Name = "txtMaxThreads"
        Me.txtMaxThreads.Size = New System.Drawing.Size(47, 20)
        Me.txtMaxThreads.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(48, 161)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 24)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Max Threads:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtUndDir
        '
        Me.txtUndDir.BackColor = System.Drawing.Color.White
        Me.txtUndDir.Location = New System.Drawing.Point(150, 70)
        Me.txtUndDir.Name = "txtUndDir"
        Me.txtUndDir.Size = New System.Drawing.Size(345, 20)
        Me.txtUndDir.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkUninstall)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 251)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(517, 85)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Advanced"
        '
        'chkUninstall
        '
        Me.chkUninstall.AutoSize = True
        Me.chkUninstall.Location = New System.Drawing.Point(31, 39)
        Me.chkUninstall.MaximumSize = New System.Drawing.Size(500, 75)
        Me.chkUninstall.Name = "chkUninstall"
        Me.chkUninstall.Size = New System.Drawing.Size(272, 17)
        Me.chkUninstall.TabIndex = 0
        Me.chkUninstall.TabStop = False
        Me.chkUninstall.Text = "Uninstall Email Queue Service and reboot computer."
        Me.chkUninstall.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 185)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 24)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Save Sent Messages:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkSave
        '
        Me.chkSave.AutoSize = True
        Me.chkSave.Location = New System.Drawing.Point(150, 185)
        Me.chkSave.Name = "chkSave"
        Me.chkSave.Size = New System.Drawing.Size(15, 14)
        Me.chkSave.TabIndex = 10
        Me.chkSave.UseVisualStyleBackColor = True
        '
        'frmQMGr
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(644, 463)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "frmQMGr"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Queue Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
