' Holds the controls and working state of a campaign wizard form, shared across its partial class.
' Helper objects and dialog forms are created whenever a wizard instance is constructed, so each
' wizard has its own copies. The WithEvents fields let handler methods attach through Handles
' clauses. Disposal releases the designer component container before the base form cleans up.
Option Explicit On

Namespace EMP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCampaignWiz
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlTopMessage As System.Windows.Forms.Panel
    Friend WithEvents toolStripPlain As System.Windows.Forms.ToolStrip
    Friend WithEvents lblPlainText As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAuto As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnImages As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnPersonalize As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnP As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCanSpam As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnInsertAddress As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnUnsubscribe As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents pnlSend As System.Windows.Forms.Panel
    Friend WithEvents lbClear As System.Windows.Forms.LinkLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnPreview As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnTablet As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents wbEdit As System.Windows.Forms.WebBrowser
    Friend WithEvents txtCampaignName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label

#Region "Declarations"

    ''' <summary>
    ''' Public so callers can set which campaign the wizard works on. It stays 0 until assigned.
    ''' </summary>
    Public CampaignID As Integer

    Private clsCampaign As New Campaign
    Private clsMessage As New Message
    Private clsVersionInfo As New VersionInfo
    Private clsDB As New Database

    Private blnFirstLoad As Boolean

    Private intStep As Integer = 0
    Private intPrevStep As Integer = 0

    Private blnReadOnly As Boolean = False

    Friend WithEvents btnlang As New DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents b As New DevComponents.DotNetBar.ButtonItem
    Friend WithEvents b2 As New DevComponents.DotNetBar.ButtonItem

    ''' <summary>
    ''' Each dialog is created once per wizard instance, and WithEvents lets this form handle events
    ''' they raise.
    ''' </summary>
    Friend WithEvents frmS As New frmSchedule
    Friend WithEvents frmSubject As New frmSubject
    Friend WithEvents frmOpens As New frmOpens
    Friend WithEvents frmThrottle As New frmThrottle

#End Region

    ''' <summary>
    ''' Field initializers, including the New helper objects above, run before InitializeComponent,
    ''' so they already exist during designer setup.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's disposal run even if releasing the container
        ' throws.
        Try
            ' A False disposing value means finalization, where managed objects must not be
            ' touched. The container may also be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
