Namespace EMP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReg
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblInfo = New System.Windows.Forms.Label
        Me.btnUpgrade = New DevComponents.DotNetBar.ButtonX
        Me.btnContinue = New DevComponents.DotNetBar.ButtonX
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 12)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(370, 90)
        '
        'btnUpgrade
        '
        Me.btnUpgrade.Location = New System.Drawing.Point(160, 110)
        Me.btnUpgrade.Name = "btnUpgrade"
        Me.btnUpgrade.Size = New System.Drawing.Size(108, 24)
        Me.btnUpgrade.TabIndex = 1
        Me.btnUpgrade.Text = "&Upgrade..."
        '
        'btnContinue
        '
        Me.btnContinue.Location = New System.Drawing.Point(274, 110)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(108, 24)
        Me.btnContinue.TabIndex = 0
        Me.btnContinue.Text = "&Continue"
        '
        'frmReg
        '
        Me.AcceptButton = Me.btnContinue
        Me.ClientSize = New System.Drawing.Size(394, 146)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnUpgrade)
        Me.Controls.Add(Me.btnContinue)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmReg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Register"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnUpgrade As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnContinue As DevComponents.DotNetBar.ButtonX
End Class
End Namespace
