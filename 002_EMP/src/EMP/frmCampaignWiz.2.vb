' Drives the campaign wizard form: it loads a campaign and its saved message through clsDB, fills
' the editing controls, and builds the summary tab from the shared clsCampaign and clsMessage
' fields. Small dialog forms raise done events that write one setting back, persist it and rebuild
' the summary, so the summary tracks the current objects. An HTML editor page hosted in wbEdit is
' driven through page script calls, and SetHTML, SetSelectedHTML and ClearUndo return early when
' no document is loaded. blnReadOnly, set from the campaign status in InitGUI, decides which
' controls stay editable throughout.
Imports System.Drawing.Text
Imports System.IO

Namespace EMP
Partial Public Class frmCampaignWiz
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Reloads the campaign from the database instead of saving it, so clsCampaign picks up
    ''' whatever is stored, then enables the main form's schedule timer and redraws the summary.
    ''' </summary>
    Private Sub ShowSchedule() Handles frmS.done
        LoadCampaign()
        frmMain.EnableScheduleTimer()
        LoadSummary()
    End Sub

    Private Sub ChangeThrottle(ByVal blnThrottle As Boolean, ByVal intNumber As Integer) Handles frmThrottle.done
        clsCampaign.ThrottleEnabled = blnThrottle
        ' A count of zero or less leaves the stored number and interval untouched, so
        ' ChangeThrottle(False, 0) only clears the flag; ChangeThrottle(True, 500) stores 500 per
        ' 3600, which the summary shows as 500 messages per hour.
        If intNumber > 0 Then
            clsCampaign.ThrottleNumber = intNumber
            clsCampaign.ThrottleEvery = 3600 'oonly valid value
        End If

        SaveCampaign()
        LoadSummary()
    End Sub

    ''' <summary>
    ''' Stores the open-tracking choice on the campaign, saves it and redraws the summary.
    ''' </summary>
    Private Sub ChangeTracking(ByVal blnTrack As Boolean) Handles frmOpens.done
        clsCampaign.OpenTracking = blnTrack
        SaveCampaign()
        LoadSummary()
    End Sub

    ''' <summary>
    ''' The subject goes straight into the saved message record rather than through SaveCampaign,
    ''' and LoadMessage then re-reads that message so the text boxes and editor match the stored
    ''' copy.
    ''' </summary>
    Private Sub ChangeSubject(ByVal strS As String) Handles frmSubject.done
        clsMessage.Subject = strS
        clsDB.UpdateSavedMessage(clsMessage)
        LoadMessage()
        LoadSummary()
    End Sub

    Private Sub frmCampaignWiz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        InitializeEditor()

    End Sub

    Private Sub InitializeEditor()
        Dim strAppPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        Dim strPath As String = strAppPath & "\emp4_4\emailtemplates\"
        Dim strURL As String = "file:///" & strPath.Replace("\", "/") & "tinymce.htm"
        wbEdit.Url = New Uri(strURL)
    End Sub

    Private Function GetHTML() As String
        Dim strHTML As String = ""
        Dim oHTML As Object
        ' InvokeScript hands back the page function's return value as an Object, which ToString
        ' turns into the HTML text.
        oHTML = wbEdit.Document.InvokeScript("GetContent")
        strHTML = oHTML.ToString
        Return strHTML
    End Function

    Private Sub SetSelectedHTML(ByVal strHTML As String)
        If wbEdit.Document Is Nothing Then Exit Sub
        ' A one-element array carries the HTML as the single argument to the page's script
        ' function.
        Dim args(0) As Object
        args(0) = strHTML
        wbEdit.Document.InvokeScript("SetSelectionContent", args)
    End Sub

    Private Sub SetHTML(ByVal strHTML As String)
        If wbEdit.Document Is Nothing Then Exit Sub
        Dim args(0) As Object
        args(0) = strHTML
        wbEdit.Document.InvokeScript("SetContent", args)
    End Sub

    Private Sub ClearUndo()
        If wbEdit.Document Is Nothing Then Exit Sub
        ' Bounds of -1 give an empty array, so the script function is called with no arguments.
        Dim args(-1) As Object
        wbEdit.Document.InvokeScript("ClearUndo", args)
    End Sub

    Public Sub InitGUI()

        blnFirstLoad = True
        ' The wizard is reused: each campaign starts editable at step 1, with no step to save.
        blnReadOnly = False
        intStep = 0
        ' A positive CampaignID means an existing campaign; sent or running campaigns become read
        ' only, while a new one goes through LoadStep and puts focus on the name box.
        If CampaignID > 0 Then
            LoadCampaign()

            'if read only disable stuff
            If clsCampaign.Status = Campaign.enumStatus.Sent Then blnReadOnly = True
            If clsCampaign.Status = Campaign.enumStatus.Running Then blnReadOnly = True

            Me.Text = clsCampaign.CampaignName
            tabStripMain.SelectedTab = tab1
            intStep = 1
        Else
            tabStripMain.SelectedTab = tab1
            intStep = 1
            LoadStep()
            txtCampaignName.Focus()
            txtCampaignName.SelectAll()
        End If
        FillPersonalizeMenu()
        FillSubjectPersonalizeMenu()


        LoadCharEncodings()
        ' Save buttons follow the read-only flag decided above.
        If blnReadOnly = True Then
            btnSave.Enabled = False
            btnSaveExit.Enabled = False
        Else

            btnSave.Enabled = True
            btnSaveExit.Enabled = True

        End If


        blnFirstLoad = False
        DoResize()
    End Sub

    Private Sub RefreshMessageWithTemplate()
        Dim objItem As System.Windows.Forms.ListViewItem
        Dim sbHTML As New System.Text.StringBuilder

        ' Every item is checked, so if several are selected the last one's Tag becomes the
        ' template.
        For Each objItem In lstTemplates.Items
            If objItem.Selected = True Then
                clsMessage.Template = objItem.Tag
            End If
        Next
        ' The editor is filled from wbRaw's current page text, and the undo history is then
        ' cleared so undo cannot step back to the content shown before.
        sbHTML.Append(wbRaw.DocumentText)
        SetHTML(sbHTML.ToString)
        ClearUndo()

    End Sub

    Public Sub LoadCampaign()

        ' The fresh Campaign is replaced at once by the one GetCampaign returns, and CampaignID is
        ' taken back from that object.
        clsCampaign = New Campaign
        clsCampaign = clsDB.GetCampaign(CampaignID)
        CampaignID = clsCampaign.CampaignID
        Me.Text = clsCampaign.CampaignName

        txtCampaignName.Text = clsCampaign.CampaignName

    End Sub

    Public Sub LoadMessage()
        'called when user changes idnex of tabstrp
        'get the saved message from the database and put up with current message settings

        Dim dts As DataSet = Nothing
        Dim row As DataRow = Nothing
        Dim intSavedMessageID As Integer
        ' Without a stored campaign there is no message to fetch, and clsMessage and the controls
        ' are left as they are.
        If CampaignID > 0 Then
            dts = clsDB.GetSavedMessageIDsForCampaign(CampaignID)
        Else
            Exit Sub
        End If


        ' No saved message yields an empty Message; otherwise only the first row's SavedMessageID
        ' is used, its string value converted implicitly to Integer.
        If clsDB.blnDatasetIsEmpty(dts) = True Then
            clsMessage = New Message

        Else
            row = dts.Tables(0).Rows(0)
            intSavedMessageID = row("SavedMessageID").ToString
            clsMessage = clsDB.GetSavedMessage(intSavedMessageID)
        End If


        txtSubject.Text = clsMessage.Subject
        txtAttach.Text = clsMessage.Attachment
        txtPlain.Text = clsMessage.Plain
        SetHTML(clsMessage.HTML)


        ' Editing controls follow blnReadOnly, so sent or running campaigns show their message
        ' without allowing changes.
        txtSubject.Enabled = Not blnReadOnly
        txtPlain.ReadOnly = blnReadOnly

        btnAttach.Enabled = Not blnReadOnly
        txtAttach.Enabled = Not blnReadOnly
        btnSubject.Enabled = Not blnReadOnly


    End Sub

    Private Sub LoadGroups()
        'populates listbox that is used to select groups
        'groups the message is in are checked
        Dim blnCheck As Boolean = False

        lstGroups.Items.Clear()

        Dim dts As DataSet = clsDB.GetGroups
        Dim row As DataRow
        Dim objGroup As Group
        Dim objMessageGroup As Group

        ' With no dataset the list is left empty after the clear above.
        If dts Is Nothing Then Exit Sub

        For Each row In dts.Tables(0).Rows
            objGroup = New Group
            blnCheck = False

            objGroup.ID() = row("ID")
            objGroup.Name() = row("Name")
            ' A group is checked when clsMessage holds a group with the same Name; IDs are not
            ' compared.
            For Each objMessageGroup In clsMessage.Groups
                If objMessageGroup.Name = objGroup.Name Then
                    blnCheck = True
                End If
            Next
            lstGroups.Items.Add(objGroup.Name, blnCheck)
        Next

        lstGroups.Enabled = Not blnReadOnly


    End Sub

    Private Sub LoadSummary()
        'loads the summary tab
        Dim objGroup As Group
        Dim strGroupList As String = ""
        Dim intTotal As Integer = 0


        ' The heading wording depends on the count and tense; with zero groups the whole label is
        ' replaced further down.
        If clsMessage.Groups.Count = 1 Then
            If blnReadOnly = True Then
                lblSettingsGroup.Text = "The campaign was sent to the following group: "
            Else
                lblSettingsGroup.Text = "The campaign will be sent to the following group: "
            End If

        End If

        If clsMessage.Groups.Count > 1 Then
            If blnReadOnly = True Then
                lblSettingsGroup.Text = "The campaign was sent to the following groups: "
            Else
                lblSettingsGroup.Text = "The campaign will be sent to the following groups: "
            End If
        End If

        ' With groups A and B the label reads "...the following groups: A, B, " and the trailing
        ' comma is trimmed next, while the balloon lists the full names one per line.
        For Each objGroup In clsMessage.Groups
            strGroupList &= objGroup.Name & vbNewLine
            lblSettingsGroup.Text &= objGroup.Name & ", "
        Next
        If lblSettingsGroup.Text.EndsWith(", ") = True Then lblSettingsGroup.Text = lblSettingsGroup.Text.Remove(lblSettingsGroup.Text.Length - 2, 2)
        BalloonTip1.SetBalloonText(lblSettingsGroup, strGroupList)

        ' Truncation to 100 characters plus "..." happens before the recipient count is appended,
        ' so the count stays visible on long lists.
        If lblSettingsGroup.Text.Length > 100 Then
            lblSettingsGroup.Text = lblSettingsGroup.Text.Substring(0, 100) & "..."
        End If

        ' The total adds GetContactCountForSummary for each group in turn.
        For Each objGroup In clsMessage.Groups
            intTotal = intTotal + clsDB.GetContactCountForSummary(objGroup.ID)
        Next

        lblSettingsGroup.Text &= " (" & intTotal & " recipients)"


        ' Zero groups overrides everything built above, including the recipient count.
        If clsMessage.Groups.Count = 0 Then
            lblSettingsGroup.Text = "The campaign has not been assigned to a group and cannot be sent."
        End If


        'subject here
        If blnReadOnly = True Then
            lblSettingsSubject.Text = "The subject line was: " & clsMessage.Subject
            ' The balloon for the subject is set only when the label had to be cut to 100
            ' characters.
            If lblSettingsSubject.Text.Length > 100 Then
                lblSettingsSubject.Text = lblSettingsSubject.Text.Substring(0, 100) & "..."
                BalloonTip1.SetBalloonText(lblSettingsSubject, clsMessage.Subject)
            End If
        Else
            lblSettingsSubject.Text = "The subject line will be: " & clsMessage.Subject
            If lblSettingsSubject.Text.Length > 100 Then
                lblSettingsSubject.Text = lblSettingsSubject.Text.Substring(0, 100) & "..."
                BalloonTip1.SetBalloonText(lblSettingsSubject, clsMessage.Subject)
            End If

        End If


        'read tracking
        If blnReadOnly = True Then
            ' Read-only campaigns get past-tense wording, others future tense, for tracking as for
            ' every setting below.
            If clsCampaign.OpenTracking = True Then
                lblSettingsTracking.Text = "Read (open) tracking was enabled."
            Else
                lblSettingsTracking.Text = "Read (open) tracking was not enabled."
            End If
        Else
            If clsCampaign.OpenTracking = True Then
                lblSettingsTracking.Text = "Read (open) tracking will be enabled."
            Else
                lblSettingsTracking.Text = "Read (open) tracking will not be enabled."
            End If
        End If

        'throttling
        'throttling here

        If blnReadOnly = True Then
            If clsCampaign.ThrottleEnabled = True Then
                lblSettingsThrottling.Text = "Messages were throttled at: " & clsCampaign.ThrottleNumber & " messages per hour."
            Else
                lblSettingsThrottling.Text = "Message throttling was not enabled."
            End If

        Else

            If clsCampaign.ThrottleEnabled = True Then
                lblSettingsThrottling.Text = "Messages will be throttled at: " & clsCampaign.ThrottleNumber & " messages per hour."
            Else
                lblSettingsThrottling.Text = "Message throttling will not be enabled."
            End If

        End If

        'schedule info:
        'schedule here

        If blnReadOnly = True Then
            If clsCampaign.ScheduleEnabled = True Then
                lblSettingsSchedule.Text = "The campaign was sent: " & clsCampaign.StartDate.ToShortDateString & " " & clsCampaign.StartTime.ToShortTimeString
            Else
                lblSettingsSchedule.Text = "The campaign was sent immediately."
            End If
        Else
            'campaign isn't sent yet
            If clsCampaign.ScheduleEnabled = True Then
                lblSettingsSchedule.Text = "The campaign will be sent: " & clsCampaign.StartDate.ToShortDateString & " " & clsCampaign.StartTime.ToShortTimeString
            Else
                lblSettingsSchedule.Text = "The campaign will be sent immediately."
            End If
        End If

        ' btnSend is assigned again further down from blnReadOnly, and that later value is the one
        ' that stays.
        lblReady.Enabled = Not clsCampaign.ScheduleEnabled
        btnSend.Enabled = Not clsCampaign.ScheduleEnabled

        lblReady.Enabled = Not blnReadOnly
        lblReady.Enabled = Not blnReadOnly

        ' Each edit link is moved to sit just right of its label's current width, so it follows
        ' the length of the text set above.
        lnkEditSubject.Left = lblSettingsSubject.Left + lblSettingsSubject.Width
        lnkEditGroups.Left = lblSettingsGroup.Left + lblSettingsGroup.Width
        lnkEditTracking.Left = lblSettingsTracking.Left + lblSettingsTracking.Width
        lnkEditThrottle.Left = lblSettingsThrottling.Left + lblSettingsThrottling.Width
        lnkEditSched.Left = lblSettingsSchedule.Left + lblSettingsSchedule.Width

        ' Repaints the panel after the labels and links have been changed and moved.
        pnlSummary.Refresh()

        lnkEditSubject.Enabled = Not blnReadOnly
        lnkEditGroups.Enabled = Not blnReadOnly
        lnkEditTracking.Enabled = Not blnReadOnly
        lnkEditThrottle.Enabled = Not blnReadOnly
        lnkEditSched.Enabled = Not blnReadOnly

        btnSend.Enabled = Not blnReadOnly
        btnTest.Enabled = Not blnReadOnly
        txtTestEmail.Enabled = Not blnReadOnly

    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        ' The button is disabled before the tab index changes, and DoEvents lets pending window
        ' messages run straight away.
        btnPrev.Enabled = False
        tabStripMain.SelectedTabIndex -= 1
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        btnNext.Enabled = False
        tabStripMain.SelectedTabIndex += 1
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Saves, refreshes the main form's campaign list and hides the form instead of closing it,
    ''' leaving the instance in place.
    ''' </summary>
    Private Sub btnSaveExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        SaveCampaign()
        frmMain.GetCampaigns()
        Me.Hide()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SaveCampaign()
        frmMain.GetCampaigns()

    End Sub

    Private Sub SaveCampaign()
        ' CampaignID 0 means the campaign is not stored yet: it gets the name from the text box, a
        ' new GUID and Draft status, and the ID returned by the insert is kept so later saves take
        ' the update branch.
        If CampaignID = 0 Then
            Dim objGUID As Guid = Guid.NewGuid
            clsCampaign.CampaignName = txtCampaignName.Text
            clsCampaign.GUID = objGUID.ToString
            clsCampaign.Status = Campaign.enumStatus.Draft
            If clsVersionInfo.TheVersion = 4 Then clsCampaign.OpenTracking = True 'default to on in v4
            CampaignID = clsDB.InsertCampaignSettings(clsCampaign)
        Else
            ' The update writes clsCampaign as it stands; the name text box is not copied into it
            ' on this path.
            clsDB.UpdateCampaignSettings(clsCampaign)
        End If




    End Sub

End Class
End Namespace
