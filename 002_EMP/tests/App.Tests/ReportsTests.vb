' The Statistics tab's reports, each on one campaign that frmMain sent to an SMTP sink on 127.0.0.1.
Public Class ReportsTests
    Implements IDisposable

    ''' <summary>
    ''' Zero until SendCampaign stores the new campaign's ID. xUnit builds a new ReportsTests for
    ''' each test, so keeping the ID Shared means the campaign is sent once and every test reads it.
    ''' </summary>
    Private Shared intCampaign As Integer
    ''' <summary>
    ''' The first 8 hex digits of a new GUID. Every group, campaign and address name carries it, so
    ''' the reports show only this run's rows.
    ''' </summary>
    Private Shared strStamp As String
    ''' <summary>Takes every message and refuses recipients named fail.*.</summary>
    Private Shared ReadOnly sink As New MailSink With {.RefuseTo = "fail."}
    ''' <summary>
    ''' Records what the program's dialogs showed (Previewed, LastText) for this test instance.
    ''' Dispose releases it after each test.
    ''' </summary>
    Private ReadOnly dlg As New Dialogs

    Public Sub New()
        ' Only the first instance sends. Later instances find intCampaign set and reuse the same
        ' campaign.
        If intCampaign = 0 Then SendCampaign()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dlg.Dispose()
    End Sub

    Private Shared Function Address(ByVal strWho As String) As String
        Return strWho & "." & strStamp & "@example.test"
    End Function

    ''' <summary>
    ''' A group of four, a campaign with one message to it, sent by frmMain through the sink; then
    ''' one address bounces and one unsubscribes, as the bounce and unsubscribe checks record them.
    ''' </summary>
    Private Shared Sub SendCampaign()
        Dim clsDB As New Database
        strStamp = Guid.NewGuid.ToString("N").Substring(0, 8)

        ' Runs before any send, so frmMain's campaign goes to the sink that refuses fail.*
        ' recipients.
        sink.SendHere()

        clsDB.SaveGroup(-1, "Reports " & strStamp)
        ' The group's ID is read back by its name, which the stamp makes unique.
        Dim g As Group = clsDB.GetGroupByName("Reports " & strStamp)
        For Each strWho As String In {"ok", "bounce", "unsub", "fail"}
            Dim c As New Contact
            c.GroupID = g.ID
            c.Email = Address(strWho)
            clsDB.SaveContact(c)
        Next

        Dim camp As New Campaign
        camp.CampaignName = "Reports " & strStamp
        camp.GUID = Guid.NewGuid.ToString
        intCampaign = clsDB.InsertCampaignSettings(camp)
        Dim msg As New EMP.Message
        msg.Subject = "Report test"
        msg.HTML = "<html><body>Hello</body></html>"
        msg.Plain = "Hello"
        msg.IsHTML = True
        msg.IsPlain = True
        msg.Charset = "utf-8 (utf-8)"
        msg.IsSaved = True
        msg.Guid = Guid.NewGuid.ToString
        msg.Groups.Add(g)
        ' The message is first stored as saved, and the ID that call returns is then linked to the
        ' campaign.
        clsDB.InsertCampaignMessage(intCampaign, clsDB.InsertMessageToSaved(msg))

        Dim f As frmMain = MainWindowTests.Main
        f.RunCampaign(intCampaign)
        ' Waits at most 60 seconds for the send worker. DoEvents lets its completion run on the UI
        ' thread. On timeout the loop just ends, and the count checks then fail.
        Dim dtEnd As Date = Now.AddSeconds(60)
        Do While f.bwEmail.IsBusy AndAlso Now < dtEnd
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        ' Records the bounce and the unsubscribe directly, under the codes "B" and "U", as the
        ' bounce and unsubscribe checks would.
        clsDB.UpdateCampaignStats(New Collections.ArrayList({Address("bounce")}), "B")
        clsDB.UpdateCampaignStats(New Collections.ArrayList({Address("unsub")}), "U")
    End Sub

    ''' <summary>Selects the campaign on the Statistics tab, clicks btn and returns the report previewed.</summary>
    Private Function Preview(ByVal btn As DevComponents.DotNetBar.ButtonItem) As TabularReport
        Dim f As frmMain = MainWindowTests.Main
        f.rbnReports.PerformClick()
        Dim dt As DataTable = CType(f.dg.DataSource, DataTable)
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Selects the row whose CampaignID matches. If no row matches, the current row stays
            ' where it was.
            If dt.Rows(i)("CampaignID") = intCampaign Then f.dg.CurrentRowIndex = i
        Next
        ' Cleared first, so a report left over from an earlier test cannot satisfy the NotNull
        ' check.
        dlg.Previewed = Nothing
        btn.PerformClick()
        Application.DoEvents()
        Assert.NotNull(dlg.Previewed)
        Return CType(dlg.Previewed, TabularReport)
    End Function

    Private Shared Function Emails(ByVal rpt As TabularReport) As List(Of String)
        Dim lst As New List(Of String)
        For Each r As DataRowView In rpt.DataView
            lst.Add(CStr(r("Email")))
        Next
        Return lst
    End Function

    <Fact>
    Public Sub CampaignSummary()
        Dim rpt As TabularReport = Preview(MainWindowTests.Main.btnRptSummary)
        Assert.Equal("Campaign Summary", rpt.DocumentName)
        Assert.NotEqual(0, rpt.DataView.Count)
        ' the table prints
        Dim pc As New System.Drawing.Printing.PreviewPrintController
        rpt.PrintController = pc
        rpt.Print()
        Assert.NotEmpty(pc.GetPreviewPageInfo())
    End Sub

    <Fact>
    Public Sub BounceBacks()
        Dim rpt As TabularReport = Preview(MainWindowTests.Main.btnRptBounce)
        Assert.Equal("Bounce Backs for Campaign Reports " & strStamp, rpt.DocumentName)
        Assert.Equal({Address("bounce")}, Emails(rpt))
    End Sub

    <Fact>
    Public Sub Unsubscribers()
        Dim rpt As TabularReport = Preview(MainWindowTests.Main.btnRptUnsubscribe)
        Assert.Equal("Unsubscribers for Campaign Reports " & strStamp, rpt.DocumentName)
        Assert.Equal({Address("unsub")}, Emails(rpt))
    End Sub

    <Fact>
    Public Sub SendSuccesses()
        Dim rpt As TabularReport = Preview(MainWindowTests.Main.btnRptSuccess)
        Assert.Equal("Email Send Successes for Reports " & strStamp, rpt.DocumentName)
        ' Three addresses were accepted (ok, bounce and unsub), because the sink refused only
        ' fail.
        Assert.Equal(3, Emails(rpt).Count)
        Assert.DoesNotContain(Address("fail"), Emails(rpt))
    End Sub

    <Fact>
    Public Sub SendFailures()
        Dim rpt As TabularReport = Preview(MainWindowTests.Main.btnRptFailure)
        Assert.Equal("Email Send Failures for Reports " & strStamp, rpt.DocumentName)
        Assert.Equal({Address("fail")}, Emails(rpt))
    End Sub

    <Fact>
    Public Sub ReadReportNeedsTheSendingService()
        Dim f As frmMain = MainWindowTests.Main
        f.rbnReports.PerformClick()
        ' No campaign is selected first. The test expects the notice and the pricing page whatever
        ' row is current.
        f.btnReadCheck.PerformClick()
        Application.DoEvents()
        Assert.StartsWith("Open (read) reports are available only for customers who have subscribed", dlg.LastText)
        Assert.True(f.wb.Visible)
        Assert.StartsWith("http://www.bulksender.example/pricing/", f.wb.Url.ToString)
    End Sub

End Class
