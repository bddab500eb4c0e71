' Contacts and settings jobs driven through EMP's own forms (frmC, frmImport with frmTblSelector,
' frmPOPSettings, frmUnsubscribe against the POP3 sink on 127.0.0.1, frmCanSpam, frmWeb), on a scratch database.
Imports System.Reflection

''' <summary>
''' Each test runs on the scratch database supplied by ScratchDatabase, together with its clsDB,
''' strDir, NewGroup and NewContact helpers.
''' </summary>
Public Class ContactsFormsTests
    Inherits ScratchDatabase

    Private ReadOnly strStamp As String = Guid.NewGuid.ToString("N").Substring(0, 8)

    ''' <summary>
    ''' Takes Object and calls PerformClick late-bound, so any control with that method can be
    ''' passed.
    ''' </summary>
    Private Shared Sub Click(ByVal btn As Object)
        Application.DoEvents()
        btn.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Invokes a non-public instance method by name; the arguments are passed as that event
    ''' handler's sender and e.
    ''' </summary>
    Private Shared Sub CallPrivate(ByVal obj As Object, ByVal strName As String, ByVal ParamArray args() As Object)
        obj.GetType.GetMethod(strName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(obj, args)
    End Sub

    Private Overloads Function NewGroup() As Integer
        Return NewGroup("Group " & strStamp)
    End Function

    Private Function ContactsOf(ByVal intGroup As Integer) As DataRow()
        ' An empty filter with the sort "ID" returns all the group's rows in insertion order, so
        ' rows(0) is the first contact saved.
        Return clsDB.GetContacts(intGroup).Tables(0).Select("", "ID")
    End Function

    ''' <summary>A contact of group 1; returns its address.</summary>
    Private Overloads Function NewContact(ByVal strName As String) As String
        ' Adds the contact to group 1 and returns the address it built, for the POP check tests to
        ' use.
        NewContact(1, strName & "-" & strStamp & "@example.test")
        Return strName & "-" & strStamp & "@example.test"
    End Function

    Private Shared Function Mail(ByVal strFrom As String, ByVal strSubject As String, ByVal strBody As String) As String
        ' Builds a minimal message: From, To and Subject headers, a blank line, then the body, all
        ' joined by CRLF.
        Return "From: " & strFrom & vbCrLf & "To: list@example.test" & vbCrLf & "Subject: " & strSubject & vbCrLf & vbCrLf & strBody & vbCrLf
    End Function

    Private Function IsSubscribed(ByVal strEmail As String) As Boolean
        ' Looks the contact up by address, then returns its Subscribed flag.
        Return clsDB.Getcontact(clsDB.GetContactIDByEmailAddress(strEmail)).Subscribed
    End Function

    <Fact>
    Public Sub AddContactThenAnother()
        ' With chkCycle checked, a save keeps the form open and cleared for the next contact.
        ' Unchecked, it closes. The done event fires once per save, so it counts 2.
        Dim intGroup As Integer = NewGroup()
        Dim intDone As Integer
        Dim frm As New frmC
        AddHandler frm.done, Sub() intDone += 1
        frm.ID = -1
        frm.group = intGroup
        frm.Show()
        frm.chkCycle.Checked = True
        frm.txtEmail.Text = "ann-" & strStamp & "@example.test"
        frm.txtFirstName.Text = "Ann"
        Click(frm.btnSave)
        ' "add another": the form stays open and empty
        Assert.True(frm.Visible)
        Assert.Equal("", frm.txtEmail.Text)
        frm.chkCycle.Checked = False
        frm.txtEmail.Text = "bob-" & strStamp & "@example.test"
        Click(frm.btnSave)

        Assert.Equal(2, intDone)
        Assert.False(frm.Visible)
        Dim rows() As DataRow = ContactsOf(intGroup)
        Assert.Equal(2, rows.Length)
        Assert.Equal("Ann", rows(0)("FirstName"))
        Assert.Equal("bob-" & strStamp & "@example.test", rows(1)("Email"))
    End Sub

    <Fact>
    Public Sub EditContact()
        ' LoadTextBoxes before Show fills the form from the stored contact. Fields not edited,
        ' such as City, survive the save, and Single shows the record was updated, not duplicated.
        Dim intGroup As Integer = NewGroup()
        Dim c As New Contact
        c.GroupID = intGroup
        c.Email = "carl-" & strStamp & "@example.test"
        c.City = "Springfield"
        clsDB.SaveContact(c)
        Dim intID As Integer = ContactsOf(intGroup)(0)("ID")

        ' as frmMain's Edit Contact button does
        Dim frm As New frmC
        frm.ID = intID
        frm.group = intGroup
        frm.LoadTextBoxes()
        frm.Show()
        Assert.Equal("Springfield", frm.txtCity.Text)
        frm.txtLastName.Text = "Carlsson"
        frm.chkSubscribed.Checked = False
        Click(frm.btnSave)

        Dim saved As Contact = clsDB.Getcontact(intID)
        Assert.Equal("Carlsson", saved.LastName)
        Assert.Equal("Springfield", saved.City)
        Assert.False(saved.Subscribed)
        Assert.Single(ContactsOf(intGroup))
    End Sub

    <Fact>
    Public Sub InvalidAddressIsRefused()
        ' A refused address sets lblErr, keeps the form open and saves nothing. Text that merely
        ' contains an address is refused too.
        Dim intGroup As Integer = NewGroup()
        Dim frm As New frmC
        frm.ID = -1
        frm.group = intGroup
        frm.Show()
        frm.txtEmail.Text = "no address here"
        Click(frm.btnSave)

        Assert.True(frm.Visible)
        Assert.NotEqual("", frm.lblErr.Text)
        Assert.Empty(ContactsOf(intGroup))
        ' an address among other text is no address either
        frm.txtEmail.Text = "Ann ann@example.test"
        Click(frm.btnSave)
        Assert.True(frm.Visible)
        Assert.Empty(ContactsOf(intGroup))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ImportTableOfAnotherAccessDatabase()
        ' Builds a second Access file with a People table of two rows. cboType index 1 picks that
        ' source. The private KeyPress handler is given Enter (vbCr), which opens the table
        ' selector frm.frmts.
        Dim strFile As String = Path.Combine(strDir, "other.mdb")
        Dim other As New UtilOLE(strFile)
        other.ExecSQLCommand("CREATE TABLE People (Mail TEXT(255), Given TEXT(50))")
        other.ExecSQLCommand("INSERT INTO People (Mail, Given) VALUES ('dora-" & strStamp & "@example.test', 'Dora')")
        other.ExecSQLCommand("INSERT INTO People (Mail, Given) VALUES ('ed-" & strStamp & "@example.test', 'Ed')")
        Dim intGroup As Integer = NewGroup()

        Dim frm As New frmImport
        frm.groupNumber = intGroup
        frm.Show()
        frm.cboType.SelectedIndex = 1
        frm.txtFile.Text = strFile
        CallPrivate(frm, "txtFile_KeyPress", frm.txtFile, New KeyPressEventArgs(vbCr))
        ' the table list of the other database, then pick one
        Dim sel As frmTblSelector = frm.frmts
        Assert.True(sel.Visible)
        sel.lstTables.SelectedItem = "People"
        Click(sel.btnOK)
        Assert.Equal("People", sel.tablename)
        Assert.Equal(2, CType(frm.dg.DataSource, DataTable).Rows.Count)
        Assert.Equal("Found 2 records.", frm.btnStatus.Text)
        ' map the columns as the header menu does, then import
        For Each strField As String In {"Email", "FirstName"}
            ' The columnClicked values follow the CREATE TABLE order: Email maps to column 0
            ' (Mail) and FirstName to column 1 (Given). Each MenuItem's text names the contact
            ' field.
            frm.GetType.GetField("columnClicked", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, If(strField = "Email", 0, 1))
            CallPrivate(frm, "Menu_Click", New MenuItem(strField), EventArgs.Empty)
        Next
        Click(frm.btnImport)

        Dim rows() As DataRow = ContactsOf(intGroup)
        Assert.Equal(2, rows.Length)
        Assert.Equal("Dora", rows(0)("FirstName"))
        Assert.Equal("ed-" & strStamp & "@example.test", rows(1)("Email"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub PopSettingsSavedAndReadBack()
        ' Saved values are read back both from GetSettings and through a new window, which shows
        ' the port as the text "995".
        Dim frm As New frmPOPSettings
        frm.Show()
        Application.DoEvents()
        frm.txtServer.Text = "pop." & strStamp & ".test"
        frm.txtPort.Text = "995"
        frm.txtUserName.Text = "user-" & strStamp
        frm.chkSSL.Checked = True
        frm.txtBounceWords.Text = "Undelivered,Returned mail"
        frm.txtSubscribeWords.Text = "Join"
        Click(frm.btnSave)

        Dim s As Settings = clsDB.GetSettings
        Assert.Equal("pop." & strStamp & ".test", s.POP3Server)
        Assert.Equal(995, s.PopPort)
        Assert.Equal("user-" & strStamp, s.PopUserName)
        Assert.True(s.POPSSL)
        Assert.Equal("Undelivered,Returned mail", s.BouceBackWords)
        Assert.Equal("Join", s.SubscribeWords)
        ' the next window shows what was saved
        frm = New frmPOPSettings
        frm.Show()
        Application.DoEvents()
        Assert.Equal("995", frm.txtPort.Text)
        Assert.Equal("Join", frm.txtSubscribeWords.Text)
        frm.Close()
    End Sub

    ''' <summary>Points the POP settings at the sink and runs the check window in one mode.</summary>
    Private Function RunCheck(ByVal sink As MailSink, ByVal setMode As Action(Of frmUnsubscribe), Optional ByVal intGroup As Integer = 0) As frmUnsubscribe
        Dim s As Settings = clsDB.GetSettings
        s.POP3Server = "127.0.0.1"
        s.PopPort = sink.PopPort
        s.PopUserName = sink.User
        s.PopPassword = sink.Password
        s.POPSSL = False
        s.BouceBackWords = "Undelivered"
        s.UnsubscribeWords = "Unsubscribe,Remove me"
        s.SubscribeWords = "Subscribe"
        clsDB.UpdatePopSettings(s)
        ' as frmMain's check buttons do
        Dim frm As New frmUnsubscribe
        frm.GroupNum = intGroup
        setMode(frm)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    <Fact>
    Public Sub BounceCheckUnsubscribesBouncedContacts()
        ' Only the message whose subject holds "Undelivered" counts as a bounce. The address in
        ' angle brackets is unsubscribed, and only that message leaves the mailbox.
        Dim strGone As String = NewContact("gone")
        Using sink As New MailSink
            sink.Messages.Add(Mail("MAILER-DAEMON@mx.example.test", "Undelivered Mail Returned to Sender", "<" & strGone & ">: host mx.example.test said: 550 user unknown"))
            sink.Messages.Add(Mail("friend@example.test", "Hello", "not a bounce"))
            Dim frm As frmUnsubscribe = RunCheck(sink, Sub(f) f.SetBounceMode())
            Assert.Equal({strGone}, frm.lstEmails.Items.Cast(Of String).ToArray)
            Assert.False(IsSubscribed(strGone))
            ' the bounce was handled and removed from the mailbox; the other message stays
            Assert.Equal(1, sink.Messages.Count)
            Assert.Contains("Subject: Hello", sink.Messages(0))
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub UnsubscribeCheckUnsubscribesSenders()
        ' "REMOVE ME" matches the word "Remove me" despite the case. A "Subscribe" message from a
        ' subscribed contact leaves that contact subscribed.
        Dim strLeave As String = NewContact("leave")
        Dim strStay As String = NewContact("stay")
        Using sink As New MailSink
            sink.Messages.Add(Mail(strLeave, "Please REMOVE ME from your list", ""))
            sink.Messages.Add(Mail(strStay, "Subscribe", "please add me"))
            Dim frm As frmUnsubscribe = RunCheck(sink, Sub(f) f.SetUnsubscribeMode())
            Assert.Equal({strLeave}, frm.lstEmails.Items.Cast(Of String).ToArray)
            Assert.False(IsSubscribed(strLeave))
            Assert.True(IsSubscribed(strStay))
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SubscribeCheckAddsSendersToGroupOnce()
        ' The three lowercase "subscribe" messages are added as subscribed contacts, sorted by ID,
        ' and checked by their first six characters, e.g. "join1-". The "Unsubscribe" message is
        ' not added and stays in the mailbox, so a second check adds nobody.
        Dim intGroup As Integer = NewGroup()
        Using sink As New MailSink
            For i As Integer = 1 To 3
                sink.Messages.Add(Mail("join" & i & "-" & strStamp & "@example.test", "subscribe", ""))
            Next
            sink.Messages.Add(Mail("other-" & strStamp & "@example.test", "Unsubscribe", ""))
            Dim frm As frmUnsubscribe = RunCheck(sink, Sub(f) f.SetSubscribeMode(), intGroup)
            Dim rows() As DataRow = ContactsOf(intGroup)
            Assert.Equal({"join1-", "join2-", "join3-"}, rows.Select(Function(r) r("Email").ToString.Substring(0, 6)).ToArray)
            Assert.True(CBool(rows(0)("Subscribed")))
            ' the handled messages were removed from the mailbox, so a second check adds nobody again
            Assert.Equal(1, sink.Messages.Count)
            Assert.Contains("Subject: Unsubscribe", sink.Messages(0))
            Click(frm.btnCheck)
            Assert.Equal(3, ContactsOf(intGroup).Length)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CanSpamDetailsSavedAndInsertedIntoMessage()
        ' the default instances (as frmMain and the wizard use them) are made anew on this test's database
        Global.My.MyProject.Forms.frmCanSpam = Nothing
        Global.My.MyProject.Forms.frmCampaignWiz = Nothing
        Dim frm As frmCanSpam = Global.My.MyProject.Forms.frmCanSpam
        frm.LoadCustomer()
        frm.Show()
        frm.txtCompany.Text = "Acme " & strStamp
        frm.txtAddress.Text = "1 Main Street"
        frm.txtCityStateZip.Text = "Springfield, ST 12345"
        frm.txtCountry.Text = "USA"
        frm.txtUnsubscribeEmail.Text = "leave@acme.example.test"
        Click(frm.btnSave)
        Dim cust As Customer = clsDB.GetCustomer
        Assert.Equal("Acme " & strStamp, cust.Company)
        Assert.Equal("leave@acme.example.test", cust.UnsubscribeEmail)

        ' the campaign wizard's Insert Address button on the message step; its data folder as installed
        Dim strData As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "emp4_4")
        ' Copies the data folder into the scratch folder, overwriting files, for the wizard's
        ' message step.
        For Each strFile As String In Directory.GetFiles(strData, "*", SearchOption.AllDirectories)
            Dim strTo As String = Path.Combine(strDir, "emp4_4", strFile.Substring(strData.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(strTo))
            File.Copy(strFile, strTo, True)
        Next
        Dim wiz As frmCampaignWiz = Global.My.MyProject.Forms.frmCampaignWiz
        wiz.Show()
        wiz.CampaignID = 0
        wiz.InitGUI()
        wiz.txtCampaignName.Text = "CAN-SPAM " & strStamp
        Click(wiz.btnNext)
        Click(wiz.btnInsertAddress)
        ' Insert Address joins company, street, city line and country with <br/>.
        Assert.Contains("Acme " & strStamp & "<br/>1 Main Street<br/>Springfield, ST 12345<br/>USA", wiz.wbEdit.Text)
        ' Dropped again so later tests do not reuse forms tied to this scratch database.
        Global.My.MyProject.Forms.frmCampaignWiz = Nothing
        Global.My.MyProject.Forms.frmCanSpam = Nothing
    End Sub
End Class

''' <summary>Help ▸ website and the upgrade button, on the main window (kept on the program's own database).</summary>
Public Class WebWindowTests

    <Fact>
    Public Sub HelpWebsiteAndUpgradeWindowsOpen()
        ' For each button, the newest open frmWeb must be visible on the expected site, and its
        ' URL property must match the browser's actual Url.
        Dim f As frmMain = MainWindowTests.Main
        For Each btn As Object In New Object() {f.btnHelp, f.btnUpgrade}
            btn.PerformClick()
            Application.DoEvents()
            Dim web As frmWeb = Application.OpenForms.OfType(Of frmWeb).Last
            Assert.True(web.Visible)
            Assert.StartsWith("http://www.bulksender.example/", web.URL)
            Assert.Equal(web.URL, web.wb.Url.ToString)
            web.Close()
        Next
    End Sub
End Class
