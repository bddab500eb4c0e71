Namespace EMP
Partial Class frmSearch
    Inherits DevComponents.DotNetBar.Office2007Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboField As System.Windows.Forms.ComboBox
    Friend WithEvents cboOp As System.Windows.Forms.ComboBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents cboAndOr As System.Windows.Forms.ComboBox
    Friend WithEvents lstSearch As System.Windows.Forms.ListBox
    Friend WithEvents cmdDelete As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnGroup As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cboField2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboOp2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSearch2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSearch2 As DevComponents.DotNetBar.ButtonX
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearch))
        Me.btnSearch = New DevComponents.DotNetBar.ButtonX
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSearch2 = New DevComponents.DotNetBar.ButtonX
        Me.txtSearch2 = New System.Windows.Forms.TextBox
        Me.cboOp2 = New System.Windows.Forms.ComboBox
        Me.cboField2 = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnGroup = New DevComponents.DotNetBar.ButtonX
        Me.cmdDelete = New DevComponents.DotNetBar.ButtonX
        Me.lstSearch = New System.Windows.Forms.ListBox
        Me.cboAndOr = New System.Windows.Forms.ComboBox
        Me.cmdAdd = New DevComponents.DotNetBar.ButtonX
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.cboOp = New System.Windows.Forms.ComboBox
        Me.cboField = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSearch
        '
        Me.btnSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSearch.Location = New System.Drawing.Point(368, 408)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(88, 24)
        Me.btnSearch.TabIndex = 20
        Me.btnSearch.Text = "&Search"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(464, 408)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 21
        Me.btnCancel.Text = "&Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnSearch2)
        Me.GroupBox1.Controls.Add(Me.txtSearch2)
        Me.GroupBox1.Controls.Add(Me.cboOp2)
        Me.GroupBox1.Controls.Add(Me.cboField2)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 100)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Basic Search"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(325, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(211, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Tip: Use the percent sign (%) as a wildcard."
        '
        'btnSearch2
        '
        Me.btnSearch2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSearch2.Location = New System.Drawing.Point(448, 64)
        Me.btnSearch2.Name = "btnSearch2"
        Me.btnSearch2.Size = New System.Drawing.Size(88, 24)
        Me.btnSearch2.TabIndex = 22
        Me.btnSearch2.Text = "&Search"
        '
        'txtSearch2
        '
        Me.txtSearch2.Location = New System.Drawing.Point(286, 38)
        Me.txtSearch2.Name = "txtSearch2"
        Me.txtSearch2.Size = New System.Drawing.Size(248, 20)
        Me.txtSearch2.TabIndex = 3
        '
        'cboOp2
        '
        Me.cboOp2.Items.AddRange(New Object() {"LIKE", "=", ">", "<", ">=", "<=", "!="})
        Me.cboOp2.Location = New System.Drawing.Point(216, 38)
        Me.cboOp2.Name = "cboOp2"
        Me.cboOp2.Size = New System.Drawing.Size(64, 21)
        Me.cboOp2.TabIndex = 2
        Me.cboOp2.Text = "LIKE"
        '
        'cboField2
        '
        Me.cboField2.Location = New System.Drawing.Point(8, 37)
        Me.cboField2.Name = "cboField2"
        Me.cboField2.Size = New System.Drawing.Size(200, 21)
        Me.cboField2.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnGroup)
        Me.GroupBox2.Controls.Add(Me.cmdDelete)
        Me.GroupBox2.Controls.Add(Me.lstSearch)
        Me.GroupBox2.Controls.Add(Me.cboAndOr)
        Me.GroupBox2.Controls.Add(Me.cmdAdd)
        Me.GroupBox2.Controls.Add(Me.txtSearch)
        Me.GroupBox2.Controls.Add(Me.cboOp)
        Me.GroupBox2.Controls.Add(Me.cboField)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(560, 328)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Advanced Search"
        '
        'btnGroup
        '
        Me.btnGroup.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnGroup.Location = New System.Drawing.Point(376, 240)
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.Size = New System.Drawing.Size(80, 16)
        Me.btnGroup.TabIndex = 25
        Me.btnGroup.Text = "&Group"
        '
        'cmdDelete
        '
        Me.cmdDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdDelete.Location = New System.Drawing.Point(464, 240)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(80, 16)
        Me.cmdDelete.TabIndex = 24
        Me.cmdDelete.Text = "&Remove"
        '
        'lstSearch
        '
        Me.lstSearch.Location = New System.Drawing.Point(8, 87)
        Me.lstSearch.Name = "lstSearch"
        Me.lstSearch.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstSearch.Size = New System.Drawing.Size(536, 147)
        Me.lstSearch.TabIndex = 23
        '
        'cboAndOr
        '
        Me.cboAndOr.Items.AddRange(New Object() {"AND", "OR"})
        Me.cboAndOr.Location = New System.Drawing.Point(8, 40)
        Me.cboAndOr.Name = "cboAndOr"
        Me.cboAndOr.Size = New System.Drawing.Size(64, 21)
        Me.cboAndOr.TabIndex = 22
        '
        'cmdAdd
        '
        Me.cmdAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdAdd.Location = New System.Drawing.Point(464, 64)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(80, 16)
        Me.cmdAdd.TabIndex = 21
        Me.cmdAdd.Text = "&Add"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(296, 40)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(248, 20)
        Me.txtSearch.TabIndex = 2
        '
        'cboOp
        '
        Me.cboOp.Items.AddRange(New Object() {"=", "LIKE", ">", "<", ">=", "<=", "!="})
        Me.cboOp.Location = New System.Drawing.Point(224, 40)
        Me.cboOp.Name = "cboOp"
        Me.cboOp.Size = New System.Drawing.Size(64, 21)
        Me.cboOp.TabIndex = 1
        Me.cboOp.Text = "="
        '
        'cboField
        '
        Me.cboField.Location = New System.Drawing.Point(80, 40)
        Me.cboField.Name = "cboField"
        Me.cboField.Size = New System.Drawing.Size(136, 21)
        Me.cboField.TabIndex = 0
        '
        'frmSearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(576, 458)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSearch"
        Me.Text = "     Search Contacts"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
