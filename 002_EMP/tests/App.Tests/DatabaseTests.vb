Imports System.Reflection

''' <summary>
''' %AppData% (XDG_CONFIG_HOME under Mono) points at a new folder for each test, so the program's data layer makes a
''' fresh DBPro.mdb there from DBPro.sql.
''' </summary>
Public MustInherit Class ScratchDatabase
    Implements IDisposable

    ''' <summary>
    ''' Saved before the constructor changes the variable so that Dispose can restore it. If it was
    ''' unset, this is Nothing, and restoring Nothing removes the variable again.
    ''' </summary>
    Private ReadOnly strOld As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
    ''' <summary>
    ''' A new GUID-named folder for each test instance. Nothing here creates it on disk; code that
    ''' writes its own files there, such as ThreeRowCsv, creates it first.
    ''' </summary>
    Protected ReadOnly strDir As String = Path.Combine(Path.GetTempPath(), "emp-" & Guid.NewGuid.ToString("N"))
    Protected ReadOnly clsDB As Database
    ''' <summary>
    ''' Field initialisers run before the constructor body, so the dialog timer is already answering
    ''' message boxes when the main window is first shown.
    ''' </summary>
    Friend ReadOnly dlg As New Dialogs

    Protected Sub New()
        ' The main window is open first, as in the program; made once per process, it keeps the database it is made on: the program's own.
        Dim f As frmMain = MainWindowTests.Main
        ' From here on, the Database made next and those the forms under test use find their
        ' DBPro.mdb under strDir, not in the user's real settings folder.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", strDir)
        clsDB = New Database
    End Sub

    ''' <summary>
    ''' Undoes the two pieces of process-wide state the constructor changed: it stops the dialog
    ''' timer, then puts XDG_CONFIG_HOME back.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        dlg.Dispose()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", strOld)
    End Sub

    ''' <summary>
    ''' Passes -1 as the ID, as every insert in these tests does, then looks the row up by name to
    ''' learn the ID the database gave it.
    ''' </summary>
    Protected Function NewGroup(ByVal strName As String) As Integer
        clsDB.SaveGroup(-1, strName)
        Return clsDB.GetGroupByName(strName).ID
    End Function

    Protected Function NewContact(ByVal intGroup As Integer, ByVal strEmail As String) As Integer
        Dim c As New Contact
        c.ID = -1
        c.GroupID = intGroup
        c.Email = strEmail
        c.Subscribed = True
        clsDB.SaveContact(c)
        Return CInt(clsDB.GetContactIDsByEmailAddress(strEmail)(0))
    End Function

    ''' <summary>
    ''' Joins the Email column of the first table in row order, so an assertion on it also checks
    ''' the query's sort: zed is inserted before amy, yet the result is "amy…,zed…".
    ''' </summary>
    Protected Function Emails(ByVal ds As DataSet) As String
        Return String.Join(",", ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r("Email").ToString))
    End Function

    ''' <summary>
    ''' Calls a private, parameterless instance method by name. If the name doesn't exist, GetMethod
    ''' returns Nothing and the Invoke call throws.
    ''' </summary>
    Protected Shared Sub Run(ByVal f As Object, ByVal strMethod As String)
        f.GetType.GetMethod(strMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
    End Sub

    ''' <summary>
    ''' DoEvents lets the form's Load and Shown handlers finish before the test starts setting its
    ''' controls.
    ''' </summary>
    Protected Shared Sub Shown(ByVal f As Form)
        f.Show()
        Application.DoEvents()
    End Sub
End Class

''' <summary>The contact, group, campaign and settings jobs through EMP's Database class and its forms.</summary>
Public Class DatabaseTests
    Inherits ScratchDatabase

    ''' <summary>
    ''' Sixteen campaigns, one more than the recent list returns, so the cut to 15 and the
    ''' newest-first order can both be seen.
    ''' </summary>
    <Fact>
    Public Sub ListsRecent15AndAllCampaigns()
        For i As Integer = 1 To 16
            Dim c As New Campaign
            c.CampaignName = "C" & i
            c.GUID = Guid.NewGuid.ToString
            clsDB.InsertCampaignSettings(c)
        Next
        Dim dtTop As DataTable = clsDB.GetCampaigns(True).Tables(0)
        Assert.Equal(15, dtTop.Rows.Count)
        Assert.Equal("C16", dtTop.Rows(0)("CampaignName"))
        Assert.Equal("Draft", dtTop.Rows(0)("StatusText"))
        Assert.Equal(16, clsDB.GetCampaigns(False).Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub DeletesCampaign()
        Dim c As New Campaign
        c.CampaignName = "Gone"
        c.GUID = Guid.NewGuid.ToString
        Dim intID As Integer = clsDB.InsertCampaignSettings(c)
        ' A campaign-message link is added, so the last assertion shows that DeleteCampaign
        ' removes the campaign's links as well as the campaign.
        clsDB.InsertCampaignMessage(intID, 7)
        clsDB.DeleteCampaign(intID)
        Assert.Equal(0, clsDB.GetCampaigns(False).Tables(0).Rows.Count)
        Assert.True(clsDB.blnDatasetIsEmpty(clsDB.GetCampaignMessages(intID)))
    End Sub

    <Fact>
    Public Sub BrowsesGroupsAndAGroupsContacts()
        Dim intGroup As Integer = NewGroup("Customers")
        NewContact(intGroup, "zed@example.test")
        NewContact(intGroup, "amy@example.test")
        Dim names = clsDB.GetGroups().Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r("Name").ToString).ToList
        ' Group1 is already in the fresh database. The order shows that GetGroups sorts by name:
        ' Customers comes before Group1 although it was added later.
        Assert.Equal({"Customers", "Group1"}, names)
        Dim ds As DataSet = clsDB.GetContacts(intGroup)
        Assert.Equal("amy@example.test,zed@example.test", Emails(ds))
        ' Each contact row also carries its group's Name column.
        Assert.Equal("Customers", ds.Tables(0).Rows(0)("Name"))
    End Sub

    ''' <summary>
    ''' The first frmGroup has no groupID and so creates the group; the second gets groupID before
    ''' it is shown and so edits that row.
    ''' </summary>
    <Fact>
    Public Sub NewRenameAndDeleteGroup()
        Dim f As New frmGroup
        Shown(f)
        f.txtGroup.Text = "Leads"
        f.btnSave.PerformClick()
        Dim intGroup As Integer = clsDB.GetGroupByName("Leads").ID
        f = New frmGroup With {.groupID = intGroup}
        Shown(f)
        ' loadTextBox is called directly, then the test checks that it filled the text box from
        ' the database.
        f.loadTextBox()
        Assert.Equal("Leads", f.txtGroup.Text)
        f.txtGroup.Text = "Prospects"
        f.btnSave.PerformClick()
        Assert.Equal("Prospects", clsDB.GetGroupByID(intGroup))
        NewContact(intGroup, "p@example.test")
        Assert.True(clsDB.CheckGroupForRecords(intGroup))
        ' The group's contacts are removed before the group itself.
        clsDB.DeleteContactsInGroup(intGroup)
        clsDB.DeleteGroup(intGroup)
        Assert.False(clsDB.blnGroupExists("Prospects"))
        Assert.Equal(0, clsDB.GetContactsCount())
    End Sub

    <Fact>
    Public Sub FindsDuplicateAddressesInGroup()
        Dim intGroup As Integer = NewGroup("Dupes")
        NewContact(intGroup, "same@example.test")
        NewContact(intGroup, "other@example.test")
        NewContact(intGroup, "SAME@example.test")
        NewContact(NewGroup("Elsewhere"), "other@example.test")
        ' DeleteDups is checked here only for the rows it returns. Both copies of same@ are
        ' listed, despite the difference in case, and ToLower evens out that stored case. other@
        ' is absent because its second copy is in Elsewhere.
        Assert.Equal("same@example.test,same@example.test", Emails(clsDB.DeleteDups(intGroup)).ToLower)
    End Sub

    <Fact>
    Public Sub DeletesMovesAndMarksContacts()
        Dim intA As Integer = NewGroup("A")
        Dim intB As Integer = NewGroup("B")
        Dim intGone As Integer = NewContact(intA, "gone@example.test")
        Dim intMoved As Integer = NewContact(intA, "moved@example.test")
        Dim intMarked As Integer = NewContact(intA, "marked@example.test")
        clsDB.DeleteContact(intGone)
        clsDB.MoveContact(intB, intMoved)
        clsDB.MarkContact(intMarked, False)
        ' Group A keeps only marked@: gone@ was deleted and moved@ now belongs to B.
        Assert.Equal("marked@example.test", Emails(clsDB.GetContacts(intA)))
        Assert.Equal("moved@example.test", Emails(clsDB.GetContacts(intB)))
        Assert.Equal("marked@example.test", Emails(clsDB.GetContactsBySubscribed(intA, False)))
        clsDB.MarkContact(intMarked, True)
        Assert.Equal("marked@example.test", Emails(clsDB.GetContactsBySubscribed(intA, True)))
    End Sub

    <Fact>
    Public Sub AdvancedSearchJoinsConditions()
        Dim intGroup As Integer = NewGroup("Search")
        NewContact(intGroup, "in@example.test")
        clsDB.MarkContact(NewContact(intGroup, "out@example.test"), False)
        ' A subscribed contact outside the searched group, which the group-name condition must
        ' leave out.
        NewContact(1, "other@example.test")
        Dim f As New frmSearch
        Dim strSQL As String = Nothing
        ' frmSearch doesn't run the query itself; it passes the SQL it built out through sendSQL,
        ' and the test runs it with DynamicSQL.
        AddHandler f.sendSQL, Sub(s) strSQL = s
        Shown(f)
        f.cboField.SelectedIndex = 1 ' Group Name
        f.txtSearch.Text = "Search"
        f.cmdAdd.PerformClick()
        f.cboField.SelectedIndex = 18 ' Subscribed
        f.txtSearch.Text = "true"
        ' With both conditions added, only in@ matches. out@ is in the group but unsubscribed, and
        ' other@ is subscribed but in another group, so the conditions are joined as AND.
        f.cmdAdd.PerformClick()
        f.btnSearch.PerformClick()
        Assert.Equal("in@example.test", Emails(clsDB.DynamicSQL(strSQL)))
    End Sub

    <Fact>
    Public Sub SavesAndReadsBackSmtpSettings()
        ' Starts from the stored settings, so the update writes the untouched fields back
        ' unchanged.
        Dim s As Settings = clsDB.GetSettings()
        s.SMTPServer = "127.0.0.1"
        s.SMTPPort = 2525
        s.SMTPAuthRequired = True
        s.SMTPUserName = "user"
        s.SMTPTLS = True
        clsDB.UpdateSMTPSettings(s)
        s = clsDB.GetSettings()
        Assert.Equal("127.0.0.1:2525:user", s.SMTPServer & ":" & s.SMTPPort & ":" & s.SMTPUserName)
        ' SSL was never set, so it must still read back as off next to TLS.
        Assert.True(s.SMTPAuthRequired And s.SMTPTLS And Not s.SMTPSSL)
    End Sub

    <Fact>
    Public Sub BacksUpDatabaseFile()
        ' Adds a row so that the database file being copied differs from a freshly made one.
        NewGroup("Kept")
        Dim f As New frmBackup
        Shown(f)
        Dim strBackup As String = Path.Combine(strDir, "backup", "Backup.mdb")
        f.txtBackupPath.Text = strBackup
        f.btnBackup.PerformClick()
        ' The backup runs on the form's BackgroundWorker. Pumping messages lets its completion
        ' reach this thread, and the loop ends once the worker is idle.
        Do
            Application.DoEvents()
        Loop While f.bgBackup.IsBusy
        ' txtPath is filled by the form with the database it backs up; the copy must match it byte
        ' for byte.
        Assert.Equal(File.ReadAllBytes(f.txtPath.Text), File.ReadAllBytes(strBackup))
    End Sub
End Class
