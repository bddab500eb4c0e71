Namespace EMP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMail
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMail))
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.txtHTML = New SpiceLogic.WinHTMLEditor.HTMLEditor()
        Me.tabHTML = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnAuto = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCut = New System.Windows.Forms.ToolStripButton()
        Me.btnCopy = New System.Windows.Forms.ToolStripButton()
        Me.btnPaste = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnUndo = New System.Windows.Forms.ToolStripButton()
        Me.btnRedo = New System.Windows.Forms.ToolStripButton()
        Me.txtPlain = New System.Windows.Forms.TextBox()
        Me.tabPlain = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.DockContainerItem1 = New DevComponents.DotNetBar.DockContainerItem()
        Me.barMenu = New DevComponents.DotNetBar.Bar()
        Me.btnSave = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSaveAndClose = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSignature = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPersonalize = New DevComponents.DotNetBar.ButtonItem()
        Me.btnEncoding = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAttach2 = New DevComponents.DotNetBar.ButtonX()
        Me.txtAttach = New System.Windows.Forms.TextBox()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.txtTo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnGroups = New DevComponents.DotNetBar.ButtonX()
        Me.fdFont = New System.Windows.Forms.FontDialog()
        Me.fdAttach = New System.Windows.Forms.OpenFileDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        CType(Me.txtHTML, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.txtHTML.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.barMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.CanReorderTabs = True
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Location = New System.Drawing.Point(5, 118)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(752, 324)
        Me.TabControl1.Style = DevComponents.DotNetBar.eTabStripStyle.Office2007Document
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.tabHTML)
        Me.TabControl1.Tabs.Add(Me.tabPlain)
        Me.TabControl1.Text = "TabControl1"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.txtHTML)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 22)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(752, 302)
        '
        '
        '
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.tabHTML
        '
        'txtHTML
        '
        Me.txtHTML.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtHTML.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtHTML.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtHTML.BackgroundImagePath = ""
        Me.txtHTML.BaseUrl = ""
        Me.txtHTML.BodyColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtHTML.BodyHtml = Nothing
        Me.txtHTML.BodyStyle = Nothing
        Me.txtHTML.Charset = "unicode"
        Me.txtHTML.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtHTML.DefaultForeColor = System.Drawing.Color.Black
        Me.txtHTML.DocumentHtml = resources.GetString("txtHTML.DocumentHtml")
        Me.txtHTML.DocumentTitle = ""
        Me.txtHTML.EditorContextMenuStrip = Nothing
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_New", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "New", CType(resources.GetObject("txtHTML.FactoryToolbarItems"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "New", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(23, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Open", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Open", CType(resources.GetObject("txtHTML.FactoryToolbarItems1"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Open", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(23, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Save", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Save", CType(resources.GetObject("txtHTML.FactoryToolbarItems2"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Save", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(26, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Separator1", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, Nothing, Nothing, System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.None, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.SizeToFit, System.Drawing.Color.Empty, System.Windows.Forms.RightToLeft.No, Nothing, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(0, 0)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Font Name", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Font Name", Nothing, System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.None, New System.Drawing.Font("Verdana", 8.0!), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.SizeToFit, System.Drawing.Color.Empty, System.Windows.Forms.RightToLeft.No, Nothing, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(160, 24)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Font Size", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Font Size", Nothing, System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.None, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.SizeToFit, System.Drawing.Color.Empty, System.Windows.Forms.RightToLeft.No, Nothing, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(0, 0)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Separator2", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, Nothing, Nothing, System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.None, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.SizeToFit, System.Drawing.Color.Empty, System.Windows.Forms.RightToLeft.No, Nothing, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(0, 0)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Cut", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Cut", CType(resources.GetObject("txtHTML.FactoryToolbarItems3"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Cut", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(26, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Copy", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Copy", CType(resources.GetObject("txtHTML.FactoryToolbarItems4"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Copy", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(27, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Paste", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Paste", CType(resources.GetObject("txtHTML.FactoryToolbarItems5"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Paste", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(27, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Separator3", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, Nothing, Nothing, System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.None, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.SizeToFit, System.Drawing.Color.Empty, System.Windows.Forms.RightToLeft.No, Nothing, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(0, 0)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Bold", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Bold", CType(resources.GetObject("txtHTML.FactoryToolbarItems6"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Bold", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(23, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Italic", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Italic", CType(resources.GetObject("txtHTML.FactoryToolbarItems7"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Italic", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(23, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Underline", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Underline", CType(resources.GetObject("txtHTML.FactoryToolbarItems8"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Underline", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(23, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Horizontal Rule", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Horizontal Rule", CType(resources.GetObject("txtHTML.FactoryToolbarItems9"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Horizontal Rule", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(24, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Format Reset", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Format Reset", CType(resources.GetObject("txtHTML.FactoryToolbarItems10"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Format Reset", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(34, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Undo", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Undo", CType(resources.GetObject("txtHTML.FactoryToolbarItems11"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.SizeToFit, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Undo", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(24, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Redo", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Redo", CType(resources.GetObject("txtHTML.FactoryToolbarItems12"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.SizeToFit, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Redo", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(24, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Edit Source", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Edit Source", CType(resources.GetObject("txtHTML.FactoryToolbarItems13"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Edit Source", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(34, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Spell Check", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar1, True, True, True, True, "Spell Check", CType(resources.GetObject("txtHTML.FactoryToolbarItems14"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.SizeToFit, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Spell Check", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(23, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Title Insert", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Title Insert", Nothing, System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.None, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.SizeToFit, System.Drawing.Color.Empty, System.Windows.Forms.RightToLeft.No, Nothing, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(105, 29)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Text Highlight Color", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Text Highlight Color", CType(resources.GetObject("txtHTML.FactoryToolbarItems15"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Text Highlight Color", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(23, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Font Color", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Font Color", CType(resources.GetObject("txtHTML.FactoryToolbarItems16"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Font Color", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(23, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Separator4", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, Nothing, Nothing, System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.None, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.SizeToFit, System.Drawing.Color.Empty, System.Windows.Forms.RightToLeft.No, Nothing, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(0, 0)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_HyperLink", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "HyperLink", CType(resources.GetObject("txtHTML.FactoryToolbarItems17"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "HyperLink", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(23, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Image", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Image", CType(resources.GetObject("txtHTML.FactoryToolbarItems18"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Image", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(24, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Separator5", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, Nothing, Nothing, System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.None, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.SizeToFit, System.Drawing.Color.Empty, System.Windows.Forms.RightToLeft.No, Nothing, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(0, 0)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Insert Ordered List", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Insert Ordered List", CType(resources.GetObject("txtHTML.FactoryToolbarItems19"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Insert Ordered List", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(24, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Insert Unordered List", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Insert Unordered List", CType(resources.GetObject("txtHTML.FactoryToolbarItems20"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Insert Unordered List", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(24, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Separator6", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, Nothing, Nothing, System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.None, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.SizeToFit, System.Drawing.Color.Empty, System.Windows.Forms.RightToLeft.No, Nothing, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(0, 0)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Left", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Left", CType(resources.GetObject("txtHTML.FactoryToolbarItems21"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Left", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(26, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Center", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Center", CType(resources.GetObject("txtHTML.FactoryToolbarItems22"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Center", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(26, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Right", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Right", CType(resources.GetObject("txtHTML.FactoryToolbarItems23"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Right", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(26, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Separator7", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, Nothing, Nothing, System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.None, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.SizeToFit, System.Drawing.Color.Empty, System.Windows.Forms.RightToLeft.No, Nothing, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(0, 0)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Table", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Table", CType(resources.GetObject("txtHTML.FactoryToolbarItems24"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Table", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(24, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Separator8", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, Nothing, Nothing, System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.None, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.SizeToFit, System.Drawing.Color.Empty, System.Windows.Forms.RightToLeft.No, Nothing, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(0, 0)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Outdent", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Outdent", CType(resources.GetObject("txtHTML.FactoryToolbarItems25"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Outdent", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(24, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Indent", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Indent", CType(resources.GetObject("txtHTML.FactoryToolbarItems26"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Indent", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(24, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Separator9", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, Nothing, Nothing, System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.None, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.SizeToFit, System.Drawing.Color.Empty, System.Windows.Forms.RightToLeft.No, Nothing, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(0, 0)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Strike through", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Strike through", CType(resources.GetObject("txtHTML.FactoryToolbarItems27"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Strike through", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(24, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_SuperScript", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "SuperScript", CType(resources.GetObject("txtHTML.FactoryToolbarItems28"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "SuperScript", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(27, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Subscript", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Subscript", CType(resources.GetObject("txtHTML.FactoryToolbarItems29"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Subscript", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(27, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Body Style", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Body Style", CType(resources.GetObject("txtHTML.FactoryToolbarItems30"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Body Style", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(34, 26)))
        Me.txtHTML.FactoryToolbarItems.Add(New SpiceLogic.WinHTMLEditor.FactoryItem("FACTORY_Print", SpiceLogic.WinHTMLEditor.ToolStripHosts.Toolbar2, True, True, True, True, "Print", CType(resources.GetObject("txtHTML.FactoryToolbarItems31"), System.Drawing.Image), System.Drawing.Color.Empty, Nothing, System.Windows.Forms.ImageLayout.None, System.Windows.Forms.ToolStripItemDisplayStyle.Image, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Color.Black, System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripItemImageScaling.None, System.Drawing.Color.Magenta, System.Windows.Forms.RightToLeft.No, "Print", System.Drawing.ContentAlignment.MiddleCenter, System.Windows.Forms.ToolStripTextDirection.Horizontal, System.Windows.Forms.TextImageRelation.ImageBeforeText, System.Windows.Forms.ToolStripItemAlignment.Left, New System.Drawing.Size(23, 26)))
        Me.txtHTML.LicenseKey = "XXXX-XXXX-XXXX-XXXX-XXXX-XXXX-XXXX-XXXX"
        Me.txtHTML.Location = New System.Drawing.Point(1, 1)
        Me.txtHTML.Name = "txtHTML"
        Me.txtHTML.ScrollBars = CType(5, SpiceLogic.WinHTMLEditor.ScrollBarVisibility)
        Me.txtHTML.Size = New System.Drawing.Size(750, 300)
        Me.txtHTML.SpellCheckDictionary.DictionaryFile = "en-US.dic"
        Me.txtHTML.SpellChecker.Dictionary = Me.txtHTML.SpellCheckDictionary
        Me.txtHTML.TabIndex = 0
        Me.txtHTML.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.txtHTML.Toolbar1.Name = "HtmlEditorToolbar1"
        Me.txtHTML.Toolbar1.Size = New System.Drawing.Size(750, 27)
        Me.txtHTML.Toolbar1.TabIndex = 0
        Me.txtHTML.Toolbar1.Text = "toolStrip1"
        Me.txtHTML.Toolbar2.Location = New System.Drawing.Point(0, 27)
        Me.txtHTML.Toolbar2.Name = "HtmlEditorToolbar2"
        Me.txtHTML.Toolbar2.Size = New System.Drawing.Size(750, 29)
        Me.txtHTML.Toolbar2.TabIndex = 1
        Me.txtHTML.Toolbar2.Text = "toolStrip2"
        Me.txtHTML.ToolbarContextMenuStrip = Nothing
        Me.txtHTML.ToolbarCursor = System.Windows.Forms.Cursors.Default
        '
        'tabHTML
        '
        Me.tabHTML.AttachedControl = Me.TabControlPanel1
        Me.tabHTML.Name = "tabHTML"
        Me.tabHTML.Text = "HTML Message"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.ToolStrip1)
        Me.TabControlPanel2.Controls.Add(Me.txtPlain)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 22)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(752, 302)
        '
        '
        '
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.tabPlain
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAuto, Me.ToolStripSeparator2, Me.btnCut, Me.btnCopy, Me.btnPaste, Me.ToolStripSeparator1, Me.btnUndo, Me.btnRedo})
        Me.ToolStrip1.Location = New System.Drawing.Point(1, 1)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(750, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnAuto
        '
        Me.btnAuto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnAuto.Image = CType(resources.GetObject("btnAuto.Image"), System.Drawing.Image)
        Me.btnAuto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAuto.Name = "btnAuto"
        Me.btnAuto.Size = New System.Drawing.Size(84, 22)
        Me.btnAuto.Text = "AutoGenerate"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnCut
        '
        Me.btnCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCut.Image = CType(resources.GetObject("btnCut.Image"), System.Drawing.Image)
        Me.btnCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCut.Name = "btnCut"
        Me.btnCut.Size = New System.Drawing.Size(23, 22)
        Me.btnCut.Text = "Cut"
        '
        'btnCopy
        '
        Me.btnCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCopy.Image = CType(resources.GetObject("btnCopy.Image"), System.Drawing.Image)
        Me.btnCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(23, 22)
        Me.btnCopy.Text = "Copy"
        '
        'btnPaste
        '
        Me.btnPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPaste.Image = CType(resources.GetObject("btnPaste.Image"), System.Drawing.Image)
        Me.btnPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(23, 22)
        Me.btnPaste.Text = "Paste"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnUndo
        '
        Me.btnUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUndo.Image = CType(resources.GetObject("btnUndo.Image"), System.Drawing.Image)
        Me.btnUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Size = New System.Drawing.Size(23, 22)
        Me.btnUndo.Text = "Undo"
        '
        'btnRedo
        '
        Me.btnRedo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRedo.Image = CType(resources.GetObject("btnRedo.Image"), System.Drawing.Image)
        Me.btnRedo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRedo.Name = "btnRedo"
        Me.btnRedo.Size = New System.Drawing.Size(23, 22)
        Me.btnRedo.Text = "Redo"
        '
        'txtPlain
        '
        Me.txtPlain.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlain.Location = New System.Drawing.Point(1, 29)
        Me.txtPlain.Multiline = True
        Me.txtPlain.Name = "txtPlain"
        Me.txtPlain.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPlain.Size = New System.Drawing.Size(750, 272)
        Me.txtPlain.TabIndex = 0
        '
        'tabPlain
        '
        Me.tabPlain.AttachedControl = Me.TabControlPanel2
        Me.tabPlain.Name = "tabPlain"
        Me.tabPlain.Text = "Plain Text Message"
        '
        'DockContainerItem1
        '
        Me.DockContainerItem1.Name = "DockContainerItem1"
        Me.DockContainerItem1.Text = "DockContainerItem1"
        '
        'barMenu
        '
        Me.barMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.barMenu.CanHide = True
        Me.barMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.barMenu.DockedBorderStyle = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.barMenu.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnSave, Me.btnSaveAndClose, Me.btnSignature, Me.btnPersonalize, Me.btnEncoding})
        Me.barMenu.Location = New System.Drawing.Point(0, 0)
        Me.barMenu.Name = "barMenu"
        Me.barMenu.SingleLineColor = System.Drawing.SystemColors.ControlDarkDark
        Me.barMenu.Size = New System.Drawing.Size(784, 30)
        Me.barMenu.Stretch = True
        Me.barMenu.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.barMenu.TabIndex = 28
        Me.barMenu.TabStop = False
        Me.barMenu.Text = "Character Encoding"
        '
        'btnSave
        '
        Me.btnSave.BeginGroup = True
        Me.btnSave.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImagePaddingHorizontal = 8
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "Save"
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.BeginGroup = True
        Me.btnSaveAndClose.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSaveAndClose.Image = CType(resources.GetObject("btnSaveAndClose.Image"), System.Drawing.Image)
        Me.btnSaveAndClose.ImagePaddingHorizontal = 8
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Text = "Save And Close"
        '
        'btnSignature
        '
        Me.btnSignature.BeginGroup = True
        Me.btnSignature.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSignature.Image = CType(resources.GetObject("btnSignature.Image"), System.Drawing.Image)
        Me.btnSignature.ImagePaddingHorizontal = 8
        Me.btnSignature.Name = "btnSignature"
        Me.btnSignature.Text = "Insert Signature"
        '
        'btnPersonalize
        '
        Me.btnPersonalize.BeginGroup = True
        Me.btnPersonalize.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPersonalize.Image = CType(resources.GetObject("btnPersonalize.Image"), System.Drawing.Image)
        Me.btnPersonalize.ImagePaddingHorizontal = 8
        Me.btnPersonalize.Name = "btnPersonalize"
        Me.btnPersonalize.Text = "Personalize"
        '
        'btnEncoding
        '
        Me.btnEncoding.BeginGroup = True
        Me.btnEncoding.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnEncoding.ImagePaddingHorizontal = 8
        Me.btnEncoding.Name = "btnEncoding"
        Me.btnEncoding.Text = "Encoding"
        '
        'btnAttach2
        '
        Me.btnAttach2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAttach2.Location = New System.Drawing.Point(719, 85)
        Me.btnAttach2.Name = "btnAttach2"
        Me.btnAttach2.Size = New System.Drawing.Size(32, 23)
        Me.btnAttach2.TabIndex = 39
        Me.btnAttach2.Text = "..."
        '
        'txtAttach
        '
        Me.txtAttach.Location = New System.Drawing.Point(79, 88)
        Me.txtAttach.Name = "txtAttach"
        Me.txtAttach.Size = New System.Drawing.Size(640, 20)
        Me.txtAttach.TabIndex = 38
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(79, 65)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(672, 20)
        Me.txtSubject.TabIndex = 37
        '
        'txtTo
        '
        Me.txtTo.Location = New System.Drawing.Point(79, 42)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(640, 20)
        Me.txtTo.TabIndex = 35
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 23)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "ATTACH:"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 22)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "SUBJECT:"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 24)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "TO:"
        '
        'btnGroups
        '
        Me.btnGroups.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnGroups.Location = New System.Drawing.Point(719, 39)
        Me.btnGroups.Name = "btnGroups"
        Me.btnGroups.Size = New System.Drawing.Size(32, 23)
        Me.btnGroups.TabIndex = 40
        Me.btnGroups.Text = "..."
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 540)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 41
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(42, 17)
        Me.lblStatus.Text = "Ready."
        '
        'frmMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnAttach2)
        Me.Controls.Add(Me.txtAttach)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.txtTo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnGroups)
        Me.Controls.Add(Me.barMenu)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmMail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Message"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        CType(Me.txtHTML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.txtHTML.ResumeLayout(False)
        Me.txtHTML.PerformLayout()
        Me.TabControlPanel2.ResumeLayout(False)
        Me.TabControlPanel2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.barMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents txtHTML As SpiceLogic.WinHTMLEditor.HTMLEditor
    Friend WithEvents tabHTML As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tabPlain As DevComponents.DotNetBar.TabItem
    Friend WithEvents txtPlain As System.Windows.Forms.TextBox
    Friend WithEvents DockContainerItem1 As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents barMenu As DevComponents.DotNetBar.Bar
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPersonalize As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnEncoding As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAttach2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtAttach As System.Windows.Forms.TextBox
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnGroups As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents fdFont As System.Windows.Forms.FontDialog
    Friend WithEvents fdAttach As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnSaveAndClose As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSignature As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCut As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnUndo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRedo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAuto As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel

End Class
End Namespace
