' Sends a saved message as a campaign, one personalized email per contact, through the Chilkat
' mail component. OutboxMsg only holds message fields, and Queue does the work in
' SendSavedMessage. That method marks the campaign Running and checks the SMTP login. It then
' loads the message HTML into a WebBrowser to find local images and, when needed, add a tracking
' image. Next it pages through the campaign's contacts and builds each email with headers,
' placeholder values and embedded images before queueing it. Progress and each recipient's result
' go out through the SendMessage and SaveResult events. Callers can stop the loop through
' Cancelled, and a timer pauses it when throttling is on.
Imports Chilkat
Imports System.Web.HttpUtility
Imports System.Data.SqlClient
Imports System.Text

Namespace EMP
''' <summary>
''' Holds the fields of one outgoing message. It has no logic, and every property reads or writes
''' its backing field directly.
''' </summary>
Public Class OutboxMsg
#Region "Class Variables"
    Private intMessageID As Integer = 0
    Private strSubject As String = ""
    Private strFrom As String = ""
    Private strTo As String = ""
    Private intcontactID As Integer = 0
    Private strReplyTo As String = ""
    Private strAttachment As String = ""
    Private strPlain As String = ""
    Private strHTML As String = ""
    Private blnIsPlain As Boolean = False
    Private blnIsHTML As Boolean = False
    ''' <summary>
    ''' Set to the time the object is constructed, not the time the message is sent.
    ''' </summary>
    Private dtCreateDate As DateTime = Now()
    Private intSavedMessageID As Integer = 0
    Private intTempMessageID As Integer = 0
    Private intCampaignID As Integer = 0
    Private strGUID As String = ""
    Private strCharset As String = ""
#End Region

#Region "Public Properties"
    Public Property MessageID() As Integer
        Get
            Return intMessageID
        End Get
        Set(ByVal Value As Integer)
            intMessageID = Value
        End Set
    End Property
    Public Property Charset() As String
        Get
            Return strCharset
        End Get
        Set(ByVal Value As String)
            strCharset = Value
        End Set
    End Property
    Public Property Subject() As String
        Get
            Return strSubject
        End Get
        Set(ByVal Value As String)
            strSubject = Value
        End Set
    End Property
    Public Property From() As String
        Get
            Return strFrom
        End Get
        Set(ByVal Value As String)
            strFrom = Value
        End Set
    End Property
    Public Property sTo() As String
        Get
            Return strTo
        End Get
        Set(ByVal Value As String)
            strTo = Value
        End Set
    End Property
    Public Property ContactId() As Integer
        Get
            Return intcontactID
        End Get
        Set(ByVal Value As Integer)
            intcontactID = Value
        End Set
    End Property
    Public Property ReplyTo() As String
        Get
            Return strReplyTo
        End Get
        Set(ByVal Value As String)
            strReplyTo = Value
        End Set
    End Property
    Public Property Attachment() As String
        Get
            Return strAttachment
        End Get
        Set(ByVal Value As String)
            strAttachment = Value
        End Set
    End Property
    Public Property Plain() As String
        Get
            Return strPlain
        End Get
        Set(ByVal Value As String)
            strPlain = Value
        End Set
    End Property
    Public Property HTML() As String
        Get
            Return strHTML
        End Get
        Set(ByVal Value As String)
            strHTML = Value
        End Set
    End Property
    Public Property IsPlain() As Boolean
        Get
            Return blnIsPlain
        End Get
        Set(ByVal Value As Boolean)
            blnIsPlain = Value
        End Set
    End Property
    Public Property IsHTML() As Boolean
        Get
            Return blnIsHTML
        End Get
        Set(ByVal Value As Boolean)
            blnIsHTML = Value
        End Set
    End Property
    Public Property CreateDate() As DateTime
        Get
            Return dtCreateDate
        End Get
        Set(ByVal Value As DateTime)
            dtCreateDate = Value
        End Set
    End Property
    Public Property Guid() As String
        Get
            Return strGUID
        End Get
        Set(ByVal Value As String)
            strGUID = Value
        End Set
    End Property
    Public Property SavedMessageID() As Integer
        Get
            Return intSavedMessageID
        End Get
        Set(ByVal Value As Integer)
            intSavedMessageID = Value
        End Set
    End Property
    Public Property TempMessageID() As Integer
        Get
            Return intTempMessageID
        End Get
        Set(ByVal Value As Integer)
            intTempMessageID = Value
        End Set
    End Property
    Public Property CampaignID() As Integer
        Get
            Return intCampaignID
        End Get
        Set(ByVal Value As Integer)
            intCampaignID = Value
        End Set
    End Property
#End Region
End Class

''' <summary>
''' Runs a campaign send. Set CampaignID and SavedMessageID, plus the throttle settings if used,
''' before calling SendSavedMessage.
''' </summary>
Public Class Queue
#Region "Class Variables"
    ''' <summary>
    ''' Its BatchMode is switched on for a run and set back to False at campaignend and on the error
    ''' exits that reset it.
    ''' </summary>
    Private clsDB As New Database
    Private clsSettings As Settings
    Private mailman As New MailMan
    ''' <summary>
    ''' A fresh Email is created for each contact, so headers and related files never carry over
    ''' between recipients.
    ''' </summary>
    Private email As New Email
    Private clsContact As New Contact

    Private intTotalEmails As Integer
    ''' <summary>
    ''' Counts messages sent since the last throttle pause and goes back to 0 at each pause. It is a
    ''' Double because it is also passed as the SendMessage event's second argument.
    ''' </summary>
    Private dblIntervalCount As Double
    ''' <summary>
    ''' Throttle pause length in seconds; it is multiplied by 1000 for the timer.
    ''' </summary>
    Private intInterval As Integer
    Private intTimeElapsed As Integer = 0
    Private blnThrottle As Boolean
    ''' <summary>
    ''' Number of messages between throttle pauses.
    ''' </summary>
    Private intMsgNum As Integer
    ''' <summary>
    ''' Cancel flag shared with outside callers. SendSavedMessage declares a local of the same name,
    ''' so the loop reaches this field only as Me.blnCancel.
    ''' </summary>
    Private blnCancel As Boolean = False
    Private intCampaignid As Integer
    Private intSavedMessageID As Integer
    ''' <summary>
    ''' Drives the throttle pause: TimerDone clears Enabled, and that ends the wait loop in
    ''' SendSavedMessage.
    ''' </summary>
    Private t As New Timers.Timer
    Private clsVersionInfo As New VersionInfo
    ''' <summary>
    ''' Created only when needed and released after the HTML has been processed.
    ''' </summary>
    Private wb As System.Windows.Forms.WebBrowser
    Private clsQuota As New Quota
