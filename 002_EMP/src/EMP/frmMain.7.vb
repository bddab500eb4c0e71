' Main-form handlers that open shared child forms, read the selected campaign from the grid, and
' send a campaign's saved messages on the bwEmail background worker. RunCampaign starts the worker
' with a campaign ID. DoWork loads the throttle settings and saved messages and hands each message
' to a new MailSender along with the worker. ProgressChanged treats ProgressPercentage as a
' message code rather than a percentage, and RunWorkerCompleted reports only cancellation or
' error. Report and read-tracking features are gated on clsVersionInfo.TheVersion being 4.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevComponents.DotNetBar

Namespace EMP
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm
#Region "Local Variables"


#End Region

#Region " Windows Form Designer generated code "
#End Region

    Private Sub btnImportFromFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportFromFile.Click
        ' A new import form is created on each click, and the current groupNum and groupName are
        ' copied into it before it is displayed.
        frmNewImp = New frmImport
        frmNewImp.Icon = btnImport.Icon
        frmNewImp.groupNumber = groupNum
        frmNewImp.Text = "    Import contacts to group " & groupName
        frmNewImp.Hide()
        frmNewImp.Show()
    End Sub

    Private Sub btnCanSpam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCanSpam.Click
        frmCanSpam.LoadCustomer()
        frmCanSpam.Hide()
        frmCanSpam.Show()
    End Sub


    ''' <summary>
    ''' Hides the registration form. If the campaign ribbon tab is checked and the wizard is not
    ''' already visible, it then opens the wizard reset to CampaignID 0, with a default name built
    ''' from the current long date and long time.
    ''' </summary>
    Sub HideReg()
        frmReg.Hide()
        If Not frmCampaignWiz.Visible And rbnCampaign.Checked = True Then
            frmCampaignWiz.Show()
            frmCampaignWiz.CampaignID = 0
            frmCampaignWiz.InitGUI()
            frmCampaignWiz.txtCampaignName.Text = Now.ToLongDateString & " " & Now.ToLongTimeString
        End If
    End Sub

    Private Sub btnCampaignWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCampaignWizard.Click
        ' Hide followed by Show re-displays the shared wizard instance whether or not it was
        ' already open. The wizard is then reset and given a date-time default name, as in
        ' HideReg.
        frmCampaignWiz.Hide()
        frmCampaignWiz.Show()
        frmCampaignWiz.CampaignID = 0
        frmCampaignWiz.InitGUI()
        frmCampaignWiz.txtCampaignName.Text = Now.ToLongDateString & " " & Now.ToLongTimeString
    End Sub


#Region "Campaigns"
    Private Sub btnDupeCampaign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDupeCampaign.Click
        Dim frm As New frmDuplicate
        Dim intCampaignID As Integer

        Try
            ' The campaign ID comes from column 0 of the grid's current row. Any conversion or
            ' indexing failure, such as an empty grid, shows a prompt and aborts.
            intCampaignID = CInt(dg.Item(dg.CurrentRowIndex, 0))
        Catch
            MsgBox("Please select a campaign to edit.")
            Exit Sub
        End Try

        ' This path shows the duplicate form before LoadMe fills it, while btnDupe_Click loads
        ' first and then shows.
        frm.Hide()
        frm.Show()
        frm.LoadMe(intCampaignID)
    End Sub

    Private Sub btnDupe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDupe.Click
        Dim frm As New frmDuplicate
        Dim intCampaignID As Integer

        Try
            intCampaignID = CInt(dg.Item(dg.CurrentRowIndex, 0))
        Catch
            MsgBox("Please select a campaign to edit.")
            Exit Sub
        End Try

        frm.LoadMe(intCampaignID)
        frm.Hide()
        frm.Show()
    End Sub
#End Region

    Private Sub rbnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnSettings.Click
        ' The help page is addressed as an absolute file path under the application's startup
        ' folder and is also wrapped in a Uri. Both Url and Navigate are given the page.
        Dim helppath As String = Application.StartupPath & "\help\settings.htm"
        Dim duri As System.Uri
        duri = New Uri(helppath)

        SetMainDisplay(False, True, False, False)

        wb.Url = duri
        wb.Navigate(helppath)
        lblStatus.Text = "Ready."
    End Sub

    Private Sub btnReadCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadCheck.Click
        Dim campID As Integer
        Try
            campID = CInt(dg.Item(dg.CurrentRowIndex, 0))
        Catch
            MsgBox("Please select a campaign.")
            Exit Sub
        End Try
        ' Open reports run only when TheVersion is exactly 4. Any other value shows an upgrade
        ' prompt instead.
        If clsVersionInfo.TheVersion <> 4 Then
            MsgBox("Open (read) reports are available only for customers who have subscribed to our email sending service." & vbNewLine & vbNewLine & _
                   "It is recommended that you upgrade if you would like to take advantage of this feature.")
            ShowUpgrade()
        Else
            RunReport(campID, "opens")
        End If
    End Sub

    Private Sub btnContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContact.Click
        Dim helppath As String = Application.StartupPath & "\help\help.htm"
        Dim duri As System.Uri
        duri = New Uri(helppath)

        SetMainDisplay(False, True, False, False)

        wb.Url = duri
        wb.Navigate(helppath)
    End Sub

    Private Sub wb_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wb.DocumentCompleted

    End Sub

    Private Sub btnCampaginRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCampaginRename.Click
        Dim campID As Integer

        Try
            campID = CInt(dg.Item(dg.CurrentRowIndex, 0))
        Catch
            MsgBox("Please select a campaign to edit.")
            Exit Sub
        End Try

        ' Reuses the campaign form in rename mode by retitling it and relabelling its save button
        ' after loading the chosen campaign.
        frmCampaign.intCampaignID = campID
        frmCampaign.LoadCampagin()
        frmCampaign.Text = "Rename Campaign"
        frmCampaign.btnSave.Text = "Rename"

        frmCampaign.Hide()
        frmCampaign.Show()
        ' Focus and SelectAll come after Show because a hidden control cannot take focus.
        ' Selecting the whole name lets typing replace it.
        frmCampaign.TextBox1.Focus()
        frmCampaign.TextBox1.SelectAll()
    End Sub

    Private Sub btnRecentCampaigns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecentCampaigns.Click
        ' The shared flag is set before GetCampaigns refreshes the list.
        blnTop15 = True
        GetCampaigns()
    End Sub

    Private Sub btnAllCampaigns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllCampaigns.Click
        blnTop15 = False
        GetCampaigns()

    End Sub

    Public Sub RunCampaign(ByVal intCampaignID As Integer)
        ' Only one campaign can send at a time. Calling RunWorkerAsync on a busy BackgroundWorker
        ' throws, so the busy case gets a message instead.
        If Not bwEmail.IsBusy Then
            bwEmail.RunWorkerAsync(intCampaignID)
        Else
            MsgBox("Another campaign is running at this time. Please wait for the campaign to finish or click the cancel button in the activity window.")
        End If
    End Sub

    ''' <summary>
    ''' Runs on a worker thread with the campaign ID boxed in e.Argument. A missing settings row or
    ''' an empty message list jumps to EndIt, and nothing is sent.
    ''' </summary>
    Private Sub bwEmail_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwEmail.DoWork
        Dim intSavedMsgID As Integer = 0
        Dim ds As DataSet
        Dim dsSettings As DataSet
        Dim dr As DataRow = Nothing
        Dim intThisSaved As Integer = 0

        'Set variables from arguments.
        CampaignID = CInt(e.Argument)

        'update when the last time the campaign was run									
        clsDB.UpdateLastRun(CampaignID)

        'get campaign settings
        dsSettings = clsDB.GetCampaignThrottle(CampaignID)
        Try
            ' Row 0 of the throttle query holds the campaign's settings. A missing table or row
            ' raises here.
            dr = dsSettings.Tables(0).Rows(0)
        Catch ex As Exception
            GoTo EndIt
        End Try

        Throttle = CBool(dr("ThrottleEnabled"))
        Interval = CInt(dr("ThrottleEvery"))
        MessagesBetweenInterval = CInt(dr("ThrottleNumber"))

        'get saved messages of the campaign
        ds = clsDB.GetCampaignMessages(CampaignID)
        Try
            dr = ds.Tables(0).Rows(0)
        Catch
            GoTo EndIt
        End Try

        ' Saved messages are sent one after another in row order, each through its own MailSender
        ' instance.
        For Each dr In ds.Tables(0).Rows
            intThisSaved = 0
            intThisSaved = CInt(dr("SavedMessageID"))

            'increment the message offset
            intSavedMsgID += 1

            'send the message from mailsender class
            MS = New MailSender
            MS.Throttle = blnThrottle
            MS.Interval = intInterval
            MS.MessagesBetweenInterval = intMsgNum
            MS.SavedMessageID = intThisSaved
            MS.CampaignID = CampaignID
            ' The worker and its DoWork arguments are passed on to the sender, so the send runs
            ' within this worker's context.
            MS.SendSavedMessage(bwEmail, e)
        Next

EndIt:
        ds = Nothing
        dsSettings = Nothing
    End Sub

#Region "Report Progress"
    ''' <summary>
    ''' Runs on the UI thread. The code in ProgressPercentage selects the action: 0 appends to the
    ''' status list, 1 shows quota text, 2 clears that text and reloads campaigns and quota, 3
    ''' reports an exceeded quota, and 4 offers SMTP setup.
    ''' </summary>
    Private Sub bwEmail_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwEmail.ProgressChanged
        Dim msg As String = CStr(e.UserState)
        Dim result As DialogResult
        'Write text to status box.
        If e.ProgressPercentage = 0 Then
            AddMessage(msg, 0)
        End If

        'Write text to monthly quota area with cancel button.
        If e.ProgressPercentage = 1 Then
            lblMonthly.Text = msg
            ' Refresh repaints the label at once rather than waiting for the next paint cycle.
            lblMonthly.Refresh()
        End If

        'Clear text from monthly quota area after sending complete.
        If e.ProgressPercentage = 2 Then
            'Clear text.
            lblMonthly.Text = ""
            lblMonthly.Refresh()

            'Get campaigns again to update the count of emails sent.
            GetCampaigns()

            'Update quota count.
            If clsQuota.IsQuota Then DisplayQuota()
        End If

        'do when quota exceeded.
        If e.ProgressPercentage = 3 Then
            MsgBox(msg)
            ShowUpgrade()
            'Update quota count.
            If clsQuota.IsQuota Then DisplayQuota()
        End If

        'Set view to activity, then show smtp settings unitil needed settings are added.
        If e.ProgressPercentage = 4 Then
            ' Choosing No leaves sending unconfigured. Choosing Yes opens a new, non-modal SMTP
            ' settings form.
            result = MessageBox.Show("Cannot send outgoing mail due to the outgoing mail configuration. Configure outgoing mail settings?", "Outgoing Mail Settings Required", MessageBoxButtons.YesNo)
            If result = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                Dim frmSMTP As frmSMTPSettings
                frmSMTP = New frmSMTPSettings
                frmSMTP.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancellation takes precedence over any error. A normal finish adds nothing here, because the
    ''' clean-up is driven by progress code 2.
    ''' </summary>
    Private Sub bwEmail_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwEmail.RunWorkerCompleted
        'Message for when campaign send is cancelled.
        If e.Cancelled Then
            AddMessage("Cancelled.", 0)
        Else
            If e.Error IsNot Nothing Then
                AddMessage(e.Error.Message, 0)
            End If
        End If
    End Sub
#End Region

    Private Sub btnTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmTemplate.Hide()
        frmTemplate.Show()
    End Sub

#Region "Reports"
    Private Sub btnReads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReads.Click
        ' Reads are loaded only when TheVersion is 4. blnCancel is reset to False before
        ' LoadReads, after the stats form is shown.
        If clsVersionInfo.TheVersion = 4 Then
            frmStats.Hide()
            frmStats.Show()
            frmStats.blnCancel = False
            frmStats.LoadReads()
        Else
            MsgBox("Read (open) email tracking is only available if you have subscribed to our email sending service. Upgrade today to take advantage of this functionality.")
        End If
    End Sub
#End Region

End Class
End Namespace
