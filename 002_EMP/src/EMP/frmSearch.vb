' Lets the user build SQL WHERE clauses over a join of contacts and groups and hands the finished
' SELECT text to listeners through the sendSQL event. The simple path builds one condition from
' cboField2, cboOp2 and txtSearch2. The advanced path collects one condition per click in
' lstSearch, where later entries carry an AND/OR prefix. The user can delete entries or bracket a
' selected run of them before the list is joined into one WHERE clause. Both paths share the col
' list that fills the two field combos.
Namespace EMP
Public Class frmSearch

    ''' <summary>
    ''' Signature of the event, which carries a complete SELECT statement rather than only its
    ''' criteria.
    ''' </summary>
    Public Delegate Sub sendSearch(ByVal strSQL As String)

    Public Event sendSQL As sendSearch

    ''' <summary>
    ''' Holds the col entries in display order. Loadcontrols fills it and copies it into both field
    ''' combos.
    ''' </summary>
    Private alColumns As New ArrayList

    Private Sub frmSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Top = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height / 2 - Height / 2
        Left = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width / 2 - Width / 2
        ' Must run before the SelectedIndex assignments below, because index 0 does not exist in
        ' an empty field combo.
        Loadcontrols()
        cboAndOr.SelectedIndex = 0
        cboField.SelectedIndex = 0
        cboOp.SelectedIndex = 0
        cboOp2.SelectedIndex = 0
        cboField2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Each col pairs a caption shown in the combos with the database column written into the SQL.
    ''' For example, "Group Name" maps to Name and "Zip" maps to ZipPostal.
    ''' </summary>
    Private Sub Loadcontrols()
        Dim oColumn As New col

        oColumn.ColumnDesc = "Email"
        oColumn.ColumnName = "Email"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "Group Name"
        oColumn.ColumnName = "Name"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "First Name"
        oColumn.ColumnName = "FirstName"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "Last Name"
        oColumn.ColumnName = "LastName"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "Job Title"
        oColumn.ColumnName = "JobTitle"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "Company"
        oColumn.ColumnName = "Company"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "Address"
        oColumn.ColumnName = "Address"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "City"
        oColumn.ColumnName = "City"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "State"
        oColumn.ColumnName = "State"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "Zip"
        oColumn.ColumnName = "ZipPostal"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "Country"
        oColumn.ColumnName = "Country"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "Phone"
        oColumn.ColumnName = "Phone"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "Fax"
        oColumn.ColumnName = "Fax"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "Custom1"
        oColumn.ColumnName = "Custom1"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "Custom2"
        oColumn.ColumnName = "Custom2"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "Custom3"
        oColumn.ColumnName = "Custom3"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "Custom4"
        oColumn.ColumnName = "Custom4"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "Custom5"
        oColumn.ColumnName = "Custom5"
        alColumns.Add(oColumn)

        oColumn = New col

        oColumn.ColumnDesc = "Subscribed"
        oColumn.ColumnName = "Subscribed"
        alColumns.Add(oColumn)

        ' The same col objects go into both combos, so either combo's SelectedItem can be cast
        ' back to col to read ColumnName.
        For col As Integer = 0 To alColumns.Count - 1
            cboField.Items.Insert(col, alColumns.Item(col))
            cboField2.Items.Insert(col, alColumns.Item(col))

        Next

    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim oField As col = New col
        Dim strSarch As String, strSearchVal As String
        Dim strOp As String, strAndOr As String
        strSearchVal = FormatSearchValue(txtSearch.Text)

        strOp = ListedText(cboOp)
        If strOp Is Nothing Then
            MsgBox("Operator not recognized.")
            Exit Sub
        End If

        strAndOr = ""
        ' Only the first criterion has no connector. Each later one is prefixed with the cboAndOr
        ' text, for example "AND City = 'Paris'", so the joined list reads as one clause.
        If lstSearch.Items.Count > 0 Then
            strAndOr = ListedText(cboAndOr)
            If strAndOr Is Nothing Then
                MsgBox("Operator not recognized.")
                Exit Sub
            End If
            strAndOr &= " "
        End If

        strSarch = strAndOr & CType(cboField.SelectedItem, col).ColumnName & " " & strOp & " " & strSearchVal
        lstSearch.Items.Add(strSarch)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clears the criteria and hides the form instead of closing it, so the same instance can
        ' be shown again empty.
        lstSearch.Items.Clear()
        Me.Hide()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' Each pass removes whichever item sits at the current SelectedIndex, repeated as many
        ' times as items were selected when the loop started.
        For i As Integer = 0 To lstSearch.SelectedItems.Count - 1
            Dim iIndex As Integer = lstSearch.SelectedIndex
            lstSearch.Items.RemoveAt(iIndex)
        Next

        ' The surviving first entry may still begin with a connector. Stripping "AND"/"OR" keeps
        ' the WHERE clause from starting with one.
        If lstSearch.Items.Count > 0 Then
            Dim strText As String
            strText = lstSearch.Items(0)
            strText = strText.Replace("AND", "")
            strText = strText.Replace("OR", "")
            strText = strText.Trim
            lstSearch.Items.RemoveAt(0)
            lstSearch.Items.Insert(0, strText)
        End If
    End Sub

    Private Sub btnGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGroup.Click
        Dim iFirstItem As Integer, iLastItem As Integer, iCountItems As Integer
        Dim strItem As String
        Dim iFirstOr As Integer, iFirstAnd As Integer, iStartPos As Integer
        ' Treats the selection as one contiguous run: the last index is the first selected index
        ' plus the selection count minus one.
        iCountItems = lstSearch.SelectedItems.Count - 1
        iFirstItem = lstSearch.SelectedIndex
        iLastItem = lstSearch.SelectedIndex + iCountItems
        iFirstAnd = -1
        iStartPos = 0
        iFirstOr = -1
        Try
            ' When nothing is selected, SelectedIndex is -1 and this lookup throws, which is
            ' reported as a missing selection.
            strItem = lstSearch.Items(iFirstItem)
        Catch ex As Exception
            MsgBox("You must select items to group.")
            Exit Sub
        End Try

        iFirstAnd = strItem.IndexOf("AND")
        iFirstOr = strItem.IndexOf("OR")

        ' Puts "(" after a leading connector. For "AND City = 'Paris'", IndexOf("AND") is 0 and
        ' IndexOf("OR") is -1, so the start is 4, giving "AND (City = 'Paris'". An "OR " prefix
        ' gives 3. When neither word occurs, both are -1 and the bracket goes at position 0.
        If iFirstAnd > iFirstOr Then
            iStartPos = iFirstAnd + 4
        ElseIf iFirstAnd < iFirstOr Then
            iStartPos = iFirstOr + 3
        Else
            iStartPos = 0
        End If

        strItem = strItem.Insert(iStartPos, "(")
        strItem = strItem.Trim
        lstSearch.Items.RemoveAt(iFirstItem)
        lstSearch.Items.Insert(iFirstItem, strItem)

        strItem = lstSearch.Items(iLastItem)
        ' Appends ")" to the last selected entry to close the group opened above.
        strItem = strItem.Insert(Len(strItem), ")")
        strItem = strItem.Trim
        lstSearch.Items.RemoveAt(iLastItem)
        lstSearch.Items.Insert(iLastItem, strItem)

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        '''''Handle the search build here.
        DoAvancedSearch()
    End Sub

    Private Sub DoAvancedSearch()
        Dim strSQL As String

        ' Groups.Name is the last column here but comes before Subscribed in the simple query, so
        ' listeners reading by position see a different order from each path.
        strSQL = "SELECT Contacts.ID, Contacts.Email, Contacts.FirstName, Contacts.LastName, Contacts.JobTitle, Contacts.Company, Contacts.Address, Contacts.City, Contacts.State, Contacts.ZipPostal, Contacts.Country, Contacts.Phone, Contacts.Fax, Contacts.Custom1, Contacts.Custom2, Contacts.Custom3, Contacts.Custom4, Contacts.Custom5, Contacts.Subscribed,Groups.Name FROM Contacts INNER JOIN Groups ON Contacts.GroupID = Groups.ID WHERE "

        If lstSearch.Items.Count = 0 Then
            MsgBox("Please enter search criteria for advanced search.")
            Exit Sub
        End If

        ' Entries are joined in list order with single spaces, so any connectors and brackets the
        ' user added shape the final boolean logic.
        For l As Integer = 0 To lstSearch.Items.Count - 1
            strSQL &= lstSearch.Items(l) & " "
        Next

        RaiseEvent sendSQL(strSQL)

    End Sub

    Private Sub DoSimpleSearch()
        Dim oSearchCol As New col
        Dim strField As String, strOperator As String
        Dim strSearch2 As String
        Dim strSQL As String

        strSearch2 = FormatSearchValue(txtSearch2.Text)

        ' If no field is selected this is Nothing, and reading ColumnName below throws, which the
        ' Try reports.
        oSearchCol = cboField2.SelectedItem

        Try
            strField = oSearchCol.ColumnName
        Catch ex As Exception
            MsgBox("Field name not recognized.")
            Exit Sub
        End Try
        strOperator = ListedText(cboOp2)
        If strOperator Is Nothing Then
            MsgBox("Operator not recognized.")
            Exit Sub
        End If

        strSQL = "SELECT Contacts.ID, Contacts.Email, Contacts.FirstName, Contacts.LastName, Contacts.JobTitle, Contacts.Company, Contacts.Address, Contacts.City, Contacts.State, Contacts.ZipPostal, Contacts.Country, Contacts.Phone, Contacts.Fax, Contacts.Custom1, Contacts.Custom2, Contacts.Custom3, Contacts.Custom4, Contacts.Custom5, Groups.Name, Contacts.Subscribed FROM Contacts INNER JOIN Groups ON Contacts.GroupID = Groups.ID WHERE " & strField & " " & strOperator & " " & strSearch2

        RaiseEvent sendSQL(strSQL)

    End Sub

    ''' <summary>
    ''' Turns user input into a SQL literal. "true" becomes True. "12.50" becomes 12.5, formatted
    ''' with the invariant culture so the decimal point is always a period. Anything else is quoted
    ''' with embedded quotes doubled, so O'Brien becomes 'O''Brien'.
    ''' </summary>
    Private Function FormatSearchValue(ByVal strText As String) As String
        Dim blnValue As Boolean
        If Boolean.TryParse(strText, blnValue) Then
            Return blnValue.ToString()
        End If
        If IsNumeric(strText) Then
            Return CDbl(strText).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "'" & strText.Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Accepts typed combo text only when it matches a list item, ignoring case and surrounding
    ''' spaces, and returns the item's own spelling. Nothing signals free text that is not in the
    ''' list.
    ''' </summary>
    Private Function ListedText(ByVal oCombo As System.Windows.Forms.ComboBox) As String
        Dim strText As String = oCombo.Text.Trim
        For Each oItem As Object In oCombo.Items
            If String.Equals(CStr(oItem), strText, StringComparison.OrdinalIgnoreCase) Then
                Return CStr(oItem)
            End If
        Next
        Return Nothing
    End Function

    Private Sub btnSearch2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch2.Click
        DoSimpleSearch()
    End Sub

    Private Sub txtSearch2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch2.KeyPress
        ' Pressing Enter (character 13) in the simple-search box runs the same search as the
        ' button.
        If e.KeyChar = Chr(13) Then
            DoSimpleSearch()
        End If
    End Sub

    ''' <summary>
    ''' One searchable field: a caption for display and the column name used in the SQL.
    ''' </summary>
    Private Class col

        Private desc As String
        Private name As String

        Public Property ColumnDesc() As String
            Get
                Return desc
            End Get
            Set(ByVal Value As String)
                desc = Value
            End Set
        End Property

        Public Property ColumnName() As String
            Get
                Return name
            End Get
            Set(ByVal Value As String)
                name = Value
            End Set
        End Property

        ''' <summary>
        ''' Returning the caption makes the combos show descriptions such as "First Name" while
        ''' ColumnName supplies FirstName to the query.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return desc
        End Function

    End Class

End Class
End Namespace
