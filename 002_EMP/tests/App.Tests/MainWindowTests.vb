' Main-window jobs driven through the real frmMain (its default instance, the program's main form):
' the Statistics, Settings and Help tabs, the colour theme, the warning on exit, moving contacts.
Public Class MainWindowTests
    Implements IDisposable

    Private ReadOnly clsDB As New Database
    Private ReadOnly dlg As New Dialogs

    Private strShipped As String

    Public Sub Dispose() Implements IDisposable.Dispose
        dlg.Dispose()
        If strShipped IsNot Nothing Then Directory.Delete(strShipped, True)
    End Sub

    Friend Shared ReadOnly Property Main As frmMain
        Get
            Dim f As frmMain = Global.My.MyProject.Forms.frmMain
            If Not f.Visible Then f.Show() : Application.DoEvents()
            Return f
        End Get
    End Property

    ''' <summary>The help pages ship beside EMP.exe; under the test runner StartupPath is the runner's folder.</summary>
    Private Sub ShipHelpPages()
        Dim strHelp As String = Path.Combine(Application.StartupPath, "help")
        If Directory.Exists(strHelp) Then Exit Sub
        Directory.CreateDirectory(strHelp)
        strShipped = strHelp
        For Each f As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "help"))
            File.Copy(f, Path.Combine(strHelp, Path.GetFileName(f)), True)
        Next
    End Sub

    <Fact>
    Public Sub StatisticsTabListsCampaigns()
        Dim f As frmMain = Main
        f.rbnReports.PerformClick()
        Application.DoEvents()
        Assert.True(f.dg.Visible)
        Assert.False(f.wb.Visible)
        Assert.Equal(clsDB.GetCampaigns(False).Tables(0).Rows.Count, CType(f.dg.DataSource, DataTable).Rows.Count)
    End Sub

    <Fact>
    Public Sub SettingsTabShowsSettingsPage()
        ShipHelpPages()
        Dim f As frmMain = Main
        f.rbnSettings.PerformClick()
        Application.DoEvents()
        Assert.True(f.wb.Visible)
        Assert.False(f.dg.Visible)
        Assert.EndsWith("/help/settings.htm", f.wb.Url.AbsolutePath)
        Assert.Contains("Outgoing Mail Settings", f.wb.DocumentText)
    End Sub

    <Fact>
    Public Sub HelpTabShowsHelpPage()
        ShipHelpPages()
        Dim f As frmMain = Main
        f.rbnHelpMe.PerformClick()
        Application.DoEvents()
        Assert.True(f.wb.Visible)
        Assert.EndsWith("/help/help.htm", f.wb.Url.AbsolutePath)
        Assert.Contains("Email Marketing Pro Help", f.wb.DocumentText)
    End Sub

    <Fact>
    Public Sub ColourThemeChangesAndIsKept()
        Dim f As frmMain = Main
        Try
            f.btnSilver.PerformClick()
            Dim silver As System.Drawing.Color = f.BackColor
            f.btnBlack.PerformClick()
            Assert.Equal("Black", GetSetting("EMP", "Settings", "Theme", ""))
            Assert.NotEqual(silver, f.BackColor)
            ' the next start applies the kept theme
            f.LoadMe()
            Assert.Equal(f.BackColor, f.dg.CaptionBackColor)
            Assert.NotEqual(silver, f.BackColor)
        Finally
            f.btnSilver.PerformClick()
        End Try
    End Sub

    ''' <summary>Schedules the campaign once at this date and time, as the wizard's schedule dialog saves it.</summary>
    Friend Shared Sub Schedule(ByVal intCampaignID As Integer, ByVal dtDue As Date)
        Dim frm As New frmSchedule
        frm.CampaignID = intCampaignID
        frm.LoadSchedule()
        frm.Show()
        frm.chkSchedule.Checked = True
        frm.calDay.SetDate(dtDue.Date)
        frm.dpTime.Value = dtDue
        frm.btnSave.PerformClick()
    End Sub

    ''' <summary>A new campaign with this status; returns its ID.</summary>
    Private Function NewCampaign(ByVal intStatus As Campaign.enumStatus) As Integer
        Dim c As New Campaign
        c.CampaignName = "Campaign " & Guid.NewGuid.ToString("N")
        c.GUID = Guid.NewGuid.ToString
        c.Status = intStatus
        Return clsDB.InsertCampaignSettings(c)
    End Function

    <Fact>
    Public Sub ExitWarnsWhenCampaignsAreScheduledAndYesCancelsRunningOnes()
        Dim f As frmMain = Main
        Dim intID As Integer = NewCampaign(Campaign.enumStatus.Draft)
        Dim intRunning As Integer = NewCampaign(Campaign.enumStatus.Running)
        Schedule(intID, Now.AddDays(30))
        Try
            f.EnableScheduleTimer()
            dlg.Answer = "No"
            f.btnExit.PerformClick()
            Application.DoEvents()
            Assert.StartsWith("You have campaigns scheduled to run in the future.", dlg.LastText)
            Assert.True(f.Visible)
            Assert.Equal(Campaign.enumStatus.Running, clsDB.GetCampaign(intRunning).Status)

            dlg.Answer = "Yes"
            f.Close()
            Application.DoEvents()
            Assert.True(f.IsDisposed)
            Assert.Equal(Campaign.enumStatus.Cancelled, clsDB.GetCampaign(intRunning).Status)
        Finally
            clsDB.RemoveCampaignScheduled(intID)
            clsDB.DeleteCampaign(intID)
            clsDB.DeleteCampaign(intRunning)
        End Try
    End Sub

    <Fact>
    Public Sub DroppedGroupLandsOnTheGroupUnderThePointer()
        Dim f As frmMain = Main
        Dim strStamp As String = Guid.NewGuid.ToString("N").Substring(0, 8)
        clsDB.SaveGroup(-1, "Drag A " & strStamp)
        clsDB.SaveGroup(-1, "Drag B " & strStamp)
        f.GetGroups()
        Dim ptOld As Drawing.Point = f.Location
        f.Location = New Drawing.Point(150, 120)
        Try
            Application.DoEvents()
            Dim moved As ListViewItem = f.lstGroups.Items(0)
            Dim target As ListViewItem = f.lstGroups.Items(f.lstGroups.Items.Count - 1)
            Dim intTarget As Integer = target.Index
            moved.Selected = True
            ' drag events carry screen coordinates
            Dim pt As Drawing.Point = f.lstGroups.PointToScreen(New Drawing.Point(target.Bounds.X + 2, target.Bounds.Y + 2))
            GetType(frmMain).GetMethod("lstGroups_DragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f,
                {f.lstGroups, New DragEventArgs(New DataObject(moved), 0, pt.X, pt.Y, DragDropEffects.Move, DragDropEffects.Move)})
            Assert.Equal(intTarget, moved.Index)
        Finally
            f.Location = ptOld
        End Try
    End Sub

    <Fact>
    Public Sub MoveWithNoGroupChosenKeepsTheDialog()
        Main.btnMove.PerformClick()
        Dim m As frmMove = Application.OpenForms.OfType(Of frmMove).Last
        m.cboGroups.SelectedIndex = -1 ' as typed text that names no group leaves it
        m.btnSave.PerformClick()
        Assert.True(m.Visible)
        m.Close()
    End Sub

End Class

''' <summary>
''' Modal windows block the test: this timer answers each message box with Answer (keeping its text
''' in LastText; a box without that button is closed, so the test fails on LastText instead of hanging),
''' cancels a file dialog (or opens the file it names when OpenFiles is set) and closes the print preview, keeping the report it showed. The forms' background workers report back
''' on this thread, as under Application.Run (the test runner's context runs them on pool threads, beside the forms).
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Private WithEvents tmr As New Timer With {.Interval = 100}
    Public Answer As String = "OK"
    Public LastText As String = ""
    Public OpenFiles As Boolean
    Public Previewed As System.Drawing.Printing.PrintDocument

    Public Sub New()
        If Not TypeOf Threading.SynchronizationContext.Current Is WindowsFormsSynchronizationContext Then
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        End If
        tmr.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmr.Stop()
    End Sub

    Private Sub tmr_Tick() Handles tmr.Tick
        For Each f As Form In Application.OpenForms
            If TypeOf f Is PrintPreviewDialog AndAlso f.Visible Then
                Previewed = CType(f, PrintPreviewDialog).Document
                f.Close()
                Exit Sub
            End If
            If f.GetType.Name = "DialogForm" AndAlso f.Visible Then
                If OpenFiles Then CType(f.Controls.Cast(Of Control).First(Function(c) c.Text = "Open"), Button).PerformClick() Else f.Close()
                Exit Sub
            End If
            If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible Then
                LastText = CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                For Each c As Control In f.Controls
                    If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = Answer Then
                        CType(c, Button).PerformClick()
                        Exit Sub
                    End If
                Next
                f.Close()
                Exit Sub
            End If
        Next
    End Sub
End Class
