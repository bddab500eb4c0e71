' Builds and previews campaign reports, handles theme switching, and sets up the main window when
' it loads. Each report button reads the campaign ID from the first column of the grid's current
' row and passes it, with a report key, to RunReport. RunReport queries clsDB, binds the result to
' a TabularReport and shows it maximized in PrintPreviewDialog1. LoadMe runs on form load: it
' applies the saved theme, brings the stored version and the quota up to date, arms the schedule
' timer, and then lays out the panels through SetMainDisplay.
Namespace EMP
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "Report"

    ''' <summary>
    ''' Picks the query, the columns and the title from strReport. Recognised keys are "summary",
    ''' "bounce", "unsubscribe", "success", "fail" and "opens"; any other key does nothing. Every
    ''' branch ends in the same modal print preview.
    ''' </summary>
    Private Sub RunReport(ByVal intCampaignID As Integer, ByVal strReport As String)

        'handles running all reports for a given campaign

        Dim clsCamp As New Campaign
        ' Loaded first because every report except the summary puts CampaignName into its document
        ' title.
        clsCamp = clsDB.GetCampaign(intCampaignID)

        Dim dsStats As DataSet

        Select Case strReport

            Case "summary"

                ' The summary binds the stats table's "Header" and "Summary" columns, so the query
                ' must return columns with exactly those names.
                dsStats = clsDB.rptGetCampaignStats(intCampaignID)
                Dim CampStat As DataRow

                ' Reading the first row sits in a Try, so an empty or missing result table is not
                ' reported at this point.
                Try
                    CampStat = dsStats.Tables(0).Rows(0)
                Catch ex As Exception

                End Try

                Dim rptSummary As New TabularReport
                rptSummary.DataView = dsStats.Tables(0).DefaultView
                Dim columnHeader As New ColumnInformation("Header", 3, StringAlignment.Near)
                columnHeader.DetailFont = New Font("Arial", 16, FontStyle.Bold, GraphicsUnit.Point)

                Dim columnSummary As New ColumnInformation("Summary", 3, StringAlignment.Near)
                columnSummary.DetailFont = New Font("Arial", 16, FontStyle.Regular, GraphicsUnit.Point)
                With rptSummary
                    .ClearColumns()
                    .AddColumn(columnHeader)
                    .AddColumn(columnSummary)

                    .DetailBrush = Brushes.Black
                    ' Header and footer heights of 1, with the same maroon header and black detail
                    ' brushes, are repeated in every branch so all reports look alike.
                    .HeaderHeight = 1
                    .FooterHeight = 1
                    .HeaderFont = New Font("Arial", 24, FontStyle.Regular, GraphicsUnit.Point)

                    .HeaderBrush = Brushes.Maroon
                    .DocumentName = "Campaign Summary"
                End With

                PrintPreviewDialog1.Document = rptSummary

                PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                PrintPreviewDialog1.ShowDialog()

            Case "bounce"

                dsStats = clsDB.rptGetBounceBacks(intCampaignID)
                Dim CampStat As DataRow

                Try
                    CampStat = dsStats.Tables(0).Rows(0)
                Catch ex As Exception

                End Try

                Dim rpt As New TabularReport
                ' Only this branch guards the DataView binding; on failure it shows a message and
                ' returns before any preview opens.
                Try
                    rpt.DataView = dsStats.Tables(0).DefaultView
                Catch ex As Exception
                    MsgBox("Error retrieving data view.")
                    Exit Sub
                End Try

                Dim columnHeader As New ColumnInformation("Email", 3, StringAlignment.Near)
                columnHeader.DetailFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

                ' The column names here must match the bounce query's fields; a mismatched name is
                ' not checked in this method.
                Dim columnSummary As New ColumnInformation("BounceDate", 3, StringAlignment.Near)
                columnSummary.DetailFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
                With rpt
                    .ClearColumns()
                    .AddColumn(columnHeader)
                    .AddColumn(columnSummary)

                    .DetailBrush = Brushes.Black
                    .HeaderHeight = 1
                    .FooterHeight = 1
                    .HeaderFont = New Font("Arial", 24, FontStyle.Regular, GraphicsUnit.Point)

                    .HeaderBrush = Brushes.Maroon
                    .DocumentName = "Bounce Backs for Campaign " & clsCamp.CampaignName
                End With

                PrintPreviewDialog1.Document = rpt

                PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                PrintPreviewDialog1.ShowDialog()

            Case "unsubscribe"

                dsStats = clsDB.rptGetUnbsubscribes(intCampaignID)
                Dim CampStat As DataRow

                Try
                    CampStat = dsStats.Tables(0).Rows(0)
                Catch ex As Exception

                End Try

                Dim rpt As New TabularReport
                ' Same layout as the bounce report, but the second column is bound to
                ' "UnsubscribeDate".
                rpt.DataView = dsStats.Tables(0).DefaultView

                Dim columnHeader As New ColumnInformation("Email", 3, StringAlignment.Near)
                columnHeader.DetailFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

                Dim columnSummary As New ColumnInformation("UnsubscribeDate", 3, StringAlignment.Near)
                columnSummary.DetailFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
                With rpt
                    .ClearColumns()
                    .AddColumn(columnHeader)
                    .AddColumn(columnSummary)

                    .DetailBrush = Brushes.Black
                    .HeaderHeight = 1
                    .FooterHeight = 1
                    .HeaderFont = New Font("Arial", 24, FontStyle.Regular, GraphicsUnit.Point)

                    .HeaderBrush = Brushes.Maroon
                    .DocumentName = "Unsubscribers for Campaign " & clsCamp.CampaignName
                End With

                PrintPreviewDialog1.Document = rpt

                PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                PrintPreviewDialog1.ShowDialog()

            Case "success", "fail"

                Dim strTitle As String = ""
                ' Pre-built with Email and LogDate columns so that, if the query returns no table,
                ' the report still binds to an empty table that has the expected columns.
                Dim myDT As New DataTable
                Dim colEmail As New DataColumn("Email")
                Dim colDate As New DataColumn("LogDate")
                Dim rptTable As New TabularReport

                Dim blnSuccess As Boolean
                myDT.Columns.Add(colEmail)
                myDT.Columns.Add(colDate)

                ' Only "success" sets blnSuccess to True; "fail" reaches Case Else. A campaign
                ' named Spring Sale run as "fail" gives the title "Email Send Failures for Spring
                ' Sale".
                Select Case strReport
                    Case "success"
                        blnSuccess = True
                        strTitle = "Email Send Successes"
                    Case Else
                        blnSuccess = False
                        strTitle = "Email Send Failures"
                End Select

                strTitle &= " for " & clsCamp.CampaignName

                dsStats = clsDB.rptGetSentResults(intCampaignID, blnSuccess)
                Dim CampStat As DataRow
                Try
                    ' Swaps the local table for the query result; if Tables(0) throws, the empty
                    ' two-column table from above is kept.
                    myDT = dsStats.Tables(0)
                    CampStat = dsStats.Tables(0).Rows(0)
                Catch ex As Exception

                End Try

                rptTable.DataView = myDT.DefaultView

                Dim columnHeader As New ColumnInformation("Email", 3, StringAlignment.Near)
                columnHeader.DetailFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

                Dim columnSummary As New ColumnInformation("LogDate", 3, StringAlignment.Near)
                columnSummary.DetailFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

                With rptTable
                    .ClearColumns()
                    .AddColumn(columnHeader)
                    .AddColumn(columnSummary)

                    .DetailBrush = Brushes.Black
                    .HeaderHeight = 1
                    .FooterHeight = 1
                    .HeaderFont = New Font("Arial", 24, FontStyle.Regular, GraphicsUnit.Point)

                    .HeaderBrush = Brushes.Maroon
                    .DocumentName = strTitle
                End With

                PrintPreviewDialog1.Document = rptTable

                PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                PrintPreviewDialog1.ShowDialog()


            Case "opens"

                dsStats = clsDB.rptGetOpens(intCampaignID)
                Dim CampStat As DataRow

                Try
                    CampStat = dsStats.Tables(0).Rows(0)
                Catch ex As Exception

                End Try

                Dim rpt As New TabularReport

                rpt.DataView = dsStats.Tables(0).DefaultView
                Dim columnHeader As New ColumnInformation("Email", 3, StringAlignment.Near)
                columnHeader.DetailFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

                ' The opens report has three columns, giving OpenDate and NumOpens the values 2
                ' and 1 where the two-column reports pass 3.
                Dim opendate As New ColumnInformation("OpenDate", 2, StringAlignment.Near)
                opendate.DetailFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

                'opened
                Dim iCount As New ColumnInformation("NumOpens", 1, StringAlignment.Near)
                iCount.DetailFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

                With rpt
                    .ClearColumns()
                    .AddColumn(columnHeader)
                    .AddColumn(opendate)
                    .AddColumn(iCount)

                    .DetailBrush = Brushes.Black
                    .HeaderHeight = 1
                    .FooterHeight = 1
                    ' Header font is 18 here, against 24 in the other reports, and the title below
                    ' spans two lines.
                    .HeaderFont = New Font("Arial", 18, FontStyle.Regular, GraphicsUnit.Point)

                    .HeaderBrush = Brushes.Maroon
                    ' vbCrLf splits the document name into the campaign name and a second line
                    ' taken from GetCampaignOpenTitle.
                    .DocumentName = clsCamp.CampaignName & vbCrLf _
                        & clsDB.GetCampaignOpenTitle(intCampaignID)
                End With

                PrintPreviewDialog1.Document = rpt

                PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                PrintPreviewDialog1.ShowDialog()

        End Select

    End Sub

    ''' <summary>
    ''' Column 0 of the current grid row is taken to hold the campaign ID. If no valid row is
    ''' current, or the cell cannot be converted by CInt, the user is asked to pick a campaign and
    ''' no report runs.
    ''' </summary>
    Private Sub btnRptSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRptSummary.Click

        Dim intCampaignID As Integer
        Try
            intCampaignID = CInt(dg(dg.CurrentRowIndex, 0))
        Catch ex As Exception
            MsgBox("Please select a campaign.")
            Exit Sub
        End Try
        RunReport(intCampaignID, "summary")
    End Sub

    ''' <summary>
    ''' Same selection check as the summary button, then the "bounce" report.
    ''' </summary>
    Private Sub btnRptBounce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRptBounce.Click
        Dim intCampaignID As Integer
        Try
            intCampaignID = CInt(dg(dg.CurrentRowIndex, 0))
        Catch ex As Exception
            MsgBox("Please select a campaign.")
            Exit Sub
        End Try
        RunReport(intCampaignID, "bounce")
    End Sub

    ''' <summary>
    ''' Same selection check, then the "unsubscribe" report.
    ''' </summary>
    Private Sub btnRptUnsubscribe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRptUnsubscribe.Click
        Dim intCampaignID As Integer
        Try
            intCampaignID = CInt(dg(dg.CurrentRowIndex, 0))
        Catch ex As Exception
            MsgBox("Please select a campaign.")
            Exit Sub
        End Try
        RunReport(intCampaignID, "unsubscribe")
    End Sub

    ''' <summary>
    ''' Same selection check, then the "success" branch, which queries sent results with blnSuccess
    ''' = True.
    ''' </summary>
    Private Sub btnRptSuccess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRptSuccess.Click

        Dim intCampaignID As Integer
        Try
            intCampaignID = CInt(dg(dg.CurrentRowIndex, 0))
        Catch ex As Exception
            MsgBox("Please select a campaign.")
            Exit Sub
        End Try
        RunReport(intCampaignID, "success")
    End Sub

    ''' <summary>
    ''' Same selection check; "fail" lands in the Case Else of RunReport's inner Select and queries
    ''' sent results with blnSuccess = False.
    ''' </summary>
    Private Sub btnRptFailure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRptFailure.Click
        Dim intCampaignID As Integer
        Try
            intCampaignID = CInt(dg(dg.CurrentRowIndex, 0))
        Catch ex As Exception
            MsgBox("Please select a campaign.")
            Exit Sub
        End Try
        RunReport(intCampaignID, "fail")
    End Sub

