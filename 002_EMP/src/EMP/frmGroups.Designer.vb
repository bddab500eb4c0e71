Namespace EMP
Partial Class frmGroups
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lstGroups As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnChoose As DevComponents.DotNetBar.ButtonX

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstGroups = New System.Windows.Forms.CheckedListBox()
        Me.btnChoose = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'lstGroups
        '
        Me.lstGroups.CheckOnClick = True
        Me.lstGroups.Location = New System.Drawing.Point(8, 8)
        Me.lstGroups.Name = "lstGroups"
        Me.lstGroups.Size = New System.Drawing.Size(304, 274)
        Me.lstGroups.TabIndex = 0
        Me.lstGroups.ThreeDCheckBoxes = True
        '
        'btnChoose
        '
        Me.btnChoose.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnChoose.Location = New System.Drawing.Point(120, 296)
        Me.btnChoose.Name = "btnChoose"
        Me.btnChoose.Size = New System.Drawing.Size(88, 24)
        Me.btnChoose.TabIndex = 20
        Me.btnChoose.Text = "Choose"
        '
        'frmGroups
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(320, 330)
        Me.Controls.Add(Me.btnChoose)
        Me.Controls.Add(Me.lstGroups)
        Me.Name = "frmGroups"
        Me.Text = "Choose Groups"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
