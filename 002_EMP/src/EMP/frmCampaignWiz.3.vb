' Builds, saves and tests one email message inside the campaign wizard form. The edited HTML is
' made self-contained by inlining a stylesheet from the per-user template folder. It is then
' stored through clsDB as a new or updated saved message and linked to the current campaign. Other
' handlers fill the template list, the personalization menus and the charset checkboxes that feed
' clsMessage, and copy attachments into a per-user folder. SaveGroups fills clsMessage.Groups
' before calling SaveMessage, and SaveMessage inserts the message before linking it so MessageID
' is already set. RunTest reads the SMTP settings, verifies the login, then sends the stored
' message to each test address.
#Region "Namespaces"
Imports DevComponents.DotNetBar
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Web
#End Region

Namespace EMP
Partial Public Class frmCampaignWiz
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Declarations"

#End Region

#Region "Compile, Save and Load Routines for Saved Messages and Campaigns..."

    ''' <summary>
    ''' Reads global.css from the application-data template folder and puts it inside a style tag
    ''' wherever the page has the "&lt;!-- styles --&gt;" marker. It then removes the relative link
    ''' tag to the same stylesheet, so the saved HTML does not depend on the template folder.
    ''' Without the marker no CSS is inserted, but the link is still removed. ReadAllText throws if
    ''' the stylesheet file is missing, and nothing here catches it.
    ''' </summary>
    Public Function CompileMessageWithCSS() As String

        'create HTML with CSS
        Dim strHTML As String = ""
        Dim strCSSPath As String
        Dim strCSS As String
        Dim strText As String


        strCSSPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\emp4_4\emailtemplates\"


        'get the template css
        strCSS = System.IO.File.ReadAllText(strCSSPath & "\global.css")


        strText = GetHTML()


        'replace comment with CSS
        strText = strText.Replace("<!-- styles -->", "<style>" & strCSS & "</style>")
        ' Only this exact text is removed, quotes and spacing included; a link written any other
        ' way stays in the page.
        strText = strText.Replace("<link href=""../global.css"" rel=""stylesheet"" type=""text/css"" />", "")

        Return strText

    End Function

    ''' <summary>
    ''' A MessageID of zero marks a message that was never stored. It gets a fresh GUID and creation
    ''' date and is inserted, and the returned ID is kept so later calls take the update branch. An
    ''' existing message only has its editable fields and save state refreshed; its Guid, CreateDate
    ''' and Groups are left as they were. In both branches the campaign link is rewritten
    ''' afterwards.
    ''' </summary>
    Public Sub SaveMessage()

        If clsMessage.MessageID = 0 Then
            'its a brand new message
            ' The groups SaveGroups has just filled are kept.
            Dim arrListGroups As ArrayList = clsMessage.Groups
            Dim clsguid As New System.Guid
            'create a new guid
            clsguid = System.Guid.NewGuid()

            clsMessage.Groups = arrListGroups
            clsMessage.Subject = txtSubject.Text
            ' The reply address is cleared on every save; RunTest takes the reply address from the
            ' sender email in the settings instead.
            clsMessage.ReplyTo = ""
            clsMessage.Attachment = txtAttach.Text
            clsMessage.Plain = txtPlain.Text
            clsMessage.HTML = CompileMessageWithCSS()
            clsMessage.IsSaved = True
            clsMessage.SavedDate = Date.Now
            ' Saving always resets the sent state, so a re-edited message counts as unsent again.
            clsMessage.IsSent = False
            clsMessage.SentDate = Nothing
            clsMessage.CreateDate = Date.Now
            clsMessage.Guid = clsguid.ToString()
            ' Stores the Tag of the checked charset item, or the "Default (...)" text when none is
            ' checked.
            clsMessage.Charset = GetSelectedCharset()

            ' Keeping the new ID is what makes the next save an update rather than a second
            ' insert.
            clsMessage.MessageID = clsDB.InsertMessageToSaved(clsMessage)
        Else
            'update existing message
            clsMessage.Subject = txtSubject.Text
            clsMessage.ReplyTo = ""
            clsMessage.Attachment = txtAttach.Text

            clsMessage.Plain = txtPlain.Text
            clsMessage.HTML = CompileMessageWithCSS()
            clsMessage.IsSaved = True
            clsMessage.SavedDate = Date.Now
            clsMessage.IsSent = False
            clsMessage.SentDate = Nothing
            clsMessage.Charset = GetSelectedCharset()

            clsDB.UpdateSavedMessage(clsMessage)
        End If

        ' Runs after the insert so it links the ID that was just assigned, not zero.
        SaveCampaignMessages()

    End Sub

    ''' <summary>
    ''' Rebuilds clsMessage.Groups from the checked names in lstGroups, looking each one up by name
    ''' and skipping names that return no group. When nothing is checked the collection is left
    ''' empty and SaveMessage is not called from here.
    ''' </summary>
    Private Sub SaveGroups()

        'groups need to be saved in the clsMessage class and then 
        'SaveMessage gets called

        Dim clsG As Group
        Dim i As Integer

        'reset our collection
        clsMessage.Groups.Clear()

        ' The count is used as a Boolean: any nonzero count is True.
        If lstGroups.CheckedItems.Count Then
            Dim strGroup As String
            For i = 0 To lstGroups.CheckedItems.Count - 1
                strGroup = lstGroups.CheckedItems(i).ToString
                'load the group class
                clsG = clsDB.GetGroupByName(strGroup)
                If Not clsG Is Nothing Then
                    clsMessage.Groups.Add(clsG)
                End If
            Next

            'save the message
            SaveMessage()
        End If

    End Sub

    ''' <summary>
    ''' Deletes every saved-message link for CampaignID, then inserts one link to clsMessage, so the
    ''' campaign ends up pointing only at the current message. It always returns True; an exception
    ''' from the clsDB calls is not caught here.
    ''' </summary>
    Private Function SaveCampaignMessages() As Boolean

        'this functions saves the campaign messages
        'we need to delete them first, then save the current list of messages
        'to the db

        Dim dr As DataRow
        Dim ds As DataSet
        Dim arrSaved(,) As String = Nothing
        Dim strError As String = ""


        ds = clsDB.GetSavedMessageIDsForCampaign(CampaignID)


        Try
            ' With no links yet, reading row 0 throws. The empty Catch lets that case continue,
            ' and the loop below then runs zero times.
            dr = ds.Tables(0).Rows(0)

        Catch

        End Try

        Dim intMsgID As Integer
        ' Every stored link is removed, whether or not it points at the current message.
        For Each dr In ds.Tables(0).Rows
            'NOTE: deprecated. only one msg in a campaign
            intMsgID = CInt(dr.Item("SavedMessageID").ToString())
            clsDB.DeleteCampaignMessage(CampaignID, intMsgID)

        Next

        'then insert each selected saved message
        'NOTE: deprecated. this will be done once
        clsDB.InsertCampaignMessage(CampaignID, clsMessage.MessageID)

        dr = Nothing
        arrSaved = Nothing
        Return True
    End Function

