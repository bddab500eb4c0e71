''' <summary>Import by paste and from a text file, then search and export, through EMP's own forms.</summary>
Public Class ImportTests
    Inherits ScratchDatabase

    <Fact>
    Public Sub ImportsPastedRowsIntoGroup()
        Dim intGroup As Integer = NewGroup("Pasted")
        Dim f As New frmImportPaste With {.groupNumber = intGroup}
        Shown(f)
        ' as a spreadsheet copies them: ending in a line break
        f.txtEmails.Text = "ann@example.test" & vbTab & "Ann" & vbTab & "maybe" & vbCrLf & "bob@example.test" & vbTab & "Bob" & vbTab & "True" & vbCrLf
        ' Setting the text fills the grid's DataTable. Renaming its columns is how the import is
        ' told which field each column holds.
        Dim dt As DataTable = CType(f.dg.DataSource, DataTable)
        dt.Columns(0).ColumnName = "Email"
        dt.Columns(1).ColumnName = "FirstName"
        dt.Columns(2).ColumnName = "Subscribed"
        ' a value the column can't hold is reported, and a second try after mending it imports
        f.btnImport.PerformClick()
        ' "maybe" can't be stored in the Subscribed column, so the first try ends with that error,
        ' which dlg captured from the message box.
        Assert.Contains("Couldn't store <maybe> in Subscribed Column", dlg.LastText)
        ' Even after the failure, the wait cursor must be back to the default.
        Assert.Equal(Cursors.Default, f.Cursor)
        ' Mends the same DataTable in place; the second click imports from it as it now stands.
        dt.Rows(0)(2) = "True"
        f.btnImport.PerformClick()
        Assert.Equal("Success! Imported 2 contacts", dlg.LastText)
        Dim ds As DataSet = clsDB.GetContactsBySubscribed(intGroup, True)
        Assert.Equal("ann@example.test,bob@example.test", Emails(ds))
        ' Rows come back in e-mail order, so Bob is at index 1.
        Assert.Equal("Bob", ds.Tables(0).Rows(1)("FirstName"))
    End Sub

    ''' <summary>Previews a comma-delimited file with a header line in frmImport, maps its two columns and imports it.</summary>
    Private Shared Sub ImportCsv(ByVal f As frmImport, ByVal strCsv As String)
        f.cboType.SelectedIndex = 2 ' Comma delimited text file
        f.chkField.Checked = True
        f.txtFile.Text = strCsv
        ' setupPreview is private, so it is reached by reflection; it reads the file into the
        ' grid.
        Run(f, "setupPreview")
        Dim dt As DataTable = CType(f.dg.DataSource, DataTable)
        ' Three rows for a four-line file: with chkField ticked, the header line becomes column
        ' names rather than a contact.
        Assert.Equal(3, dt.Rows.Count)
        dt.Columns(0).ColumnName = "Email"
        dt.Columns(1).ColumnName = "FirstName"
        f.btnImport.PerformClick()
    End Sub

    ''' <summary>
    ''' Creates strDir, because nothing before this writes to it.
    ''' </summary>
    Private Function ThreeRowCsv() As String
        Directory.CreateDirectory(strDir)
        Dim strCsv As String = Path.Combine(strDir, "three.csv")
        ' Two quoting cases: Bob's field holds a comma inside quotes, and Cy's is Cy "C", with its
        ' inner quotes doubled.
        File.WriteAllText(strCsv, "Email,First" & vbCrLf & "ann@example.test,Ann" & vbCrLf & "bob@example.test,""Bob, Jr""" & vbCrLf & "cy@example.test,""Cy """"C""""""" & vbCrLf)
        Return strCsv
    End Function

    <Fact>
    Public Sub ImportsCsvFileFindsAndExportsIt()
        Dim intGroup As Integer = NewGroup("From file")
        Dim f As New frmImport With {.groupNumber = intGroup}
        Shown(f)
        ImportCsv(f, ThreeRowCsv())
        Assert.Equal(3, clsDB.GetContacts(intGroup).Tables(0).Rows.Count)

        ' found by the simple search
        Dim s As New frmSearch
        Dim strSQL As String = Nothing
        AddHandler s.sendSQL, Sub(x) strSQL = x
        Shown(s)
        s.cboField2.SelectedIndex = 0 ' Email
        s.cboOp2.SelectedIndex = 1 ' =
        s.txtSearch2.Text = "bob@example.test"
        s.btnSearch2.PerformClick()
        Dim dtFound As DataTable = clsDB.DynamicSQL(strSQL).Tables(0)
        ' The quoted comma survived the import, so "Bob, Jr" was stored as one first name.
        Assert.Equal("Bob, Jr", dtFound.Rows.Cast(Of DataRow).Single()("FirstName"))

        ' exported: e-mail addresses and full names, comma delimited
        Dim e As New frmExport
        Shown(e)
        For i As Integer = 0 To e.lstGroups.Items.Count - 1
            ' Ticks only the group made by this test; every other listed group is unticked.
            e.lstGroups.SetItemChecked(i, CType(e.lstGroups.Items(i), Group).ID = intGroup)
        Next
        e.cboItem.SelectedIndex = 1
        e.txtFile.Text = Path.Combine(strDir, "export.csv")
        e.btnExport.PerformClick()
        Dim lines As String() = File.ReadAllLines(e.txtFile.Text)
        ' Three lines for three contacts, so the export writes no header line.
        Assert.Equal(3, lines.Length)
        ' Every field is quoted, the empty third field is written as "", and Cy's inner quotes are
        ' doubled again.
        Assert.Equal("""bob@example.test"",""Bob, Jr"",""""", lines(1))
        Assert.Equal("""cy@example.test"",""Cy """"C"""""",""""", lines(2))
    End Sub

    <Fact>
    Public Sub ImportIgnoresContactsAlreadyInGroupWhenTicked()
        Dim intGroup As Integer = NewGroup("Twice")
        Dim strCsv As String = ThreeRowCsv()
        Dim f As New frmImport With {.groupNumber = intGroup}
        Shown(f)
        ' Ticked before the first import, so both runs import with the option on.
        f.chkIgnore.Checked = True
        ImportCsv(f, strCsv)
        ImportCsv(f, strCsv)
        ' The second run of the same file adds nobody, and the status button reports it.
        Assert.Equal("Imported 0 contacts", f.btnStatus.Text)
        Assert.Equal(3, clsDB.GetContacts(intGroup).Tables(0).Rows.Count)
    End Sub
End Class
