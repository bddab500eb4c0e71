' Campaign jobs driven through EMP's own campaign wizard (its default instance, as frmMain uses it),
' its dialogs and the Database class, on the program's own database (as frmMain uses it).
Public Class CampaignTests
    Implements IDisposable

    ''' <summary>
    ''' The Database instance the test uses to seed groups and contacts and to read back what the
    ''' forms saved, on the same data the wizard and frmMain work on.
    ''' </summary>
    Private ReadOnly clsDB As New Database
    Private ReadOnly dlg As New Dialogs
    Private ReadOnly strStamp As String = Guid.NewGuid.ToString("N").Substring(0, 8)

    ''' <summary>The wizard's data folder (templates, editor and preview pages), put in place as run-emp.sh does.</summary>
    Shared Sub New()
        ' Copies every file under the build output's emp4_4 folder to the same relative path under
        ' ApplicationData\emp4_4. The relative part is strFile.Substring(strData.Length + 1),
        ' where the +1 drops the separator, so ".../emp4_4/emailtemplates/global.css" goes to
        ' "emailtemplates/global.css". Files already there are not overwritten.
        Dim strData As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "emp4_4")
        Dim strAppData As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        For Each strFile As String In Directory.GetFiles(strData, "*", SearchOption.AllDirectories)
            Dim strTo As String = Path.Combine(strAppData, "emp4_4", strFile.Substring(strData.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(strTo))
            If Not File.Exists(strTo) Then File.Copy(strFile, strTo)
        Next
    End Sub

    ''' <summary>
    ''' Setting a My.Forms default instance to Nothing makes the next read of it build a new form,
    ''' so no wizard state carries over from an earlier test.
    ''' </summary>
    Public Sub New()
        ' a wizard made on this database
        Global.My.MyProject.Forms.frmCampaignWiz = Nothing
    End Sub

    ''' <summary>
    ''' Runs after each test. Hiding, rather than closing, leaves the default instance in place
    ''' until the next test's constructor drops it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        dlg.Dispose()
        Wizard.Hide()
    End Sub

    ''' <summary>
    ''' Reads through My.Forms on every call, so after any reset it returns the newly built wizard
    ''' rather than a stale reference.
    ''' </summary>
    Private Shared ReadOnly Property Wizard As frmCampaignWiz
        Get
            Return Global.My.MyProject.Forms.frmCampaignWiz
        End Get
    End Property

    ''' <summary>
    ''' Pumps the message queue before and after the click, so messages the form queued before the
    ''' handler ran, and during it, are handled before the test reads any control.
    ''' </summary>
    Private Shared Sub Click(ByVal btn As Button)
        Application.DoEvents()
        btn.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>A group holding one subscribed contact; returns its name.</summary>
    Private Function NewGroupWithContact() As String
        ' SaveGroup is passed -1 as the ID for a new group, and the new ID is then looked up by
        ' name. The contact's address is what the scheduler tests expect as the only recipient,
        ' and "Ann" is what ###FIRSTNAME### becomes in "News for Ann".
        Dim strGroup As String = "Group " & strStamp
        clsDB.SaveGroup(-1, strGroup)
        Dim c As New Contact
        c.GroupID = clsDB.GetGroupByName(strGroup).ID
        c.Email = strStamp & "@example.test"
        c.FirstName = "Ann"
        clsDB.SaveContact(c)
        Return strGroup
    End Function

    ''' <summary>Runs the wizard as the Campaign Wizard button does, up to step 4.</summary>
    Private Function CreateCampaign(ByVal strGroup As String) As frmCampaignWiz
        ' Hide then Show brings the window up even if it is already shown. CampaignID 0 before
        ' InitGUI starts a new campaign. The later tests read wiz.CampaignID and find the campaign
        ' and its message saved once step 4 is reached.
        Dim wiz As frmCampaignWiz = Wizard
        wiz.Hide()
        wiz.Show()
        wiz.CampaignID = 0
        wiz.InitGUI()
        wiz.txtCampaignName.Text = "Campaign " & strStamp
        Click(wiz.btnNext)
        ' step 2: subject, a personalisation field in the editor, an attachment name
        wiz.txtSubject.Text = "News for ###FIRSTNAME###"
        ' Picks the first entry of the editor's Personalize menu. Several tests rebuild its token
        ' as "###" & Text.ToUpper() & "###" and look for it in saved or previewed HTML.
        wiz.btnPersonalize.SubItems(0).PerformClick()
        wiz.txtAttach.Text = "price list.pdf"
        Click(wiz.btnNext)
        ' step 3: groups
        If strGroup <> "" Then wiz.lstGroups.SetItemChecked(wiz.lstGroups.Items.IndexOf(strGroup), True)
        Click(wiz.btnNext)
        Return wiz
    End Function

    ''' <summary>
    ''' Takes the first saved message ID of the campaign. If the campaign has no saved message,
    ''' Rows(0) throws.
    ''' </summary>
    Private Function SavedMessage(ByVal intCampaignID As Integer) As EMP.Message
        Dim ds As DataSet = clsDB.GetSavedMessageIDsForCampaign(intCampaignID)
        Return clsDB.GetSavedMessage(ds.Tables(0).Rows(0)("SavedMessageID"))
    End Function

    <Fact>
    Public Sub CreateInFourSteps()
        Dim strGroup As String = NewGroupWithContact()
        Dim wiz As frmCampaignWiz = CreateCampaign(strGroup)

        ' The summary shows the group with its count of one contact, and the campaign name,
        ' subject, attachment, personalization token and group all reached the saved records.
        Assert.Same(wiz.tab4, wiz.tabStripMain.SelectedTab)
        Assert.Contains(strGroup & " (1 recipients)", wiz.lblSettingsGroup.Text)
        Assert.Equal("Campaign " & strStamp, clsDB.GetCampaign(wiz.CampaignID).CampaignName)
        Dim msg As EMP.Message = SavedMessage(wiz.CampaignID)
        Assert.Equal("News for ###FIRSTNAME###", msg.Subject)
        Assert.Equal("price list.pdf", msg.Attachment)
        Assert.Contains("###" & wiz.btnPersonalize.SubItems(0).Text.ToUpper() & "###", msg.HTML)
        Assert.Equal(strGroup, CType(msg.Groups(0), Group).Name)
    End Sub

    <Fact>
    Public Sub SaveAndReopen()
        Dim wiz As frmCampaignWiz = CreateCampaign(NewGroupWithContact())
        Dim intID As Integer = wiz.CampaignID
        ' Save and Exit keeps the campaign. Setting CampaignID before InitGUI, then calling
        ' LoadTemplates, reopens it the way the edit button does, and step 2 shows the stored
        ' subject and attachment.
        Click(wiz.btnSaveExit)

        ' as frmMain's Edit Campaign button does
        wiz = Wizard
        wiz.CampaignID = intID
        wiz.Hide()
        wiz.Show()
        wiz.InitGUI()
        wiz.LoadTemplates()
        Assert.Equal("Campaign " & strStamp, wiz.txtCampaignName.Text)
        Click(wiz.btnNext)
        Assert.Same(wiz.tab2, wiz.tabStripMain.SelectedTab)
        Assert.Equal("News for ###FIRSTNAME###", wiz.txtSubject.Text)
        Assert.Equal("price list.pdf", wiz.txtAttach.Text)
    End Sub

    <Fact>
    Public Sub ChangeSubjectFromSummary()
        Dim wiz As frmCampaignWiz = CreateCampaign(NewGroupWithContact())
        ' LoadMe fills the subject dialog from the saved message. Saving it updates both the
        ' stored subject and the summary label.
        wiz.frmSubject.LoadMe()
        Assert.Equal("News for ###FIRSTNAME###", wiz.frmSubject.txtSubject.Text)
        wiz.frmSubject.Show()
        wiz.frmSubject.txtSubject.Text = "Changed"
        Click(wiz.frmSubject.btnSave)

        Assert.Equal("Changed", SavedMessage(wiz.CampaignID).Subject)
        Assert.Equal("The subject line will be: Changed", wiz.lblSettingsSubject.Text)
    End Sub

    <Fact>
    Public Sub ChangeThrottleFromSummary()
        Dim wiz As frmCampaignWiz = CreateCampaign(NewGroupWithContact())
        ' Only the check box and the number are set. The period stays as the dialog loads it, and
        ' the saved campaign then holds 3600 for it.
        wiz.frmThrottle.LoadMe(False, 0)
        wiz.frmThrottle.Show()
        wiz.frmThrottle.chkThrottle.Checked = True
        wiz.frmThrottle.txtNumber.Text = "120"
        Click(wiz.frmThrottle.btnSave)

        Dim c As Campaign = clsDB.GetCampaign(wiz.CampaignID)
        Assert.True(c.ThrottleEnabled)
        Assert.Equal(120, c.ThrottleNumber)
        Assert.Equal(3600, c.ThrottleEvery)

        ' a number past the Integer range keeps the stored one, as text that is no number does
        wiz.frmThrottle.Show()
        ' 99999999999 is past Integer.MaxValue (2147483647), so the save keeps 120 rather than
        ' failing or wrapping.
        wiz.frmThrottle.txtNumber.Text = "99999999999"
        Click(wiz.frmThrottle.btnSave)
        Assert.Equal(120, clsDB.GetCampaign(wiz.CampaignID).ThrottleNumber)
    End Sub

    <Fact>
    Public Sub PreviewMessage()
        Dim wiz As frmCampaignWiz = CreateCampaign(NewGroupWithContact())
        ' Two Prev clicks go from step 4 back to step 2, where Preview is. The written src.htm
        ' still holds the raw token, and the shown frmWeb default instance is hidden afterwards so
        ' later tests start without it.
        Click(wiz.btnPrev)
        Click(wiz.btnPrev)
        Click(wiz.btnPreview)

        Dim strPreview As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "emp4_4", "preview", "src.htm")
        Assert.Contains("###" & wiz.btnPersonalize.SubItems(0).Text.ToUpper() & "###", File.ReadAllText(strPreview))
        Assert.True(Global.My.MyProject.Forms.frmWeb.Visible)
        Global.My.MyProject.Forms.frmWeb.Hide()
    End Sub

    <Fact>
    Public Sub RenameCampaign()
        ' Uses a groupless campaign and the frmCampaign default instance. The button caption is
        ' set before Show, as the rename caller does.
        Dim intID As Integer = CreateCampaign("").CampaignID
        Dim frm As frmCampaign = Global.My.MyProject.Forms.frmCampaign
        frm.intCampaignID = intID
        frm.LoadCampagin()
        frm.btnSave.Text = "Rename"
        frm.Show()
        Assert.Equal("Campaign " & strStamp, frm.TextBox1.Text)
        frm.TextBox1.Text = "Renamed " & strStamp
        Click(frm.btnSave)

        Assert.Equal("Renamed " & strStamp, clsDB.GetCampaign(intID).CampaignName)
    End Sub

    <Fact>
    Public Sub DuplicateCampaign()
        Dim strGroup As String = NewGroupWithContact()
        Dim intID As Integer = CreateCampaign(strGroup).CampaignID
        Dim frm As New frmDuplicate
        frm.LoadMe(intID)
        frm.Show()
        Click(frm.btnSave)

        ' The copy is found by its name, "Copy of Campaign <stamp>"; Single proves exactly one was
        ' made. A different MessageID shows the copy has its own saved message, while the subject
        ' and group are carried over.
        Dim rows() As DataRow = clsDB.GetCampaigns(False).Tables(0).Select("CampaignName = 'Copy of Campaign " & strStamp & "'")
        Assert.Single(rows)
        Dim intCopy As Integer = rows(0)("CampaignID")
        Dim msg As EMP.Message = SavedMessage(intCopy)
        Assert.NotEqual(SavedMessage(intID).MessageID, msg.MessageID)
        Assert.Equal("News for ###FIRSTNAME###", msg.Subject)
        Assert.Equal(strGroup, CType(msg.Groups(0), Group).Name)
    End Sub

    <Fact>
    Public Sub DeleteCampaign()
        Dim intID As Integer = CreateCampaign("").CampaignID
        ' Makes the grid row whose CampaignID matches the current and selected row. dlg.Answer
        ' supplies "Yes" to the confirmation, and after deletion GetCampaign returns a campaign
        ' whose ID is 0.
        Dim main As frmMain = MainWindowTests.Main
        main.GetCampaigns()
        Dim dt As DataTable = CType(main.dg.DataSource, DataTable)
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("CampaignID") = intID Then main.dg.CurrentRowIndex = i : main.dg.Select(i)
        Next
        dlg.Answer = "Yes"
        main.btnDeleteCamp.PerformClick()
        Application.DoEvents()

        Assert.Equal("Are you sure you want to delete the selected campaigns?", dlg.LastText)
        Assert.Equal(0, clsDB.GetCampaign(intID).CampaignID)
    End Sub

    <Fact>
    Public Sub SendWithoutGroupIsRefused()
        Dim wiz As frmCampaignWiz = CreateCampaign("")
        ' With no group, Send shows the refusal, the wizard stays open and the main window's send
        ' worker never starts.
        Assert.Equal("The campaign has not been assigned to a group and cannot be sent.", wiz.lblSettingsGroup.Text)
        Click(wiz.btnSend)

        Assert.StartsWith("Your message is not assigned to any recipients.", dlg.LastText)
        Assert.True(wiz.Visible)
        Assert.False(Global.My.MyProject.Forms.frmMain.bwEmail.IsBusy)
    End Sub

    <Fact>
    Public Sub TestSendGoesToEachAddressAndRefusesAnInvalidOne()
        ' Both comma-separated addresses get one message each. The subject comes out as "News
        ' for", so the first-name token is emptied in a test send. With one bad address the whole
        ' send is refused: the count stays at 2, so the valid address gets nothing more.
        Using sink As New MailSink
            sink.SendHere()
            Dim wiz As frmCampaignWiz = CreateCampaign(NewGroupWithContact())
            wiz.txtTestEmail.Text = "a@example.test,b@example.test"
            Click(wiz.btnTest)
            Assert.Equal({"a@example.test", "b@example.test"}, sink.Recipients.ToArray)
            Assert.Equal("News for", sink.Message(0).Subject)

            wiz.txtTestEmail.Text = "a@example.test,not-an-address"
            Click(wiz.btnTest)
            Assert.StartsWith("not-an-address does not appear to be a valid email address.", dlg.LastText)
            Assert.Equal(2, sink.Recipients.Count)
        End Using
    End Sub

    ''' <summary>Lets the windows run (the send workers report on this thread) until the condition holds, for up to 30 seconds.</summary>
    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        ' Polls every 20 ms until the condition holds or 30 seconds pass, pumping messages so the
        ' send workers' reports run. The final assert fails the test if time ran out.
        Dim dtEnd As Date = Now.AddSeconds(30)
        While Not condition() AndAlso Now < dtEnd
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.True(condition())
    End Sub

    ''' <summary>Schedules the campaign a minute ago, as the wizard's schedule dialog saves it, and runs the scheduler's tick.</summary>
    Private Sub RunSchedulerWhenDue(ByVal intCampaignID As Integer)
        ' Due time is a minute in the past, so CheckForScheduled must already report it. The timer
        ' handler is private, so reflection calls it on the main window with Nothing for both
        ' sender and arguments.
        MainWindowTests.Schedule(intCampaignID, Now.AddMinutes(-1))
        Assert.True(clsDB.CheckForScheduled)
        GetType(frmMain).GetMethod("tmrScheduled_Elapsed", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainWindowTests.Main, {Nothing, Nothing})
    End Sub

    <Fact>
    Public Sub SchedulerRunsANeverRunCampaignListedAfterOneThatRanLater()
        ' listed first: a daily campaign that ran a moment ago, after the second one's start
        Dim c As Campaign = clsDB.GetCampaign(CreateCampaign("").CampaignID)
        ' The first campaign repeats daily, started an hour ago and ran just now, so it is not
        ' due. The second one starts a minute ago and never ran. Only the second one's contact may
        ' receive mail. The Finally removes the first schedule so later CheckForScheduled asserts
        ' are not affected.
        MainWindowTests.Schedule(c.CampaignID, Now.AddHours(-1))
        c = clsDB.GetCampaign(c.CampaignID)
        c.RepeatEvery = 1
        c.RepeatInterval = "Day(s)"
        clsDB.UpdateCampaignSettings(c)
        clsDB.UpdateLastRun(c.CampaignID)
        Global.My.MyProject.Forms.frmCampaignWiz = Nothing
        Try
            Using sink As New MailSink
                sink.SendHere()
                Dim wiz As frmCampaignWiz = CreateCampaign(NewGroupWithContact())
                RunSchedulerWhenDue(wiz.CampaignID)
                WaitFor(Function() clsDB.GetCampaign(wiz.CampaignID).Status = Campaign.enumStatus.Sent)
                Assert.Equal({strStamp & "@example.test"}, sink.Recipients.ToArray)
            End Using
        Finally
            clsDB.RemoveCampaignScheduled(c.CampaignID)
        End Try
    End Sub

    <Fact>
    Public Sub SchedulerSendsCampaignWhenDue()
        Using sink As New MailSink
            sink.SendHere()
            Dim wiz As frmCampaignWiz = CreateCampaign(NewGroupWithContact())
            ' Puts the attachment, under the name set in step 2, into
            ' ApplicationData\emp\Attachments, where the sent message's attachment is expected to
            ' come from.
            Dim strAttach As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "emp", "Attachments")
            Directory.CreateDirectory(strAttach)
            File.WriteAllText(Path.Combine(strAttach, "price list.pdf"), "prices")

            RunSchedulerWhenDue(wiz.CampaignID)
            WaitFor(Function() clsDB.GetCampaign(wiz.CampaignID).Status = Campaign.enumStatus.Sent)

            Assert.Equal({strStamp & "@example.test"}, sink.Recipients.ToArray)
            Assert.Equal("News for Ann", sink.Message(0).Subject)
            ' the field chosen from the editor's Personalize menu is filled
            Assert.Contains(strStamp & "@example.test", sink.Message(0).HtmlBody)
            ' No "###" left means every token in the body was filled, including the address field
            ' inserted from the menu.
            Assert.DoesNotContain("###", sink.Message(0).HtmlBody)
            Assert.Equal("price list.pdf", sink.Message(0).Attachments.Single.ContentDisposition.FileName)
            ' a one-off schedule is removed after its run
            Assert.False(clsDB.CheckForScheduled)
        End Using
    End Sub

    <Fact>
    Public Sub ThrottledScheduledRunLeavesWindowLiveAndCancelStopsIt()
        ' Two contacts with a throttle of one message per 10 seconds. The tick must return within
        ' 5 seconds, so the wait does not block it. Closing the activity panel during the wait
        ' cancels the run, leaving exactly one message sent.
        Using sink As New MailSink
            sink.SendHere()
            Dim strGroup As String = NewGroupWithContact()
            Dim c As New Contact
            c.GroupID = clsDB.GetGroupByName(strGroup).ID
            c.Email = "b" & strStamp & "@example.test"
            clsDB.SaveContact(c)
            Dim intID As Integer = CreateCampaign(strGroup).CampaignID
            ' one message, then 10 seconds' wait before the next
            Dim cmp As Campaign = clsDB.GetCampaign(intID)
            cmp.ThrottleEnabled = True
            cmp.ThrottleNumber = 1
            cmp.ThrottleEvery = 10
            clsDB.UpdateCampaignSettings(cmp)

            Dim dtStart As Date = Now
            RunSchedulerWhenDue(intID)
            Assert.True(Now < dtStart.AddSeconds(5))
            Dim f As frmMain = MainWindowTests.Main
            WaitFor(Function() f.txtResults.Text.Contains("Waiting 10 seconds to send the next 1 messages"))
            f.btnCloseActivity.PerformClick()
            WaitFor(Function() clsDB.GetCampaign(intID).Status = Campaign.enumStatus.Cancelled)
            Assert.Single(sink.Recipients)
        End Using
    End Sub

    <Fact>
    Public Sub CreateFromHtmlFillsPlainTextWithPageText()
        Dim wiz As frmCampaignWiz = CreateCampaign("")
        Click(wiz.btnPrev)
        Click(wiz.btnPrev)
        ' Sets the editor content through its SetContent script, then btnAuto builds plain text.
        ' The style and script text are dropped, &amp; is decoded, the run of spaces is collapsed,
        ' and the heading end and <br> become CRLF, so "Line   two<br>three" gives "Line two" CRLF
        ' "three". Next then saves that text as the message's Plain part.
        wiz.wbEdit.Document.InvokeScript("SetContent", {"<style>p {color: red}</style><h1>Hello &amp; welcome</h1>" & vbCrLf & "<p>Line   two<br>three</p><script>go()</script>"})
        wiz.btnAuto.PerformClick()
        Assert.Equal("Hello & welcome" & vbCrLf & "Line two" & vbCrLf & "three", wiz.txtPlain.Text)
        Click(wiz.btnNext)
        Assert.Equal(wiz.txtPlain.Text, SavedMessage(wiz.CampaignID).Plain)
    End Sub

    <Fact>
    Public Sub AttachingAnotherFileOfTheSameNameSendsTheNewOne()
        Dim wiz As frmCampaignWiz = CreateCampaign("")
        Click(wiz.btnPrev)
        Click(wiz.btnPrev)
        ' Two files with the same name in different folders. The second attach replaces the stored
        ' copy, and clearing txtAttach in between keeps the name from being listed twice.
        Dim strName As String = "terms " & strStamp & ".txt"
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "emp-" & strStamp)
        Directory.CreateDirectory(Path.Combine(strDir, "new"))
        File.WriteAllText(Path.Combine(strDir, strName), "old terms")
        File.WriteAllText(Path.Combine(strDir, "new", strName), "new terms")
        ' Set so the file dialog counts as accepted with the preset FileName.
        ' CancelledAttachDialogAddsNothing leaves it unset, and there the dialog counts as
        ' cancelled.
        dlg.OpenFiles = True
        wiz.fdAttach.FileName = Path.Combine(strDir, strName)
        Click(wiz.btnAttach)
        wiz.txtAttach.Text = ""
        wiz.fdAttach.FileName = Path.Combine(strDir, "new", strName)
        Click(wiz.btnAttach)
        Assert.Equal(strName, wiz.txtAttach.Text)
        Dim strAttach As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "emp", "Attachments")
        Assert.Equal("new terms", File.ReadAllText(Path.Combine(strAttach, strName)))
    End Sub

    <Fact>
    Public Sub CancelledAttachDialogAddsNothing()
        ' txtAttach keeps "price list.pdf" from CreateCampaign, so nothing from the cancelled
        ' dialog was appended.
        Dim wiz As frmCampaignWiz = CreateCampaign("")
        Click(wiz.btnPrev)
        Click(wiz.btnPrev)
        ' a file chosen before; the dialog is cancelled this time
        wiz.fdAttach.FileName = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "emp4_4", "emailtemplates", "global.css")
        Click(wiz.btnAttach)
        Assert.Equal("price list.pdf", wiz.txtAttach.Text)
    End Sub

End Class