#End Region

#Region "Edit Campaign and Message Routines..."

    ''' <summary>
    ''' Checks the btnImages item whose Tag equals strCharset, ignoring case and surrounding spaces,
    ''' and unchecks all the others. If an item is not a CheckBoxItem or has no Tag, the exception
    ''' ends the loop silently and later items keep their state.
    ''' </summary>
    Public Sub SetCharset(ByVal strCharset As String)
        'check the menu item
        Dim b As CheckBoxItem

        Try
            For Each b In btnImages.SubItems
                If b.Tag.ToString.Trim.ToLower = strCharset.Trim.ToLower Then
                    b.Checked = True
                Else
                    b.Checked = False
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds each thumbnail file to ImageList1, keyed by its file name without ".jpg", so "blue.jpg"
    ''' gets the key "blue". LoadTemplates uses the template's Path column as ImageKey, so a
    ''' thumbnail only shows when its base name equals that Path. Directory.GetFiles throws if the
    ''' folder does not exist.
    ''' </summary>
    Private Sub LoadTemplateImages()

        Dim strPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\emp4_4\emailtemplates\thumbnails\"
        Dim files() As String
        Dim s As String

        files = Directory.GetFiles(strPath)

        Dim fi As FileInfo
        For Each s In files
            'add the file to the imagelist
            fi = New FileInfo(s)
            ' GDI+ reads the path as given, so "\" must be this system's separator
            ImageList1.Images.Add(fi.Name.Replace(".jpg", ""), Image.FromFile(s.Replace("\", Path.DirectorySeparatorChar)))
        Next

    End Sub
    ''' <summary>
    ''' Refills the thumbnails and the template list on each call. Every item uses Path as both its
    ''' image key and its Tag, and Name as its caption. A new campaign (CampaignID 0) selects the
    ''' first template. An existing campaign loads its message and selects the item whose Tag equals
    ''' the saved template. The list is disabled while blnReadOnly is True.
    ''' </summary>
    Public Sub LoadTemplates()

        'load the listview with reps pages

        'templates now come from a templates table
        'the template is chosen by a thumbnail image

        Dim drw As DataRow
        Dim lst As New ListViewItem
        Dim ds As DataSet = Nothing

        'clear the collection
        lstTemplates.Items.Clear()

        'each time, we have to reload this
        ImageList1.Images.Clear()
        LoadTemplateImages()


        ' The list was cleared just above, so this is true on every call and the items are always
        ' reloaded.
        If lstTemplates.Items.Count = 0 Then
            lstTemplates.Items.Clear()
            ds = clsDB.GetTemplates()

            For Each drw In ds.Tables(0).Rows
                lst = New ListViewItem
                lst.ImageKey = drw("Path").ToString
                lst.Tag = drw("Path").ToString
                lst.Text = drw("Name").ToString
                lstTemplates.Items.Add(lst)
            Next

        End If

        If CampaignID = 0 Then
            'preselect default template
            lstTemplates.Items(0).Selected = True
        Else
            ' Must run before the loop so clsMessage.Template holds the saved template's path.
            LoadMessage()

            'select the appropriate template
            Dim x As ListViewItem
            For Each x In lstTemplates.Items
                If x.Tag = clsMessage.Template Then
                    x.Selected = True
                    Exit For
                End If
            Next
        End If

        ' Parsed as Enabled = (blnReadOnly = False); it is a comparison, not a second assignment.
        lstTemplates.Enabled = blnReadOnly = False

    End Sub
    Private Sub lstTemplates_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles lstTemplates.Click
        SelectTemplate(False)
    End Sub
    ''' <summary>
    ''' Adds one menu button per data-set column whose name does not contain "ID" in any letter
    ''' case, so both "ContactID" and "Valid" are skipped. Each button inserts its column as a token
    ''' through insertPersonal. A hidden "Test" item is appended last.
    ''' </summary>
    Private Sub FillPersonalizeMenu()

        'fill the personalize button drop down from DB

        Dim c As DataColumn
        Dim ds As DataSet

        btnPersonalize.SubItems.Clear()

        ds = clsDB.GetPersonalizeMenu()

        For Each c In ds.Tables(0).Columns
            ' InStr returns a 1-based position, or 0 when the text is absent, so < 1 means no "ID"
            ' was found.
            If InStr(c.ColumnName, "ID", CompareMethod.Text) < 1 Then
                b = New ButtonItem
                b.Name = "btn" & c.ColumnName
                b.Text = c.ColumnName
                btnPersonalize.SubItems.Add(b)
                ' b is the WithEvents field named in insertPersonal's Handles clause, so each
                ' reassignment moves that automatic hookup to the newest button. AddHandler keeps
                ' every column button wired after b moves on.
                AddHandler b.Click, AddressOf insertPersonal
            End If
        Next

        b = New ButtonItem
        b.Name = "btnTest"
        b.Text = "Test"
        btnPersonalize.SubItems.Add(b)

        ' Hides the Test item just added, which is always last in the collection.
        btnPersonalize.SubItems(btnPersonalize.SubItems.Count - 1).Visible = False
    End Sub

    ''' <summary>
    ''' Uses the same pattern as the body menu, but with b2 and insertPersonalSubject. A "Subject"
    ''' suffix keeps these button names apart from the body menu's names.
    ''' </summary>
    Private Sub FillSubjectPersonalizeMenu()

        'fill the personalize button drop down from DB

        Dim c As DataColumn
        Dim ds As DataSet

        btnSubject.SubItems.Clear()

        ds = clsDB.GetPersonalizeMenu()

        For Each c In ds.Tables(0).Columns
            If InStr(c.ColumnName, "ID", CompareMethod.Text) < 1 Then
                b2 = New ButtonItem
                b2.Name = "btn" & c.ColumnName & "Subject"
                b2.Text = c.ColumnName
                btnSubject.SubItems.Add(b2)
                AddHandler b2.Click, AddressOf insertPersonalSubject
            End If
        Next

        b2 = New ButtonItem
        b2.Name = "btnTest"
        b2.Text = "Test"
        btnSubject.SubItems.Add(b2)

        btnSubject.SubItems(btnSubject.SubItems.Count - 1).Visible = False
    End Sub
    Private Sub LoadCharEncodings()
    End Sub
    ''' <summary>
    ''' Unchecks every item in btnImages and then checks the clicked one, which gives one-of-many
    ''' selection. The cast throws if the sender is not a CheckBoxItem.
    ''' </summary>
    Private Sub insertEncoding(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnlang.Click

        'mark the selected text encoding

        'first, make sure all others are unchecked
        Dim rb As CheckBoxItem
        For Each rb In btnImages.SubItems
            rb.Checked = False
        Next

        'check the one you selected
        rb = CType(sender, CheckBoxItem)
        rb.Checked = True
    End Sub
    ''' <summary>
    ''' Returns the Tag of the first checked item. If none is checked, or the loop throws, it falls
    ''' back to "Default (" plus the HeaderName of the system default encoding plus ")".
    ''' </summary>
    Public Function GetSelectedCharset() As String

        Dim b As CheckBoxItem = Nothing

        Try
            For Each b In btnImages.SubItems
                If b.Checked Then
                    Return b.Tag.ToString()
                End If
            Next
        Catch

        End Try

        Return "Default (" & System.Text.Encoding.Default.HeaderName & ")"
    End Function
    ''' <summary>
    ''' Returns the text between the first "(" and the first ")". For "Default (utf-8)" the
    ''' positions are 8 and 14, so Substring(9, 5) gives "utf-8". With no parentheses both positions
    ''' are -1, and Substring(0, -1) throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Function StripOutRealCharset(ByVal strCharset As String) As String

        Dim intStart As Integer = 0
        Dim intEnd As Integer = 0

        intStart = strCharset.IndexOf("(")
        intEnd = strCharset.IndexOf(")")

        Return strCharset.Substring(intStart + 1, intEnd - intStart - 1)
    End Function
    ''' <summary>
    ''' Inserts the uppercased column name between ### markers at the HTML editor's selection, so
    ''' "FirstName" gives ###FIRSTNAME###.
    ''' </summary>
    Private Sub insertPersonal(ByVal sender As Object, ByVal e As System.EventArgs) Handles b.Click
        SetSelectedHTML("###" & CType(sender, ButtonItem).Text.ToUpper() & "###")
    End Sub
    ''' <summary>
    ''' As in the body tag, the column name is uppercased, the form the senders replace; here it is
    ''' always appended at the end of the subject. "City" gives ###CITY###.
    ''' </summary>
    Private Sub insertPersonalSubject(ByVal sender As Object, ByVal e As System.EventArgs) Handles b2.Click
        ' This local shadows the form-level b2, so the field that the Handles clause follows is
        ' not changed.
        Dim b2 As ButtonItem = CType(sender, ButtonItem)
        txtSubject.Text &= "###" & b2.Text.ToUpper() & "###"
    End Sub
    Private Sub btnEncoding_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        btnImages.Expanded = True
    End Sub
    Private Sub btnPersonalize_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        btnPersonalize.Expanded = True
    End Sub
    Private Sub btnAttach_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btnAttach.Click

        Attachfile()

    End Sub

    ''' <summary>
    ''' Only the file name is kept in txtAttach, and RunTest rebuilds the path from the same
    ''' Attachments folder. A file of that name already there is replaced by the one chosen.
    ''' </summary>
    Private Sub Attachfile()
        Dim fi As System.IO.FileInfo = Nothing

        'prompt for file
        fdAttach.Filter = "All Files(*.*)|*.*"
        fdAttach.Title = "Add Attachment"
        ' Cancelling the dialog leaves txtAttach as it was.
        If fdAttach.ShowDialog() <> DialogResult.OK Then Exit Sub

        'copy file to attachments path
        If Not Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\emp\Attachments\") Then
            Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\emp\Attachments\")
        End If

        If fdAttach.FileNames.Length > 0 Then
            ' A comma separates the new names from any existing list. The trailing comma added
            ' after the last name is trimmed below. For example, "a.pdf" plus b.doc becomes
            ' "a.pdf,b.doc".
            If txtAttach.Text <> "" Then txtAttach.Text &= ","

            For Each strFile As String In fdAttach.FileNames
                Try
                    fi = New FileInfo(strFile)
                Catch ex As Exception

                End Try

                Try
                    System.IO.File.Copy(strFile, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\emp\Attachments\" & fi.Name, True)
                Catch ex As NullReferenceException

                Catch ex As IO.IOException

                End Try

                txtAttach.Text &= fi.Name & ","

            Next

            If txtAttach.Text.EndsWith(",") Then
                txtAttach.Text = txtAttach.Text.Substring(0, txtAttach.Text.Length - 1)
            End If

            ' Moves the caret to the end so the names just added are visible.
            txtAttach.SelectionStart = txtAttach.Text.Length
            txtAttach.ScrollToCaret()

        End If


    End Sub


    Private Sub btnSubject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSubject.Click
        btnSubject.Expanded = True
    End Sub


    ''' <summary>
    ''' Builds the plain-text body by loading the HTML into the hidden browser, selecting all,
    ''' copying and reading the clipboard back. The user's clipboard content is replaced in the
    ''' process.
    ''' </summary>
    Private Sub btnAuto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAuto.Click

        'copy html and paste into plain text box
        wbRaw.DocumentText = GetHTML()
        ' The page loads asynchronously; select-all and copy wait until it has.
        Do While wbRaw.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        Loop
        wbRaw.Document.ExecCommand("SelectAll", False, Nothing)
        wbRaw.Document.ExecCommand("Copy", False, Nothing)

        ' The clipboard text is the rendered page text, without tags.
        txtPlain.Text = Clipboard.GetText

    End Sub
    Private Sub btnEditSched_LinkClicked(ByVal sender As Object, _
     ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
     Handles lnkEditSched.LinkClicked

        ' Reuses one schedule form and gives it the current CampaignID and schedule before showing
        ' it.
        If frmS Is Nothing Then
            frmS = New frmSchedule
        End If
        frmS.CampaignID = CampaignID
        frmS.LoadSchedule()

        If frmS.Visible = True Then
            frmS.WindowState = FormWindowState.Normal
        Else
            Try
                frmS.Hide()
                frmS.Show()
            Catch ex As Exception

            End Try
        End If
    End Sub
    Private Sub btnUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        txtPlain.Undo()
    End Sub
    Private Sub btnRedo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        txtPlain.Undo()
    End Sub
    Private Sub btnCut_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        txtPlain.Cut()
    End Sub
    Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        txtPlain.Copy()
    End Sub
    Private Sub btnPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        txtPlain.Paste()
    End Sub
    Private Sub txtPlain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPlain.KeyDown
        ' Ctrl+A selects the whole plain-text body; the Integer is used as a Boolean.
        Dim keyBool As Integer = If(e.Control AndAlso e.KeyCode = Keys.A, 1, 0)
        If keyBool Then
            txtPlain.SelectAll()
        End If
    End Sub
#End Region

#Region "Routines to Load/Edit Groups at Start of Wizard..."

    Private Sub lnkEditGroups_LinkClicked(ByVal Sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEditGroups.LinkClicked

        'go to groups tab

        tabStripMain.SelectedTabIndex -= 1
        ' Moves back one tab and sets step 3, so LoadStep shows the groups step.
        intStep = 3
        LoadStep()

    End Sub

    Private Sub lnkEditSubject_LinkClicked(ByVal Sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEditSubject.LinkClicked
        If frmSubject Is Nothing Then
            frmSubject = New frmSubject
        End If
        frmSubject.LoadMe()
        If frmSubject.Visible Then
            frmSubject.WindowState = FormWindowState.Normal
        Else
            frmSubject.Hide()
            frmSubject.Show()
        End If
    End Sub
    Private Sub lnkEditTracking_LinkClicked(ByVal Sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEditTracking.LinkClicked
        If frmOpens Is Nothing Then
            frmOpens = New frmOpens
        End If

        ' Only TheVersion 4 opens the tracking dialog; any other value shows the upgrade notice.
        If clsVersionInfo.TheVersion <> 4 Then
            MsgBox("Open (read) tracking is available when you upgrade to a monthly plan.")
        Else

            frmOpens.LoadMe(clsCampaign.OpenTracking)

            If frmOpens.Visible Then
                frmOpens.WindowState = FormWindowState.Normal
            Else
                frmOpens.Hide()
                frmOpens.Show()
            End If
        End If
    End Sub

    Private Sub lnkEditThrottle_LinkClicked(ByVal Sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEditThrottle.LinkClicked
        If frmThrottle Is Nothing Then
            frmThrottle = New frmThrottle
        End If

        frmThrottle.LoadMe(clsCampaign.ThrottleEnabled, clsCampaign.ThrottleNumber)

        ' Runs after LoadMe has filled the field, so a throttle number of zero shows as blank
        ' instead of "0".
        If clsCampaign.ThrottleNumber = 0 Then
            frmThrottle.txtNumber.Text = ""
        End If

        If frmThrottle.Visible Then
            frmThrottle.WindowState = FormWindowState.Normal
        Else
            frmThrottle.Hide()
            frmThrottle.Show()
        End If
    End Sub
#End Region

#Region "Test, Save and Send Routines..."


    Private Sub btnTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTest.Click

        'run a test message
        If txtTestEmail.Text = "" Then
            MsgBox("Please enter an email address to send to send the test message to.")
            Exit Sub
        End If

        Dim str() As String = txtTestEmail.Text.Split(",")

        If str.Length > 5 Then MsgBox("Sorry, you cannot enter more than 5 test emails.") : Exit Sub

        RunTest()

    End Sub
    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSend.Click

        'first, save.
        'NOTE: only call saveCampaign here
        'because it also calls saveMessage
        SaveCampaign()

        ' These checks run after saving, so a message with no subject or no groups is still stored
        ' before sending is refused.
        If clsMessage.Subject = "" Then
            MsgBox("Your message does not have a subject and cannot be sent. Please go back and enter a subject.")
            Exit Sub
        End If

        If clsMessage.Groups.Count <= 0 Then
            MsgBox("Your message is not assigned to any recipients. Please go back and assign the message to one or more groups.")
            Exit Sub
        End If

        ' The wizard is hidden before the campaign is handed to frmMain.RunCampaign.
        Me.Hide()

        frmMain.RunCampaign(Me.CampaignID)

    End Sub

    ''' <summary>
    ''' Sends the stored clsMessage subject, HTML and plain text to the addresses in txtTestEmail;
    ''' text still in the editor is not used. It configures MailMan from the settings and verifies
    ''' the login, offering the settings form on failure. It then builds one Email with the charset,
    ''' sender and attachments. Every address is checked before any is sent, so one bad address
    ''' stops the whole test. Each send rewrites image links and counts successes in h.
    ''' </summary>
    Private Sub RunTest()

        Dim strTo As String = "" 'hold our tester's address
        Dim strFrom As String = "" 'hold your sending address

        Dim bln2 As Boolean = False 'used to check connection
        Dim blnSuccess As Boolean = False
        Dim strError As String = ""
        Dim intSent As Integer = 0

        ' Personalize receives this new Contact, not a stored recipient record.
        Dim c As New Contact
        Dim ver As New VersionInfo
        Dim blnMakingNewConnection As Boolean = False
        Dim s As New Settings

        'Chilkat objects, mailman
        Dim ms As New Chilkat.MailMan
        Dim em As New Chilkat.Email
        Dim i As Integer = 0

        Dim h As Integer = 0

        Dim sb As New Text.StringBuilder


        lblTest.Text = "Sending test message. Please wait..."
        lblTest.Refresh()


        s = clsDB.GetSettings()

        'replace the old server address with sendgrid
        If s.SMTPServer = "smtp.mailrelay.example" Then
            s.SMTPServer = "smtp.sendgrid.net"
        End If


        ms.ConnectTimeout = s.SMTPTimeout
        ms.SmtpHost = s.SMTPServer
        ms.SmtpPort = s.SMTPPort
        ' Credentials are only set when the settings say authentication is required.
        If s.SMTPAuthRequired Then
            ms.SmtpUsername = s.SMTPUserName
            ms.SmtpPassword = s.SMTPPassword
        End If
        ms.SmtpSsl = s.SMTPSSL
        ms.StartTLS = s.SMTPTLS

        Application.DoEvents()

        Try
            'make sure we got the settings
            'the connection happens now
            'because if it does not connect, an alert preempts sending attempts
            bln2 = ms.VerifySmtpLogin

            If bln2 = False Then
                Dim bln As Windows.Forms.DialogResult = Windows.Forms.MessageBox.Show("Cannot send mail yet because the outgoing mail settings are not correct. Would you like to configure your outgoing mail settings?", "Outgoing Mail Settings Required", MessageBoxButtons.YesNo)
                lblTest.Text = "Enter email addresses, separated by commas, and send a test message."
                lblTest.Refresh()
                If bln = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If

                Dim f As New frmSMTPSettings
                f.Hide()

                f.Show()
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox("Did not connect to SMTP Server: " & ex.Message.Replace("smtp.sendgrid.net", "smtp.mailrelay.example"))
            lblTest.Text = "Enter email addresses, separated by commas, and send a test message."
            lblTest.Refresh()
            GoTo skip
        End Try

        Application.DoEvents()

        'send message via chilkat
        em = New Chilkat.Email

        em.Charset = GetCharset(clsMessage.Charset)
        em.FromName = s.SenderName
        em.FromAddress = s.SenderEmail
        em.ReplyTo = s.SenderEmail
        em.BounceAddress = s.ReturnPath

        'add attachment
        Dim strAttachment() As String
        Dim strAttPath As String
        ' Names are resolved under the same Attachments folder that Attachfile copies into. A
        ' value one character long or shorter is ignored. A file that cannot be attached is
        ' skipped and the test still sends.
        If Len(clsMessage.Attachment) > 1 Then
            strAttachment = clsMessage.Attachment.Split(",")

            For Each strAttPath In strAttachment

                strAttPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\emp\Attachments\" & strAttPath

                Try
                    em.AddFileAttachment(strAttPath)
                Catch ex As Exception

                End Try
            Next
        End If

        'loop through text box for emails and send each

        Dim str() As String = Me.txtTestEmail.Text.Split(",")
        Dim s1 As String
        Dim miMatches As MatchCollection
        Dim m As Match
        Dim str2 As String
        Dim strCidd As String


        sb = New Text.StringBuilder
        ' The HTML is copied once, outside the address loop, so link rewrites made for the first
        ' address carry over to later ones.
        sb.Append(clsMessage.HTML)

        'loop through the email addresses and make sure they are all valid
        For Each s1 In str
            If Not Validator.IsValidEmailAddress(s1) Then
                'abort
                MsgBox(s1 & " does not appear to be a valid email address. Test aborted.")
                lblTest.Text = "Enter email addresses, separated by commas, and send a test message."
                lblTest.Refresh()
                Exit Sub
            End If
        Next

        For Each s1 In str

            'get our image files
            miMatches = Regex.Matches(sb.ToString, """file:///.*?""", RegexOptions.IgnoreCase)

            For Each m In miMatches
                strCidd = ""
                str2 = ""

                str2 = HttpUtility.UrlDecode(m.Value)

                str2 = str2.Replace("""file:///", "").Replace("""", "")

                'attach the image
                strCidd = em.AddRelatedFile(str2)


                'the next step is to replace the file:/// part with cid =
                sb.Replace(m.Value, """cid:" & strCidd & """")
            Next
            ' Clearing the recipients lets one Email object be reused while each send goes to a
            ' single address.
            em.ClearTo()
            em.AddTo("", s1)
            em.Subject = Personalize(c, clsMessage.Subject)
            em.SetHtmlBody(Personalize(c, sb.ToString))
            em.AddPlainTextAlternativeBody(Personalize(c, clsMessage.Plain))

            Try
                ' An exception from SendEmail is treated the same as a False result.
                blnSuccess = ms.SendEmail(em)
            Catch ex As Exception
                blnSuccess = False
            End Try

            If blnSuccess = False Then
                'alert user
                MsgBox("Message to " & s1 & " failed to send. Make sure your mail settings are correct.")
                lblTest.Text = "Enter email addresses, separated by commas, and send a test message."
                lblTest.Refresh()

                'need to track counter
                intSent += 1
            Else
                'need to track counter
                h += 1
            End If
        Next

        ' If every send failed, the label keeps the prompt text set in the failure branch.
        If h >= 1 Then
            lblTest.Text = h.ToString & " message(s) sent successfully."
            lblTest.Refresh()
        End If

skip:
        ' Reached after the send loop or after a connection exception; it closes the SMTP session
        ' opened by the login check.
        ms.CloseSmtpConnection()

    End Sub



#End Region


End Class
End Namespace
