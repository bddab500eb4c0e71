Namespace EMP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExport
    Inherits DevComponents.DotNetBar.Office2007Form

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

    Friend WithEvents chkHeaders As System.Windows.Forms.CheckBox
    Friend WithEvents lstGroups As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label6 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboItem As System.Windows.Forms.ComboBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents txtDelimiter As System.Windows.Forms.TextBox
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents rbSubscribed As System.Windows.Forms.RadioButton
    Friend WithEvents rbUnsubscribed As System.Windows.Forms.RadioButton
    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExport As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnBrowse As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboItem = New System.Windows.Forms.ComboBox
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.txtDelimiter = New System.Windows.Forms.TextBox
        Me.txtFile = New System.Windows.Forms.TextBox
        Me.rbSubscribed = New System.Windows.Forms.RadioButton
        Me.rbUnsubscribed = New System.Windows.Forms.RadioButton
        Me.rbAll = New System.Windows.Forms.RadioButton
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX
        Me.btnExport = New DevComponents.DotNetBar.ButtonX
        Me.btnBrowse = New DevComponents.DotNetBar.ButtonX
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.chkHeaders = New System.Windows.Forms.CheckBox
        Me.lstGroups = New System.Windows.Forms.CheckedListBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(423, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Export what:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(423, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Export type:"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(655, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Delimiter:"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(423, 179)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 23)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Export to file:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(423, 248)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 19)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Status"
        '
        'cboItem
        '
        Me.cboItem.Location = New System.Drawing.Point(423, 67)
        Me.cboItem.Name = "cboItem"
        Me.cboItem.Size = New System.Drawing.Size(216, 21)
        Me.cboItem.TabIndex = 5
        Me.cboItem.Text = "*"
        '
        'cboType
        '
        Me.cboType.Location = New System.Drawing.Point(423, 131)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(216, 21)
        Me.cboType.TabIndex = 6
        Me.cboType.Text = "*"
        '
        'txtDelimiter
        '
        Me.txtDelimiter.Location = New System.Drawing.Point(655, 131)
        Me.txtDelimiter.MaxLength = 1
        Me.txtDelimiter.Name = "txtDelimiter"
        Me.txtDelimiter.Size = New System.Drawing.Size(100, 20)
        Me.txtDelimiter.TabIndex = 7
        '
        'txtFile
        '
        Me.txtFile.Location = New System.Drawing.Point(423, 195)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(312, 20)
        Me.txtFile.TabIndex = 8
        Me.txtFile.Text = "*"
        '
        'rbSubscribed
        '
        Me.rbSubscribed.Checked = True
        Me.rbSubscribed.Location = New System.Drawing.Point(424, 261)
        Me.rbSubscribed.Name = "rbSubscribed"
        Me.rbSubscribed.Size = New System.Drawing.Size(104, 20)
        Me.rbSubscribed.TabIndex = 9
        Me.rbSubscribed.TabStop = True
        Me.rbSubscribed.Text = "Subscribed"
        '
        'rbUnsubscribed
        '
        Me.rbUnsubscribed.Location = New System.Drawing.Point(520, 261)
        Me.rbUnsubscribed.Name = "rbUnsubscribed"
        Me.rbUnsubscribed.Size = New System.Drawing.Size(104, 20)
        Me.rbUnsubscribed.TabIndex = 10
        Me.rbUnsubscribed.Text = "Unsubscribed"
        '
        'rbAll
        '
        Me.rbAll.Location = New System.Drawing.Point(624, 261)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(104, 20)
        Me.rbAll.TabIndex = 11
        Me.rbAll.Text = "All"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(772, 353)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "&Cancel"
        '
        'btnExport
        '
        Me.btnExport.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExport.Location = New System.Drawing.Point(659, 353)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(88, 24)
        Me.btnExport.TabIndex = 21
        Me.btnExport.Text = "&Export"
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBrowse.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Location = New System.Drawing.Point(735, 195)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(28, 20)
        Me.btnBrowse.TabIndex = 23
        Me.btnBrowse.Text = "..."
        '
        'chkHeaders
        '
        Me.chkHeaders.AutoSize = True
        Me.chkHeaders.Location = New System.Drawing.Point(423, 308)
        Me.chkHeaders.Name = "chkHeaders"
        Me.chkHeaders.Size = New System.Drawing.Size(142, 17)
        Me.chkHeaders.TabIndex = 24
        Me.chkHeaders.Text = "Include Column Headers"
        Me.chkHeaders.UseVisualStyleBackColor = True
        '
        'lstGroups
        '
        Me.lstGroups.CheckOnClick = True
        Me.lstGroups.Location = New System.Drawing.Point(12, 43)
        Me.lstGroups.Name = "lstGroups"
        Me.lstGroups.Size = New System.Drawing.Size(360, 334)
        Me.lstGroups.TabIndex = 26
        Me.lstGroups.ThreeDCheckBoxes = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(360, 23)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Select Groups To Export From:"
        '
        'frmExport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(887, 389)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lstGroups)
        Me.Controls.Add(Me.chkHeaders)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.rbAll)
        Me.Controls.Add(Me.rbUnsubscribed)
        Me.Controls.Add(Me.rbSubscribed)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.txtDelimiter)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.cboItem)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Export Contacts from Group"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