#End Region

#Region "Events"
    ''' <summary>
    ''' Reports progress text to listeners, along with the current throttle count or 0.
    ''' </summary>
    Public Event SendMessage(ByVal msg As String, ByVal dblInterval As Double)
    ''' <summary>
    ''' Raised once for each contact that is not skipped, whether or not queueing succeeded.
    ''' </summary>
    Public Event SaveResult(ByVal intCampaignID As Integer, ByVal strEmail As String, ByVal blnResult As Boolean)
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Unlocks the mail component once per Queue and connects the timer's Elapsed event to
    ''' TimerDone.
    ''' </summary>
    Public Sub New()
        mailman.UnlockComponent("YOUR-CHILKAT-UNLOCK-CODE")
        AddHandler t.Elapsed, AddressOf TimerDone
    End Sub
#End Region

#Region "Class Properties"
    Public Property IntervalNum() As Double
        Get
            Return dblIntervalCount
        End Get
        Set(ByVal Value As Double)
            dblIntervalCount = Value
        End Set
    End Property
    Public Property Throttle() As Boolean
        Get
            Return blnThrottle
        End Get
        Set(ByVal Value As Boolean)
            blnThrottle = Value
        End Set
    End Property
    Public Property Interval() As Integer
        Get
            Return intInterval
        End Get
        Set(ByVal Value As Integer)
            intInterval = Value
        End Set
    End Property
    Public Property MessagesBetweenInterval() As Integer
        Get
            Return intMsgNum
        End Get
        Set(ByVal Value As Integer)
            intMsgNum = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting this to True from outside stops the send at the next check, which comes after the
    ''' current contact is handled.
    ''' </summary>
    Public Property Cancelled() As Boolean
        Get
            Return blnCancel
        End Get
        Set(ByVal Value As Boolean)
            blnCancel = Value
        End Set
    End Property
    Public Property SavedMessageID() As Integer
        Get
            Return intSavedMessageID
        End Get
        Set(ByVal Value As Integer)
            intSavedMessageID = Value
        End Set
    End Property
    Public Property CampaignID() As Integer
        Get
            Return intCampaignid
        End Get
        Set(ByVal Value As Integer)
            intCampaignid = Value
        End Set
    End Property
