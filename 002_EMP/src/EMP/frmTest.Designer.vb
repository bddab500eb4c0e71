Namespace EMP
Partial Class frmTest
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lstResults As System.Windows.Forms.ListView
    Friend WithEvents imgs As System.Windows.Forms.ImageList
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTest))
        Me.btnSave = New DevComponents.DotNetBar.ButtonX
        Me.lstResults = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.imgs = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSave.Location = New System.Drawing.Point(488, 200)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(88, 24)
        Me.btnSave.TabIndex = 40
        Me.btnSave.Text = "&Close"
        '
        'lstResults
        '
        Me.lstResults.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstResults.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstResults.Location = New System.Drawing.Point(8, 8)
        Me.lstResults.MultiSelect = False
        Me.lstResults.Name = "lstResults"
        Me.lstResults.Size = New System.Drawing.Size(568, 184)
        Me.lstResults.SmallImageList = Me.imgs
        Me.lstResults.TabIndex = 41
        Me.lstResults.UseCompatibleStateImageBehavior = False
        Me.lstResults.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Result"
        Me.ColumnHeader1.Width = 580
        '
        'imgs
        '
        Me.imgs.ImageStream = CType(resources.GetObject("imgs.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgs.TransparentColor = System.Drawing.Color.Transparent
        Me.imgs.Images.SetKeyName(0, "")
        Me.imgs.Images.SetKeyName(1, "")
        Me.imgs.Images.SetKeyName(2, "")
        Me.imgs.Images.SetKeyName(3, "")
        '
        'frmTest
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CancelButton = Me.btnSave
        Me.ClientSize = New System.Drawing.Size(584, 234)
        Me.Controls.Add(Me.lstResults)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "frmTest"
        Me.Opacity = 0.95
        Me.Text = "Test"
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
