#Region "Imports.."
Imports System
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
#End Region

Namespace EMP
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Stretches the left panel to fill the height between the ribbon and the status bar, then
        ' makes the right panel the same height and fills the remaining width. For example, a
        ' 1000x600 form with a 150-high ribbon, a 22-high status bar and a 200-wide left panel
        ' gives heights of 422 and a right panel at left 210, width 775.
        PanelEx1.Top = PanelEx2.Top
        PanelEx1.Height = Me.Height - sBar.Height - RibbonControl1.Height - 6
        PanelEx2.Height = PanelEx1.Height
        PanelEx2.Left = PanelEx1.Width + 10
        PanelEx2.Width = Me.Width - PanelEx1.Width - 25

        ' The grid fills the right panel, minus the height of PanelEx3 when that panel is showing
        ' below it.
        If Not PanelEx3.Visible Then
            dg.Height = PanelEx2.Height
        Else : dg.Height = PanelEx2.Height - PanelEx3.Height
        End If
        dg.Width = PanelEx2.Width

    End Sub

    ''' <summary>
    ''' Counts selected rows by testing every row index of the bound DataTable against the grid's
    ''' selection; the count is only reported while the Contacts ribbon tab is active.
    ''' </summary>
    Private Sub dg_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.CurrentCellChanged
        Dim intSelectedRows As Integer
        Dim i As Integer
        Dim dt As DataTable = Nothing
        dt = dg.DataSource
        For i = 0 To dt.Rows.Count - 1
            If dg.IsSelected(i) Then intSelectedRows += 1
        Next

        If rbnContacts.Checked Then lblStatus.Text = "You have selected " & intSelectedRows & " row(s)."
    End Sub

    Private Sub dg_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dg.MouseUp
        Dim intSelectedRows As Integer
        Dim i As Integer

        Dim dt As DataTable = dg.DataSource
        ' HitTest reports Row = -1 when the pointer is not over a data row, so clicks on headers
        ' or empty space select nothing.
        Dim hti As DataGrid.HitTestInfo = dg.HitTest(e.X, e.Y)

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Not hti.Row = -1 Then dg.Select(hti.Row)
        End If

        If rbnContacts.Checked Then
            ' Unlike the cell-change handler, this one tolerates an unbound grid and then reports
            ' zero rows.
            If Not dt Is Nothing Then
                For i = 0 To dt.Rows.Count - 1
                    If dg.IsSelected(i) Then intSelectedRows += 1
                Next
            End If
            lblStatus.Text = "You have selected " & intSelectedRows & " row(s)."
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the group list from the database, putting each row's Name in the item text and its
    ''' ID in the item tag, which the other handlers read back as the current group number.
    ''' </summary>
    Public Sub GetGroups()
        Dim blnErrorOccured As Boolean = False
        lstGroups.Items.Clear()
        Try
            dsGroups = clsDB.GetGroups()
            For Each dr As DataRow In dsGroups.Tables(0).Rows
                Dim li As New ListViewItem
                li.Text = dr.Item("Name")
                li.Tag = dr.Item("ID")
                li.ImageIndex = 0
                lstGroups.Items.Add(li)
            Next

        Catch ex As Exception
            blnErrorOccured = True
            lblStatus.Text = "There was a problem loading groups."
        End Try

        ' On any load failure two placeholder groups are listed instead; their tags are not
        ' numeric, so lstGroups_Click will not load contacts for them.
        If blnErrorOccured = True Then
            Dim li As New ListViewItem
            li.Text = "Group1"
            li.Tag = "Group1"
            li.ImageIndex = 0
            lstGroups.Items.Add(li)

            li = New ListViewItem
            li.Text = "Group2"
            li.Tag = "Group2"
            li.ImageIndex = 0
            lstGroups.Items.Add(li)
        End If

        ' The first listed group becomes the current group; if the list is empty the indexing
        ' error is swallowed and groupNum and groupName keep their previous values.
        Try
            groupNum = lstGroups.Items(0).Tag
            groupName = lstGroups.Items(0).Text
        Catch ex As Exception

        End Try
    End Sub

    'get the contacts from the selected group
    Public Sub GetContacts()

        ' The grid is unbound before the table and grid styles are set, so the new styles apply
        ' when the contacts table is bound.
        dg.DataSource = Nothing

        SetTableStyle("Contacts", "")
        SetGridStyle("Contacts")
        Try
            ' Loads contacts for whatever groupNum currently holds; cntContacts keeps the row
            ' count for the status text shown in lstGroups_Click.
            dsContacts = clsDB.GetContacts(groupNum)
            dg.DataSource = dsContacts.Tables(0)
            cntContacts = dsContacts.Tables(0).Rows.Count
        Catch ex As Exception
            ' we errored. No connection
            MsgBox(ex.ToString)
        End Try
        ' The status is reset to Ready even after a failed load.
        lblStatus.Text = "Ready."
    End Sub

    ''' <summary>
    ''' The type argument selects both the grid caption style (0 Outbox, 1 Saved, 2 Sent) and the
    ''' query; any other value leaves the grid style unchanged but still queries with that type.
    ''' </summary>
    Public Sub GetMessages(ByVal type As Integer)
        dg.DataSource = Nothing

        SetTableStyle("Messages", "")
        Dim strMesg(,) As String = Nothing
        Dim strMessage As String = ""

        Select Case type
            Case 0
                SetGridStyle("Outbox")
            Case 1
                SetGridStyle("Saved Messages")
            Case 2
                SetGridStyle("Sent Messages")
        End Select

        Try
            dsMessages = clsDB.GetMessages(type)
            dg.DataSource = dsMessages.Tables(0)
        Catch ex As Exception
            ' we errored. No connection
            MsgBox(ex.ToString)
        End Try

        Dim i As Integer
    End Sub

    ''' <summary>
    ''' New Contact Button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnNewContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewContact.Click
        frmNewC = New frmC()
        frmNewC.Icon = Me.Icon
        frmNewC.Text = "     Add New Contact"
        ' An ID of -1 makes the contact form a new entry rather than an edit, with the current
        ' group preselected.
        frmNewC.ID = -1
        frmNewC.group = groupNum
        frmNewC.Hide()
        frmNewC.Show()
    End Sub

    ''' <summary>
    ''' Refresh the list of contacts
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub refreshcontacts() Handles frmNewC.done, frmNewImp.done
        Try
            GetContacts()
        Catch ex As Exception
            ' we errored. No connection
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' With blnCycle set, the open Add Contact form is closed and replaced by a fresh one with
    ''' chkCycle ticked, so contacts can be entered one after another; otherwise the form is closed
    ''' and its reference dropped. The grid is reloaded in both cases.
    ''' </summary>
    Private Sub refreshcontacts(ByVal blnCycle As Boolean)
        If blnCycle Then
            'Close the current Add Contacts form.
            frmNewC.Close()

            'Create a new instance of the Add Contacts form.
            frmNewC = New frmC()
            frmNewC.Icon = Me.Icon
            frmNewC.Text = "     Add New Contact"
            frmNewC.ID = -1
            frmNewC.group = groupNum
            frmNewC.chkCycle.Checked = True

            'Display the form.
            frmNewC.Hide()
            frmNewC.Show()
        Else
            frmNewC.Close()
            frmNewC = Nothing
        End If

        Try
            GetContacts()
        Catch ex As Exception
            ' we errored. No connection
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Refresh the list of groups
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub refreshgroups() Handles frmNewG.done
        ' Reloading the groups also resets the current group to the first one listed.
        GetGroups()
        frmNewG = Nothing
        frmNewImp = Nothing
    End Sub

    ''' <summary>
    ''' Delete contact
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDeleteContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteContact.Click, mnuDeleteContact.Click
        Deletecontact()
    End Sub
    ''' <summary>
    ''' Deletes the selected contacts, taking each ID from column 0 of its grid row. Fewer than 10
    ''' rows are deleted here in a loop; 10 or more are collected and handed to the bwContacts
    ''' background worker.
    ''' </summary>
    Private Sub Deletecontact()
        Dim dblSelRows As Double
        Dim Result As DialogResult
        Dim arrContactIDs As New ArrayList
        Dim intCase As Integer = 0
        Dim i As Integer
        ' The error counter is captured before any deletion so that a change afterwards shows that
        ' at least one delete failed.
        Dim intErrCount As Integer = clsDB.ErrCount
        Dim dt As DataTable = dg.DataSource
        If dt Is Nothing Then Exit Sub

        For i = 0 To dt.Rows.Count - 1
            If dg.IsSelected(i) Then dblSelRows = dblSelRows + 1
        Next
        If dblSelRows = 0 Then
            MsgBox("You must select contacts to delete.")
            ' No row is selected, so nothing is deleted and the cursor and status are returned to
            ' their idle state.
            Me.Cursor = Cursors.Default
            lblStatus.Text = "Ready."
            Exit Sub
        End If

        Result = MessageBox.Show("Are you sure you want to delete the selected contacts?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        If Result = DialogResult.No Then
            Exit Sub
        End If

        'If more than one record selected. Process them in batch. batchmode will wait until everything is done to fill the contacts listview.
        If dblSelRows > 1 Then clsDB.BatchMode = True

        ' For example, 3 selected rows set BatchMode and are deleted here one by one, while 12
        ' selected rows go to the background worker. A single row leaves BatchMode unchanged.
        If dblSelRows < 10 Then
            For i = 0 To dt.Rows.Count - 1
                If dg.IsSelected(i) Then
                    clsDB.DeleteContact((CInt(dg.Item(i, 0).ToString)))
                End If
            Next
            If Not intErrCount = clsDB.ErrCount Then MsgBox("One or more errors occurred. Please check the error log.")
            ' When the grid shows search results, the stored search SQL is run again so the user
            ' stays on the filtered view instead of the whole group.
            If dg.CaptionText = "Contacts Search" Then
                GetContactsForSearch((strSQL)) 'adapted to reload search results instead of all contacts...
            Else
                GetContacts()
            End If
            lblStatus.Text = "Ready."
            Exit Sub
        Else
            ' Builds the ID list passed as the worker's argument; the IDs are stored as strings.
            For i = 0 To dt.Rows.Count - 1
                lblStatus.Text = "Preparing records for deletion. Please wait."
                If dg.IsSelected(i) Then
                    dblSelRows = dblSelRows + 1
                    arrContactIDs.Add(dg.Item(i, 0).ToString)
                End If
            Next
        End If

        ' Only one background deletion can run at a time; the collected IDs are discarded if the
        ' worker is busy.
        If Not bwContacts.IsBusy = True Then
            bwContacts.RunWorkerAsync(arrContactIDs)
        Else
            MsgBox("A deletion is already in progress. Please try again when it has finished.")
        End If
    End Sub
    Private Sub btnEditContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditContact.Click, mnuEditContact.Click
        frmNewC = New frmC()
        frmNewC.Icon = btnEditContact.Icon
        frmNewC.Text = "     Edit Contact"
        Try
            ' CurrentRowIndex is -1 when the grid has no current row, so reading the cell throws
            ' and is reported as no contact being selected.
            frmNewC.ID = dg.Item(dg.CurrentRowIndex, 0)
        Catch ex As Exception
            MsgBox("You must select a contact to edit.")
            Exit Sub
        End Try
        frmNewC.group = groupNum
        ' ID and group are assigned before LoadTextBoxes is called, then the edit form is shown.
        frmNewC.LoadTextBoxes()
        frmNewC.Hide()
        frmNewC.Show()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnNewGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewGroup.Click
        frmNewG = New frmGroup
        frmNewG.Text = "    Add New Group"

        frmNewG.Icon = btnNewGroup.Icon
        ' A groupID of -1 makes the group form create a new group; the edit handler below passes
        ' the current groupNum instead.
        frmNewG.groupID = -1
        frmNewG.Hide()
        frmNewG.Show()
    End Sub
    Private Sub btnEditGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditGroup.Click
        frmNewG = New frmGroup
        frmNewG.Text = "    Edit Group"
        frmNewG.groupID = groupNum
        ' groupID is set before loadTextBox so the form fills its fields for the current group.
        frmNewG.loadTextBox()
        frmNewG.Icon = btnEditGroup.Icon
        frmNewG.Hide()
        frmNewG.Show()
    End Sub

    Private Sub btnDeleteGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteGroup.Click

        Dim Result As Integer
        Dim grpname As String = ""
        Dim hasRecords As Boolean = False

        'Check the group for records before informing the user. Otherwise the msgbox will say no contacts are present.
        For Each lstItem As ListViewItem In lstGroups.Items
            If CStr(lstItem.Tag) = CStr(groupNum) Then
                grpname = " " & lstItem.Text
                Exit For
            End If
        Next

        Try
            ' The check runs before the prompt so the warning can mention contained contacts; if
            ' the check fails nothing is deleted.
            hasRecords = clsDB.CheckGroupForRecords(groupNum)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

        If hasRecords = True Then
            ' Both prompts default to No, so pressing Enter cancels the deletion.
            Result = MessageBox.Show("This group contains contacts. Deleting the group will also delete all the contacts in that group. Continue?", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        Else
            Result = MessageBox.Show("Are you sure you want to delete group" & grpname & "?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        End If


        If Result = DialogResult.Yes Then
            If hasRecords = True Then
                lblStatus.Text = "Deleting contacts..."
                ' Contacts in the group are removed before the group itself.
                clsDB.DeleteContactsInGroup(groupNum)
            End If
            clsDB.DeleteGroup(groupNum)
            GetGroups()
        End If

        lblStatus.Text = "Ready."
    End Sub
    Private Sub btnMove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMove.Click, mnuMoveContact.Click
        frmNewM = New frmMove
        frmNewM.Icon = btnMove.Icon
        ' The move form loads its own group list; choosing a target raises doMove, which is
        ' handled by MoveContacts with the chosen group ID.
        frmNewM.getGroups()
        frmNewM.Hide()
        frmNewM.Show()

    End Sub
    ''' <summary>
    ''' Moves every selected row, by the ID in column 0, to group grp, then reloads the current
    ''' group so the moved contacts leave the view. Zero selected rows only produces a prompt.
    ''' </summary>
    Private Sub MoveContacts(ByVal grp As Integer) Handles frmNewM.doMove

        Dim sel As Integer
        Dim test As New Label
        Dim i As Integer
        Dim dt As DataTable = dg.DataSource
        If dt Is Nothing Then Exit Sub

        For i = 0 To dt.Rows.Count - 1
            If dg.IsSelected(i) Then
                sel = sel + 1
                clsDB.MoveContact(grp, dg.Item(i, 0))
            End If
        Next
        frmNewM = Nothing
        If sel = 0 Then
            MsgBox("You must select contacts to move.")
        ElseIf sel = 1 Then
            lblStatus.Text = "Moved contact successfully."
            Call GetContacts()
        Else
            lblStatus.Text = "Moved " & sel & " contacts successfully."
            Call GetContacts()
        End If
    End Sub
    Private Sub btnDeleteDups_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteDups.Click
        Call DeleteDups()
    End Sub
    ''' <summary>
    ''' Asks the database for the current group's duplicate rows and shows them in the grid, then
    ''' marks duplicates by comparing each row's Email with the row above it, ignoring case.
    ''' </summary>
    Private Sub DeleteDups()

        Dim dsDuplicates As DataSet
        Dim i As Integer
        Dim dupCount As Integer = 0
        ' The grid is disabled and a wait cursor shown while the query and marking run; every exit
        ' path puts both back.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        dg.Enabled = False

        'find duplicate contacts
        dsDuplicates = clsDB.DeleteDups(groupNum) ' returns a dataset with duplicates

        Dim drL, drU As DataRow
        If clsDB.blnDatasetIsEmpty(dsDuplicates) Then
            MessageBox.Show("No duplicate email addresses found in group " & groupName)
            System.Windows.Forms.Cursor.Current = Cursors.Arrow
            dg.Enabled = True
            dg.Refresh()
            Exit Sub
        End If
        dg.CaptionText = "Duplicate Emails in Group " & groupName
        dg.DataSource = Nothing
        dg.DataSource = dsDuplicates.Tables(0)
        dg.Refresh()

        ' Only adjacent rows are compared, so duplicates are found when rows with equal emails
        ' come next to each other. For example, emails A, a, B, B, B give dupCount 3 and select
        ' rows 1, 3 and 4, leaving the first row of each run unselected to be kept.
        For i = 0 To dsDuplicates.Tables(0).Rows.Count - 1
            drL = dsDuplicates.Tables(0).Rows(i)
            If i > 0 Then
                drU = dsDuplicates.Tables(0).Rows(i - 1)
                If String.Equals(drL("Email"), drU("Email"), StringComparison.CurrentCultureIgnoreCase) Then
                    dupCount = dupCount + 1
                    lblStatus.Text = "Found " & dupCount.ToString & " duplicate email addresses."
                    ' Each later copy is selected in the grid so the user can review it and delete
                    ' it with the normal delete command.
                    dg.Select(i)

                End If
            End If
        Next
        dg.Enabled = True
        MessageBox.Show("Found " & dupCount.ToString & " duplicate email addresses in Group " & groupName & ". Review and delete the highlighted contacts.")
        System.Windows.Forms.Cursor.Current = Cursors.Arrow
        dg.Refresh()
    End Sub
    Private Sub DeleteGlobalDups() 'Same functionality as delete dupes, but with global results instead of within the selected group.
        Dim dsDuplicates As DataSet
        Dim i As Integer
        Dim dupCount As Integer = 0

        'find global duplicate contacts
        dsDuplicates = clsDB.DeleteGlobalDupes()

        ' Here the wait cursor is set only after the global query has returned.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        dg.Enabled = False

        Dim drL, drU As DataRow
        If clsDB.blnDatasetIsEmpty(dsDuplicates) Then
            MessageBox.Show("No duplicate email addresses found globally.")
            System.Windows.Forms.Cursor.Current = Cursors.Arrow
            dg.Enabled = True
            dg.Refresh()
            Exit Sub
        End If

        dg.CaptionText = "Global Duplicate Emails"
        dg.DataSource = Nothing
        dg.DataSource = dsDuplicates.Tables(0)
        dg.Refresh()

        ' Uses the same adjacent-row comparison as DeleteDups, so the first row of each run of
        ' equal emails stays unselected.
        For i = 0 To dsDuplicates.Tables(0).Rows.Count - 1
            drL = dsDuplicates.Tables(0).Rows(i)
            If i > 0 Then
                drU = dsDuplicates.Tables(0).Rows(i - 1)
                If String.Equals(drL("Email"), drU("Email"), StringComparison.CurrentCultureIgnoreCase) Then
                    dupCount = dupCount + 1
                    lblStatus.Text = "Found " & dupCount.ToString & " duplicate email addresses."
                    dg.Select(i)
                End If
            End If
        Next
        System.Windows.Forms.Cursor.Current = Cursors.Arrow
        MessageBox.Show("Found " & dupCount.ToString & " globally duplicate email addresses. Review and delete the highlighted contacts.")
        dg.Refresh()
        dg.Enabled = True
    End Sub
    Private Sub lstGroups_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstGroups.Click
        ' Clicking a group always switches to the Contacts ribbon tab, even when no item is
        ' selected.
        rbnContacts.Select()
        For Each lstItem As ListViewItem In lstGroups.Items
            If lstItem.Selected Then
                Dim intGroup As Integer
                ' A group whose tag is not an integer, such as a placeholder group, stops the loop
                ' without changing the current group or reloading contacts.
                If Not Integer.TryParse(CStr(lstItem.Tag), intGroup) Then Exit For
                groupNum = intGroup
                groupName = lstItem.Text
                GetContacts()
                ' cntContacts was just set by GetContacts, so the count matches the group that was
                ' loaded.
                lblStatus.Text = "Current group: " & lstItem.Text & ": " & cntContacts & " contacts"
            End If
        Next

        ' The contacts context menu is attached to the grid again after each group click.
        ctxContacts.SetContextMenuEx(dg, ctxContactsMenu)
    End Sub
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        frmNewEx = New frmExport()
        frmNewEx.Text = "   Export contacts"
        frmNewEx.Icon = btnExport.Icon
        frmNewEx.Hide()
        frmNewEx.Show()
    End Sub

    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click
        ' Clicking Import only opens or closes its drop-down; the import actions themselves are in
        ' its sub-items.
        If btnImport.Expanded = False Then
            btnImport.Expanded = True
        Else
            btnImport.Expanded = False
        End If
    End Sub
    Private Sub btnSMTPSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSMTPSettings.Click
        ' The settings form is shown through frmSMTPSettings directly, without creating a new
        ' instance first.
        frmSMTPSettings.Text = "    SMTP Settings"
        frmSMTPSettings.Hide()
        frmSMTPSettings.Show()
    End Sub

    Private Sub btnPopSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPopSettings.Click
        frmNewP = New frmPOPSettings
        frmNewP.Icon = btnPopSettings.Icon
        frmNewP.Text = "    POP Settings"
        frmNewP.Hide()
        frmNewP.Show()
    End Sub
    Private Sub btnGroups_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGroups.Click
        rbnContacts.Select()
    End Sub
    ''' <summary>
    ''' Switches the ribbon to the Settings tab.
    ''' </summary>
    Private Sub btnName_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        rbnSettings.Select()
    End Sub
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        frmS = New frmSearch()
        frmS.Hide()
        frmS.Show()
    End Sub
    ''' <summary>
    ''' Runs when the search form raises sendSQL with the query it built. The query is kept in
    ''' strSQL so Deletecontact can re-run it after deleting from the search results.
    ''' </summary>
    Private Sub GetContactsForSearch(ByVal strDynamicSQL As String) Handles frmS.sendSQL
        dg.DataSource = Nothing

        SetTableStyle("Contacts", "SEARCH")
        SetGridStyle("Contacts Search")
        strSQL = strDynamicSQL

        Try
            dsContacts = clsDB.DynamicSQL(strDynamicSQL)
            dg.DataSource = dsContacts.Tables(0)
            cntContacts = dsContacts.Tables(0).Rows.Count
            lblStatus.Text = "Search found " & cntContacts & " result(s)."
        Catch ex As Data.SqlClient.SqlException
            MsgBox(ex.Message)
        Catch ex As Exception
            lblStatus.Text = "Search found no results."
        End Try


        ' The search form is hidden and released once its query has been run, so the next search
        ' creates a new form.
        If Not frmS Is Nothing Then
            frmS.Hide()
            frmS = Nothing
        End If
    End Sub

    Private Sub btnBounceCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBounceCheck.Click
        ' When TheVersion equals 4, the stats form is shown and bounces are loaded into it, with
        ' blnCancel cleared before loading starts.
        If clsVersionInfo.TheVersion = 4 Then
            frmStats.Hide()
            frmStats.Show()
            frmStats.blnCancel = False
            frmStats.LoadBounces()
        Else
            ' Otherwise any previous unsubscribe form is hidden and replaced by a fresh one
            ' switched to bounce mode before it is shown.
            If Not frmPOP Is Nothing Then
                frmPOP.Hide()
                frmPOP = Nothing
            End If

            frmPOP = New frmUnsubscribe
            frmPOP.SetBounceMode()
            frmPOP.Hide()
            frmPOP.Show()
        End If
    End Sub
End Class
End Namespace
