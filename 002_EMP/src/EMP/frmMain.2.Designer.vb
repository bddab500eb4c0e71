Namespace EMP
Partial Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Private groupNum As Integer = 0
    Private groupName As String = ""
    Private intOp As Double = 1
    Private intTime As Integer = 0
    Private clsDB As New Database()
    Private clsVersionInfo As New VersionInfo()
    Private intFrmMainWindowState As Integer = 0
    Private intCampaign As Integer = 0
    Private blnTop15 As Boolean = False
    Private clsQuota As New Quota()

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents RibbonControl1 As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents RibbonPanel1 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonPanel2 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents QatCustomizeItem1 As DevComponents.DotNetBar.QatCustomizeItem
    Friend WithEvents Office2007StartButton1 As DevComponents.DotNetBar.Office2007StartButton
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer2 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer3 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ButtonItem3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar3 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents RibbonBar6 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents DockContainerItem2 As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents RibbonBar7 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents NavigationPane1 As DevComponents.DotNetBar.NavigationPane
    Friend WithEvents rbnCampaign As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents rbnContacts As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents btnGroups As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonBar1 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnNewContact As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents imgTVGroups As System.Windows.Forms.ImageList
    Friend WithEvents lstGroups As System.Windows.Forms.ListView
    Friend WithEvents btnNewGroup As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnEditGroup As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDeleteGroup As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem25 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblStatus As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblErr As DevComponents.DotNetBar.LabelItem
    Friend WithEvents PanelDockContainer1 As DevComponents.DotNetBar.PanelDockContainer
    Friend WithEvents sBar As DevComponents.DotNetBar.Bar
    Friend WithEvents rbnSettings As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents navGroups As DevComponents.DotNetBar.NavigationPanePanel
    Friend WithEvents btnEditCamp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDeleteCamp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents rbnReports As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents RibbonPanel5 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents btnColor As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnBlue As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnBlack As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSilver As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents rbnHelpMe As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents RibbonPanel6 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents rbHelp As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents btnHelp As DevComponents.DotNetBar.ButtonItem
    Private WithEvents tmrScheduled As System.Timers.Timer
    Friend WithEvents rbOptions As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents ctxContacts As DevComponents.DotNetBar.ContextMenuBar
    Friend WithEvents btnSubscribe As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnExport As DevComponents.DotNetBar.ButtonItem

    Public Property CampaignID() As Integer
        Get
            Return intCampaign
        End Get
        Set(ByVal value As Integer)
            intCampaign = value
        End Set
    End Property

    Public Property Throttle() As Boolean
        Get
            Return blnThrottle
        End Get
        Set(ByVal value As Boolean)
            blnThrottle = value
        End Set
    End Property

    Public Property Interval() As Integer
        Get
            Return intInterval
        End Get
        Set(ByVal value As Integer)
            intInterval = value
        End Set
    End Property

    Public Property MessagesBetweenInterval() As Integer
        Get
            Return intMsgNum
        End Get
        Set(ByVal value As Integer)
            intMsgNum = value
        End Set
    End Property

End Class
End Namespace
