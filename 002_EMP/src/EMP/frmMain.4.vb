' Builds the column layouts and colours for the main grid dg and runs the campaign view, where
' campaigns are loaded, deleted and opened for editing. Each load first calls SetTableStyle, which
' unbinds the grid and installs a single table style mapped to "Data", and then SetGridStyle,
' before binding the first table returned by clsDB. The delete and edit handlers both read the
' campaign ID from grid column 0, which the Campaigns layout holds as a zero-width column.
' Deletion runs with clsDB.BatchMode set and compares clsDB.ErrCount before and after the loop to
' decide whether to warn the user.
Namespace EMP
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Picks a column layout by strMappingName: "Campaigns", "Contacts" or "Messages". Any other
    ''' value leaves the grid with no table style, so the DataGrid falls back to its own generated
    ''' columns. strParam only affects the Contacts layout. Every column is made read-only, so the
    ''' grid works as a viewer and changes go through other forms.
    ''' </summary>
    Private Sub SetTableStyle(ByVal strMappingName As String, Optional ByVal strParam As String = "")
        ' The grid stays unbound when this returns, and each caller must set DataSource again
        ' after the style is in place.
        dg.DataSource = Nothing
        ' Mono's grid keeps the last style current while it is unbound and reuses it on the next
        ' "Data" table unless its name differs; the old style is renamed so the new one is taken.
        For Each oldStyle As DataGridTableStyle In dg.TableStyles
            oldStyle.MappingName = ""
        Next
        ' Clearing leaves at most one style mapped to "Data". GridTableStylesCollection.Add throws
        ' when a style with the same mapping name is already present.
        dg.TableStyles.Clear()
        Dim ts As New DataGridTableStyle()

        ' Every layout maps to the name "Data", so the style applies only when the bound
        ' DataTable's TableName is "Data". A table with any other name is shown with default
        ' columns.
        ts.MappingName = "Data"

        Select Case strMappingName
            Case "Campaigns"
                Dim ID As New DataGridTextBoxColumn()
                Dim CampaignName As New DataGridTextBoxColumn()
                Dim ThrottleEnabled As New DataGridBoolColumn()
                Dim LastRun As New DataGridTextBoxColumn()
                Dim StartTime As New DataGridTextBoxColumn()
                Dim StartDate As New DataGridTextBoxColumn()
                Dim ScheduleEnabled As New DataGridBoolColumn()

                Dim Status As New DataGridTextBoxColumn()
                ' A width of 0 hides the ID column but keeps it at column index 0. DeleteCampaign
                ' and btnEditCamp_Click read the campaign ID from there with dg(row, 0), so it
                ' must stay the first column added.
                ID.Width = 0
                ID.MappingName = "CampaignID"
                ID.HeaderText = "ID"
                ID.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(ID)

                ' Columns appear in the order they are added, not the order they are declared: ID,
                ' name, schedule, start date, start time, throttle, last run, status.
                CampaignName.Width = 150
                CampaignName.MappingName = "CampaignName"
                CampaignName.HeaderText = "Campaign Name"
                CampaignName.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(CampaignName)

                ScheduleEnabled.Width = 100
                ScheduleEnabled.MappingName = "ScheduleEnabled"
                ScheduleEnabled.HeaderText = "Schedule Enabled"
                ' DataGridBoolColumn has no TextBox, so read-only is set on the column itself.
                ScheduleEnabled.ReadOnly = True
                ts.GridColumnStyles.Add(ScheduleEnabled)

                StartDate.Width = 100
                StartDate.MappingName = "StartDate"
                StartDate.HeaderText = "Start Date"
                StartDate.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(StartDate)

                StartTime.Width = 100
                StartTime.MappingName = "StartTime"
                StartTime.HeaderText = "Start Time"
                StartTime.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(StartTime)

                ThrottleEnabled.Width = 100
                ThrottleEnabled.MappingName = "ThrottleEnabled"
                ThrottleEnabled.HeaderText = "Throttle Enabled"
                ThrottleEnabled.ReadOnly = True
                ts.GridColumnStyles.Add(ThrottleEnabled)

                LastRun.Width = 150
                LastRun.MappingName = "LastRun"
                LastRun.HeaderText = "Last Run"
                LastRun.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(LastRun)

                Status.Width = 150
                ' The Status header shows the StatusText field, so the campaign query must return
                ' a column with that name.
                Status.MappingName = "StatusText"
                Status.HeaderText = "Status"
                Status.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(Status)

                dg.TableStyles.Add(ts)
            Case "Contacts"
                Dim ID As New DataGridTextBoxColumn()
                Dim FirstName As New DataGridTextBoxColumn

                Dim LastName As New DataGridTextBoxColumn
                Dim JobTitle As New DataGridTextBoxColumn
                Dim Company As New DataGridTextBoxColumn
                Dim Address As New DataGridTextBoxColumn
                Dim City As New DataGridTextBoxColumn
                Dim State As New DataGridTextBoxColumn
                Dim ZipPostal As New DataGridTextBoxColumn
                Dim Country As New DataGridTextBoxColumn
                Dim Phone As New DataGridTextBoxColumn
                Dim Fax As New DataGridTextBoxColumn
                Dim Email As New DataGridTextBoxColumn
                Dim Custom1 As New DataGridTextBoxColumn
                Dim Custom2 As New DataGridTextBoxColumn
                Dim Custom3 As New DataGridTextBoxColumn
                Dim Custom4 As New DataGridTextBoxColumn
                Dim Custom5 As New DataGridTextBoxColumn
                Dim GroupName As New DataGridTextBoxColumn
                Dim Subscribed As New DataGridTextBoxColumn
                Dim DateSubscribed As New DataGridTextBoxColumn


                ' The contact ID is also hidden at column 0, ahead of the Email column.
                ID.Width = 0
                ID.MappingName = "ID"
                ID.HeaderText = "ID"
                ID.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(ID)

                Email.Width = 200
                Email.MappingName = "Email"
                Email.HeaderText = "Email Address"
                Email.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(Email)

                ' The comparison is exact and case-sensitive, so only "SEARCH" inserts the Group
                ' column between Email and First Name. The default empty strParam leaves it out.
                ' This column maps to the field "Name".
                If strParam = "SEARCH" Then
                    GroupName.Width = 100
                    GroupName.MappingName = "Name"
                    GroupName.HeaderText = "Group"
                    GroupName.TextBox.ReadOnly = True
                    ts.GridColumnStyles.Add(GroupName)
                End If

                FirstName.Width = 150
                FirstName.MappingName = "FirstName"
                FirstName.HeaderText = "First Name"
                FirstName.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(FirstName)

                LastName.Width = 150
                LastName.MappingName = "LastName"
                LastName.HeaderText = "Last Name"
                LastName.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(LastName)

                JobTitle.Width = 150
                JobTitle.MappingName = "JobTitle"
                JobTitle.HeaderText = "Job Title"
                JobTitle.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(JobTitle)


                Company.Width = 150
                Company.MappingName = "Company"
                Company.HeaderText = "Company"
                Company.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(Company)

                Address.Width = 150
                Address.MappingName = "Address"
                Address.HeaderText = "Address"
                Address.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(Address)

                City.Width = 150
                City.MappingName = "City"
                City.HeaderText = "City"
                City.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(City)

                State.Width = 50
                State.MappingName = "State"
                State.HeaderText = "State"
                State.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(State)

                ZipPostal.Width = 50
                ZipPostal.MappingName = "ZipPostal"
                ZipPostal.HeaderText = "Zip Code"
                ZipPostal.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(ZipPostal)

                Country.Width = 150
                Country.MappingName = "Country"
                Country.HeaderText = "Country"
                Country.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(Country)

                Phone.Width = 100
                Phone.MappingName = "Phone"
                Phone.HeaderText = "Phone"
                Phone.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(Phone)

                Fax.Width = 100
                Fax.MappingName = "Fax"
                Fax.HeaderText = "Fax"
                Fax.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(Fax)

                Custom1.Width = 150
                Custom1.MappingName = "Custom1"
                Custom1.HeaderText = "Custom1"
                Custom1.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(Custom1)

                Custom2.Width = 150
                Custom2.MappingName = "Custom2"
                Custom2.HeaderText = "Custom2"
                Custom2.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(Custom2)

                Custom3.Width = 150
                Custom3.MappingName = "Custom3"
                Custom3.HeaderText = "Custom3"
                Custom3.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(Custom3)

                Custom4.Width = 150
                Custom4.MappingName = "Custom4"
                Custom4.HeaderText = "Custom4"
                Custom4.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(Custom4)

                Custom5.Width = 150
                Custom5.MappingName = "Custom5"
                Custom5.HeaderText = "Custom5"
                Custom5.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(Custom5)

                Subscribed.Width = 75
                Subscribed.MappingName = "Subscribed"
                Subscribed.HeaderText = "Subscribed"
                Subscribed.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(Subscribed)

                DateSubscribed.Width = 75
                ' The header reads "Date Subscribed", but the column binds to the SubscribeDate
                ' field.
                DateSubscribed.MappingName = "SubscribeDate"
                DateSubscribed.HeaderText = "Date Subscribed"
                DateSubscribed.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(DateSubscribed)
                dg.TableStyles.Add(ts)

            Case "Messages"
                Dim ID As New DataGridTextBoxColumn()
                Dim strFrom As New DataGridTextBoxColumn()
                Dim strToGroup As New DataGridTextBoxColumn()
                Dim strSubject As New DataGridTextBoxColumn()
                Dim CreateDate As New DataGridTextBoxColumn()
                Dim SentDate As New DataGridTextBoxColumn()
                Dim SavedDate As New DataGridTextBoxColumn()

                ' Unlike the other two layouts, the message ID is shown, at a width of 30.
                ID.Width = 30
                ID.MappingName = "MessageID"
                ID.HeaderText = "ID"
                ID.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(ID)

                strFrom.Width = 150
                strFrom.MappingName = "From"
                strFrom.HeaderText = "From"
                strFrom.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(strFrom)

                strToGroup.Width = 150
                strToGroup.MappingName = "ToGroup"
                strToGroup.HeaderText = "To: Group"
                strToGroup.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(strToGroup)

                strSubject.Width = 150
                strSubject.MappingName = "Subject"
                strSubject.HeaderText = "Subject"
                strSubject.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(strSubject)

                CreateDate.Width = 150
                CreateDate.MappingName = "CreateDate"
                CreateDate.HeaderText = "Date Created"
                CreateDate.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(CreateDate)

                ' Date Saved is added before Date Sent, so it appears first even though SentDate
                ' is declared earlier.
                SavedDate.Width = 150
                SavedDate.MappingName = "SavedDate"
                SavedDate.HeaderText = "Date Saved"
                SavedDate.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(SavedDate)

                SentDate.Width = 150
                SentDate.MappingName = "SentDate"
                SentDate.HeaderText = "Date Sent"
                SentDate.TextBox.ReadOnly = True
                ts.GridColumnStyles.Add(SentDate)
                dg.TableStyles.Add(ts)

        End Select

    End Sub
    ''' <summary>
    ''' Applies the shared colours and fonts and sets the caption. It does not touch table styles,
    ''' so it can run before or after SetTableStyle.
    ''' </summary>
    Private Sub SetGridStyle(ByVal strCaption As String)
        With dg
            .AlternatingBackColor = Color.Gainsboro
            .CaptionText = strCaption
            .BackColor = Color.White
            .ForeColor = Color.Black
            .GridLineColor = Color.Gainsboro
            .GridLineStyle = DataGridLineStyle.Solid
            .HeaderBackColor = Color.LightGray
            .HeaderFont = New Font("Microsoft Sans Serif", 8.5!, FontStyle.Bold)

            .HeaderForeColor = Color.Black
            .LinkColor = Color.Orange
            ' Each value goes through a Byte conversion and back to Integer. Values from 0 to 255
            ' pass through unchanged, while a value above 255 would overflow at the Byte
            ' conversion.
            .SelectionBackColor = Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(255, Byte), Integer))
            .SelectionForeColor = Color.Black
        End With
    End Sub

    ''' <summary>
    ''' blnTop15 chooses both the caption and the argument passed to clsDB.GetCampaigns. If the
    ''' query or the binding throws, the error is logged and the grid stays unbound from
    ''' SetTableStyle. cntContacts then keeps its previous value, and the status still reads
    ''' "Ready.".
    ''' </summary>
    Public Sub GetCampaigns()
        SetTableStyle("Campaigns")
        If blnTop15 Then
            SetGridStyle("Recent Campaigns")
        Else
            SetGridStyle("All Campaigns")
        End If
        Try
            dsContacts = clsDB.GetCampaigns(blnTop15)
            dg.DataSource = dsContacts.Tables(0)
            ' cntContacts receives the campaign row count here, because the same field is reused
            ' for whichever list is loaded.
            cntContacts = dsContacts.Tables(0).Rows.Count
        Catch ex As Exception
            ' Only ex.Message and ex.StackTrace are logged, and the user sees no message for a
            ' failed load.
            clsDB.WriteToErrorLog(ex.Message, ex.StackTrace, "Error Getting Campagins")
        End Try
        lblStatus.Text = "Ready."
    End Sub

    ''' <summary>
    ''' The ribbon button always opens the recent list, by setting blnTop15 to True. It also swaps
    ''' the grid's context menu to the campaign menu, so the Edit and Delete menu items route to the
    ''' handlers below.
    ''' </summary>
    Public Sub rbnCampaign_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbnCampaign.Click
        blnTop15 = True
        ctxContacts.SetContextMenuEx(dg, ctxCampaignsMenu)
        SetMainDisplay(True, False, False, True)
        GetCampaigns()
    End Sub

    Private Sub btnDeleteCamp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteCamp.Click, mnuDeleteCampaign.Click
        DeleteCampaign()
    End Sub
    ''' <summary>
    ''' First checks that a current row can be read, then asks for confirmation, then deletes every
    ''' selected row and reloads the list.
    ''' </summary>
    Private Sub DeleteCampaign()
        Dim intCampaignID As Integer
        Dim intCampaignsDeleted As Integer
        Try
            ' Reading column 0 of the current row throws when there is no usable current row, for
            ' example when the grid has no bound table. The user is then asked to select a
            ' campaign. The value read here only serves as that check, and the loop reads the IDs
            ' again.
            intCampaignID = dg(dg.CurrentRowIndex, 0)
        Catch
            MsgBox("Please select a campaign to delete.")
            Exit Sub
        End Try
        Dim ConfirmDelete As DialogResult = MessageBox.Show("Are you sure you want to delete the selected campaigns?", _
                    "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If ConfirmDelete = DialogResult.No Then Exit Sub

        ' Batch mode is switched on before any delete so that the whole loop runs under it.
        clsDB.BatchMode = True
        ' The error count is captured before the loop, and a different count afterwards means at
        ' least one delete logged an error.
        Dim intErrs As Integer = clsDB.ErrCount
        ' The cast assumes the grid is bound directly to a DataTable, which is how GetCampaigns
        ' binds it.
        Dim dt As DataTable = CType(dg.DataSource, DataTable)

        ' Every row index of the bound table is checked. For example, with three rows where rows 0
        ' and 2 are selected, DeleteCampaign runs twice and the status reads "Deleted 2 campaigns
        ' successfully.".
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Only rows marked as selected count. A row that is merely current is skipped, so the
            ' run ends with "No campaigns were deleted." if nothing is selected.
            If dg.IsSelected(i) Then
                intCampaignsDeleted += 1
                clsDB.DeleteCampaign(dg(i, 0))
            End If
        Next
        If intCampaignsDeleted = 0 Then
            lblStatus.Text = "No campaigns were deleted."
        Else
            If intCampaignsDeleted = 1 Then
                lblStatus.Text = "Deleted campaign successfully."
            Else
                lblStatus.Text = "Deleted " & intCampaignsDeleted & " campaigns successfully."
            End If
            If intErrs <> clsDB.ErrCount Then
                ' The message points to an Errors folder under the user's Personal folder, built
                ' from Environment.GetFolderPath.
                MsgBox("One or more errors occurred. Please check the error log, located in " & _
                                            Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Errors")
            End If
            clsDB.BatchMode = False
            ' The reload keeps the current blnTop15 setting, so the user stays on the same list,
            ' recent or all, after a delete.
            GetCampaigns()
        End If
    End Sub

    ''' <summary>
    ''' The ID is read from hidden column 0 of the current row, and row selection is not used here.
    ''' A failed read ends the handler with a prompt.
    ''' </summary>
    Private Sub btnEditCamp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditCamp.Click, mnuEditCampaign.Click
        Dim intCampaignID As Integer
        Try
            intCampaignID = dg(dg.CurrentRowIndex, 0)
        Catch
            MsgBox("Please select a campaign to edit.")
            Exit Sub
        End Try
        ' The ID is assigned before the wizard is shown and before InitGUI and LoadTemplates run,
        ' so those calls see the chosen campaign.
        frmCampaignWiz.CampaignID = intCampaignID
        frmCampaignWiz.Hide()
        ' Hide comes before Show, so the wizard is shown again whether or not it was already
        ' visible.
        frmCampaignWiz.Show()
        frmCampaignWiz.InitGUI()
        frmCampaignWiz.LoadTemplates()
    End Sub

End Class
End Namespace