#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Steps run in this order: settings, login check, contact count, HTML preparation, then the
    ''' page-by-page send loop. Every GoTo leads to campaignend, which resets BatchMode.
    ''' </summary>
    Public Sub SendSavedMessage()
        'The sole purpose of this function is to grab the next email address to be
        'sent a message, page by page, until there are no more left to send.
        Dim success As Boolean = False
        Dim campaign As Campaign
        Dim outbox As New Message
        Dim grp As New Group
        Dim clsCampaignResult As CampaignResult = Nothing
        Dim objRange As Decimal
        ' Local flag that holds the campaign's SendOnce setting and has nothing to do with user
        ' cancellation. When True, each contact is checked against existing campaign results so
        ' nobody receives the campaign twice.
        Dim blnCancel As Boolean
        Dim successCount As Double = 0
        Dim drContact As DataRow
        Dim dsContact As New DataSet
        Dim blnIsDuplicate As Boolean = False
        Dim drRow As DataRow = Nothing
        Dim intCurrentCount As Integer
        Dim intPageCount As Integer
        Dim intCurrentGroupID As Integer = 0
        Dim intContactCount As Integer = 0
        Dim intTotalPages As Integer
        Dim strGroupName As String
        Dim strHTML As New System.Text.StringBuilder
        Dim strPlain As New System.Text.StringBuilder
        Dim strImages As New System.Text.StringBuilder
        Dim drChilkatCIDs As Collections.ArrayList = New Collections.ArrayList
        Dim strServerName As String = ""

        clsDB.BatchMode = True

        RaiseEvent SendMessage("Getting SMTP Settings...", 0)

        clsSettings = clsDB.GetSettings()
        campaign = clsDB.GetCampaign(intCampaignid)
        ' The Running status is saved and the campaign list refreshed before any network work, so
        ' the UI shows the campaign as active.
        campaign.Status = Campaign.enumStatus.Running
        clsDB.UpdateCampaignSettings(campaign)

        frmMain.GetCampaigns()

        Application.DoEvents()

        blnCancel = campaign.SendOnce

        With clsSettings
            ' Keeps the host name as the user entered it, for status messages, before the next
            ' line may swap the host used for the connection.
            strServerName = clsSettings.SMTPServer
            If clsSettings.SMTPServer = "smtp.mailer.example" Then clsSettings.SMTPServer = "smtp.sendgrid.net"
            mailman.ConnectTimeout = .SMTPTimeout
            mailman.SmtpHost = .SMTPServer
            mailman.SmtpPort = .SMTPPort
            ' Credentials are passed to the mailer only when the settings say authentication is
            ' required.
            If clsSettings.SMTPAuthRequired Then
                mailman.SmtpUsername = .SMTPUserName
                mailman.SmtpPassword = .SMTPPassword
            End If
            mailman.SmtpSsl = .SMTPSSL
            mailman.StartTLS = .SMTPTLS
        End With

        'Check that we can connect to the SMTP Server using the user's credentials.
        RaiseEvent SendMessage("Attempting to connect to SMTP Server " & strServerName & ". Please wait ...", 0)
        Try
            Application.DoEvents()
            ' Checks connection and login before any contact is touched. On failure the campaign
            ' goes back to Draft and the user is offered the settings form.
            success = mailman.VerifySmtpLogin
            If success = False Then
                UpdateStatus(campaign, Campaign.enumStatus.Draft)
                ' The error text is reworded so the log prefix and host name match what the user
                ' configured.
                RaiseEvent SendMessage("Connection to SMTP Server failed: " & mailman.LastErrorText.Replace("ChilkatLog:", "EMP Log:").Replace("smtp.sendgrid.net", "smtp.mailer.example"), 0)
                Dim result1 As DialogResult = MessageBox.Show("Cannot send outgoing mail yet because you have not entered your outgoing mail settings. Would you like to configure your outgoing mail settings?", "Outgoing Mail Settings Required", MessageBoxButtons.YesNo)
                If result1 = DialogResult.No Then
                    Return
                Else
                    Dim frmSMTPSettings As New frmSMTPSettings
                    frmSMTPSettings.Show()
                    Return
                End If
            Else
                RaiseEvent SendMessage("Connected to " & strServerName & "!", 0)
            End If
        Catch ex As Exception
            RaiseEvent SendMessage("Did not connect to SMTP Server: " & ex.Message.Replace("smtp.sendgrid.net", "smtp.mailer.example"), 0)
            UpdateStatus(campaign, Campaign.enumStatus.Draft)
            clsDB.BatchMode = False
            Return
        End Try
        Try
            ' Closes the connection opened by the login check and ignores any error, since each
            ' send goes through the queue afterwards.
            mailman.CloseSmtpConnection()
        Catch ex As Exception

        End Try
        RaiseEvent SendMessage("Getting contact count...", 0)

        ' A count of zero usually means no assigned message or group, no subscribed contacts, or
        ' everyone already sent to. The campaign returns to Draft.
        intContactCount = clsDB.GetContactCount(intSavedMessageID, intCampaignid)
        If intContactCount = 0 Then
            RaiseEvent SendMessage("No contacts were found. Make sure this campaign has a message assigned to it, that the message is assigned to a group and that the group's contacts are subscribed. Also, campaigns can only be sent to a recipient one time, so you may need to create a new campaign.", dblIntervalCount)
            UpdateStatus(campaign, Campaign.enumStatus.Draft)
            clsDB.BatchMode = False
            Return
        End If

        ' Page count assumes 500 contacts per page. For example, 1,234 contacts give 1234 / 500 =
        ' 2.468, which rounds up to 3 pages.
        objRange = Math.Ceiling(intContactCount / 500)
        intTotalPages = Integer.Parse(objRange)

        Application.DoEvents()

        RaiseEvent SendMessage("Processing email send list...", 0)
        outbox = clsDB.GetSavedMessage(intSavedMessageID)
        If wb Is Nothing Then wb = New System.Windows.Forms.WebBrowser
        ' Setting DocumentText loads the page without blocking, so the loop pumps messages until
        ' the DOM reaches Complete before Images is read.
        wb.DocumentText = outbox.HTML
        Do While wb.ReadyState <> System.Windows.Forms.WebBrowserReadyState.Complete
            Application.DoEvents()
        Loop
        ' Collects the raw src of every image whose src contains "file" in any case. Each of these
        ' local images is embedded later as a related part of every email.
        For Each el As System.Windows.Forms.HtmlElement In wb.Document.Images
            If el.GetAttribute("src").ToLower.Contains("file") Then
                drChilkatCIDs.Add(el.GetAttribute("src"))
            End If
        Next
        If clsVersionInfo.TheVersion = 4 Then
            If campaign.OpenTracking = True Then
                'Insert blank image
                Try
                    Dim body As HtmlElement = wb.Document.Body
                    ' Adds a zero-size image pointing at the bare tracking address. In the contact
                    ' loop that address is replaced with a per-recipient link, so the exact text
                    ' must match the text replaced there.
                    body.InnerHtml = body.InnerHtml & "<img src=""http://app.mailer.example/events/open.aspx"" style=""height:0px;width:0px;"" alt=""o"" />"
                Catch
                    ' Choosing No sets the shared cancel flag, which takes effect at the cancel
                    ' check after the first contact.
                    Dim result As Integer = MessageBox.Show("An error occurred appending links needed for open and click tracking and you'll need to contact support to get this resolved. Campaign will not have open or click tracking. Continue?", "Error", MessageBoxButtons.YesNo)
                    If result = DialogResult.No Then
                        Me.blnCancel = True
                    End If
                End Try
            End If
        End If
        ' Stores the DOM's serialized HTML, including the added image, as the body template for
        ' every contact.
        outbox.HTML = wb.DocumentText
        wb = Nothing
        ' With no plain text, the HTML itself is used as the plain alternative body.
        If String.IsNullOrEmpty(outbox.Plain) Then
            outbox.Plain = outbox.HTML
        End If
        For i As Integer = 0 To intTotalPages - 1
            dsContact = Nothing
            ' Passes the ID of the last contact processed, starting at 0, so each call continues
            ' after the previous page.
            dsContact = clsDB.Get100ContactsForCampaign(intSavedMessageID, intCampaignid, (intCurrentCount))
            Application.DoEvents()
            ' An empty page ends the run at campaignend, without the final status update below.
            If clsDB.blnDatasetIsEmpty(dsContact) Then
                GoTo campaignend
            End If
            For Each drContact In dsContact.Tables(0).Rows

                'Stamp this message with the X-SMTPAPI custom fields and send
                Dim xSMTPAPI As New StringBuilder
                Dim openLink As New StringBuilder
                Dim messageBody As New StringBuilder
                'Track who opens the message.
                messageBody.Append(outbox.HTML)
                ' The quota is checked before each contact. Once EmailCount reaches TotalEmails,
                ' the campaign goes back to Draft and the run stops.
                If clsQuota.IsQuota Then
                    If clsQuota.EmailCount >= clsQuota.TotalEmails Then
                        RaiseEvent SendMessage("Campaign has stopped because you've reached the maximum emails per " & clsQuota.QuotaTypeString & " allowed by " & clsQuota.EmailService & ". To add more email credits, please click Help --> Upgrade.", 0)
                        UpdateStatus(campaign, Campaign.enumStatus.Draft)
                        GoTo campaignend
                    End If
                End If
                ' The contact ID serves both as the paging cursor and as the contact identifier in
                ' the tracking data.
                intCurrentCount = drContact.Item("ID")
                intCurrentGroupID = drContact.Item("GroupID")
                strGroupName = clsDB.GetGroupByID(intCurrentGroupID)
                ' A result is looked up only for send-once campaigns. Any existing result marks
                ' the contact as a duplicate.
                If blnCancel = True Then
                    clsCampaignResult = clsDB.GetCampaignResult(intCampaignid, drContact.Item("Email").ToString())
                Else
                    clsCampaignResult = Nothing
                End If
                If clsCampaignResult Is Nothing Then
                    email = New Email
                    ' GetCharset pulls the character-set name out of the parentheses in the stored
                    ' value.
                    email.Charset = GetCharset(outbox.Charset)
                    email.AddHeaderField("X-CID", intCampaignid)
                    ' The List-Unsubscribe header points to a mailto address built from the
                    ' configured return path.
                    email.AddHeaderField("List-Unsubscribe", "<mailto:" & clsSettings.ReturnPath & ">")
                    email.AddHeaderField("Precedence", "bulk")
                    email.RemoveHeaderField("X-Mailer")

                    'Send the case info with batch send.
                    If clsVersionInfo.TheVersion = 4 Then
                        ' The X-SMTPAPI unique_args let SendGrid events be tied back to campaign,
                        ' list and contact. Text values are JSON-escaped inside the JSON quotes.
                        xSMTPAPI.Append("{""unique_args"":{""campaignid"":""###campaignid###"",""campaignname"":""###campaignname###"",""listid"":""###listid###"",""listname"":""###listname###"",""contactid"":""###contactid###""}}")

                        ' Numeric IDs are inserted as they are; text values go through JsonEscape
                        ' so quotes or backslashes in names keep the header valid JSON.
                        xSMTPAPI.Replace("###campaignid###", campaign.CampaignID)
                        xSMTPAPI.Replace("###campaignname###", JsonEscape(campaign.CampaignName))
                        xSMTPAPI.Replace("###listid###", intCurrentGroupID)
                        xSMTPAPI.Replace("###listname###", JsonEscape(strGroupName))
                        xSMTPAPI.Replace("###contactid###", intCurrentCount)
                        email.AddHeaderField("X-SMTPAPI", xSMTPAPI.ToString())

                        If campaign.OpenTracking = True Then
                            ' Builds the per-recipient open-tracking link. Each text value is
                            ' URL-encoded, so a name such as "A&B" cannot break the query string.
                            openLink.Append("http://app.mailer.example/events/open.aspx")
                            openLink.Append("?uid=" & UrlEncode(clsSettings.SMTPUserName))
                            openLink.Append("&cid=" & campaign.CampaignID)
                            openLink.Append("&cname=" & UrlEncode(campaign.CampaignName))
                            openLink.Append("&lid=" & intCurrentGroupID)
                            openLink.Append("&lname=" & UrlEncode(strGroupName))
                            openLink.Append("&pid=" & intCurrentCount)
                            openLink.Append("&e=" & UrlEncode(drContact.Item("Email").ToString()))
                            ' Replaces the bare tracking address added earlier with this
                            ' recipient's full link, in this contact's body copy only.
                            messageBody.Replace("http://app.mailer.example/events/open.aspx", openLink.ToString)
                        End If
                    End If

                    email.FromName = clsSettings.SenderName
                    email.FromAddress = clsSettings.SenderEmail
                    email.ReplyTo = outbox.ReplyTo
                    ' Bounces go to the message's reply-to address, not to the sender address.
                    email.BounceAddress = outbox.ReplyTo
                    email.AddTo("", drContact.Item("Email").ToString())
                    ' The subject uses the string overload, which returns a new string. The body
                    ' uses the StringBuilder overload, which edits messageBody in place.
                    email.Subject = Personalize(drContact, outbox.Subject)
                    Personalize(drContact, messageBody)

                    For Each strRef As String In drChilkatCIDs
                        Dim cID As String
                        Dim strURL As String = strRef
                        If strRef.ToLower.StartsWith("file:///") Then
                            strRef = strRef.Replace("file:///", "")
                        ElseIf strRef.ToLower.StartsWith("file://") Then
                            strRef = strRef.Replace("file://", "")
                        ElseIf strRef.ToLower.StartsWith("file:/") Then
                            strRef = strRef.Replace("file:/", "")
                        ElseIf strRef.ToLower.StartsWith("file:") Then
                            strRef = strRef.Replace("file:", "")
                        End If
                        ' Embeds the file and returns its content ID. Every copy of the original
                        ' src in the body is then pointed at that embedded part.
                        cID = email.AddRelatedFile(strRef)
                        messageBody.Replace(strURL, "cid:" & cID)
                    Next

                    email.SetHtmlBody(messageBody.ToString())
                    email.AddPlainTextAlternativeBody(Personalize(drContact, outbox.Plain))
                    'If the email has an attachment, attempt to add it.
                    If Len(outbox.Attachment) > 2 Then
                        Try
                            email.AddFileAttachment(outbox.Attachment)
                        Catch attachEx As Exception
                            RaiseEvent SendMessage("Could not add attachment: " & If(attachEx.InnerException IsNot Nothing, attachEx.InnerException.ToString(), attachEx.Message), 0)
                            UpdateStatus(campaign, Campaign.enumStatus.Draft)
                            clsDB.BatchMode = False
                            Return
                        End Try
                    End If
                    'Send the email.
                    success = mailman.SendQ(email)
                    If success = False Then
                        RaiseEvent SendMessage("Failed to queue: " & drContact.Item("Email").ToString(), 0)
                    Else
                        If clsQuota.IsQuota Then
                            ' The quota count goes up only for messages that were queued
                            ' successfully.
                            clsQuota.EmailCount = clsQuota.EmailCount + 1
                        End If
                        successCount = successCount + 1
                        RaiseEvent SendMessage("Sent " & drContact.Item("Email").ToString(), 0)
                    End If
                    'Save the result for open tracking or failed email notification.
                    RaiseEvent SaveResult(campaign.CampaignID, drContact.Item("Email").ToString(), success)
                    ' For example, with 50 messages per pause and a 30-second interval, the 50th
                    ' attempt resets the count and starts a 30000 ms timer. The loop then spins
                    ' until TimerDone clears Enabled. Failed attempts count toward the 50, and
                    ' skipped duplicates do not.
                    If blnThrottle = True Then
                        dblIntervalCount = dblIntervalCount + 1
                        If dblIntervalCount = intMsgNum Then
                            dblIntervalCount = 0
                            RaiseEvent SendMessage("Waiting " & intInterval & " seconds to send the next " & intMsgNum & " messages ", dblIntervalCount)
                            Application.DoEvents()
                            intTimeElapsed = 0
                            t.Interval = intInterval * 1000
                            t.Enabled = True
                            t.Start()
                            While t.Enabled
                                'wait for it
                            End While
                        End If
                    End If

                Else
                    ' Skipped duplicates are not counted as successes and do not advance the
                    ' throttle count.
                    RaiseEvent SendMessage("Skipping duplicate " & drContact.Item("Email").ToString(), 0)
                End If
                Application.DoEvents()

                'Now check if the cancel button was clicked.
                If Me.blnCancel = True Then
                    ' The user cancel flag is checked after every contact, whether sent or
                    ' skipped. The run stops with status Cancelled.
                    UpdateStatus(campaign, Campaign.enumStatus.Cancelled)
                    RaiseEvent SendMessage("Cancelled by user.", dblIntervalCount)
                    GoTo campaignend
                End If

            Next
        Next
        ' Zero successes, for instance when every contact was a duplicate, puts the campaign back
        ' in Draft. Otherwise it is marked Sent and the saved message is recorded as sent.
        If successCount = 0 Then
            RaiseEvent SendMessage("No contacts were found. Make sure this campaign has a message assigned to it, that the message is assigned to a group and that the group's contacts are subscribed. Also, campaigns can only be sent to a recipient one time, so you may need to create a new campaign.", dblIntervalCount)
            UpdateStatus(campaign, Campaign.enumStatus.Draft)
        Else
            UpdateStatus(campaign, Campaign.enumStatus.Sent)
            clsDB.InsertSavedToSent(intSavedMessageID)
            RaiseEvent SendMessage("Successfully sent " & successCount & " outgoing messages. Mailing completed.", 0)
        End If
