' Declares the state of the main ribbon window: data sets, child form references, threads, a
' background worker, context menu items, and settings, queue and campaign result objects. Because
' these are fields of a partial class, every part of frmMain shares them. Fields declared
' WithEvents let methods of the class handle the events of whatever object is currently assigned
' through Handles clauses, and VB moves those handlers to the new object whenever the field is
' reassigned.
Imports DevComponents.DotNetBar

Namespace EMP
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm


#Region "Variable Declarations"

    Private boxNum As Integer

    Private clsMessageClipboard As Message
    Private cntContacts As Double

    Private dsContacts As DataSet
    Private dsGroups As DataSet
    Private dsMessages As DataSet
    Private dsMailLog As DataSet

    Private strSQL As String

    Dim thStats1 As Threading.Thread


#End Region

    ''' <summary>
    ''' Each child form field stays Nothing until an instance is assigned, and assigning a new
    ''' instance detaches the Handles handlers from the previous one.
    ''' </summary>
    Private WithEvents frmNewC As frmC
    Private WithEvents frmNewG As frmGroup
    Private WithEvents frmNewM As frmMove
    Private WithEvents frmNewEx As frmExport
    Private WithEvents frmNewImp As frmImport
    Private WithEvents frmS As frmSearch
    Private WithEvents frmPOP As frmUnsubscribe
    Private WithEvents frmCamp As frmCampaign
    Private WithEvents frmQConfig As frmQConfig
    Friend WithEvents frmInst As frmInstall

#Region "Forms Placeholders"
    Friend WithEvents frmSchedule As frmSchedule
    Friend WithEvents frmWeb As frmWeb
    Friend WithEvents btnUpgrade As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents bwContacts As System.ComponentModel.BackgroundWorker
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents tcActivity As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tabActivity As DevComponents.DotNetBar.TabItem
    Friend WithEvents txtResults As System.Windows.Forms.TextBox


#End Region
    Private strDesc As String
    ''' <summary>
    ''' frmNewP is not WithEvents, so no Handles clause can target its events and any handler would
    ''' need AddHandler.
    ''' </summary>
    Private frmNewP As frmPOPSettings

    Private rc As ResizeableControl
    Private rc2 As ResizeableControl

    ''' <summary>
    ''' Keeping the Thread in a field holds a reference to it after the method that starts it
    ''' returns.
    ''' </summary>
    Private tCampaign As System.Threading.Thread

    Private clsSettings As Settings
    ''' <summary>
    ''' Friend access exposes the queue to other code in the assembly, and WithEvents lets this form
    ''' handle its events.
    ''' </summary>
    Friend WithEvents clsQ As Queue
#Region "Form Level Variables"
    Private intInterval As Integer
    Private blnThrottle As Boolean

    Private intMsgNum As Integer
#End Region
    Private clsCR As CampaignResult

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These context menu items are WithEvents so their click events can be bound with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents ctxContactsMenu As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ctxCampaignsMenu As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuMarkAs As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuSubscribed As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuUnsubscribed As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuDeleteCampaign As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuSelectAllCampaigns As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuSelectAllContacts As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuEditCampaign As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuEditContact As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuDeleteContact As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuMoveContact As DevComponents.DotNetBar.ButtonItem

End Class
End Namespace
