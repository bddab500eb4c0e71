' Imports contacts into one contact group from a tab-, comma- or custom-delimited text file, or
' from a table in an Access .mdb file. Browsing, or pressing Enter in the path box, loads the
' source into dtContacts and the preview grid with every column renamed to a placeholder. The user
' maps each column by clicking its header and picking a database column name from the context
' menu. Import then builds a parameterised INSERT from the mapped names, copies rows into a
' schema-shaped DataSet and pushes them through an adapter to Access or SQL Server, as
' clsVersionInfo.AccessDB decides.
Imports System.Data.SqlClient
Imports System.Text
Imports System.data.Common
Imports System.io
Imports System.Data.oledb
Namespace EMP
Public Class frmImport

    ''' <summary>
    ''' Signature of the done event; it carries no arguments, so listeners must read any state they
    ''' need from the form.
    ''' </summary>
    Public Delegate Sub finished()

    ''' <summary>
    ''' Raised when Cancel hides the form and at the end of SaveRecordsFromDataSet, including the
    ''' contact-limit jump, but not on its earlier Exit Sub returns.
    ''' </summary>
    Public Event done As finished
    ''' <summary>
    ''' Group that every imported row gets as GroupID; also selects the existing contacts used to
    ''' skip duplicate addresses. Set it through groupNumber before importing.
    ''' </summary>
    Private groupNum As Integer
    Private encEncoding As Encoding
    Private clsContact As Contact
    ''' <summary>
    ''' The preview table shared by the preview methods, Menu_Click, chkField_CheckedChanged and the
    ''' import. Its column names are the mapping: a name containing "field" means unmapped. It is
    ''' replaced on each preview.
    ''' </summary>
    Private dtContacts As New DataTable
    ''' <summary>
    ''' Rows read from the chosen Access table in getMDBTable; its first table becomes dtContacts.
    ''' </summary>
    Private dsAccessTable As DataSet
    ''' <summary>
    ''' Created in PreviewMDB for the source .mdb, used again in getMDBTable and cleared there once
    ''' the table is loaded.
    ''' </summary>
    Private clsAcessUtil As UtilOLE
    ''' <summary>
    ''' Index of the header last clicked in the grid; Menu_Click renames this column.
    ''' </summary>
    Private columnClicked As Integer
    ''' <summary>
    ''' Supplies batch mode, the error count checked after import, the group's existing contacts and
    ''' the total contact count.
    ''' </summary>
    Private clsDB As New Database
    Private dupeCount As Integer
    Private adap As SqlDataAdapter
    Private saveFieldNames As ArrayList
    ''' <summary>
    ''' Picks the Access or SQL Server insert path and whether the 100-contact limit applies.
    ''' </summary>
    Private clsVersionInfo As New VersionInfo
    Private intRecCount As Integer

    Public Property groupNumber() As Integer
        Get
            Return groupNum
        End Get
        Set(ByVal Value As Integer)
            groupNum = Value
        End Set
    End Property
    ''' <summary>
    ''' Table picker for Access sources. Because the field is WithEvents, each new instance assigned
    ''' in PreviewMDB is wired to getMDBTable through its done event.
    ''' </summary>
    Friend WithEvents frmts As EMP.frmTblSelector

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub DataGridMouseDownEventHandler(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dg.MouseDown
        Dim ht As System.Windows.Forms.DataGrid.HitTestInfo
        ht = dg.HitTest(e.X, e.Y)
        If ht.Type = DataGrid.HitTestType.ColumnHeader Then
            ' e is relative to the grid, so the group box and grid tops are added to Y to place
            ' the menu in form coordinates.
            ' Menu_Click renames this column, so it must be stored before a menu item can be
            ' picked.
            columnClicked = ht.Column
            cmFieldChooser.Show(Me, New Point(e.X, e.Y + GroupBox1.Top + dg.Top))
            dg.AutoScrollOffset = New Point(e.X, 0)
        End If
    End Sub

    ''' <summary>
    ''' Width is set first so that Left centres the new width. Example: working area 1600 wide, form
    ''' 800 → width 1600 − 400 = 1200, Left = 800 − 600 = 200.
    ''' </summary>
    Private Sub frmImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = Screen.PrimaryScreen.WorkingArea.Width - (Me.Width / 2)
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2)
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2)
        btnStatus.Text = ""
        cboType.Text = ""
        ' The item order fixes the indexes that setType, setupPreview and CreateINIFile switch on:
        ' 0 tab, 1 Access, 2 comma, 3 custom.
        cboType.Items.Clear()
        cboType.Items.Add("Tab delimited text file")
        cboType.Items.Add("Microsoft Access Database")
        cboType.Items.Add("Comma delimited text file")
        cboType.Items.Add("Custom delimited text file")
        ' Setting the index raises SelectedIndexChanged, so setType runs once during load.
        cboType.SelectedIndex = 0
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Hidden rather than closed, so the same instance can be shown again; the owner learns of
        ' it through done.
        Me.Hide()
        RaiseEvent done()
    End Sub


    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        setType()
    End Sub

    Private Sub cboType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.Click
        setType()
    End Sub

    ''' <summary>
    ''' Prepares the open dialog and delimiter box for the chosen source type. Only the custom type
    ''' lets the user type a delimiter, and the header checkbox is disabled for Access because
    ''' tables carry their own column names. "{TAB}" is display text only; setupPreview passes a
    ''' real tab character. Case Else covers an index of −1 when nothing is selected.
    ''' </summary>
    Private Sub setType()
        OpenDialog.Title = "Select " & cboType.Text
        txtDelimiter.Enabled = False
        chkField.Enabled = True
        Select Case cboType.SelectedIndex
            Case 0
                OpenDialog.Filter = "Tab Separated Values (*.txt)|*.txt|All files (*.*)|*.*"
                txtDelimiter.Text = "{TAB}"
            Case 1
                OpenDialog.Filter = "Access Databases (*.mdb)|*.mdb"
                chkField.Enabled = False
                txtDelimiter.Text = ""
            Case 2
                OpenDialog.Filter = "Comma Separated Values (*.csv)|*.csv|All files (*.*)|*.*"
                txtDelimiter.Text = ","
            Case 3
                OpenDialog.Filter = "All files (*.*)|*.*"
                txtDelimiter.Text = ""
                txtDelimiter.Enabled = True
            Case Else
                OpenDialog.Filter = "All files (*.*)|*.*"
                txtDelimiter.Text = ""
        End Select
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        openOpenDialog()
    End Sub

    Private Sub openOpenDialog()
        OpenDialog.FilterIndex = 0
        OpenDialog.ShowDialog()
        OpenDialog.Multiselect = False
        OpenDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        ' The preview starts only when the dialog holds a file name longer than one character, so
        ' an empty name does nothing.
        If Len(OpenDialog.FileName) > 1 Then
            txtFile.Text = OpenDialog.FileName
            btnStatus.Text = "Creating data preview.  Please wait."
            setupPreview()
        End If
    End Sub

    ''' <summary>
    ''' Sends the path to the right preview by source type. Keys.Tab has the value 9, so Chr gives
    ''' the tab character.
    ''' </summary>
    Private Sub setupPreview()
        Select Case cboType.SelectedIndex
            Case 0
                PreviewText(txtFile.Text, Chr(Keys.Tab))
            Case 1
                PreviewMDB(txtFile.Text)
            Case 2
                PreviewText(txtFile.Text, ",")
            Case 3
                If txtDelimiter.Text = "" Then
                    MsgBox("Error. Please specify a custom delimiter.")
                    ' Clearing the path makes btnImport_Click refuse to import until a file is
                    ' chosen again.
                    txtFile.Text = ""
                    Exit Sub
                Else
                    PreviewText(txtFile.Text, txtDelimiter.Text)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Opens the .mdb as user Admin with an empty password, lists its user tables in a new
    ''' frmTblSelector and shows it. Loading the chosen table happens later in getMDBTable, when the
    ''' selector raises done. If the connection cannot open, the error is shown and no selector
    ''' appears.
    ''' </summary>
    Private Sub PreviewMDB(ByVal strFile As String)
        Dim int As Integer
        clsAcessUtil = New UtilOLE(strFile)
        clsAcessUtil.USER_ID = "Admin"
        clsAcessUtil.PWD = ""
        frmts = New EMP.frmTblSelector
        Dim conData As OleDbConnection
        Dim dt As DataTable
        conData = clsAcessUtil.GetConnection(Nothing)
        If Not conData.State = ConnectionState.Open Then
            Try
                conData.Open()
            Catch ex As Exception
                MsgBox(ex.ToString())
                Exit Sub
            End Try
        End If
        ' The restriction array is catalog, schema, table name and table type, so only the type is
        ' filtered. "TABLE" leaves out system tables and views.
        dt = conData.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        '---loop through the DataTable results:
        For Each row As DataRow In dt.Rows
            frmts.addItem(row("TABLE_NAME"))
            int += 1
        Next
        conData.Close()
        frmts.Hide()
        frmts.Show()
        btnStatus.Text = "Ready."
    End Sub

    ''' <summary>
    ''' Runs when the table selector raises done. It reads the whole chosen table, renames its
    ''' columns field0, field1 and so on (zero-based, unlike the text preview's field1 start) and
    ''' shows them in the grid. An empty result shows a message and leaves the previous preview in
    ''' place.
    ''' </summary>
    Private Sub getMDBTable() Handles frmts.done
        ' Square brackets let table names that contain spaces work in the query.
        Dim strQuery As String = "Select * from [" & frmts.tablename & "]"
        Dim iCount As Integer = 0
        frmts.Hide()
        Try
            dsAccessTable = clsAcessUtil.GetDataSet(strQuery, Nothing, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If clsDB.blnDatasetIsEmpty(dsAccessTable) Then
            MsgBox("No records found in " & frmts.tablename)
            Exit Sub
        End If
        For Each col As DataColumn In dsAccessTable.Tables(0).Columns
            col.ColumnName = "field" & iCount
            iCount = iCount + 1
        Next
        Try
            dtContacts = dsAccessTable.Tables(0)
            dg.DataSource = dtContacts
            dg.Refresh()
            btnStatus.Text = "Found " & dtContacts.Rows.Count & " records."
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Dropping the utility means another Access table can only be read after PreviewMDB runs
        ' again.
        clsAcessUtil = Nothing
    End Sub

    ''' <summary>
    ''' The clicked menu item's Text becomes the column name. The import uses that name both as the
    ''' Contacts column and as the key into GetParameter or GetParameterSQL, so item texts must
    ''' match those lists. Picking a name that another column already has makes the rename throw;
    ''' the message is shown and nothing changes.
    ''' </summary>
    Private Sub Menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click, MenuItem2.Click, MenuItem3.Click, MenuItem4.Click, MenuItem5.Click, MenuItem6.Click, MenuItem7.Click, MenuItem8.Click, MenuItem9.Click, MenuItem10.Click, MenuItem11.Click, MenuItem12.Click, MenuItem13.Click, MenuItem14.Click, MenuItem15.Click, MenuItem16.Click, MenuItem17.Click, MenuItem18.Click, MenuItem29.Click, MenuItem30.Click, MenuItem31.Click
        Dim c As MenuItem = CType(sender, MenuItem)
        Try
            dtContacts.Columns(columnClicked).ColumnName = c.Text
        Catch ex As Exception
            MsgBox(ex.ToString())
            Exit Sub
        End Try
        dg.Refresh()
        ' Moves the grid's current cell to the first row of the renamed column.
        dg.CurrentCell = New DataGridCell(0, columnClicked)
    End Sub


    Private Sub txtFile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFile.KeyPress
        ' Lets a typed path be previewed without the browse dialog.
        If e.KeyChar = vbCr Then setupPreview()
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        If txtFile.Text = "" Then
            MsgBox("Please select a file to import.")
        Else
            ' Imports whatever dtContacts holds now; the only check here is that the path box is
            ' not empty.
            SaveRecordsFromDataSet()
        End If
    End Sub

    ''' <summary>
    ''' Copies dtContacts into Contacts. Any column whose name contains "field" (case-sensitive
    ''' InStr) is left out, as are Id and Subscribed; GroupID and Subscribed are always appended
    ''' last. The two branches differ only in placeholder style, parameter types and the SQL Server
    ''' warning about unmapped columns.
    ''' </summary>
    Private Sub SaveRecordsFromDataSet()
        Dim strFields As String = "", strValues As String = "", sqlInsert As String = "", MissingCols As String = ""
        Dim counter As Integer
        ' Snapshot taken before importing; at SkipRest, a different count means clsDB logged
        ' errors during the run.
        Dim intErrCnt As Integer = clsDB.ErrCount()
        Dim rDataRow As DataRow
        Dim blnHasId As Boolean = False
        Dim dscontacts As New DataSet
        Dim iCounter As Integer = 0
        Dim iContactCount As Integer = 0
        Cursor = Cursors.WaitCursor
        clsDB.BatchMode = True
        ' With "Ignore contacts that already exist in this group." ticked, a row whose address the
        ' group already holds is not imported.
        Dim arrExisting As New ArrayList
        If chkIgnore.Checked AndAlso dtContacts.Columns.Contains("Email") Then
            For Each drExisting As DataRow In clsDB.GetContacts(groupNum).Tables(0).Rows
                arrExisting.Add(LCase(drExisting("Email").ToString))
            Next
        End If
        If clsVersionInfo.AccessDB Then
            '---Microsoft Access database ----------------------------------------
            '---First, make sure there are actually records to insert---
            Dim clsOLE As New UtilOLE
            Dim intCol As Integer = 0
            Dim strCol As String
            ' Example: columns field1, Email, FirstName give counter = 1, strFields "Email,
            ' FirstName, " and strValues "?, ?, ".
            For Each clmnX As DataColumn In dtContacts.Columns
                strCol = clmnX.ColumnName
                intCol = InStr(strCol, "field")
                If intCol > 0 Then
                    counter = counter + 1
                Else
                    If Not strCol = "Id" And Not strCol = "Subscribed" Then
                        strFields += strCol & ", "
                        strValues += "?, "
                    End If
                End If
            Next
            ' Stops when no column has been mapped, since the INSERT would hold only GroupID and
            ' Subscribed.
            If counter = dtContacts.Columns.Count Then 'all default column names
                Cursor = Cursors.Default
                MessageBox.Show("No records can be imported. You must select names for imported columns in the Preview grid. To do this, click the column heading and select a column name that corresponds to the Email Marketing Pro database.")
                Exit Sub
            End If
            btnStatus.Text = "Preparing insert command."
            '---Create sql INSERT command------------------------------
            sqlInsert = "INSERT INTO Contacts (" & strFields & "GroupID, Subscribed) VALUES (" & strValues & "?, ?)"
            ' The same column list is reused in a SELECT only so that FillSchema creates a
            ' Contacts table with exactly the inserted columns; no rows are read.
            strFields = "SELECT TOP 1 " & strFields & "GroupID, Subscribed FROM Contacts"
            Dim conData As OleDbConnection = clsOLE.GetConnection(Nothing)
            Dim adap As New OleDbDataAdapter(strFields, conData)
            adap.AcceptChangesDuringFill = False
            adap.FillSchema(dscontacts, SchemaType.Source, "Contacts")
            adap.InsertCommand = New OleDbCommand(sqlInsert, conData)
            adap.InsertCommand.CommandType = CommandType.Text
            intCol = 0
            ' This loop walks the columns in the same order as the one that built the
            ' placeholders. That matters because OLE DB binds ? placeholders by position, not by
            ' parameter name.
            For Each inscol As DataColumn In dtContacts.Columns
                strCol = inscol.ColumnName
                intCol = InStr(strCol, "field")
                If intCol <= 0 Then
                    If Not strCol = "Id" And Not strCol = "Subscribed" Then
                        'Create parameter row, and add them to the command
                        adap.InsertCommand.Parameters.Add(GetParameter(strCol))
                    End If
                End If
            Next
            'Also add the groupid and subscribed parameters
            adap.InsertCommand.Parameters.Add("@GroupID", OleDbType.Integer, 4, "GroupID")
            adap.InsertCommand.Parameters.Add("@Subscribed", OleDbType.Boolean, 1, "Subscribed")
            '---add the group id and subscribed columns---------
            If dtContacts.Columns("GroupID") Is Nothing Then dtContacts.Columns.Add("GroupID")
            If dtContacts.Columns("Subscribed") Is Nothing Then dtContacts.Columns.Add("Subscribed")
            btnStatus.Text = "Importing records. Please wait."
            iCounter = 0
            ' When the limit applies and 100 or more contacts already exist, nothing is imported.
            ' The jump still runs the SkipRest reporting and raises done.
            If clsVersionInfo.Popups Then
                iContactCount = clsDB.GetContactsCount()
                If iContactCount >= 100 Then
                    MsgBox("You now have " & iContactCount.ToString() & " contacts in Email Marketing Pro. The free version allows only 100 contacts." & vbNewLine & vbNewLine & "It is recommended that you upgrade to the small business version if you would like to add more contacts.")
                    frmMain.ShowUpgrade()
                    GoTo SkipRest
                End If
            End If
            ' Each row whose address already exists is skipped. Otherwise it gets the group number
            ' and is copied, column by column of the schema table, into a new Contacts row.
            ' Subscribed comes from the option buttons unless optFile is checked; then it comes
            ' from the row's own Subscribed column, which is empty if that column was just added.
            For Each row As DataRow In dtContacts.Rows()
                ' The Count check also avoids reading row("Email") when the duplicate list was
                ' never filled.
                If arrExisting.Count > 0 AndAlso arrExisting.Contains(LCase(row("Email").ToString)) Then Continue For
                row("GroupID") = groupNum
                rDataRow = dscontacts.Tables("Contacts").NewRow
                For Each rowx As DataColumn In dscontacts.Tables("Contacts").Columns
                    If rowx.ColumnName = "Subscribed" Then
                        If Not optFile.Checked Then
                            rDataRow("Subscribed") = optSubscribed.Checked
                        Else
                            rDataRow("Subscribed") = row(rowx.ColumnName)
                        End If
                    Else
                        rDataRow(rowx.ColumnName) = row(rowx.ColumnName)
                    End If
                Next
                dscontacts.Tables("Contacts").Rows.Add(rDataRow)
                iCounter = iCounter + 1
                ' The check comes after Rows.Add, so the row that reaches the limit is still
                ' imported. Example: 95 existing contacts and 10 rows → rows 1–5 are added, the
                ' count hits 100, and the loop ends.
                If clsVersionInfo.Popups Then
                    iContactCount = iContactCount + 1
                    If iContactCount >= 100 Then
                        MsgBox("You now have " & iContactCount.ToString() & " contacts in Email Marketing Pro. The free version allows only 100 contacts." & vbNewLine & vbNewLine & "It is recommended that you upgrade to the small business version if you would like to add more contacts.")
                        frmMain.ShowUpgrade()
                        Exit For
                    End If
                End If
            Next
            btnStatus.Text = "Updating database"
            ' Lets the status label repaint before the blocking Update call.
            Application.DoEvents()
            ' Runs InsertCommand once for each row added above; each parameter takes its value
            ' from the row column named as its source column.
            adap.Update(dscontacts, "Contacts")
        Else
            '---SQL Server database=========================================
            '---First, make sure there are actually records to insert---
            Dim clsSQL As New UtilSQL
            Dim intCol As Integer = 0
            Dim strCol As String
            ' Same mapping scan as the Access branch, but the unmapped names are also gathered,
            ' one per line, for the warning below.
            For Each clmnX As DataColumn In dtContacts.Columns
                strCol = clmnX.ColumnName
                intCol = InStr(strCol, "field")
                If intCol > 0 Then
                    counter = counter + 1
                    MissingCols = MissingCols & strCol & vbCrLf
                Else
                    If Not strCol = "Id" And Not strCol = "Subscribed" Then
                        strFields += strCol & ", "
                        ' SQL Server uses named placeholders, so each value slot is "@" plus the
                        ' column name, e.g. "@Email, ".
                        strValues += "@" & strCol & ", "
                    End If
                End If
            Next
            If counter = dtContacts.Columns.Count Then 'all default column names
                Cursor = Cursors.Default
                MessageBox.Show("No records can be imported. You must select names for imported columns in the Preview grid. To do this, click the column heading and select a column name that corresponds to the Email Marketing Pro database.")
                Exit Sub
            End If
            ' OK carries on without the listed columns; Cancel ends the import with nothing
            ' written.
            If Not MissingCols = "" Then
                MissingCols = "The following columns do not have a matching column in the database." & vbCrLf & "Data in these columns will not be imported. To select a column name," & vbCrLf & "click the column header in the grid.: " & vbCrLf & vbCrLf & MissingCols
                Dim result As DialogResult = MessageBox.Show(MissingCols, "Information", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                If result = DialogResult.Cancel Then
                    Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
            btnStatus.Text = "Preparing insert command."
            '---Create sql INSERT command------------------------------
            sqlInsert = "INSERT INTO Contacts (" & strFields & "GroupID, Subscribed) VALUES (" & strValues & "@GroupID, @Subscribed)"
            strFields = "SELECT TOP 1 " & strFields & "GroupID, Subscribed FROM Contacts"
            Dim conData As SqlConnection = clsSQL.GetConnection
            Dim adap As New SqlDataAdapter(strFields, conData)
            adap.AcceptChangesDuringFill = False
            adap.FillSchema(dscontacts, SchemaType.Source, "Contacts")
            adap.InsertCommand = New SqlCommand(sqlInsert, conData)
            adap.InsertCommand.CommandType = CommandType.Text
            intCol = 0
            ' GetParameterSQL names each parameter "@" plus the column name, which matches the
            ' placeholders built above.
            For Each inscol As DataColumn In dtContacts.Columns
                strCol = inscol.ColumnName
                intCol = InStr(strCol, "field")
                If intCol <= 0 Then
                    If Not strCol = "Id" And Not strCol = "Subscribed" Then
                        'Create parameter row, and add them to the command
                        adap.InsertCommand.Parameters.Add(GetParameterSQL(strCol))
                    End If
                End If
            Next
            'Also add the groupid and subscribed parameters
            adap.InsertCommand.Parameters.Add("@GroupID", SqlDbType.Int, 4, "GroupID")
            adap.InsertCommand.Parameters.Add("@Subscribed", SqlDbType.Bit, 1, "Subscribed")
            '---add the group id and subscribed columns---------
            If dtContacts.Columns("GroupID") Is Nothing Then dtContacts.Columns.Add("GroupID")
            If dtContacts.Columns("Subscribed") Is Nothing Then dtContacts.Columns.Add("Subscribed")
            btnStatus.Text = "Importing records. Please wait."
            iCounter = 0
            ' Same 100-contact check as the Access branch, against the same total from clsDB.
            If clsVersionInfo.Popups Then
                iContactCount = clsDB.GetContactsCount()
                If iContactCount >= 100 Then
                    MsgBox("You now have " & iContactCount.ToString() & " contacts in Email Marketing Pro. The free version allows only 100 contacts." & vbNewLine & vbNewLine & "It is recommended that you upgrade to the small business version if you would like to add more contacts.")
                    frmMain.ShowUpgrade()
                    GoTo SkipRest
                End If
            End If
            ' Same row copy, duplicate skip and limit handling as the Access branch.
            For Each row As DataRow In dtContacts.Rows()
                If arrExisting.Count > 0 AndAlso arrExisting.Contains(LCase(row("Email").ToString)) Then Continue For
                row("GroupID") = groupNum
                rDataRow = dscontacts.Tables("Contacts").NewRow
                For Each rowx As DataColumn In dscontacts.Tables("Contacts").Columns
                    If rowx.ColumnName = "Subscribed" Then
                        If Not optFile.Checked Then
                            rDataRow("Subscribed") = optSubscribed.Checked
                        Else
                            rDataRow("Subscribed") = row(rowx.ColumnName)
                        End If
                    Else
                        rDataRow(rowx.ColumnName) = row(rowx.ColumnName)
                    End If
                Next
                dscontacts.Tables("Contacts").Rows.Add(rDataRow)
                iCounter = iCounter + 1
                If clsVersionInfo.Popups Then
                    iContactCount = iContactCount + 1
                    If iContactCount >= 100 Then
                        MsgBox("You now have " & iContactCount.ToString() & " contacts in Email Marketing Pro. The free version allows only 100 contacts." & vbNewLine & vbNewLine & "It is recommended that you upgrade to the small business version if you would like to add more contacts.")
                        frmMain.ShowUpgrade()
                        Exit For
                    End If
                End If
            Next
            btnStatus.Text = "Updating database"
            Application.DoEvents()
            ' Sends the added rows to SQL Server through the named-parameter INSERT.
            adap.Update(dscontacts, "Contacts")
        End If
' Reached after either branch or the limit jump. iCounter counts rows added to the DataSet, not
' rows the database confirmed.
SkipRest:
        If Not intErrCnt = clsDB.ErrCount() Then
            MsgBox("One or more errors occurred. Please check the error log, located in " & Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\EMP\Errors")
        End If
        btnStatus.Text = "Imported " & iCounter.ToString() & " contacts"
        btnCancel.Text = "Close"
        clsDB.BatchMode = False
        dscontacts = Nothing
        ' After an import, btnImport_Click needs a path again, even though dtContacts still holds
        ' the rows.
        txtFile.Text = ""
        Cursor = Cursors.Default
        RaiseEvent done()
    End Sub


    ''' <summary>
    ''' The Jet text driver treats the file's folder as the database and the file as a table.
    ''' CreateINIFile writes schema.ini there first, and that file, not strDelimiter, tells the
    ''' driver the delimiter and whether there is a header row. Columns are then renamed field1,
    ''' field2 and so on, replacing any header names, so every column starts unmapped.
    ''' </summary>
    Private Sub PreviewText(ByVal strFile As String, ByVal strDelimiter As String)
        Dim cmd As OleDbCommand
        Dim myConnection As OleDbConnection
        Dim myDataAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim myinfo As New FileInfo(strFile)
        myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
          myinfo.DirectoryName & "; Extended Properties=""Text;""")
        myDataAdapter = New OleDbDataAdapter
        myDataSet = New DataSet

        Dim iCount As Integer = 0
        Dim strName As String = ""
        '---Create schema file
        CreateINIFile(strFile)
        ' Replaced before reading, so a failed read leaves an empty table to import rather than
        ' the earlier one.
        dtContacts = New DataTable()
        'Define the SELECT statement.
        cmd = New OleDbCommand("SELECT * FROM [" & myinfo.Name & "]", myConnection)
        'Open the connection.
        myConnection.Open()
        'Assign the SELECT statement to the SelectCommand property.
        myDataAdapter.SelectCommand = cmd
        'Clear existing records in the dataset.
        myDataSet.Clear()
        'Fill the dataset.
        Try
            myDataAdapter.Fill(myDataSet)
        Catch e As Exception
            ' Read errors, such as a missing file or bad format, are shown, and the method returns
            ' before the grid or status change.
            MsgBox(e.Message)
            myConnection.Close()
            Exit Sub
        End Try
        dtContacts = myDataSet.Tables(0)
        dg.DataSource = dtContacts
        myConnection.Close()
        For Each col As DataColumn In dtContacts.Columns
            iCount += 1
            col.ColumnName = "field" & iCount.ToString()
        Next
        btnStatus.Text = "Found " & dtContacts.Rows.Count & " records."
    End Sub

    ''' <summary>
    ''' Reads an Excel 8.0 workbook with HDR=Yes (first row taken as headers) and IMEX=1 (mixed
    ''' columns read as text), then renames the columns field1 and up, as the text preview does.
    ''' </summary>
    Private Sub PreviewXLS(ByVal strFile As String)
        Dim cmd As OleDbCommand
        Dim myConnection As OleDbConnection
        Dim myDataAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim myinfo As New FileInfo(strFile)
        myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
             "Data Source=" & strFile & ";" & _
             "Extended Properties=""Excel 8.0; HDR=Yes; IMEX=1;""")

        myDataAdapter = New OleDbDataAdapter
        myDataSet = New DataSet
        Dim iCount As Integer = 0
        dtContacts = New DataTable()
        'Define the SELECT statement.
        cmd = New OleDbCommand("SELECT * FROM " & strFile, myConnection)
        'Open the connection.
        myConnection.Open()
        'Assign the SELECT statement to the SelectCommand property.
        myDataAdapter.SelectCommand = cmd
        'Clear existing records in the dataset.
        myDataSet.Clear()
        'Fill the dataset.
        myDataAdapter.Fill(myDataSet)
        'Set dtContacts equal to the dataset
        dtContacts = myDataSet.Tables(0)
        'Put the data into the preview grid
        dg.DataSource = dtContacts
        myConnection.Close()
        For Each col As DataColumn In dtContacts.Columns
            iCount += 1
            col.ColumnName = "field" & iCount.ToString()
        Next
        btnStatus.Text = "Found " & dtContacts.Rows.Count & " records."
    End Sub

    ''' <summary>
    ''' Writes schema.ini beside the source file, replacing any schema.ini already in that folder.
    ''' Example: contacts.csv with the header box ticked gives "[contacts.csv]",
    ''' "ColNameHeader=True" and "Format=CSVDelimited"; a custom ";" gives "Format=Delimited(;)".
    ''' The section name must equal the table name PreviewText selects, which is why both use
    ''' FileInfo.Name.
    ''' </summary>
    Private Sub CreateINIFile(ByVal strFile As String)
        Dim myinfo As New FileInfo(strFile)
        Dim fileinfo As FileStream = New FileStream(myinfo.DirectoryName & "/schema.ini", FileMode.Create, FileAccess.Write)
        Dim us As New StreamWriter(fileinfo)
        Dim strType As String = ""
        Select Case cboType.SelectedIndex
            Case 0
                strType = "TabDelimited"
            Case 1
            ' The Access type never reaches this method, so its case leaves strType empty.
            Case 2
                strType = "CSVDelimited"
            Case 3
                strType = "Delimited(" & txtDelimiter.Text & ")"
        End Select
        us.Write("[" & myinfo.Name & "]" & Chr(13) & Chr(10))
        us.Write("ColNameHeader=" & chkField.Checked.ToString() & Chr(13) & Chr(10))
        us.Write("Format=" & strType)
        us.Close()
        fileinfo.Close()
    End Sub

    ''' <summary>
    ''' Maps a Contacts column name to an OleDbParameter with its type, size and source column,
    ''' which Update uses to read values from each row. A name not listed here gives Nothing. For
    ''' WChar, sizes are character counts.
    ''' </summary>
    Public Function GetParameter(ByVal strColumnName As String) As OleDbParameter
        Dim parameter As OleDbParameter = Nothing
        Select Case strColumnName
            Case "Email"
                parameter = New OleDbParameter("@Email", OleDbType.WChar, 250, "Email")
            Case "FirstName"
                parameter = New OleDbParameter("@FirstName", OleDbType.WChar, 50, "FirstName")
            Case "LastName"
                parameter = New OleDbParameter("@LastName", OleDbType.WChar, 50, "LastName")
            Case "JobTitle"
                parameter = New OleDbParameter("@JobTitle", OleDbType.WChar, 50, "JobTitle")
            Case "Company"
                parameter = New OleDbParameter("@Company", OleDbType.WChar, 100, "Company")
            Case "City"
                parameter = New OleDbParameter("@City", OleDbType.WChar, 50, "City")
            Case "State"
                parameter = New OleDbParameter("@State", OleDbType.WChar, 50, "State")
            Case "ZipPostal"
                parameter = New OleDbParameter("@ZipPostal", OleDbType.WChar, 50, "ZipPostal")
            Case "Country"
                parameter = New OleDbParameter("@Country", OleDbType.WChar, 100, "Country")
            Case "Phone"
                parameter = New OleDbParameter("@Phone", OleDbType.WChar, 50, "Phone")
            Case "Custom1"
                parameter = New OleDbParameter("@Custom1", OleDbType.WChar, 250, "Custom1")
            Case "Custom2"
                parameter = New OleDbParameter("@Custom2", OleDbType.WChar, 250, "Custom2")
            Case "Custom3"
                parameter = New OleDbParameter("@Custom3", OleDbType.WChar, 250, "Custom3")
            Case "Custom4"
                parameter = New OleDbParameter("@Custom4", OleDbType.WChar, 250, "Custom4")
            Case "Custom5"
                parameter = New OleDbParameter("@Custom5", OleDbType.WChar, 250, "Custom5")
            Case "Address"
                parameter = New OleDbParameter("@Address", OleDbType.WChar, 200, "Address")
            Case "Fax"
                parameter = New OleDbParameter("@Fax", OleDbType.WChar, 50, "Fax")
            Case "GroupID"
                parameter = New OleDbParameter("@GroupID", OleDbType.Numeric, 0, "GroupID")
            Case "Subscribed"
                parameter = New OleDbParameter("@Subscribed", OleDbType.Boolean, 1, "Subscribed")
            Case "SubscribeDate"
                parameter = New OleDbParameter("@SubscribeDate", OleDbType.Date, 8, "SubscribeDate")
            Case "Notes"
                parameter = New OleDbParameter("@Notes", OleDbType.WChar, 65535, "Notes")
        End Select
        Return parameter
    End Function

    ''' <summary>
    ''' SQL Server version of GetParameter. Its parameter names must match the "@" placeholders in
    ''' the INSERT, since SqlCommand binds by name. A name not listed gives Nothing.
    ''' </summary>
    Public Function GetParameterSQL(ByVal strColumnName As String) As SqlParameter
        Dim parameter As SqlParameter = Nothing
        Select Case strColumnName
            Case "Email"
                parameter = New SqlParameter("@Email", SqlDbType.NText, 250, "Email")
            Case "FirstName"
                parameter = New SqlParameter("@FirstName", SqlDbType.NText, 50, "FirstName")
            Case "LastName"
                parameter = New SqlParameter("@LastName", SqlDbType.NText, 50, "LastName")
            Case "JobTitle"
                parameter = New SqlParameter("@JobTitle", SqlDbType.NText, 50, "JobTitle")
            Case "Company"
                parameter = New SqlParameter("@Company", SqlDbType.NText, 100, "Company")
            Case "City"
                parameter = New SqlParameter("@City", SqlDbType.NText, 50, "City")
            Case "State"
                parameter = New SqlParameter("@State", SqlDbType.NText, 50, "State")
            Case "ZipPostal"
                parameter = New SqlParameter("@ZipPostal", SqlDbType.NText, 50, "ZipPostal")
            Case "Country"
                parameter = New SqlParameter("@Country", SqlDbType.NText, 100, "Country")
            Case "Phone"
                parameter = New SqlParameter("@Phone", SqlDbType.NText, 50, "Phone")
            Case "Custom1"
                parameter = New SqlParameter("@Custom1", SqlDbType.NText, 250, "Custom1")
            Case "Custom2"
                parameter = New SqlParameter("@Custom2", SqlDbType.NText, 250, "Custom2")
            Case "Custom3"
                parameter = New SqlParameter("@Custom3", SqlDbType.NText, 250, "Custom3")
            Case "Custom4"
                parameter = New SqlParameter("@Custom4", SqlDbType.NText, 250, "Custom4")
            Case "Custom5"
                parameter = New SqlParameter("@Custom5", SqlDbType.NText, 250, "Custom5")
            Case "Address"
                parameter = New SqlParameter("@Address", SqlDbType.NText, 200, "Address")
            Case "Fax"
                parameter = New SqlParameter("@Fax", SqlDbType.NText, 50, "Fax")
            Case "GroupID"
                parameter = New SqlParameter("@GroupID", SqlDbType.Int, 0, "GroupID")
            Case "Subscribed"
                parameter = New SqlParameter("@Subscribed", SqlDbType.Bit, 1, "Subscribed")
            Case "SubscribeDate"
                parameter = New SqlParameter("@SubscribeDate", SqlDbType.DateTime, 8, "SubscribeDate")
            Case "Notes"
                parameter = New SqlParameter("@Notes", SqlDbType.NText, 65535, "Notes")
        End Select
        Return parameter
    End Function


''' <summary>
''' Keeps the parameter box and grid group 50 px narrower than the form and stacks the buttons 8 px
''' below the grid group. Example: form height 700, parameter box 150 and button 23 → group height
''' 700 − 150 − 60 − 23 − 50 = 417, grid height 367.
''' </summary>
Private Sub frmImport_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    gbParameters.Width = Me.Width - 50
    GroupBox1.Height = Me.Height - gbParameters.Height - 60 - btnCancel.Height - 50
    GroupBox1.Width = Me.Width - 50
    dg.Height = GroupBox1.Height - 50
    dg.Width = GroupBox1.Width - 20
    btnCancel.Location = New Point(GroupBox1.Location.X + GroupBox1.Width - btnCancel.Width, GroupBox1.Location.Y + GroupBox1.Height + 8)
    ' Import sits 10 px left of Cancel, and both are right-aligned with the grid group.
    btnImport.Location = New Point(GroupBox1.Location.X + GroupBox1.Width - btnCancel.Width - 10 - btnImport.Width, GroupBox1.Location.Y + GroupBox1.Height + 8)
End Sub
    ''' <summary>
    ''' Ticking the box drops the first row of the current preview, treating it as a header line.
    ''' Unticking does not bring the row back. An empty table throws, and the error is ignored. The
    ''' box is also written into schema.ini on the next text preview.
    ''' </summary>
    Private Sub chkField_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkField.CheckedChanged
        If chkField.Checked Then
            Try 'If the table doesn't have a field row, this throws an error
                dtContacts.Rows.Remove(dtContacts.Rows(0))
            Catch ex As Exception

            End Try
        End If
    End Sub
End Class
End Namespace
