Namespace EMP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUnsubscribe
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
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lstEmails = New System.Windows.Forms.ListBox
        Me.btnCheck = New DevComponents.DotNetBar.ButtonX
        Me.btnClose = New DevComponents.DotNetBar.ButtonX
        Me.SuspendLayout()
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(16, 12)
        Me.lblStatus.Size = New System.Drawing.Size(440, 13)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "Ready."
        Me.lblStatus.Name = "lblStatus"
        '
        'lstEmails
        '
        Me.lstEmails.FormattingEnabled = True
        Me.lstEmails.Location = New System.Drawing.Point(16, 36)
        Me.lstEmails.Size = New System.Drawing.Size(440, 199)
        Me.lstEmails.TabIndex = 1
        Me.lstEmails.Name = "lstEmails"
        '
        'btnCheck
        '
        Me.btnCheck.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCheck.Location = New System.Drawing.Point(272, 248)
        Me.btnCheck.Size = New System.Drawing.Size(88, 24)
        Me.btnCheck.TabIndex = 2
        Me.btnCheck.Text = "C&heck"
        Me.btnCheck.Name = "btnCheck"
        '
        'btnClose
        '
        Me.btnClose.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(368, 248)
        Me.btnClose.Size = New System.Drawing.Size(88, 24)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "&Close"
        Me.btnClose.Name = "btnClose"
        '
        'frmUnsubscribe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(472, 286)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnCheck)
        Me.Controls.Add(Me.lstEmails)
        Me.Controls.Add(Me.lblStatus)
        Me.Name = "frmUnsubscribe"
        Me.Text = "    Check Mail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lstEmails As System.Windows.Forms.ListBox
    Friend WithEvents btnCheck As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnClose As DevComponents.DotNetBar.ButtonX
End Class
End Namespace
