''' <summary>Import by paste and from a text file, then search and export, through EMP's own forms.</summary>
Public Class ImportTests
    Inherits ScratchDatabase

    <Fact>
    Public Sub ImportsPastedRowsIntoGroup()
        Dim intGroup As Integer = NewGroup("Pasted")
        Dim f As New frmImportPaste With {.groupNumber = intGroup}
        Shown(f)
        f.txtEmails.Text = "ann@example.test" & vbTab & "Ann" & vbCrLf & "bob@example.test" & vbTab & "Bob"
        Dim dt As DataTable = CType(f.dg.DataSource, DataTable)
        dt.Columns(0).ColumnName = "Email"
        dt.Columns(1).ColumnName = "FirstName"
        f.btnImport.PerformClick()
        Assert.Equal("Success! Imported 2 contacts", dlg.LastText)
        Dim ds As DataSet = clsDB.GetContactsBySubscribed(intGroup, True)
        Assert.Equal("ann@example.test,bob@example.test", Emails(ds))
        Assert.Equal("Bob", ds.Tables(0).Rows(1)("FirstName"))
    End Sub

    <Fact>
    Public Sub ImportsCsvFileFindsAndExportsIt()
        Dim intGroup As Integer = NewGroup("From file")
        Directory.CreateDirectory(strDir)
        Dim strCsv As String = Path.Combine(strDir, "three.csv")
        File.WriteAllText(strCsv, "Email,First" & vbCrLf & "ann@example.test,Ann" & vbCrLf & "bob@example.test,""Bob, Jr""" & vbCrLf & "cy@example.test,Cy" & vbCrLf)
        Dim f As New frmImport With {.groupNumber = intGroup}
        Shown(f)
        f.cboType.SelectedIndex = 2 ' Comma delimited text file
        f.chkField.Checked = True
        f.txtFile.Text = strCsv
        Run(f, "setupPreview")
        Dim dt As DataTable = CType(f.dg.DataSource, DataTable)
        Assert.Equal(3, dt.Rows.Count)
        dt.Columns(0).ColumnName = "Email"
        dt.Columns(1).ColumnName = "FirstName"
        f.btnImport.PerformClick()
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
        Assert.Equal("Bob, Jr", dtFound.Rows.Cast(Of DataRow).Single()("FirstName"))

        ' exported: e-mail addresses and full names, comma delimited
        Dim e As New frmExport
        Shown(e)
        For i As Integer = 0 To e.lstGroups.Items.Count - 1
            e.lstGroups.SetItemChecked(i, CType(e.lstGroups.Items(i), Group).ID = intGroup)
        Next
        e.cboItem.SelectedIndex = 1
        e.txtFile.Text = Path.Combine(strDir, "export.csv")
        e.btnExport.PerformClick()
        Dim lines As String() = File.ReadAllLines(e.txtFile.Text)
        Assert.Equal(3, lines.Length)
        Assert.Equal("""bob@example.test"",""Bob, Jr"",""""", lines(1))
    End Sub
End Class
