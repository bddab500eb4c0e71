Option Explicit On 

Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports EMP.CryptTools
Imports System.Media
Imports EMP.emUtility

Namespace EMP
''' <summary>
''' Paste-import screen: previews tab-delimited text in dg, lets each column be mapped to a contact
''' field through cmFieldChooser, then inserts rows into Contacts for the chosen group through OleDb
''' or SqlClient depending on clsVersionInfo.AccessDB.
''' </summary>
Public Class frmImportPaste
    Inherits DevComponents.DotNetBar.Office2007Form
    ''' <summary>
    ''' Raised after Cancel and after a successful import.
    ''' </summary>
    Public Event done As finished
    Dim clsContact As Contact
    Dim dtContacts As DataTable = New DataTable
    Dim columnClicked As Integer
    Dim clsDB As Database = New Database
    Dim groupNum As Integer
    Dim encEncoding As System.Text.Encoding
    Dim dupeCount As Integer
    Dim saveFieldNames As ArrayList
    Dim intRecCount As Integer
    Friend WithEvents frmts As frmTblSelector
    Private adap As SqlDataAdapter
    Dim clsVersionInfo As VersionInfo = New VersionInfo()

    ' Share the group number.
    Public Property groupNumber() As Integer
        Get
            Return groupNum
        End Get
        Set(ByVal Value As Integer)
            groupNum = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ' Handle clicks on the header row of the datagrid. These clicks determine
    ' the column into which the column names will be pasted.
    Private Sub DataGridMouseDownEventHandler (ByVal sender as Object, _
    ByVal e as System.Windows.Forms.MouseEventArgs) _
    Handles dg.MouseDown
        Dim hti As DataGrid.HitTestInfo = dg.HitTest(e.X, e.Y)

        If hti.Type = DataGrid.HitTestType.ColumnHeader Then
            ' The mouse position is relative to the grid, so the group box and grid tops are added
            ' to place the menu on the form.
            ' Kept for Menu_Click, which renames this column.
            columnClicked = hti.Column
            cmFieldChooser.Show(Me, New Point(e.X, e.Y + GroupBox1.Top + dg.Top))
            dg.AutoScrollOffset = New Point(e.X, 0)
        End If
    End Sub

    Private Sub frmImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Width becomes the working area minus half the current width: on a 1920-pixel area a
        ' 750-wide form grows to 1545. Left then centres the new width.
        Me.Width = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width) - (Me.Width / 2)
        Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2)
        Me.Left = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width / 2 - Me.Width / 2

        btnStatus.Text = ""
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        txtEmails.Clear()
        dg.DataSource = Nothing
        ' The form is hidden, not closed, and its text and grid are cleared so the next showing
        ' starts empty.
        Me.Hide()
        frmMain.GetContacts()
        RaiseEvent done()
    End Sub

    ' Handle user request to set the column header for a column.
    ' sender: the MenuItem the user has clicked to select a column name.
    '
    Private Sub Menu_Click (ByVal sender as Object, ByVal e as EventArgs) _
    Handles MenuItem3.Click, MenuItem4.Click, MenuItem5.Click, _
        MenuItem6.Click, MenuItem7.Click, MenuItem8.Click, MenuItem9.Click, _
        MenuItem10.Click, MenuItem11.Click, MenuItem12.Click, MenuItem13.Click, _
        MenuItem14.Click, MenuItem15.Click, MenuItem16.Click, MenuItem1.Click, MenuItem2.Click, _
        MenuItem29.Click, MenuItem30.Click, MenuItem31.Click, MenuItem17.Click, MenuItem18.Click

        Dim menuClicked As MenuItem = CType(sender, MenuItem)

        Try
            ' Renaming to a name another column already holds throws; the message is shown and the
            ' column keeps its old name.
            dtContacts.Columns(columnClicked).ColumnName = menuClicked.Text
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try

        dg.Refresh()
        dg.CurrentCell = New DataGridCell(0, columnClicked)
    End Sub

    Private Sub btnImport_Click(sender As System.Object, e As System.EventArgs) Handles btnImport.Click
        Try
            SaveRecordsFromDataSet()
        Catch ex As Exception
            ' A value its column can't hold, or a failed insert: nothing is imported and the form
            ' stays open with the pasted data.
            clsDB.BatchMode = False
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub

    ' Imports records from the Data Table.
    '
    Private Sub SaveRecordsFromDataSet()

        Dim strColumnName, strTableName, strParamList, strColList, strSourceFile As String
        Dim cmdInsert As OleDbCommand
        Dim cntr, newGroupID, errBefore, recordCount As Integer
        Dim intContactCount As Integer
        Dim dr, drNew As DataRow
        Dim dc As DataColumn
        Dim bGetHeadersFromFile, bDeleteAllRecords, bIncludeSubscribed, bError As Boolean
        Dim bSubscribed As Boolean
        Dim strMsg, strColNames, strSelect As String
        Dim ds As DataSet
        Dim adp As OleDbDataAdapter
        Dim adpSQL As SqlDataAdapter
        Dim oleCon As OleDbConnection
        Dim sqlCon As SqlConnection
        Dim intPos As Integer

        ' Success is judged by whether clsDB.ErrCount changed during the import, not by the row
        ' count.
        errBefore = clsDB.ErrCount

        bIncludeSubscribed = False
        bSubscribed = False

        ' BEGIN Second Try Stuff

        Dim found As Boolean
        Dim strColName As String
        Dim strTemp As String
        Dim saveColumn As String = ""
        Dim saveValues As String
        Dim saveParams As String = ""
        Dim ds1 As DataSet = New DataSet
        Dim strUpdate As String = ""
        Dim strNewSelect As String = ""
        Dim intActualCount As Integer = 0

        ' Set Options based on ClearFirst value, GroupID, Subscribed.
        newGroupID = 0
        clsDB.BatchMode = True

        If clsVersionInfo.AccessDB = True Then

            Dim utilole As New UtilOLE()

            ' Begin Save Field Names and Values

            intPos = 0

            For Each dc In dtContacts.Columns
                strColName = dc.ColumnName
                ' PreviewText names every column fieldN, so a column still holding such a name was
                ' never mapped and is left out of the insert. Id, GroupID and Subscribed are also
                ' kept out of the list because GroupID and Subscribed are always appended last.
                intPos = InStr(strColName, "field")

                If intPos > 0 Then
                    recordCount = recordCount + 1
                Else
                    If strColName <> "Id" And strColName <> "Subscribed" And strColName <> "GroupID" Then
                        strColList = strColList & strColName & ", "
                        strParamList = strParamList & "?, "
                    End If
                End If
            Next

            ' Every column is still unmapped, so nothing but GroupID and Subscribed would be
            ' inserted.
            If recordCount = dtContacts.Columns.Count Then
                Me.Cursor = Cursors.Default
                MessageBox.Show("No records can be imported. You must select names for imported columns in the Preview grid. To do this, click the column heading and select a column name that corresponds to the Email Marketing Pro database.")
                Exit Sub
            End If

            ' strColList and strParamList each end in ", " so GroupID and Subscribed can be
            ' appended. With Email and FirstName mapped, the insert is INSERT INTO Contacts
            ' (Email, FirstName, GroupID, Subscribed) VALUES (?, ?, ?, ?).
            btnStatus.Text = "Preparing insert command."

            ' End Save Field Names and Values

            strSelect = "INSERT INTO Contacts (" & strColList & "GroupID, Subscribed) VALUES (" & strParamList & "?, ?)"

            'Select a list of field names from the Contacts table
            strColNames = "SELECT TOP 1 " & strColList & "GroupID, Subscribed " & "FROM Contacts"

            oleCon = utilole.GetConnection(Nothing)
            adp = New OleDbDataAdapter(strColNames, oleCon)
            adp.AcceptChangesDuringFill = False
            ' The one-row SELECT is used only for its schema: ds1 gets a Contacts table with
            ' exactly the mapped columns plus GroupID and Subscribed, and the copy loop below
            ' fills only those.
            adp.FillSchema(ds1, SchemaType.Source, "Contacts")

            adp.InsertCommand = New OleDbCommand(strSelect, oleCon)
            adp.InsertCommand.CommandType = CommandType.Text

            intPos = 0

            ' Get the Parameter objects for each NAME column
            For Each dc In dtContacts.Columns
                strColName = dc.ColumnName
                intPos = InStr(strColName, "field")

                If intPos <= 0 Then
                    If strColName <> "Id" And strColName <> "Subscribed" And strColName <> "GroupID" Then
                        ' OleDb ignores parameter names in text commands and binds by position, so
                        ' parameters must be added in the same column order used for strColList,
                        ' followed by GroupID and Subscribed to match the trailing "?, ?".
                        adp.InsertCommand.Parameters.Add(GetParameter(strColName))
                        End If

                    If strColName = "Subscribed" Then
                        bIncludeSubscribed = True
                    End If

                End If
            Next

            ' Add the group parameter
            adp.InsertCommand.Parameters.Add("@GroupID", OleDbType.Integer, 4, "GroupID")
            adp.InsertCommand.Parameters.Add("@Subscribed", OleDbType.Boolean, 1, "Subscribed")

            ' Add the GroupID and Subscribed columns if they do not exist

            If dtContacts.Columns("GroupID") Is Nothing Then
                ' Must run before the row loop, which writes GroupID into each pasted row before
                ' copying it.
                dtContacts.Columns.Add("GroupID")
            End If

            If dtContacts.Columns("Subscribed") Is Nothing Then
                dtContacts.Columns.Add("Subscribed")
            End If

            btnStatus.Text = "Importing records. Please wait."

            ' Add the rows of data.
            ' For each row in the Data Table,
            '  Set the NAME column values to the contact rows
            '  Create a new row in the NAME table, then
            '    Add only the NAME columns to the new row

            intActualCount = 0

            If clsVersionInfo.Popups Then
                intContactCount = clsDB.GetContactsCount
                ' The count is checked before any row is staged, so a free edition already at 100
                ' contacts imports nothing.
                If intContactCount >= 100 Then
                    MsgBox("You now have " & intContactCount.ToString & " contacts in Email Marketing Pro. The free version allows only 100 contacts." & vbCrLf & vbCrLf & "It is recommended that you upgrade to the small business version if you would like to add more contacts.")
                    frmMain.ShowUpgrade()
                    Exit Sub
                End If
            End If

            Me.Cursor = Cursors.WaitCursor

            For Each dr In dtContacts.Rows
                ' Every row goes to the group in groupNum, set by the caller through groupNumber.
                dr("GroupID") = groupNum 'Set the GroupID to the user-selected group
                drNew = ds1.Tables("Contacts").NewRow()

                ' Add the rows from the main table first
                For Each dc In ds1.Tables("Contacts").Columns
                    If dc.ColumnName = "Subscribed" Then
                        ' Without a mapped Subscribed column every imported contact is marked
                        ' subscribed; with one, the pasted text is stored and must convert to the
                        ' column's type.
                        If bIncludeSubscribed = False Then
                            drNew("Subscribed") = True
                        Else
                            drNew("Subscribed") = dr(dc.ColumnName)
                        End If
                    Else
                        ' Each ds1 column is read by name from dtContacts, so every column in the
                        ' SELECT must exist there; GroupID and Subscribed are added above for this
                        ' reason.
                        drNew(dc.ColumnName) = dr(dc.ColumnName)
                    End If
                Next

                ' Rows added to the table are in the Added state, so Update sends each one through
                ' InsertCommand.
                ds1.Tables("Contacts").Rows.Add(drNew)
                intActualCount = intActualCount + 1

                If clsVersionInfo.Popups Then
                    intContactCount = intContactCount + 1
                    ' Staged rows are written only by the Update below, so leaving here discards
                    ' the whole batch. With 95 existing contacts and 10 pasted rows, the count
                    ' reaches 100 on the fifth row and nothing is saved.
                    If intContactCount >= 100 Then
                        MsgBox("You now have " & intContactCount.ToString & " contacts in Email Marketing Pro. The free version allows only 100 contacts." & vbCrLf & vbCrLf & "It is recommended that you upgrade to the small business version if you would like to add more contacts.")
                        frmMain.ShowUpgrade()
                        Me.Cursor = Cursors.Arrow
                        btnStatus.Text = "Ready."
                        Exit Sub
                    End If
                End If
            Next

            btnStatus.Text = "Updating database"

            ' Lets the status text repaint before Update blocks the UI thread.
            System.Windows.Forms.Application.DoEvents()

            adp.Update(ds1, "Contacts")

        Else ' Get SQL connection from UtilSQL class.

            Dim utilsql As New UtilSQL()

            intPos = 0

            ' Begin Save Field Names and Values

            For Each dc In dtContacts.Columns
                strColName = dc.ColumnName
                intPos = InStr(strColName, "field")

                If intPos > 0 Then
                    recordCount = recordCount + 1
                    saveColumn = saveColumn & strColName & vbCrLf
                Else
                    If strColName <> "Id" And strColName <> "Subscribed" And strColName <> "GroupID" Then
                        strColList = strColList & strColName & ", "
                        strParamList = strParamList & "@" & strColName & ", "
                    End If
                End If
            Next

            If recordCount = dtContacts.Columns.Count Then
                Me.Cursor = Cursors.Default
                MessageBox.Show("No records can be imported. You must select names for imported columns in the Preview grid. To do this, click the column heading and select a column name that corresponds to the Email Marketing Pro database.")
                Exit Sub
            End If

            ' Lists the unmapped columns; Cancel stops before anything is written, OK imports only
            ' the mapped ones.
            If Not saveColumn = "" Then
                saveColumn = "The following columns do not have a matching column in the database." & vbCrLf & _
                "Data in these columns will not be imported. To select a column name," & vbCrLf & _
                "click the column header in the grid.: " & vbCrLf & vbCrLf & _
                saveColumn

                Dim intResults As DialogResult
                intResults = MessageBox.Show(saveColumn, "Information", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

                If intResults = DialogResult.Cancel Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

            btnStatus.Text = "Preparing insert command."

            ' Here parameters bind by name. With Email and FirstName mapped: INSERT INTO Contacts
            ' (Email, FirstName, GroupID, Subscribed) VALUES (@Email, @FirstName, @GroupID,
            ' @Subscribed).
            strSelect = "INSERT INTO Contacts (" & strColList & "GroupID, Subscribed) VALUES (" & strParamList & "@GroupID, @Subscribed)"

            'Select a list of field names from the Contacts table
            strColNames = "SELECT TOP 1 " & strColList & "GroupID, Subscribed " & "FROM Contacts"

            sqlCon = utilsql.GetConnection()

            adpSQL = New SqlDataAdapter(strColNames, sqlCon)
            adpSQL.AcceptChangesDuringFill = False

            ' Add the schema (we don't need to add constraints)
            adpSQL.FillSchema(ds1, SchemaType.Source, "Contacts")

            ' Create a standard INSERT command.
            adpSQL.InsertCommand = New SqlCommand(strSelect, sqlCon)
            adpSQL.InsertCommand.CommandType = CommandType.Text

            intPos = 0

            ' Get the Parameter objects for each NAME column
            For Each dc In dtContacts.Columns
                strColName = dc.ColumnName
                intPos = InStr(strColName, "field")

                If intPos <= 0 Then
                    If strColName <> "Id" And strColName <> "Subscribed" And strColName <> "GroupID" Then
                        adpSQL.InsertCommand.Parameters.Add(GetParameterSQL(strColName))
                    End If

                    If strColName = "Subscribed" Then
                        bIncludeSubscribed = True
                    End If
                End If
            Next

            ' Add the group parameter
            adpSQL.InsertCommand.Parameters.Add("@GroupID", SqlDbType.Int, 4, "GroupID")
            adpSQL.InsertCommand.Parameters.Add("@Subscribed", SqlDbType.Bit, 1, "Subscribed")

            ' Add the GroupID and Subscribed columns if they do not exist

            If dtContacts.Columns("GroupID") Is Nothing Then
                dtContacts.Columns.Add("GroupID")
            End If

            If dtContacts.Columns("Subscribed") Is Nothing Then
                dtContacts.Columns.Add("Subscribed")
            End If

            btnStatus.Text = "Importing records. Please wait."

            intActualCount = 0

            If clsVersionInfo.Popups Then
                intContactCount = clsDB.GetContactsCount
                If intContactCount >= 100 Then
                    MsgBox("You now have " & intContactCount.ToString & " contacts in Email Marketing Pro. The free version allows only 100 contacts." & vbCrLf & vbCrLf)
                    frmMain.ShowUpgrade()
                    Exit Sub
                End If
            End If

            ' Add the rows of data.
            ' For each row in the Data Table,
            '  Set the NAME column values to the contact rows
            '  Create a new row in the NAME table, then
            '    Add only the NAME columns to the new row

            For Each dr In dtContacts.Rows
                dr("GroupID") = groupNum 'Set the GroupID to the user-selected group.
                drNew = ds1.Tables("Contacts").NewRow()

                ' Add the rows from the main table first
                For Each dc In ds1.Tables("Contacts").Columns
                    ' As in the Access branch, Subscribed is True unless a column was mapped to it.
                    If dc.ColumnName = "Subscribed" Then
                        If bIncludeSubscribed = False Then
                            drNew("Subscribed") = True
                        Else
                            drNew("Subscribed") = dr(dc.ColumnName)
                        End If
                    Else
                        drNew(dc.ColumnName) = dr(dc.ColumnName)
                    End If
                Next

                ds1.Tables("Contacts").Rows.Add(drNew)
                intActualCount = intActualCount + 1

                If clsVersionInfo.Popups Then
                    intContactCount = intContactCount + 1
                    If intContactCount >= 100 Then
                        MsgBox("You now have " & intContactCount.ToString & " contacts in Email Marketing Pro. The free version allows only 100 contacts." & vbCrLf & vbCrLf)
                        frmMain.ShowUpgrade()
                        Exit Sub
                    End If
                End If
            Next

            btnStatus.Text = "Updating database"

            System.Windows.Forms.Application.DoEvents()

            Try
                ' An exception from Update is shown and logged here, so the ErrCount check below
                ' reports it.
                adpSQL.Update(ds1, "Contacts")
            Catch ex As Exception
                MsgBox(ex.ToString)
                clsDB.WriteToErrorLog(ex.Message, ex.StackTrace, "Import")
            End Try

            ' END Import data into DataSet and the DataTable into the SQL Server database
        End If

        ' END Second Try Stuff

        If errBefore <> clsDB.ErrCount Then
            ' On errors the form stays open and keeps the pasted data.
            MsgBox("One or more errors occurred. Please check the error log, located in " & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\EMP\Errors" & "")
        Else
            MsgBox("Success! Imported " & intActualCount.ToString & " contacts")
            frmMain.GetContacts()
            clsDB.BatchMode = False
            ds1 = Nothing
            Me.Cursor = Cursors.Default
            RaiseEvent done()
            Me.Close()
        End If
    End Sub

    ' Puts the pasted tab-delimited text into the preview grid through a DataTable.
    Private Sub PreviewText()
        Dim intLineCount, intFieldCount, intCommaPos, intPos As Integer
        Dim strFieldNames, strValue, strTempResults As String
        Dim dv As DataView
        Dim dr As DataRow
        Dim strDelimRow() As String
        Dim strDelimField() As String
        Dim strValues As String

        ' An empty box leaves the previous preview in place.
        If txtEmails.Lines.Length <= 0 Then Exit Sub

        ' The text box stops accepting text at MaxLength (200000), so reaching it means the paste
        ' was likely cut short. The message offers one line fewer than arrived because the last
        ' line may be partial.
        If txtEmails.Text.Length >= txtEmails.MaxLength Then
            MsgBox("You've entered more than the maximum number of allowed characters. Please paste no more than " & txtEmails.Lines.Length - 1 & " rows at a time from this file or spreadsheet.")
            txtEmails.Clear()
            Exit Sub
        End If

        intLineCount = 0
        strFieldNames = ""
        strValues = ""

        ' Get column headers
        strDelimRow = txtEmails.Lines(0).Split(ControlChars.Tab)

        ' The first line is split above but overwritten below: every line, including any header
        ' line, becomes a data row, and earlier mappings are lost. An empty line, such as the one
        ' after a trailing newline, is no contact and is skipped.
        dtContacts.Rows.Clear()
        dtContacts.Columns.Clear()

        ' Read each row
        For Each strTempResults In txtEmails.Lines
            If strTempResults = "" Then Continue For

            ' Populate the Data Row with values
            dr = dtContacts.NewRow

            ' Load each field into strFieldList, then process the string
            strDelimRow = strTempResults.Split(ControlChars.Tab)

            ' Process each field, populated with values
            For intFieldCount = 0 To strDelimRow.Length - 1

                ' Add the column if it does not exist
                If intFieldCount >= dtContacts.Columns.Count Then
                    ' Columns grow to the widest line; shorter lines leave their trailing cells
                    ' DBNull.
                    dtContacts.Columns.Add()
                End If

                strValue = Nothing
                strValue = strDelimRow(intFieldCount)

                ' If value is enclosed in quotes, delete the quotes
                If strValue.StartsWith(ControlChars.Quote) Then
                    If strValue.EndsWith(ControlChars.Quote) Then
                        Try
                            ' "Smith" in quotes becomes Smith. A lone quote character both starts
                            ' and ends the value; Substring(1, -1) throws and the value is kept as
                            ' one quote.
                            strValue = strValue.Substring(1, strValue.Length - 2)
                        Catch
                        End Try
                    End If
                End If

                dr(intFieldCount) = strValue
            Next

            ' Add the Data Row to the Data Table.
            dtContacts.Rows.Add(dr)
        Next

        dg.DataSource = Nothing
        ' Clearing first makes the grid rebind and show the new set of columns.
        dg.DataSource = dtContacts

        ' Give the DataTable Data Columns unique names
        ' We will overwrite these unique names with proper names.
        For Each DataColumn As DataColumn In dtContacts.Columns
            intLineCount = intLineCount + 1
            ' Names are field1, field2, and so on; SaveRecordsFromDataSet treats any name
            ' containing "field" as unmapped, so these must not match a real contact field name.
            DataColumn.ColumnName = "field" & intLineCount.ToString
        Next

        btnStatus.Text = "Found " & dtContacts.Rows.Count & " records."

        ' Update the data grid
        dg.Refresh()
    End Sub

    ' Based on the name of a column, determines what the type of parameter to assign to a parameter for 
    ' an OleDbCommand object. The switch determines the type, and values without data type or
    ' size are not handled.
    ' stColumnName: the name of the column for which a parameter should be created.
    '
    Public Function GetParameter (ByVal strColumnName As String) As OleDbParameter
        Dim GParam As OleDbParameter = Nothing

        'Determine size of parameters from column name
        Select Case strColumnName
            Case "Email"
                GParam = New OleDbParameter("@Email", OleDbType.WChar, 250, "Email")
            Case "FirstName"
                GParam = New OleDbParameter("@FirstName", OleDbType.WChar, 50, "FirstName")
            Case "LastName"
                GParam = New OleDbParameter("@LastName", OleDbType.WChar, 50, "LastName")
            Case "JobTitle"
                GParam = New OleDbParameter("@JobTitle", OleDbType.WChar, 50, "JobTitle")
            Case "Company"
                GParam = New OleDbParameter("@Company", OleDbType.WChar, 100, "Company")
            Case "City"
                GParam = New OleDbParameter("@City", OleDbType.WChar, 50, "City")
            Case "State"
                GParam = New OleDbParameter("@State", OleDbType.WChar, 50, "State")
            Case "ZipPostal"
                GParam = New OleDbParameter("@ZipPostal", OleDbType.WChar, 50, "ZipPostal")
            Case "Country"
                GParam = New OleDbParameter("@Country", OleDbType.WChar, 100, "Country")
            Case "Phone"
                GParam = New OleDbParameter("@Phone", OleDbType.WChar, 50, "Phone")
            Case "Custom1"
                GParam = New OleDbParameter("@Custom1", OleDbType.WChar, 250, "Custom1")
            Case "Custom2"
                GParam = New OleDbParameter("@Custom2", OleDbType.WChar, 250, "Custom2")
            Case "Custom3"
                GParam = New OleDbParameter("@Custom3", OleDbType.WChar, 250, "Custom3")
            Case "Custom4"
                GParam = New OleDbParameter("@Custom4", OleDbType.WChar, 250, "Custom4")
            Case "Custom5"
                GParam = New OleDbParameter("@Custom5", OleDbType.WChar, 250, "Custom5")
            Case "Address"
                GParam = New OleDbParameter("@Address", OleDbType.WChar, 200, "Address")
            Case "Fax"
                GParam = New OleDbParameter("@Fax", OleDbType.WChar, 50, "Fax")
            Case "GroupID"
                GParam = New OleDbParameter("@GroupID", OleDbType.Numeric, 0, "GroupID")
            Case "Subscribed"
                GParam = New OleDbParameter("@Subscribed", OleDbType.Boolean, 1, "Subscribed")
            Case "SubscribeDate"
                GParam = New OleDbParameter("@SubscribeDate", OleDbType.Date, 8, "SubscribeDate")
            Case "Notes"
                GParam = New OleDbParameter("@Notes", OleDbType.WChar, 65535, "Notes")
        End Select

        Return GParam
    End Function

    ' Based on the name of a column, determines what the type of parameter to assign to a parameter for 
    ' a SqlCommand object. The switch determines the type, and values without data type or
    ' size are not handled.
    ' stColumnName: the name of the column for which a parameter should be created.
    '
    Public Function GetParameterSQL (ByVal strColumnName As String) As SqlParameter
        Dim GParam As SqlParameter = Nothing

        'Determine size of parameters from column name
        Select Case strColumnName
            Case "Email"
                GParam = New SqlParameter("@Email", SqlDbType.NText, 250, "Email")
            Case "FirstName"
                GParam = New SqlParameter("@FirstName", SqlDbType.NText, 50, "FirstName")
            Case "LastName"
                GParam = New SqlParameter("@LastName", SqlDbType.NText, 50, "LastName")
            Case "JobTitle"
                GParam = New SqlParameter("@JobTitle", SqlDbType.NText, 50, "JobTitle")
            Case "Company"
                GParam = New SqlParameter("@Company", SqlDbType.NText, 100, "Company")
            Case "City"
                GParam = New SqlParameter("@City", SqlDbType.NText, 50, "City")
            Case "State"
                GParam = New SqlParameter("@State", SqlDbType.NText, 50, "State")
            Case "ZipPostal"
                GParam = New SqlParameter("@ZipPostal", SqlDbType.NText, 50, "ZipPostal")
            Case "Country"
                GParam = New SqlParameter("@Country", SqlDbType.NText, 100, "Country")
            Case "Phone"
                GParam = New SqlParameter("@Phone", SqlDbType.NText, 50, "Phone")
            Case "Custom1"
                GParam = New SqlParameter("@Custom1", SqlDbType.NText, 250, "Custom1")
            Case "Custom2"
                GParam = New SqlParameter("@Custom2", SqlDbType.NText, 250, "Custom2")
            Case "Custom3"
                GParam = New SqlParameter("@Custom3", SqlDbType.NText, 250, "Custom3")
            Case "Custom4"
                GParam = New SqlParameter("@Custom4", SqlDbType.NText, 250, "Custom4")
            Case "Custom5"
                GParam = New SqlParameter("@Custom5", SqlDbType.NText, 250, "Custom5")
            Case "Address"
                GParam = New SqlParameter("@Address", SqlDbType.NText, 200, "Address")
            Case "Fax"
                GParam = New SqlParameter("@Fax", SqlDbType.NText, 50, "Fax")
            Case "GroupID"
                GParam = New SqlParameter("@GroupID", SqlDbType.Int, 0, "GroupID")
            Case "SubscribeDate"
                GParam = New SqlParameter("@SubscribeDate", SqlDbType.DateTime, 8, "SubscribeDate")
            Case "Subscribed"
                GParam = New SqlParameter("@Subscribed", SqlDbType.Bit, 1, "Subscribed")
            Case "Notes"
                GParam = New SqlParameter("@Notes", SqlDbType.NText, 65535, "Notes")
        End Select

        Return GParam
    End Function

    Private Sub frmImport_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Both group boxes follow the form width; the grid box takes the height left after the top
        ' box, the buttons and margins.
        gbParameters.Width = Me.Width - 50
        GroupBox1.Height = Me.Height - gbParameters.Height - 60 - btnCancel.Height - 50
        GroupBox1.Width = Me.Width - 50
        dg.Height = GroupBox1.Height - 50
        dg.Width = GroupBox1.Width - 20
        txtEmails.Width = GroupBox1.Width - 20
        btnCancel.Location = New Point(GroupBox1.Location.X + GroupBox1.Width - btnCancel.Width, GroupBox1.Location.Y + GroupBox1.Height + 8)
        ' Import sits 10 pixels left of Cancel, both 8 pixels below the grid box.
        btnImport.Location = New Point(GroupBox1.Location.X + GroupBox1.Width - btnCancel.Width - 10 - btnImport.Width, GroupBox1.Location.Y + GroupBox1.Height + 8)
    End Sub

    Private Sub txtEmails_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmails.TextChanged
        ' Runs on every edit, so any change to the text rebuilds the table and resets all column
        ' mappings.
        PreviewText()
    End Sub

    Public Delegate Sub finished()

End Class
End Namespace