#End Region

    ''' <summary>
    ''' Prepares frmCampaign for a new campaign: it prefills the name box with the current long date
    ''' and time and renames the save button "Next".
    ''' </summary>
    Private Sub ButtonItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem3.Click
        frmCampaign.TextBox1.Text = Now.ToLongDateString() & " " & Now.ToLongTimeString
        frmCampaign.btnSave.Text = "Next"
        frmCampaign.Text = "New Campaign"
        ' Hide followed by Show redisplays the form whether or not it was already open.
        frmCampaign.Hide()
        frmCampaign.Show()

        ' Selecting all the prefilled text lets the user's first keystroke replace the default
        ' date and time name.
        frmCampaign.TextBox1.Focus()
        frmCampaign.TextBox1.SelectAll()

    End Sub

#Region "SkinsMenu"
    ''' <summary>
    ''' Applies the Blue scheme straight away and saves it under the same Settings/Theme key that
    ''' LoadMe reads at startup.
    ''' </summary>
    Private Sub btnBlue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBlue.Click
        Call DevComponents.DotNetBar.RibbonPredefinedColorSchemes.ChangeOffice2007ColorTable(Me, DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue)

        SaveSetting("EMP", "Settings", "Theme", "Blue")
        ' The grid caption is not recoloured by the scheme change, so it is set to the form's new
        ' back colour after each switch.
        dg.CaptionBackColor = Me.BackColor

    End Sub

    ''' <summary>
    ''' Same as the Blue handler, but for the Black scheme.
    ''' </summary>
    Private Sub btnBlack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBlack.Click
        Call DevComponents.DotNetBar.RibbonPredefinedColorSchemes.ChangeOffice2007ColorTable(Me, DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black)
        SaveSetting("EMP", "Settings", "Theme", "Black")
        dg.CaptionBackColor = Me.BackColor
    End Sub

    ''' <summary>
    ''' Same as the Blue handler, but for the Silver scheme, which is also LoadMe's default when no
    ''' theme is saved.
    ''' </summary>
    Private Sub btnSilver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSilver.Click
        Call DevComponents.DotNetBar.RibbonPredefinedColorSchemes.ChangeOffice2007ColorTable(Me, DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Silver)
        SaveSetting("EMP", "Settings", "Theme", "Silver")

        dg.CaptionBackColor = Me.BackColor
    End Sub
#End Region


    ''' <summary>
    ''' Raised by frmInst's done event; it only confirms the attach to the user.
    ''' </summary>
    Private Sub installdone() Handles frmInst.done
        MsgBox("Database attached.")

    End Sub

    ''' <summary>
    ''' Kept as a thin wrapper so the start-up work in the public LoadMe can also be called from
    ''' elsewhere.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'load form vars
        LoadMe()
    End Sub

    ''' <summary>
    ''' Start-up order matters: the theme is applied before the grid caption copies the form colour,
    ''' and clsSettings and the quota are set up before any display shows them.
    ''' </summary>
    Public Sub LoadMe()

        Dim setting As New Settings
        Dim ds As DataSet
        Dim myDefaultEmail As DefaultEmail
        Dim blnSetup As Boolean = True
        Dim stgVersion As Integer = -1


        clsVersionInfo = New VersionInfo
        Me.Text = clsVersionInfo.Title

        ' Both side panels are wrapped so the user can resize them; SetMainDisplay later positions
        ' them and shows or hides them.
        rc = New ResizeableControl(Me.PanelEx1)
        rc2 = New ResizeableControl(Me.PanelEx3)

        ctxContacts.SetContextMenuEx(dg, ctxContactsMenu)

        'set the group button as checked - default for new users
        btnGroups.Checked = True

        ' A missing value falls back to "Silver"; a stored value other than the three names
        ' applies no scheme.
        Dim Theme As String = GetSetting("EMP", "Settings", "Theme", "Silver")
        If Theme = "Black" Then
            Call DevComponents.DotNetBar.RibbonPredefinedColorSchemes.ChangeOffice2007ColorTable(Me, DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black)
        ElseIf Theme = "Silver" Then
            Call DevComponents.DotNetBar.RibbonPredefinedColorSchemes.ChangeOffice2007ColorTable(Me, DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Silver)
        ElseIf Theme = "Blue" Then
            Call DevComponents.DotNetBar.RibbonPredefinedColorSchemes.ChangeOffice2007ColorTable(Me, DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue)
        End If

        dg.CaptionBackColor = Me.BackColor

        Me.WindowState = FormWindowState.Maximized

        clsSettings = clsDB.GetSettings()

        ' The upgrade button is shown only when MaxEmails is exactly 25.
        If clsVersionInfo.MaxEmails = 25 Then
            btnUpgrade.Visible = True
        Else
            btnUpgrade.Visible = False
        End If

        'check for first run
        stgVersion = Int32.Parse(GetSetting("EMP", "Settings", "Version", "-1"))
        ' A stored version of -1 (the default) marks a first run, which only records the current
        ' version. The quota is rebuilt only when the stored version is lower: stored 3 with
        ' TheVersion 4 saves 4 and recomputes the quota, while stored 4 with TheVersion 4 does
        ' nothing.
        If stgVersion = -1 Then
            'first time run for app
            SaveSetting("EMP", "Settings", "Version", clsVersionInfo.TheVersion.ToString)
        Else
            If stgVersion < clsVersionInfo.TheVersion Then
                'setting is out of date do things here
                'set new version
                SaveSetting("EMP", "Settings", "Version", clsVersionInfo.TheVersion.ToString)

                ' The quota total comes from the default settings for the configured service; the
                ' service "Other" turns quota tracking off entirely.
                myDefaultEmail = New DefaultEmail(clsQuota.EmailService)
                If clsQuota.EmailService = "Other" Then
                    'for settings screen
                    clsQuota.IsQuota = False
                Else
                    clsQuota.IsQuota = True
                End If

                clsQuota.TotalEmails = myDefaultEmail.Quota
                If clsQuota.blnTimeToReset() Then
                    clsQuota.DoReset()
                End If

                DisplayQuota()
            End If
        End If

        ' DoEvents lets the status label repaint before the scheduled-campaign check runs.
        If clsVersionInfo.CampaignScheduler Then

            lblStatus.Text = "Checking for scheduled campaigns."
            Application.DoEvents()
            EnableScheduleTimer()
        End If

        If clsVersionInfo.Debug Then
            Me.Text &= "   !!!!!!!!!!!!!!!!!!!!!DEBUG MODE!!!!!!!!!!!!!!!!!!!!!"
        End If

        ' Runs on every start-up, so after an upgrade the reset check and DisplayQuota run a
        ' second time. Without a quota, the monthly label is shown in its place.
        If clsQuota.IsQuota Then
            If clsQuota.blnTimeToReset Then
                clsQuota.DoReset()
            End If

            DisplayQuota()
        Else
            lblMonthly.Visible = True

        End If

        ' Starts with only the grid visible; the AccessDB branches below replace this with the
        ' grid plus the activity panel.
        SetMainDisplay(True, False, False, False)

        lblStatus.Text = "Ready."

        ' Both branches load campaigns the same way when AccessDB is set; the only difference is
        ' that Popups also opens frmReg first.
        If clsVersionInfo.Popups Then

            frmReg.Show()

            If clsVersionInfo.AccessDB Then
                ctxContacts.SetContextMenuEx(dg, ctxCampaignsMenu)
                SetMainDisplay(True, False, False, True)
                GetCampaigns()
            End If
        Else
            If clsVersionInfo.AccessDB Then
                ctxContacts.SetContextMenuEx(dg, ctxCampaignsMenu)
                SetMainDisplay(True, False, False, True)
                GetCampaigns()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Visibility is set first, because the grid height below depends on whether PanelEx3 is
    ''' visible.
    ''' </summary>
    Private Sub SetMainDisplay(Optional ByVal blnShowGrid As Boolean = False, Optional ByVal blnShowBrowser As Boolean = False, _
                               Optional ByVal blnShowLeftSide As Boolean = False, Optional ByVal blnShowActivity As Boolean = False)
        'set the display based on what we are showing

        PanelEx1.Visible = blnShowLeftSide
        PanelEx3.Visible = blnShowActivity

        dg.Visible = blnShowGrid
        wb.Visible = blnShowBrowser

        'set the dg size
        'resize the grid and browser
        dg.Height = PanelEx2.Height
        dg.Width = PanelEx2.Width

        wb.Height = PanelEx2.Height
        wb.Width = PanelEx2.Width

        'now resize the side bar
        PanelEx1.Top = PanelEx2.Top
        ' For example, with a form 800 high, sBar 22 and RibbonControl1 150, PanelEx1 becomes 800
        ' - 22 - 150 - 6 = 622, and PanelEx2 is given the same height.
        PanelEx1.Height = Me.Height - sBar.Height - RibbonControl1.Height - 6
        PanelEx2.Height = PanelEx1.Height

        ' With PanelEx1 200 wide and the form 1024 wide, PanelEx2 starts at 210 and is 1024 - 200
        ' - 25 = 799 wide.
        PanelEx2.Left = (PanelEx1.Width) + 10
        PanelEx2.Width = (Me.Width) - PanelEx1.Width - 25

        ' When the activity panel is visible the grid gives up its height: 622 - 100 = 522 for a
        ' 100-high PanelEx3.
        If PanelEx3.Visible = False Then
            dg.Height = PanelEx2.Height
        Else
            dg.Height = PanelEx2.Height - PanelEx3.Height
        End If


        ' The grid and browser are sized again here because PanelEx2 has only just been resized;
        ' the earlier sizing used its old dimensions.
        dg.Width = PanelEx2.Width
        wb.Height = PanelEx2.Height
        wb.Width = PanelEx2.Width
        Me.Refresh()

    End Sub


    ''' <summary>
    ''' Switches the grid's context menu to contacts and shows the grid alongside the left panel,
    ''' without the activity panel.
    ''' </summary>
    Private Sub rbnContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnContacts.Click

        ctxContacts.SetContextMenuEx(dg, ctxContactsMenu)


        Dim intContacts As Integer

        SetMainDisplay(True, False, True, False)

        If clsVersionInfo.Popups Then

            intContacts = clsDB.GetContactsCount()

            ' When popups are enabled, 100 or more contacts brings frmReg back up; below 100 it
            ' stays as it is.
            If intContacts >= 100 Then

                frmReg.Hide()
                frmReg.Show()

            End If

        End If


        'get the groups and display them on the top
        GetGroups()

        'get the contacts and put those in the dg
        GetContacts()

    End Sub


    ''' <summary>
    ''' Available only when CampaignScheduler is set; otherwise it explains the limit and opens the
    ''' upgrade screen.
    ''' </summary>
    Private Sub btnScheduleCamp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If clsVersionInfo.CampaignScheduler Then


            Dim intSelected As Integer = 0

            Me.frmSchedule = New frmSchedule

            Dim myDT As DataTable
            ' The grid's DataSource must be a DataTable for this assignment; rows are scanned by
            ' index against the grid's selection.
            myDT = dg.DataSource
            For iLoop As Integer = 0 To myDT.Rows.Count - 1

                ' Each selected row overwrites CampaignID, so the last selected row wins. With
                ' rows 1 and 3 selected, the ID comes from row 3 and intSelected is 2.
                If dg.IsSelected(iLoop) Then
                    Me.frmSchedule.CampaignID = dg(iLoop, 0)
                    intSelected += 1
                End If

            Next


            If intSelected > 0 Then
                'scheduled campaigns
                'populate the form with the next campaign to run and display

                Me.frmSchedule.LoadSchedule()
                Me.frmSchedule.Hide()
                Me.frmSchedule.Show()

            Else
                MsgBox("Please select a campaign to schedule.")
                ' With nothing selected the new schedule form is dropped without ever being shown.
                Me.frmSchedule = Nothing
            End If
        Else
            MsgBox("Campaign Scheduling is only available when you upgrade Email Marketing Pro." & vbCrLf & vbCrLf & _
                    "It is recommended that you upgrade to the small business version if you would like to take advantage of its " & _
                    "robust features, such as scheduling, reporting and lightning fast email sends.")

            ShowUpgrade()
        End If
    End Sub


    ''' <summary>
    ''' The scheduled-campaign timer runs only while the database reports at least one scheduled
    ''' campaign, so this should be called again after schedules change.
    ''' </summary>
    Public Sub EnableScheduleTimer()

        If clsDB.CheckForScheduled Then
            Me.tmrScheduled.Enabled = True
        Else
            Me.tmrScheduled.Enabled = False
        End If

    End Sub

End Class
End Namespace
