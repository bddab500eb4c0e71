' Partial form code that drives the main window's background work and menu actions. A timer polls
' the database for scheduled campaigns and starts first or repeat runs. Handlers mark or delete
' the contacts selected in the grid `dg`, whose first column holds record IDs. `CopyMessage` fills
' `clsMessageClipboard` for a later `PasteMessage`, and `boxNum` picks the mailbox: 0 Outbox, 1
' Saved, 2 Sent. Sends go through the `clsQ` queue or the `MailSender` in `MS`, and results come
' back through `SaveResult` and the activity window. The remaining handlers open helper windows,
' show quota text and let the user reorder the group list by dragging.
#Region "Imports"
Imports System.IO
Imports System.Security.Cryptography
Imports System.Web
Imports System.Web.Mail
Imports System.Timers
Imports Microsoft.Win32
Imports System.Net.Mail
Imports System.ComponentModel
#End Region

Namespace EMP
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Each tick reads every scheduled campaign and decides, row by row, between a first run and a
    ''' repeat run. The first-run test needs LastRun before the start moment and the repeat test
    ''' needs LastRun after it, so a row can qualify for at most one of them per tick.
    ''' </summary>
    Private Sub tmrScheduled_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrScheduled.Elapsed
        Dim cmp As Campaign = New Campaign
        Dim intID As Integer = 0
        Dim dtLastRun As DateTime = DateTime.Parse("1/1/1900")
        Dim intRepeatEvery As Integer
        Dim strRepeatInterval As String
        Dim ts As TimeSpan
        Dim dtStart As DateTime
        Dim dtSTime As DateTime
        Dim dts As DataSet
        Dim dr As DataRow
        Dim dtStartDateAndTime As DateTime
        ' An empty or missing result ends the tick without touching the status bar.
        dts = clsDB.GetScheduledCampaigns
        If dts Is Nothing Then Exit Sub
        If dts.Tables.Count < 1 Then Exit Sub
        If dts.Tables(0).Rows.Count < 1 Then Exit Sub

        For Each dr In dts.Tables(0).Rows
            ' These columns are read with no DBNull test; only LastRun is checked for null below.
            intID = dr("CampaignID")
            intRepeatEvery = dr("RepeatEvery")
            strRepeatInterval = dr("RepeatInterval")
            dtStart = dr("StartDate")
            dtSTime = dr("StartTime")
            ' The date part of StartDate is joined to the time part of StartTime through short
            ' string formats and parsed back, for example a StartDate at midnight and a StartTime
            ' of 9:30 AM give that day at 9:30 AM; seconds are dropped by ToShortTimeString.
            dtStartDateAndTime = DateTime.Parse(dtStart.ToShortDateString & " " & _
                                            dtSTime.ToShortTimeString)
            dtLastRun = DateTime.Parse("1/1/1900")
            If Not dr.IsNull("LastRun") Then dtLastRun = dr("LastRun")

            ' A campaign runs for the first time only when its last run is earlier than its start
            ' date and time. A campaign that has never run is treated as last run in 1900, whatever
            ' the rows before it held.
            If dtLastRun < dtStartDateAndTime Then
                ' Before the start moment nothing happens, and the repeat test below also fails
                ' because LastRun is still earlier than the start.
                If Now >= dtStartDateAndTime Then
                    sBar.Text = "Running Scheduled Campaign # " & intID.ToString
                    ' A one-off campaign (RepeatEvery 0) is unscheduled as its single run starts
                    ' (the send goes on in the background and saves the campaign as it read it), so
                    ' later ticks never see it again.
                    If intRepeatEvery = 0 Then
                        clsDB.RemoveCampaignScheduled(intID)
                    End If
                    ' The run uses only the campaign ID, so RunCampaign loads everything else
                    ' itself.
                    Dim RC As RunCampaign = New RunCampaign(intID)
                    RC.Run()
                    clsDB.WriteToErrorLog("Running campaign " & intID, "", "***INFORMATION***")
                    sBar.Text = "Ready."
                End If
            End If

            ' Repeat scheduling only applies to campaigns with a positive RepeatEvery.
            If intRepeatEvery > 0 Then
                ' LastRun must be strictly later than the start moment, so a campaign whose
                ' LastRun equals its start matches neither branch.
                If dtLastRun > dtStartDateAndTime Then
                    Dim dtNow As DateTime = Now
                    Dim tsRepeat As TimeSpan
                    Dim tsPassed As TimeSpan = dtNow.Subtract(dtLastRun)
                    Select Case strRepeatInterval
                        Case "Minute(s)"
                            tsRepeat = TimeSpan.FromMinutes(intRepeatEvery)
                        Case "Hour(s)"
                            tsRepeat = TimeSpan.FromHours(intRepeatEvery)
                        Case "Day(s)"
                            tsRepeat = TimeSpan.FromDays(intRepeatEvery)
                        Case "Week(s)"
                            ' Weeks are turned into days, so RepeatEvery 2 with "Week(s)" gives 14
                            ' days.
                            tsRepeat = TimeSpan.FromDays(intRepeatEvery * 7)
                    End Select

                    ' The wait is measured from the last run, not from the start. For example,
                    ' RepeatEvery 2 "Hour(s)" with LastRun three hours ago gives 3h >= 2h, so the
                    ' campaign runs on this tick.
                    If tsPassed >= tsRepeat Then
                        sBar.Text = "Running Scheduled Campaign # " & intID.ToString
                        Dim RC As RunCampaign = New RunCampaign(intID)
                        RC.Run()
                        clsDB.WriteToErrorLog("Running campaign " & intID, "", "***INFORMATION***")
                        sBar.Text = "Ready."
                    End If
                End If

            End If
        Next
        dts = Nothing
        dr = Nothing
    End Sub

    ''' <summary>
    ''' An enabled scheduling timer counts as pending campaigns, so the user must confirm before the
    ''' form closes.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If tmrScheduled.Enabled Then
            Dim intRes As Int32 = MessageBox.Show("You have campaigns scheduled to run in the future. " & _
                                "Closing Email Marketing Pro will cause these campaigns not to run until next startup. " & _
                                "Are you sure you want to close?", "Scheduled Campaigns", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            ' MessageBox.Show returns a DialogResult. DialogResult.No and MsgBoxResult.No share
            ' the value 7, so this comparison works. Answering No keeps the form open and changes
            ' no campaign.
            If intRes = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        Try
            ' Any failure while cancelling running campaigns is swallowed, so the form still
            ' closes.
            clsDB.CancelRunningCampaigns()
        Catch
            'again - too bad, closing...
        End Try
    End Sub

    ''' <summary>
    ''' Selects grid rows one by one until a row's first cell is empty. Reading past the last row
    ''' raises an error, and On Error sends that to ExitSub, which ends the loop quietly. Both
    ''' select-all menu items share this handler.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectAllCampaigns.Click, mnuSelectAllContacts.Click
        On Error GoTo ExitSub
        Dim intCount As Integer = 0
        While CStr(dg.Item(intCount, 0)) <> ""
            dg.Select(intCount)
            intCount += 1
        End While
ExitSub:
    End Sub

    ''' <summary>
    ''' Marks the selected contacts as subscribed. It counts the selection first so the status can
    ''' show "m of n", then calls the database once per selected row.
    ''' </summary>
    Private Sub mnuSubscribed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSubscribed.Click
        'we have to get our selected rows as seen on the grid - we can't go to the datarow
        'let's get the number so we can put up a cool "m of n" thing.
        Dim I, K, NumberOfRows As Integer
        Dim J As Integer = 0

        Dim dt As DataTable
        ' The error count is captured before any update. A different count afterwards means at
        ' least one update logged an error.
        Dim original_number_of_errors As Integer = clsDB.ErrCount

        dt = dg.DataSource
        If dt Is Nothing Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        ' Selection is tested by row index from 0 to the bound table's row count, so the grid's
        ' rows are taken to line up with the table's.
        For I = 0 To dt.Rows.Count - 1
            If dg.IsSelected(I) Then NumberOfRows = NumberOfRows + 1
        Next

        If NumberOfRows = 0 Then
            MsgBox("You must select contacts to mark as subscribed.")
        End If
        ' BatchMode is switched on only for more than one row and switched off again after the
        ' error check below.
        If NumberOfRows > 1 Then clsDB.BatchMode = True

        'now let's go through - and once we hit a selected row, set the informational text at the bottom.

        For I = 0 To dt.Rows.Count - 1
            If dg.IsSelected(I) Then
                'found one, call the DB and mark it as subscribed.
                J = J + 1
                lblStatus.Text = "Updating record " & J & " of " & NumberOfRows & "."
                ' The first grid column is the contact ID, and True marks it as subscribed.
                clsDB.MarkContact(dg.Item(I, 0), True)
            End If
        Next

        ' The success text appears only when no new error was counted; otherwise the last
        ' "Updating record" text stays.
        If NumberOfRows = 1 Then
            If original_number_of_errors = clsDB.ErrCount Then
                lblStatus.Text = "Updated contact successfully."
            End If
        Else
            If original_number_of_errors = clsDB.ErrCount Then
                lblStatus.Text = "Updated " & NumberOfRows & " contacts successfully."
            End If
        End If

        ' Only batch runs get the error-log popup; a failed single update shows nothing extra.
        If clsDB.BatchMode = True Then
            If Not original_number_of_errors = clsDB.ErrCount Then
                MsgBox("One or more errors occurred. Please check the error log, located in " & _
                        Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Errors")
            End If
            clsDB.BatchMode = False
        End If

        ' Reloading the contacts refreshes the grid, so the marked rows show their new state.
        GetContacts()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Mirror of the subscribe handler, passing False to MarkContact; counting, batch mode and
    ''' error checks work the same way.
    ''' </summary>
    Private Sub mnuUnsubscribed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnsubscribed.Click
        'we have to get our selected rows as seen on the grid - we can't go to the datarow
        'let's get the number so we can put up a cool "m of n" thing.
        Dim I, K, NumberOfRows As Integer
        Dim J As Integer = 0

        Dim dt As DataTable
        Dim original_number_of_errors As Integer = clsDB.ErrCount

        dt = dg.DataSource
        If dt Is Nothing Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        For I = 0 To dt.Rows.Count - 1
            If dg.IsSelected(I) Then NumberOfRows = NumberOfRows + 1
        Next

        If NumberOfRows = 0 Then
            MsgBox("You must select contacts to mark as unsubscribed.")
        End If
        If NumberOfRows > 1 Then clsDB.BatchMode = True

        'now let's go through - and once we hit a selected row, set the informational text at the bottom.

        For I = 0 To dt.Rows.Count - 1
            If dg.IsSelected(I) Then
                'found one, call the DB and mark it as unsubscribed, as opposed
                'to deleted.
                J = J + 1
                lblStatus.Text = "Updating record " & J & " of " & NumberOfRows & "."
                clsDB.MarkContact(dg.Item(I, 0), False)
            End If
        Next

        If NumberOfRows = 1 Then
            If original_number_of_errors = clsDB.ErrCount Then
                lblStatus.Text = "Updated contact successfully."
            End If
        Else
            If original_number_of_errors = clsDB.ErrCount Then
                lblStatus.Text = "Updated " & NumberOfRows & " contacts successfully."
            End If
        End If

        If clsDB.BatchMode = True Then
            If Not original_number_of_errors = clsDB.ErrCount Then
                MsgBox("One or more errors occurred. Please check the error log, located in " & _
                        Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Errors")
            End If
            clsDB.BatchMode = False
        End If
        GetContacts()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Each click creates a new web window pointed at the help site.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim frmWeb As New frmWeb
        frmWeb.URL = "http://www.bulksender.example/"
        frmWeb.Hide()
        frmWeb.Show()
    End Sub

    Private Sub rbnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnReports.Click
        ' Switches the grid's context menu to the campaign commands before the grid is filled with
        ' campaigns.
        ctxContacts.SetContextMenuEx(dg, ctxCampaignsMenu)
        SetMainDisplay(True)
        GetCampaigns()
    End Sub

    Private Sub btnQSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' When Popups is set, only an upgrade message is shown; otherwise the queue configuration
        ' form opens and its reference is stored in frmQConfig.
        If clsVersionInfo.Popups = True Then
            MsgBox("The mail queue is a Windows service that provide maximum, multi-threaded email-sending capability. It's not available in the lite version. Upgrade today for faster emailing!")
        Else
            frmQConfig = New frmQConfig
            frmQConfig.Hide()
            frmQConfig.Show()
        End If
    End Sub

    Private Sub mnuCopyMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CopyMessage()
    End Sub

    Private Sub mnuPasteMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PasteMessage()
    End Sub

    ''' <summary>
    ''' Copies exactly one selected message from the current box into clsMessageClipboard for
    ''' PasteMessage. The selection count is checked first, so zero or several selected rows stop
    ''' with a message.
    ''' </summary>
    Private Sub CopyMessage()
        'ok users want to be able to copy/paste a message from the old emp1 style messages to the new emp 2 
        'style.  All they'd do is hit apply, then copy, flip over, paste, and a message lands on their screen
        'that is current and good AOK.
        Dim dt As DataTable
        Dim I, K As Integer
        Dim intSelectedCount As Integer = 0
        Dim intMessageID As Integer

        dt = dg.DataSource
        Try
            ' Reading the row count raises an error when the grid has no table bound, and that
            ' jumps straight to clean.
            K = dt.Rows.Count - 1
        Catch
            GoTo clean
        End Try

        For I = 0 To dt.Rows.Count - 1
            If dg.IsSelected(I) Then intSelectedCount += 1
        Next

        If intSelectedCount = 0 Then
            MsgBox("Please select a message.")
            Exit Sub
        ElseIf intSelectedCount > 1 Then
            MsgBox("Please select only one message.")
            Exit Sub
        End If

        Try
            For I = 0 To dt.Rows.Count - 1
                If dg.IsSelected(I) Then
                    intMessageID = dg.Item(I, 0)
                    ' The Outbox cannot be copied from; Saved and Sent messages are loaded by ID
                    ' from their own tables.
                    Select Case boxNum
                        Case 0
                            MsgBox("You cannot copy a message from the Outbox")
                            Exit Sub
                        Case 1
                            clsMessageClipboard = clsDB.GetSavedMessage(intMessageID)
                        Case 2
                            clsMessageClipboard = clsDB.GetSentMessage(intMessageID)
                    End Select

                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        lblStatus.Text = "Message copied to clipboard."
clean:
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Pastes the clipboard message into the Saved box as a new record. An empty clipboard does
    ''' nothing.
    ''' </summary>
    Private Sub PasteMessage()
        Dim intMessageID As Integer

        If clsMessageClipboard Is Nothing Then

        Else
            ' Clearing the ID and giving the message a fresh date and GUID makes the insert create
            ' a new record. Because the clipboard object itself is changed, pasting again gets
            ' another new GUID.
            clsMessageClipboard.MessageID = 0
            clsMessageClipboard.SavedDate = Now
            clsMessageClipboard.Guid = System.Guid.NewGuid.ToString
            intMessageID = 0
            Select Case boxNum
                Case 0
                    MsgBox("You cannot paste a message to the Outbox.")
                    Exit Sub
                Case 1 'Saved
                    intMessageID = clsDB.InsertMessageToSaved(clsMessageClipboard)
                    ' The Saved list is reloaded so the pasted copy appears.
                    GetMessages(boxNum)
                Case 2 'Sent
                    MsgBox("You cannot paste a message to the Sent box.")
            End Select
            lblStatus.Text = "Message pasted."

        End If

    End Sub

    Private Sub btnSubscribe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubscribe.Click
        Dim intResult As Integer
        Dim strG As String


        ' Any open subscribe/unsubscribe popup is dropped before a new one is created, so only one
        ' is held in frmPOP.
        If Not frmPOP Is Nothing Then
            frmPOP.Hide()
            frmPOP = Nothing
        End If

        strG = clsDB.GetGroupByID(Me.groupNum)

        intResult = MessageBox.Show("New subscribers will go into the last selected group: " & strG & ". To choose a different group, click Cancel and select the group.", "Confirm Group", MessageBoxButtons.OKCancel)
        ' A result of 1 is DialogResult.OK; Cancel leaves the popup closed so the user can pick a
        ' different group first.
        If intResult = 1 Then
            frmPOP = New frmUnsubscribe
            frmPOP.GroupNum = groupNum
            frmPOP.SetSubscribeMode()
            frmPOP.Hide()
            frmPOP.Show()
        End If
    End Sub

    Private Sub btnTools_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim w, h
        Dim frmW As New frmWeb
        frmW.URL = "http://www.bulksender.example/tools.htm"
        frmW.Hide()
        frmW.Show()
        ' DoEvents lets the new window paint before the handler returns.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Keeps PanelEx2 just to the right of PanelEx1 and fills the rest of the form. For example, a
    ''' form width of 1000 and a PanelEx1 width of 200 give a left of 210 and a width of 775. Any
    ''' exception from the resize is ignored.
    ''' </summary>
    Private Sub PanelEx1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelEx1.Resize
        Try
            PanelEx2.Left = PanelEx1.Width + 10
            PanelEx2.Width = Me.Width - PanelEx1.Width - 25
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnUpgrade_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpgrade.Click
        Dim frmWeb As New frmWeb
        frmWeb.URL = "http://www.bulksender.example/pricing/"
        frmWeb.Hide()
        frmWeb.Show()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and deletes the contact IDs passed as the ArrayList argument; the
    ''' UI is touched only through ReportProgress.
    ''' </summary>
    Private Sub bwContacts_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwContacts.DoWork
        'we now have a specific arraylist of ID numbers. We also have the grid which is informational.
        'this sub is meant to update the grid so we can see our progress.
        Dim ids As New System.Collections.ArrayList
        Dim c_id As Integer
        Dim I, K As Double
        Dim per_done As Double
        ids = e.Argument
        K = ids.Count - 1

        For I = 0 To K
            c_id = ids.Item(I)
            ' The percentage is worked out before each delete, so it trails the real progress.
            ' With 4 IDs the reports are 0, 25, 50 and 75, and 100 is not reported.
            per_done = I / ids.Count * 100
            clsDB.DeleteContact(c_id)
            ' ReportProgress needs bwContacts to have WorkerReportsProgress enabled.
            bwContacts.ReportProgress(CInt(per_done))
        Next
    End Sub

    ''' <summary>
    ''' Runs on the UI thread, so it can update the label directly.
    ''' </summary>
    Private Sub bwContacts_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwContacts.ProgressChanged
        lblStatus.Text = e.ProgressPercentage.ToString & "" & "% of selected contacts deleted."
    End Sub

    Private Sub bwContacts_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwContacts.RunWorkerCompleted
        lblStatus.Text = "Refreshing contacts."
        ' The grid is reloaded once all deletions finish, so the deleted rows disappear.
        GetContacts()
        lblStatus.Text = "Ready."
    End Sub

    Private Sub btnUnsubCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnsub.Click
        ' Version 4 shows unsubscribes in the stats form, clearing its cancel flag before loading;
        ' other versions open the unsubscribe popup in place of any earlier one.
        If clsVersionInfo.TheVersion = 4 Then
            frmStats.Hide()
            frmStats.Show()
            frmStats.blnCancel = False
            frmStats.LoadUnsubscribes()
        Else
            If Not frmPOP Is Nothing Then
                frmPOP.Hide()
                frmPOP = Nothing
            End If

            frmPOP = New frmUnsubscribe
            frmPOP.SetUnsubscribeMode()
            frmPOP.Hide()
            frmPOP.Show()
        End If


    End Sub

    Private Sub btnUnsubList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmL As New frmList
        frmL.Hide()
        frmL.Show()
    End Sub

    ''' <summary>
    ''' Shows the subscribe page inside the main window's browser, unlike btnSubscribeForm_Click_1,
    ''' which opens a separate window.
    ''' </summary>
    Private Sub btnSubscribeForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubscribeForm.Click
        Dim path As String
        Dim url As Uri
        path = "http://www.bulksender.example/subscribe/"
        url = New Uri(path)
        Me.SetMainDisplay(, True)
        wb.Url = url
        wb.Navigate(url)
    End Sub

    Private Sub btnTemplates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim w, h
        Dim frmW As New frmWeb
        frmW.URL = "http://www.bulksender.example/templates/"
        frmW.Hide()
        frmW.Show()
        Application.DoEvents()

    End Sub

    Private Sub btnCloseActivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseActivity.Click
        ' This only sets the Cancelled flag on whichever sender exists; the sender itself decides
        ' when to stop.
        If Not clsQ Is Nothing Then clsQ.Cancelled = True
        If Not MS Is Nothing Then MS.Cancelled = True
    End Sub

    Private Sub btnViewActivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PanelEx3.Visible = True
    End Sub

    Private Sub btnGrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Both panels grow by the same 50 pixels each click, so their heights stay in step.
        PanelEx3.Height = PanelEx3.Height + 50
        TabControlPanel1.Height = TabControlPanel1.Height + 50
    End Sub

    ''' <summary>
    ''' Creates a new queue each call, replacing clsQ, and hands it the form's throttle settings.
    ''' Because SaveResult is bound to clsQ through Handles, the new instance's results reach
    ''' SaveResult. The send is started on the caller's thread.
    ''' </summary>
    Public Sub QueueSavedMessage(ByVal intSavedMessageID As Integer, ByVal intCampaignID As Integer)
        clsQ = New Queue

        clsQ.Throttle = blnThrottle
        clsQ.Interval = intInterval
        clsQ.MessagesBetweenInterval = intMsgNum
        clsQ.SavedMessageID = intSavedMessageID
        clsQ.CampaignID = intCampaignID
        clsQ.SendSavedMessage()

        Me.frmQConfig = Nothing

    End Sub

    ''' <summary>
    ''' A scheduled run (RunCampaign.Run) sends each saved message here through the same sender as
    ''' Send Now, off the UI thread; its progress reaches the activity window, whose Cancel stops it.
    ''' </summary>
    Public Sub SendSavedMessage(ByVal intSavedMessageID As Integer, ByVal intCampaignID As Integer)
        ' MS is replaced on each call, which moves the SaveResult binding to the new sender.
        MS = New MailSender
        MS.Throttle = blnThrottle
        MS.Interval = intInterval
        MS.MessagesBetweenInterval = intMsgNum
        MS.SavedMessageID = intSavedMessageID
        MS.CampaignID = intCampaignID
        ' a worker of its own (bwEmail may have finished a run already), reporting to bwEmail's handlers
        Dim bw As New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True}
        ' The lambda captures this local copy, so a later call that replaces MS does not change
        ' which sender this worker runs.
        Dim clsSender As MailSender = MS
        AddHandler bw.DoWork, Sub(o, e) clsSender.SendSavedMessage(bw, e)
        AddHandler bw.ProgressChanged, AddressOf bwEmail_ProgressChanged
        AddHandler bw.RunWorkerCompleted, AddressOf bwEmail_RunWorkerCompleted
        ' The campaign ID becomes the worker's e.Argument.
        bw.RunWorkerAsync(intCampaignID)
        Me.frmQConfig = Nothing
    End Sub

    Public Sub AddMessage(ByVal strMessage As String, ByVal dblCount As Double)
        ' Appends the text, then moves the caret to the end and scrolls so the newest line stays
        ' visible.
        txtResults.AppendText(strMessage)

        txtResults.SelectionLength = 0
        txtResults.SelectionStart = txtResults.Text.Length
        txtResults.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Handles result events from both the queue and the direct sender, storing one CampaignResult
    ''' row per recipient.
    ''' </summary>
    Public Sub SaveResult(ByVal intCampaignID As Integer, ByVal strEmail As String, ByVal blnResult As Boolean) Handles clsQ.SaveResult, MS.SaveResult
        Dim cs As New CampaignResult
        cs.CID = intCampaignID
        cs.Email = strEmail
        cs.Success = blnResult

        clsDB.SaveCampaignResult(cs)
    End Sub

    Public Sub DisplayQuota()
        ' The label is shown even without a quota, but its text is only set when a quota applies.
        ' The "You have sent" text is what makes a click on the label open the upgrade page.
        lblMonthly.Visible = True
        If clsQuota.IsQuota = True Then
            lblMonthly.Text = "You have sent: " & clsQuota.EmailCount & " of " & clsQuota.TotalEmails & " emails"
            If clsVersionInfo.TheVersion = 0 Then
                lblMonthly.Text = lblMonthly.Text & ". CLICK HERE to upgrade and increase the number of emails."
            End If
            ' Refresh repaints the label at once rather than waiting for the next paint.
            lblMonthly.Refresh()

        End If
    End Sub

    Public Sub ShowUpgrade()
        Dim path As String
        Dim url As Uri

        ' The Popups flag chooses between the plain pricing page and its monthly section, shown in
        ' the embedded browser.
        If clsVersionInfo.Popups = True Then
            path = "http://www.bulksender.example/pricing/"
        Else
            path = "http://www.bulksender.example/pricing/#monthly"

        End If
        url = New Uri(path)
        Me.SetMainDisplay(, True)
        wb.Url = url
        wb.Navigate(path)
    End Sub

    Private Sub rbnHelpMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnHelpMe.Click
        ' Builds a file URI to the help page under the application's startup folder.
        Dim path As String = Application.StartupPath & "\help\help.htm"
        Dim url As Uri = New Uri(path)
        Me.SetMainDisplay(, True)
        wb.Url = url
        wb.Navigate(path)
        lblStatus.Text = "Ready."
    End Sub

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        ' Hiding and then showing brings the shared backup form forward, and a minimized form is
        ' restored.
        If frmBackup.Visible Then frmBackup.Hide()
        frmBackup.Hide()
        frmBackup.Show()
        If frmBackup.WindowState = FormWindowState.Minimized Then frmBackup.WindowState = FormWindowState.Normal
    End Sub


    Private Sub btnSubscribeForm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim w, h
        Dim frmW As New frmWeb
        frmW.URL = "http://www.bulksender.example/subscribe/"
        frmW.Hide()
        frmW.Show()

    End Sub

    Private Sub lstGroups_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lstGroups.ItemDrag
        Dim lvItemClicked As ListViewItem
        ' The first selected item is what gets dragged, as a move.
        lvItemClicked = sender.SelectedItems(0)
        sender.DoDragDrop(lvItemClicked, DragDropEffects.Move)

    End Sub

    Private Sub lstGroups_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstGroups.DragEnter
        ' Only data in the ListViewItem format can be dropped; anything else shows the no-drop
        ' effect.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem") Then
            ' The data is a listview item, so allow the drag.
            e.Effect = DragDropEffects.Move
        Else
            ' The data is not a listview item, so ignore it.
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub lstGroups_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstGroups.DragDrop
        ' Find where the drop occurred.
        Dim dropInfo As ListViewHitTestInfo = lstGroups.HitTest(lstGroups.PointToClient(New Point(e.X, e.Y)))
        Dim dropItem As ListViewItem = dropInfo.Item
        If dropItem Is Nothing Then Exit Sub

        ' Find the dragged item. For this to work, an ItemDrag
        ' event handler must allow a move.
        Dim itemToMove As ListViewItem
        itemToMove = e.Data.GetData("System.Windows.Forms.ListViewItem")
        ' The target index is taken before removal, so for A,B,C,D dragging A onto C gives index
        ' 2, removal leaves B,C,D and the insert yields B,C,A,D. Dragging D onto B gives index 1
        ' and A,D,B,C. An item dragged down lands after its target; one dragged up lands before
        ' it.
        Dim idropped As Integer = dropItem.Index
        ' Move the item.
        sender.Items.Remove(sender.SelectedItems(0))
        sender.Items.Insert(idropped, itemToMove)

    End Sub

    Private Sub lblMonthly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMonthly.Click
        If lblMonthly.Text.Contains("You have sent") Then ShowUpgrade()
    End Sub

    Private Sub tmrQuota_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrQuota.Tick
        ' Each tick asks the quota whether its reset is due and resets it only then.
        Dim blnReset As Boolean = clsQuota.blnTimeToReset
        If blnReset = True Then clsQuota.DoReset()
    End Sub

    Private Sub tmrCampaignThrottle_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnImportFromCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportFromCopy.Click
        ' Pre-fills the paste-import form with the current group's number and name and reuses
        ' btnImport's icon.
        frmImportPaste.Icon = btnImport.Icon
        frmImportPaste.groupNumber = Me.groupNum
        frmImportPaste.Text = "    Import contacts to group " & Me.groupName
        frmImportPaste.Hide()
        frmImportPaste.Show()
    End Sub

End Class
End Namespace
