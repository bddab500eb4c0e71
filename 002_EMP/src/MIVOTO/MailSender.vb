' Sends one saved message of a campaign over SMTP to the contacts that Database returns, using
' Chilkat MailMan and Email objects, and reports progress to a BackgroundWorker. The caller sets
' CampaignID, SavedMessageID and the throttle properties, then runs SendSavedMessage on the worker
' thread. SendSavedMessage verifies the SMTP login, pulls contacts in batches of 100, builds one
' personalised email per contact, sends it and saves the result. Cancelled is polled between
' contacts and during throttle pauses, and TimerDone, the timer's Elapsed handler, is what ends
' each pause. Campaign status moves to Running and then to Sent, Draft or Cancelled, depending on
' how the run ends.
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Timers
Imports System.ComponentModel

Namespace MIVOTO
Public Class MailSender

    Private clsDB As New Database
    ''' <summary>
    ''' Loaded again at the start of each SendSavedMessage run; sender name, sender address, return
    ''' path and SMTP user name are read from it while each email is built.
    ''' </summary>
    Private clsSettings As Settings
    ''' <summary>
    ''' One MailMan serves the login check and every send, so the SMTP settings applied in
    ''' SendSavedMessage hold for all emails in a run.
    ''' </summary>
    Private mailman As New Chilkat.MailMan
    ''' <summary>
    ''' Replaced with a new Email for each contact, so headers, related files and attachments never
    ''' carry over between recipients.
    ''' </summary>
    Private email As New Chilkat.Email
    Private intTotalEmails As Integer
    ''' <summary>
    ''' Counts emails sent since the last throttle pause. Because it is a field, the count carries
    ''' across batches and across calls unless it is reset through IntervalNum.
    ''' </summary>
    Private dblIntervalCount As Double
    ''' <summary>
    ''' Pause length in seconds; it is multiplied by 1000 for the timer.
    ''' </summary>
    Private intInterval As Integer
    Private intTimeElapsed As Integer = 0
    Private blnThrottle As Boolean
    ''' <summary>
    ''' Number of emails sent between throttle pauses.
    ''' </summary>
    Private intMsgNum As Integer
    ''' <summary>
    ''' Polled after each contact and inside the throttle wait; once it is true, the run stops at
    ''' the next check.
    ''' </summary>
    Private blnCancel As Boolean = False
    Private intCampaignid As Integer
    Private intSavedMessageID As Integer
    ''' <summary>
    ''' Drives throttle pauses. It is started with the pause length, and SendSavedMessage waits
    ''' until TimerDone turns Enabled off.
    ''' </summary>
    Private t As New Timers.Timer
    Private clsVersionInfo As New VersionInfo
    ''' <summary>
    ''' When IsQuota is set, its EmailCount rises on every send attempt and is compared with
    ''' TotalEmails before each contact.
    ''' </summary>
    Private clsQuota As New Quota

    Public Event SendMessage(ByVal msg As String, ByVal dblInterval As Double)
    Public Event SaveResult(ByVal intCampaignId As Integer, ByVal strEmail As String, ByVal blnResult As Boolean)

    ''' <summary>
    ''' Unlocks the MailMan component and wires the timer to TimerDone once, so every later pause
    ''' reuses the same handler.
    ''' </summary>
    Public Sub New()
        mailman.UnlockComponent("YOUR_CHILKAT_UNLOCK_CODE")
        AddHandler t.Elapsed, AddressOf TimerDone
    End Sub

    ''' <summary>
    ''' Exposes the running count since the last pause; assigning 0 restarts the count toward
    ''' MessagesBetweenInterval.
    ''' </summary>
    Public Property IntervalNum() As Double
        Get
            Return dblIntervalCount
        End Get
        Set(ByVal value As Double)
            dblIntervalCount = value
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

    Public Property Cancelled() As Boolean
        Get
            Return blnCancel
        End Get
        Set(ByVal value As Boolean)
            blnCancel = value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before SendSavedMessage runs; together with CampaignID it selects the message
    ''' and its contacts.
    ''' </summary>
    Public Property SavedMessageID() As Integer
        Get
            Return intSavedMessageID
        End Get
        Set(ByVal value As Integer)
            intSavedMessageID = value
        End Set
    End Property

    Public Property CampaignID() As Integer
        Get
            Return intCampaignid
        End Get
        Set(ByVal value As Integer)
            intCampaignid = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the text between the first "(" and the first ")". For example, "Unicode (UTF-8)" has
    ''' "(" at 8 and ")" at 14, so the result is Substring(9, 5), which is "UTF-8". Both parentheses
    ''' must be present, with "(" first, or Substring throws.
    ''' </summary>
    Private Function GetCharset(ByVal strCharset As String) As String
        Dim intStart As Integer = 0
        Dim intEnd As Integer = 0

        intStart = strCharset.IndexOf("(")
        intEnd = strCharset.IndexOf(")")

        Return strCharset.Substring(intStart + 1, intEnd - intStart - 1)
    End Function

    ''' <summary>
    ''' Performs the whole send for the campaign and saved message set on this instance. Every early
    ''' stop except an empty batch sets e.Cancel, so the worker's completion sees a cancelled run.
    ''' </summary>
    Public Sub SendSavedMessage(ByRef worker As BackgroundWorker, ByVal e As DoWorkEventArgs)
        Dim blnSuccess As Boolean = False
        Dim blnSendOneTimeOnly As Boolean
        Dim clsCampaign As Campaign
        Dim msg As EMP.Message = New EMP.Message
        Dim dr As DataRow
        Dim group As EMP.Group = New EMP.Group
        Dim dsContacts As DataSet = New DataSet
        Dim drContact As DataRow = Nothing
        Dim result As CampaignResult = Nothing
        Dim blnAlreadySent As Boolean = False
        Dim dblTotal As Double
        Dim dblDuplicates As Double = 0
        Dim dblSuccess As Double = 0
        Dim dblFailures As Double = 0
        Dim intContactID, intGrouPID As Integer
        Dim dblTotalBatches As Double = 0
        Dim intBatchSize As Integer = 0
        Dim intbatch As Integer = 0
        Dim intTotalBatches As Integer
        Dim intSuccessBatch As Integer = 0
        Dim intDuplicatesBatch As Integer = 0
        Dim intFailureBatch As Integer = 0
        Dim strBatches As String
        Dim sbUniqueArgs As New System.Text.StringBuilder
        Dim sbTracking As New System.Text.StringBuilder
        Dim sbHTM As New System.Text.StringBuilder
        Dim strGroupName As String
        Dim al As ArrayList = New ArrayList
        Dim strSMTPServer As String = ""
        Dim c As Decimal = 0

        'Get settings
        clsDB.BatchMode = True
        ' The progress values in this method are codes from 0 to 4, not percentages; code 0 always
        ' carries log text.
        worker.ReportProgress(0, "Getting SMTP Settings..." + vbCrLf)
        clsSettings = clsDB.GetSettings
        strSMTPServer = clsSettings.SMTPServer

        ' The alias host name in settings is swapped for the real relay host before connecting.
        ' strSMTPServer keeps the alias for messages, and the error text below swaps the host name
        ' back.
        If clsSettings.SMTPServer = "smtp.sendhost.example" Then clsSettings.SMTPServer = "smtp.sendgrid.net"
        'Set SMTP settings
        mailman.ConnectTimeout = clsSettings.SMTPTimeout
        mailman.SmtpHost = clsSettings.SMTPServer
        mailman.SmtpPort = clsSettings.SMTPPort

        If clsSettings.SMTPAuthRequired Then
            mailman.SmtpUsername = clsSettings.SMTPUserName
            mailman.SmtpPassword = clsSettings.SMTPPassword
        End If

        mailman.SmtpSsl = clsSettings.SMTPSSL
        mailman.StartTLS = clsSettings.SMTPTLS

        worker.ReportProgress(0, "Attempting to connect to SMTP Server " + strSMTPServer + ". Please wait ..." + vbCrLf)
        ' The login is checked before any campaign state changes, so an unreachable server leaves
        ' the campaign status as it was.
        Try
            blnSuccess = mailman.VerifySmtpLogin
            If Not blnSuccess Then
                worker.ReportProgress(0, "Connection to SMTP Server failed: " & mailman.LastErrorText.Replace("ChilkatLog:", "MIVOTO Log:").Replace("smtp.sendgrid.net", "smtp.sendhost.example") + vbCrLf)
                worker.ReportProgress(2)
                worker.ReportProgress(4)
                e.Cancel = True
                Exit Sub
            Else
                worker.ReportProgress(0, "Connected to " & strSMTPServer & "!" + vbCrLf)
            End If
        Catch ex As Exception
            worker.ReportProgress(0, "Did not connect to SMTP Server: " + ex.Message.Replace("smtp.sendgrid.net", "smtp.sendhost.example"))
            worker.ReportProgress(2)
            worker.ReportProgress(4)
            e.Cancel = True
            Exit Sub
        End Try
        ' Only the login test needed this connection, so errors from closing it are ignored.
        Try
            mailman.CloseSmtpConnection()
        Catch ex As Exception
        End Try


        'Calculate contacts for saved message
        dblTotal = clsDB.GetContactCount(intSavedMessageID, intCampaignid)
        ' With zero contacts the method ends before the campaign is marked Running, so its status
        ' stays untouched.
        If dblTotal = 0 Then
            worker.ReportProgress(0, "No contacts were found. Make sure this campaign has a message assigned to it, that the message is assigned to a group and that the group's contacts are subscribed. Also, campaigns can only be sent to a recipient one time, so you may need to create a new campaign." + vbCrLf)
            e.Cancel = True
            Exit Sub
        End If
        ' One batch per 100 contacts, rounded up: 250 contacts gives 2.5, whose ceiling is 3
        ' batches.
        c = System.Math.Ceiling(dblTotal / 100)
        intTotalBatches = Integer.Parse(c)

        'Get the message to send
        msg = clsDB.GetSavedMessage(intSavedMessageID)

        'Set plain text version if it doesn't exist
        If String.IsNullOrEmpty(msg.Plain) Then
            ' The HTML is reused as plain text with the read-link marker removed, so no tracking
            ' tag lands in the plain part; other HTML tags remain.
            msg.Plain = msg.HTML
            msg.Plain = msg.Plain.Replace("<!--###READLINK###-->", "")
        End If

        'Get the campaign
        clsCampaign = clsDB.GetCampaign(intCampaignid)

        'Set campaign status to Running
        clsCampaign.Status = Campaign.enumStatus.Running
        ' Persisted as Running before the first send. The quota, failure, cancel and final paths
        ' later move it to Draft, Cancelled or Sent through UpdateStatus.
        clsDB.UpdateCampaignSettings(clsCampaign)

        worker.ReportProgress(0, "Running campaign: " & clsCampaign.CampaignName + vbCrLf)
        worker.ReportProgress(1, "Running campaign: " & clsCampaign.CampaignName + vbCrLf)
        worker.ReportProgress(2, "Running campaign: " & clsCampaign.CampaignName + vbCrLf)

        'Get setting to determine if this campaign should be run only once
        blnSendOneTimeOnly = clsCampaign.SendOnce
        'Start sending
        For intbatch = 0 To intTotalBatches - 1
            ' These counters are reset for each batch's summary line. The failure cutoff below
            ' reads intFailureBatch, so it counts failures within one batch only.
            intSuccessBatch = 0
            intFailureBatch = 0
            intDuplicatesBatch = 0
            intBatchSize = 0

            ' intContactID is 0 for the first batch; after that it holds the ID of the last row
            ' handled, which becomes the starting point for the next call.
            dsContacts = Nothing
            'Get 100 emails starting with the last contact id that was sent
            dsContacts = clsDB.Get100ContactsForCampaign(intSavedMessageID, intCampaignid, intContactID)
            If clsDB.blnDatasetIsEmpty(dsContacts) Then
                mailman.CloseSmtpConnection()
                Exit Sub
            End If
            intBatchSize = dsContacts.Tables(0).Rows.Count
            worker.ReportProgress(1, "Starting batch: " + (intbatch + 1).ToString)

            ' A full batch reports 100 against the overall total, while a short batch reports its
            ' own size twice, for example "37 of 37".
            If intBatchSize >= 100 Then
                worker.ReportProgress(0, "Sending batch: " + (intbatch + 1).ToString + " of " & intTotalBatches & ": (100 of " & dblTotal & " emails)" + vbCrLf)
            Else
                worker.ReportProgress(0, "Sending batch: " + (intbatch + 1).ToString + " of " & intTotalBatches & ": (" & intBatchSize & " of " & intBatchSize & " emails)" + vbCrLf)

            End If
            For Each dr In dsContacts.Tables(0).Rows
                ' New builders are created for each contact, so placeholders and tracking values
                ' from the previous recipient never leak into this one; sbHTM starts again from
                ' the unpersonalised HTML.
                sbUniqueArgs = New System.Text.StringBuilder
                sbTracking = New System.Text.StringBuilder
                sbHTM = New System.Text.StringBuilder
                worker.ReportProgress(1, "Processing " & dr.Item("Email").ToString)
                sbHTM.Append(msg.HTML)
                'Check if the campaign has reached Quota/lite limit. If yes, cancel the campaign
                If clsQuota.IsQuota Then
                    ' Checked before each contact, duplicates included. With TotalEmails 500 and
                    ' EmailCount 500, the run stops before the next send, the status goes back to
                    ' Draft, and code 3 carries the message.
                    If clsQuota.EmailCount >= clsQuota.TotalEmails Then
                        If clsVersionInfo.Popups Then
                            strBatches = "the lite version"
                        Else
                            strBatches = clsQuota.EmailService
                        End If
                        UpdateStatus(clsCampaign, Campaign.enumStatus.Draft)
                        worker.ReportProgress(3, "Campaign has stopped because you've reached the maximum emails per " + clsQuota.QuotaTypeString + " allowed by " + strBatches + ". To add more email credits, please Upgrade.")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                'Set group info and contact id
                intContactID = dr.Item("ID")
                intGrouPID = dr.Item("GroupID")
                ' The group name is looked up for each row because the tracking header and the
                ' open-tracking image both need it.
                strGroupName = clsDB.GetGroupByID(intGrouPID)

                'Get result object if running campaign only once
                If blnSendOneTimeOnly Then
                    ' A stored result for this address means the send-once campaign already
                    ' reached it, so the contact is counted as a duplicate instead of being sent
                    ' to.
                    result = clsDB.GetCampaignResult(intCampaignid, dr.Item("Email").ToString)
                Else
                    result = Nothing
                End If
                If result Is Nothing Then 'not running campaign just once or if result is null - meaning, campaign hasn't been sent to this contact.
                    'Create email object and assign settings
                    email = New Chilkat.Email
                    email.Charset = GetCharset(msg.Charset)

                    ' The unsubscribe header points at the configured return path, and the bulk
                    ' precedence header marks the email as mass mail.
                    email.AddHeaderField("List-Unsubscribe", "<mailto:" & clsSettings.ReturnPath & ">")
                    email.AddHeaderField("Precedence", "bulk")
                    email.RemoveHeaderField("X-Mailer")

                    ' Only version 4 adds the tracking header and the read-link substitution. In
                    ' other versions the marker stays in the HTML as a comment that does not
                    ' render.
                    If clsVersionInfo.TheVersion = 4 Then
                        ' A JSON template whose placeholders are filled in below. Only the text
                        ' fields pass through JsonEscape; the IDs are integers converted to text.
                        sbUniqueArgs.Append("{""unique_args"":{""campaignid"":""###campaignid###"",""campaignname"":""###campaignname###"",""listid"":""###listid###"",""listname"":""###listname###"",""contactid"":""###contactid###""}}")
                        sbUniqueArgs.Replace("###campaignid###", clsCampaign.CampaignID)
                        sbUniqueArgs.Replace("###campaignname###", EMP.Queue.JsonEscape(clsCampaign.CampaignName))
                        sbUniqueArgs.Replace("###listid###", intGrouPID)
                        sbUniqueArgs.Replace("###listname###", EMP.Queue.JsonEscape(strGroupName))
                        sbUniqueArgs.Replace("###contactid###", intContactID)

                        'Set X-SMTPAPI object
                        email.AddHeaderField("X-SMTPAPI", sbUniqueArgs.ToString)

                        ' The open-tracking image replaces the read-link marker. Every query value
                        ' is URL-encoded except the numeric IDs.
                        If clsCampaign.OpenTracking Then
                            Debug.Print("Open tracking:" & clsCampaign.OpenTracking)
                            sbTracking.Append("<img src=""http://app.sendhost.example/events/open.aspx")
                            sbTracking.Append("?uid=" + HttpUtility.UrlEncode(clsSettings.SMTPUserName))
                            sbTracking.Append("&cid=" & clsCampaign.CampaignID)
                            sbTracking.Append("&cname=" + HttpUtility.UrlEncode(clsCampaign.CampaignName))
                            sbTracking.Append("&lid=" & intGrouPID)
                            sbTracking.Append("&lname=" + HttpUtility.UrlEncode(strGroupName))
                            sbTracking.Append("&pid=" & intContactID)
                            sbTracking.Append("&e=" + HttpUtility.UrlEncode(dr.Item("Email").ToString))
                            sbTracking.Append("""" + " />")

                            sbHTM.Replace("<!--###READLINK###-->", sbTracking.ToString)
                            Debug.Print(sbHTM.ToString)
                        Else
                            sbHTM.Replace("<!--###READLINK###-->", "")
                        End If
                    End If

                    email.FromName = clsSettings.SenderName

                    email.FromAddress = clsSettings.SenderEmail
                    email.ReplyTo = msg.ReplyTo
                    email.BounceAddress = msg.ReplyTo
                    ' The recipient is added with an empty display name.
                    email.AddTo("", dr.Item("Email").ToString)
                    ' The subject and plain body use the string overload of Personalize; the HTML
                    ' uses the StringBuilder overload, which edits sbHTM in place.
                    email.Subject = Personalize(dr, msg.Subject)
                    Personalize(dr, sbHTM)

                    Dim collection As MatchCollection = Regex.Matches(sbHTM.ToString, """file:///.*?""", RegexOptions.IgnoreCase)

                    For Each match As Match In collection
                        Dim newurl As String = ""

                        Dim decoded As String = ""
                        decoded = HttpUtility.UrlDecode(match.Value)
                        decoded = decoded.Replace("""file:///", "")
                        decoded = decoded.Replace("""", "")
                        newurl = email.AddRelatedFile(decoded)
                        sbHTM.Replace(match.Value, """cid:" & newurl & """")

                    Next
                    email.SetHtmlBody(sbHTM.ToString)

                    ' The plain alternative body is personalised from msg.Plain, or from the HTML
                    ' copy made earlier when no plain text existed.
                    email.AddPlainTextAlternativeBody(Personalize(dr, msg.Plain))

                    'Set attachment
                    If Len(msg.Attachment) > 1 Then
                        Dim arrAttachments() As String = msg.Attachment.Split(",")
                        Dim attachment As String
                        For Each attachment In arrAttachments
                            attachment = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\emp\Attachments\" & attachment
                            ' An exception while adding one attachment is swallowed, so the email
                            ' still goes out with the remaining attachments.
                            Try
                                email.AddFileAttachment(attachment)
                            Catch ex As Exception
                            End Try
                        Next
                    End If
                    blnSuccess = mailman.SendEmail(email)
                    ' The quota counter rises on every attempt, whether the send failed or not.
                    If clsQuota.IsQuota Then
                        clsQuota.EmailCount = clsQuota.EmailCount + 1
                    End If
                    If blnSuccess Then
                        intSuccessBatch += 1
                        dblSuccess += 1
                    Else
                        dblFailures += 1
                        intFailureBatch += 1
                    End If
                    dblTotalBatches += 1
                    ' The 26th failure within one batch cancels the campaign. Because the counter
                    ' resets for each batch, 25 failures in each of many batches never trip this
                    ' cutoff.
                    If intFailureBatch > 25 Then
                        worker.ReportProgress(0, "Cancelling campaign due to a high number of send failures. Check your connection to the  mail server and that you have not exceeded email sending limits.")
                        UpdateStatus(clsCampaign, Campaign.enumStatus.Cancelled)
                        worker.ReportProgress(2)
                        mailman.CloseSmtpConnection()
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' Each attempted address gets a CampaignResult with its outcome, the same type
                    ' GetCampaignResult returns for the send-once check.
                    Dim res As New CampaignResult
                    res.CID = intCampaignid
                    res.Email = dr.Item("Email").ToString
                    res.Success = blnSuccess
                    clsDB.SaveCampaignResult(res)

                    ' With MessagesBetweenInterval 50 and Interval 30, every 50th send resets the
                    ' count and waits 30000 ms. Only sent emails count toward the pause;
                    ' duplicates do not.
                    If blnThrottle Then
                        dblIntervalCount += 1
                        If dblIntervalCount = intMsgNum Then
                            dblIntervalCount = 0
                            worker.ReportProgress(0, "Waiting " & intInterval & " seconds to send the next " & intMsgNum & " messages ")
                            intTimeElapsed = 0
                            t.Interval = intInterval * 1000
                            t.Enabled = True
                            t.Start()

                            ' Loops until TimerDone turns the timer off or Cancelled becomes true.
                            ' On cancel it updates the status and e.Cancel here; the check after
                            ' the contact then closes the connection and returns, and it does not
                            ' repeat the message because the status is already Cancelled.
                            While t.Enabled
                                If blnCancel Then
                                    t.Enabled = False
                                    If Not clsCampaign.Status = Campaign.enumStatus.Cancelled Then
                                        worker.ReportProgress(0, "Cancel request sent. ")
                                    End If
                                    UpdateStatus(clsCampaign, Campaign.enumStatus.Cancelled)
                                    worker.ReportProgress(2)
                                    e.Cancel = True
                                    Exit While
                                End If
                            End While
                        End If
                    End If
                Else 'This campaign has already been sent to this contact
                    dblDuplicates += 1
                    intDuplicatesBatch += 1
                End If
                ' Checked after every contact, whether sent or duplicate, so a cancel stops the
                ' run before the next address.
                If blnCancel Then
                    If Not clsCampaign.Status = Campaign.enumStatus.Cancelled Then
                        worker.ReportProgress(0, "Cancel request sent.")
                    End If
                    UpdateStatus(clsCampaign, Campaign.enumStatus.Cancelled)
                    worker.ReportProgress(2)
                    e.Cancel = True
                    mailman.CloseSmtpConnection()
                    Exit Sub
                End If
            Next
            worker.ReportProgress(0, "Batch " + (intbatch + 1).ToString + " complete.  Successful: " & intSuccessBatch & "  |  Failed: " & intFailureBatch & "  |  Duplicates: " & intDuplicatesBatch & vbCrLf)
        Next
        ' dblTotalBatches counts emails handed to SendEmail. A zero after all batches means every
        ' contact was a duplicate, so the campaign returns to Draft instead of Sent.
        If dblTotalBatches = 0 Then
            worker.ReportProgress(0, "No contacts were found. Make sure this campaign has a message assigned to it, that the message is assigned to a group and that the group's contacts are subscribed. Also, campaigns can only be sent to a recipient one time, so you may need to create a new campaign." + vbCrLf)
            UpdateStatus(clsCampaign, Campaign.enumStatus.Draft)
            worker.ReportProgress(2)
        Else
            UpdateStatus(clsCampaign, Campaign.enumStatus.Sent)
            worker.ReportProgress(2)
            ' Only a run that sent at least one email reaches InsertSavedToSent.
            clsDB.InsertSavedToSent(intSavedMessageID)
            worker.ReportProgress(0, "Campaign " + Chr(34) & clsCampaign.CampaignName & Chr(34) & " complete.  Successful: " & dblSuccess.ToString & "  |  Failed: " & dblFailures.ToString & "  |  Duplicates: " & dblDuplicates.ToString & vbCrLf)
        End If
        mailman.CloseSmtpConnection()

    End Sub

    ''' <summary>
    ''' Sets and persists a campaign status; a Nothing campaign is ignored.
    ''' </summary>
    Private Sub UpdateStatus(ByRef clsCampaign As Campaign, ByVal intStatus As Campaign.enumStatus)
        If clsCampaign Is Nothing Then
            Exit Sub
        End If
        clsCampaign.Status = intStatus
        clsDB.UpdateCampaignSettings(clsCampaign)
    End Sub

    ''' <summary>
    ''' Fills the 20 contact placeholders in place. Each column must exist in the row, and a DBNull
    ''' field becomes an empty string.
    ''' </summary>
    Private Sub Personalize(ByRef drRow As DataRow, ByRef strHTM As System.Text.StringBuilder)
        strHTM.Replace("###EMAIL###", drRow.Item("Email").ToString)
        strHTM.Replace("###FIRSTNAME###", drRow.Item("FirstName").ToString)
        strHTM.Replace("###LASTNAME###", drRow.Item("LastName").ToString)
        strHTM.Replace("###JOBTITLE###", drRow.Item("JobTitle").ToString)
        strHTM.Replace("###COMPANY###", drRow.Item("Company").ToString)
        strHTM.Replace("###ADDRESS###", drRow.Item("Address").ToString)
        strHTM.Replace("###CITY###", drRow.Item("City").ToString)
        strHTM.Replace("###STATE###", drRow.Item("State").ToString)
        strHTM.Replace("###ZIPPOSTAL###", drRow.Item("ZipPostal").ToString)
        strHTM.Replace("###COUNTRY###", drRow.Item("Country").ToString)
        strHTM.Replace("###PHONE###", drRow.Item("Phone").ToString)
        strHTM.Replace("###FAX###", drRow.Item("Fax").ToString)
        strHTM.Replace("###CUSTOM1###", drRow.Item("Custom1").ToString)
        strHTM.Replace("###CUSTOM2###", drRow.Item("Custom2").ToString)
        strHTM.Replace("###CUSTOM3###", drRow.Item("Custom3").ToString)
        strHTM.Replace("###CUSTOM4###", drRow.Item("Custom4").ToString)
        strHTM.Replace("###CUSTOM5###", drRow.Item("Custom5").ToString)
        strHTM.Replace("###SUBSCRIBED###", drRow.Item("Subscribed").ToString)
        strHTM.Replace("###NOTES###", drRow.Item("Notes").ToString)
        strHTM.Replace("###SUBSCRIBEDATE###", drRow.Item("SubscribeDate").ToString)
    End Sub

    ''' <summary>
    ''' Applies the same 20 placeholders to a copy and returns the result, leaving the caller's
    ''' string as it was.
    ''' </summary>
    Private Function Personalize(ByRef drRow As DataRow, ByRef strPlain As String) As String
        Dim strNewPlain As System.Text.StringBuilder = New System.Text.StringBuilder

        strNewPlain.Append(strPlain)
        strNewPlain.Replace("###EMAIL###", drRow.Item("Email").ToString)
        strNewPlain.Replace("###FIRSTNAME###", drRow.Item("FirstName").ToString)
        strNewPlain.Replace("###LASTNAME###", drRow.Item("LastName").ToString)
        strNewPlain.Replace("###JOBTITLE###", drRow.Item("JobTitle").ToString)
        strNewPlain.Replace("###COMPANY###", drRow.Item("Company").ToString)
        strNewPlain.Replace("###ADDRESS###", drRow.Item("Address").ToString)
        strNewPlain.Replace("###CITY###", drRow.Item("City").ToString)
        strNewPlain.Replace("###STATE###", drRow.Item("State").ToString)
        strNewPlain.Replace("###ZIPPOSTAL###", drRow.Item("ZipPostal").ToString)
        strNewPlain.Replace("###COUNTRY###", drRow.Item("Country").ToString)
        strNewPlain.Replace("###PHONE###", drRow.Item("Phone").ToString)
        strNewPlain.Replace("###FAX###", drRow.Item("Fax").ToString)
        strNewPlain.Replace("###CUSTOM1###", drRow.Item("Custom1").ToString)
        strNewPlain.Replace("###CUSTOM2###", drRow.Item("Custom2").ToString)
        strNewPlain.Replace("###CUSTOM3###", drRow.Item("Custom3").ToString)
        strNewPlain.Replace("###CUSTOM4###", drRow.Item("Custom4").ToString)
        strNewPlain.Replace("###CUSTOM5###", drRow.Item("Custom5").ToString)
        strNewPlain.Replace("###SUBSCRIBED###", drRow.Item("Subscribed").ToString)
        strNewPlain.Replace("###NOTES###", drRow.Item("Notes").ToString)
        strNewPlain.Replace("###SUBSCRIBEDATE###", drRow.Item("SubscribeDate").ToString)
        Return strNewPlain.ToString
    End Function

    ''' <summary>
    ''' Raised by the timer on a thread-pool thread after one pause. Turning Enabled off both stops
    ''' further ticks and releases the wait loop in SendSavedMessage.
    ''' </summary>
    Public Sub TimerDone(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        t.Enabled = False
    End Sub

End Class
End Namespace
