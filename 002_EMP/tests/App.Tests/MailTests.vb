Imports System.ComponentModel

''' <summary>
''' The mail jobs against a local SMTP/POP3 sink: the SMTP and POP3 login tests of the settings forms, and a campaign
''' sent by MailSender with the program's settings pointing at the sink.
''' </summary>
Public Class MailTests
    Inherits ScratchDatabase
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new class instance for each test, so each test gets its own sink and ports.
    ''' </summary>
    Private ReadOnly sink As New MailSink
    Private ReadOnly clsQuota As New Quota
    ''' <summary>
    ''' Taken when the instance is made, before any test changes the quota, so Cleanup can put these
    ''' three values back.
    ''' </summary>
    Private ReadOnly strQuota() As String = {clsQuota.IsQuota, clsQuota.TotalEmails, clsQuota.EmailCount}
    Private ms As MailSender
    Private ReadOnly sbLog As New Text.StringBuilder

    ''' <summary>
    ''' Stops the sink, restores the quota, and only then lets the base class restore
    ''' XDG_CONFIG_HOME and stop the dialog timer.
    ''' </summary>
    Private Sub Cleanup() Implements IDisposable.Dispose
        sink.Dispose()
        clsQuota.IsQuota = strQuota(0) : clsQuota.TotalEmails = strQuota(1) : clsQuota.EmailCount = strQuota(2)
        MyBase.Dispose()
    End Sub

    ''' <summary>Settings ▸ SMTP Settings with the sink typed in, then Test; returns the log the test window lists.</summary>
    Private Function SmtpTest(ByVal strPwd As String) As String
        Dim frm As New frmSMTPSettings
        Shown(frm)
        frm.txtSMTPServer.Text = "127.0.0.1"
        frm.txtPort.Text = sink.SmtpPort
        frm.txtTimeout.Text = "10"
        frm.CheckBox1.Checked = True
        frm.txtUser.Text = sink.User
        frm.txtPwd.Text = strPwd
        frm.btnTest.PerformClick()
        ' The Test button opens a frmTest; Last takes the newest one in case an earlier window is
        ' still open.
        Dim t As frmTest = Application.OpenForms.OfType(Of frmTest).Last
        Dim strLog As String = String.Join(vbLf, t.lstResults.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        t.Close()
        frm.Close()
        Return strLog
    End Function

    <Fact>
    Public Sub SmtpTestLogsGoodLogin()
        Dim strLog As String = SmtpTest(sink.Password)
        Assert.StartsWith("Connection successful!", strLog)
        Assert.Contains("235 2.7.0 Authentication successful", strLog)
        ' The password typed in must never appear in the log the test window shows.
        Assert.DoesNotContain(sink.Password, strLog)
    End Sub

    <Fact>
    Public Sub SmtpTestLogsRefusedLogin()
        Dim strLog As String = SmtpTest("wrong")
        Assert.StartsWith("Connection failed!", strLog)
        Assert.Contains("535 5.7.8 Username and Password not accepted", strLog)
    End Sub

    <Fact>
    Public Sub PopTestLogsIn()
        Dim frm As New frmPOPSettings
        Shown(frm)
        frm.txtServer.Text = "127.0.0.1"
        frm.txtPort.Text = sink.PopPort
        frm.txtUserName.Text = sink.User
        frm.txtPassword.Text = sink.Password
        frm.btnTest.PerformClick()
        Dim t As frmTest = Application.OpenForms.OfType(Of frmTest).Last
        Assert.Equal("Connection successful!", t.lstResults.Items(0).Text)
        ' The sink's POP3 login reply shows up among the lines the test window lists.
        Assert.Contains(t.lstResults.Items.Cast(Of ListViewItem), Function(i) i.Text.Contains("+OK logged in"))
        t.Close()
        frm.Close()
    End Sub

    ''' <summary>
    ''' SMTP settings pointing at the sink, a campaign whose message (subject, body, attachment) goes to group A,
    ''' and the contacts: A holds Ann, Bob and the unsubscribed Cy; Dan is in group B.
    ''' </summary>
    Private Function NewCampaign(ByRef intMessageID As Integer) As Integer
        ' Settings with login, sender and return path; then a quota of 100 starting at 0, so
        ' EmailCount afterwards equals the number of messages sent.
        Dim s As Settings = clsDB.GetSettings
        s.SMTPServer = "127.0.0.1" : s.SMTPPort = sink.SmtpPort : s.SMTPTimeout = 10
        s.SMTPAuthRequired = True : s.SMTPUserName = sink.User : s.SMTPPassword = sink.Password
        s.SenderName = "Shop" : s.SenderEmail = "shop@example.test" : s.ReturnPath = "return@example.test"
        clsDB.UpdateSMTPSettings(s)
        clsQuota.IsQuota = True : clsQuota.TotalEmails = 100 : clsQuota.EmailCount = 0

        Dim intA As Integer = NewGroup("A"), intB As Integer = NewGroup("B")
        For Each strName As String In {"Ann", "Bob", "Cy", "Dan"}
            Dim c As New Contact
            c.ID = -1
            c.GroupID = If(strName = "Dan", intB, intA)
            c.Email = strName.ToLower & "@example.test"
            c.FirstName = strName
            ' Cy is in group A but unsubscribed, so a correct send skips him.
            c.Subscribed = strName <> "Cy"
            clsDB.SaveContact(c)
        Next

        ' The message names its attachment by file name only; the file is put under the scratch
        ' folder, where the send picks it up.
        Dim strAttach As String = Path.Combine(strDir, "emp", "Attachments")
        Directory.CreateDirectory(strAttach)
        File.WriteAllText(Path.Combine(strAttach, "prices.txt"), "price list")
        Dim msg As New EMP.Message
        ' ###FIRSTNAME### in the subject and body is filled in for each recipient, giving "News
        ' for Bob".
        msg.Subject = "News for ###FIRSTNAME###"
        msg.HTML = "<p>Dear ###FIRSTNAME###</p>"
        msg.Attachment = "prices.txt"
        msg.Charset = "Unicode (utf-8)"
        msg.Groups.Add(clsDB.GetGroupByName("A"))
        intMessageID = clsDB.InsertMessageToSaved(msg)
        Dim cmp As New Campaign
        cmp.CampaignName = "Spring"
        cmp.GUID = Guid.NewGuid.ToString
        Dim intID As Integer = clsDB.InsertCampaignSettings(cmp)
        clsDB.InsertCampaignMessage(intID, intMessageID)
        Return intID
    End Function

    ''' <summary>Sends the campaign's message as frmMain's worker does, collecting the progress text.</summary>
    Private Sub Send(ByVal intCampaignID As Integer, ByVal intMessageID As Integer)
        ' The worker is never run. SendSavedMessage is called directly on this thread with it, and
        ' the worker only carries the progress reports that sbLog collects.
        Dim bw As New BackgroundWorker With {.WorkerReportsProgress = True}
        AddHandler bw.ProgressChanged, Sub(o, e) sbLog.Append(e.UserState)
        ms = New MailSender
        ms.SavedMessageID = intMessageID
        ms.CampaignID = intCampaignID
        ms.SendSavedMessage(bw, New DoWorkEventArgs(intCampaignID))
    End Sub

    <Fact>
    Public Sub SendsCampaignToSubscribedContactsOfItsGroups()
        Dim intMessageID As Integer
        Dim intID As Integer = NewCampaign(intMessageID)
        Send(intID, intMessageID)

        ' Only Ann and Bob, in that order: Cy is unsubscribed and Dan is in group B, which the
        ' message isn't sent to.
        Assert.Equal({"ann@example.test", "bob@example.test"}, sink.Recipients.ToArray)
        ' Index 1 is the second accepted message, the one sent to Bob.
        Dim m As MimeKit.MimeMessage = sink.Message(1)
        Assert.Equal("Shop", m.From.Mailboxes.Single.Name)
        Assert.Equal("shop@example.test", m.From.Mailboxes.Single.Address)
        Assert.Equal("bob@example.test", m.To.ToString)
        Assert.Equal("News for Bob", m.Subject)
        Assert.Contains("Dear Bob", m.HtmlBody)
        Assert.Equal("prices.txt", m.Attachments.Single.ContentDisposition.FileName)
        Assert.True(clsDB.GetCampaignResult(intID, "ann@example.test").Success)
        Assert.Equal(Campaign.enumStatus.Sent, clsDB.GetCampaign(intID).Status)
        ' Two messages went out, so the quota count rose from 0 to 2.
        Assert.Equal(2, clsQuota.EmailCount)
        Assert.Contains("Successful: 2", sbLog.ToString)
    End Sub

    <Fact>
    Public Sub CancelStopsRunningSend()
        Dim intMessageID As Integer
        Dim intID As Integer = NewCampaign(intMessageID)
        ' The first Received sets Cancelled before the sink answers 250, so the sender sees it
        ' before the next contact, and exactly one message arrives.
        AddHandler sink.Received, Sub() ms.Cancelled = True
        Send(intID, intMessageID)

        Assert.Single(sink.Messages)
        Assert.Equal(Campaign.enumStatus.Cancelled, clsDB.GetCampaign(intID).Status)
        Assert.Contains("Cancel request sent.", sbLog.ToString)
    End Sub

    <Fact>
    Public Sub ManySendFailuresCancelTheCampaign()
        Dim intMessageID As Integer
        Dim intID As Integer = NewCampaign(intMessageID)
        ' Twenty-six more subscribed contacts in group A, all of which the sink will refuse with
        ' 550.
        For i As Integer = 1 To 26
            clsDB.SaveContact(New Contact With {.ID = -1, .GroupID = clsDB.GetGroupByName("A").ID, .Email = "bad" & i & "@example.test", .Subscribed = True})
        Next
        ' Set before sending, so every bad… recipient fails at RCPT.
        sink.RefuseTo = "bad"
        Send(intID, intMessageID)

        Assert.Contains("high number of send failures", sbLog.ToString)
        Assert.Equal(Campaign.enumStatus.Cancelled, clsDB.GetCampaign(intID).Status)
    End Sub
End Class