' Shared exit point for empty pages, the quota limit, cancellation and normal completion.
campaignend:
        dsContact = Nothing
        clsDB.BatchMode = False
    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Saves the new status, refreshes the main form's campaign list and pumps messages so the
    ''' change appears at once.
    ''' </summary>
    Private Sub UpdateStatus(ByRef clsCampaign As Campaign, ByVal intStatus As Campaign.enumStatus)
        clsCampaign.Status = intStatus
        clsDB.UpdateCampaignSettings(clsCampaign)
        frmMain.GetCampaigns()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Returns the text between the first "(" and the first ")". For example, "Western
    ''' (iso-8859-1)" gives "iso-8859-1". Both parentheses must be present, with "(" first, or
    ''' Substring throws.
    ''' </summary>
    Private Function GetCharset(ByVal strCharset As String) As String
        Dim intFirstPos As Integer = 0
        Dim intSecondPos As Integer = 0
        intFirstPos = strCharset.IndexOf("(")
        intSecondPos = strCharset.IndexOf(")")
        Dim str1 As String = strCharset.Substring(intFirstPos + 1, intSecondPos - intFirstPos - 1)
        Return str1
    End Function
    ''' <summary>
    ''' Backslashes are doubled before quotes are escaped, so the backslashes added for quotes are
    ''' not doubled again. For example, a"b\c becomes a\"b\\c. Nothing in returns Nothing.
    ''' </summary>
    Friend Shared Function JsonEscape(ByVal strValue As String) As String
        If strValue Is Nothing Then Return strValue
        Return strValue.Replace("\", "\\").Replace("""", "\""")
    End Function
    ''' <summary>
    ''' Replaces each placeholder in the builder with the matching contact column. Matching is
    ''' case-sensitive, and every column listed must exist in the row or Item throws.
    ''' </summary>
    Private Sub Personalize(ByRef drRow As DataRow, ByRef strHTM As StringBuilder)
        strHTM.Replace("###EMAIL###", drRow.Item("Email").ToString())
        strHTM.Replace("###FIRSTNAME###", drRow.Item("FirstName").ToString())
        strHTM.Replace("###LASTNAME###", drRow.Item("LastName").ToString())
        strHTM.Replace("###JOBTITLE###", drRow.Item("JobTitle").ToString())
        strHTM.Replace("###COMPANY###", drRow.Item("Company").ToString())
        strHTM.Replace("###ADDRESS###", drRow.Item("Address").ToString())
        strHTM.Replace("###CITY###", drRow.Item("City").ToString())
        strHTM.Replace("###STATE###", drRow.Item("State").ToString())
        strHTM.Replace("###ZIPPOSTAL###", drRow.Item("ZipPostal").ToString())
        strHTM.Replace("###COUNTRY###", drRow.Item("Country").ToString())
        strHTM.Replace("###PHONE###", drRow.Item("Phone").ToString())
        strHTM.Replace("###FAX###", drRow.Item("Fax").ToString())
        strHTM.Replace("###CUSTOM1###", drRow.Item("Custom1").ToString())
        strHTM.Replace("###CUSTOM2###", drRow.Item("Custom2").ToString())
        strHTM.Replace("###CUSTOM3###", drRow.Item("Custom3").ToString())
        strHTM.Replace("###CUSTOM4###", drRow.Item("Custom4").ToString())
        strHTM.Replace("###CUSTOM5###", drRow.Item("Custom5").ToString())
        strHTM.Replace("###SUBSCRIBED###", drRow.Item("Subscribed").ToString())
        strHTM.Replace("###NOTES###", drRow.Item("Notes").ToString())
        strHTM.Replace("###SUBSCRIBEDATE###", drRow.Item("SubscribeDate").ToString())
    End Sub
    ''' <summary>
    ''' Applies the same placeholder set as the StringBuilder overload, on a new builder, so the
    ''' source string is not changed. Keep both lists the same.
    ''' </summary>
    Private Function Personalize(ByRef drRow As DataRow, ByRef strPlain As String) As String
        Dim strNew As New StringBuilder
        strNew.Append(strPlain)
        strNew.Replace("###EMAIL###", drRow.Item("Email").ToString())
        strNew.Replace("###FIRSTNAME###", drRow.Item("FirstName").ToString())
        strNew.Replace("###LASTNAME###", drRow.Item("LastName").ToString())
        strNew.Replace("###JOBTITLE###", drRow.Item("JobTitle").ToString())
        strNew.Replace("###COMPANY###", drRow.Item("Company").ToString())
        strNew.Replace("###ADDRESS###", drRow.Item("Address").ToString())
        strNew.Replace("###CITY###", drRow.Item("City").ToString())
        strNew.Replace("###STATE###", drRow.Item("State").ToString())
        strNew.Replace("###ZIPPOSTAL###", drRow.Item("ZipPostal").ToString())
        strNew.Replace("###COUNTRY###", drRow.Item("Country").ToString())
        strNew.Replace("###PHONE###", drRow.Item("Phone").ToString())
        strNew.Replace("###FAX###", drRow.Item("Fax").ToString())
        strNew.Replace("###CUSTOM1###", drRow.Item("Custom1").ToString())
        strNew.Replace("###CUSTOM2###", drRow.Item("Custom2").ToString())
        strNew.Replace("###CUSTOM3###", drRow.Item("Custom3").ToString())
        strNew.Replace("###CUSTOM4###", drRow.Item("Custom4").ToString())
        strNew.Replace("###CUSTOM5###", drRow.Item("Custom5").ToString())
        strNew.Replace("###SUBSCRIBED###", drRow.Item("Subscribed").ToString())
        strNew.Replace("###NOTES###", drRow.Item("Notes").ToString())
        strNew.Replace("###SUBSCRIBEDATE###", drRow.Item("SubscribeDate").ToString())
        Return strNew.ToString()
    End Function
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Clearing Enabled stops the timer from firing again and ends the throttle wait loop in
    ''' SendSavedMessage.
    ''' </summary>
    Sub TimerDone(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        t.Enabled = False
    End Sub
#End Region
End Class
End Namespace
