Option Strict On
Option Explicit On

Namespace EMP
Partial Class frmMove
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblErr As System.Windows.Forms.Label
    Friend WithEvents lblGroup As System.Windows.Forms.Label
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cboGroups As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX
        Me.btnSave = New DevComponents.DotNetBar.ButtonX
        Me.lblErr = New System.Windows.Forms.Label
        Me.lblGroup = New System.Windows.Forms.Label
        Me.cboGroups = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(304, 104)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 20
        Me.btnCancel.Text = "&Cancel"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Location = New System.Drawing.Point(208, 104)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(88, 24)
        Me.btnSave.TabIndex = 19
        Me.btnSave.Text = "&Move"
        '
        'lblErr
        '
        Me.lblErr.ForeColor = System.Drawing.Color.Firebrick
        Me.lblErr.Location = New System.Drawing.Point(16, 16)
        Me.lblErr.Name = "lblErr"
        Me.lblErr.Size = New System.Drawing.Size(384, 24)
        Me.lblErr.TabIndex = 46
        Me.lblErr.Visible = False
        '
        'lblGroup
        '
        Me.lblGroup.Location = New System.Drawing.Point(32, 56)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Size = New System.Drawing.Size(80, 23)
        Me.lblGroup.TabIndex = 45
        Me.lblGroup.Text = "Group Name"
        '
        'cboGroups
        '
        Me.cboGroups.Location = New System.Drawing.Point(120, 56)
        Me.cboGroups.Name = "cboGroups"
        Me.cboGroups.Size = New System.Drawing.Size(264, 21)
        Me.cboGroups.TabIndex = 47
        '
        'frmMove
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(408, 146)
        Me.Controls.Add(Me.cboGroups)
        Me.Controls.Add(Me.lblErr)
        Me.Controls.Add(Me.lblGroup)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "frmMove"
        Me.Text = "     Move Contact(s) to Group"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
