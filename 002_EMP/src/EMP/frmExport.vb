' Exports the contacts of the checked groups to a delimited text file. Load fills the item and
' type combo boxes and the group checklist from the database. The type choice and the delimiter
' box both write to the shared strDelimiter field and set the save filter and default path.
' exportContacts opens the file, turns on batch mode, writes one header line at most and then
' quoted rows for each checked group. It reports LastError or success, hides the form and raises
' done; Cancel also raises done.
Imports System.IO

Namespace EMP
Public Class frmExport
    Public Event done As finished

    Public Delegate Sub finished()

    Private clsDB As New Database

    ''' <summary>
    ''' Shared by the type handler, the delimiter text handler, setDelimiter and exportContacts, so
    ''' the last writer before export decides the separator.
    ''' </summary>
    Private strDelimiter As String

    Private strFilter As String

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
        RaiseEvent done()
        Me.Close()
    End Sub

    Private Sub frmExport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set Combo Boxes and default file
        cboItem.Items.Add("Email addresses only")
        cboItem.Items.Add("Email addresses, and full names only")
        cboItem.Items.Add("Email addresses, and all other fields")
        cboItem.SelectedIndex = 0

        cboType.Items.Add("Comma delimited text file")
        cboType.Items.Add("Tab delimited text file")
        cboType.Items.Add("Custom delimited text file")
        ' Setting SelectedIndex here fires cboType_SelectedIndexChanged, which fills strDelimiter
        ' and strFilter before the user does anything.
        cboType.SelectedIndex = 0

        txtFile.Text = Environment.GetFolderPath(Environment.SpecialFolder.Personal).ToString & "\export.csv"

        Dim dsGroups As DataSet = clsDB.GetGroups

        'Check if it's empty
        If dsGroups Is Nothing Then
            Return
        Else
            Dim drRow As DataRow
            ' Each row needs ID and Name columns; every group is added unchecked, so export writes
            ' nothing until the user ticks at least one.
            For Each drRow In dsGroups.Tables(0).Rows
                Dim group As New EMP.Group
                group.ID = drRow.Item("ID")
                group.Name = drRow.Item("Name")
                lstGroups.Items.Add(group, False)
            Next
        End If
    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        'Format and select dialog filter by the selected type
        If cboType.SelectedIndex = 0 Then 'CSV
            txtDelimiter.Text = ","
            txtDelimiter.Enabled = False
            ' Setting txtDelimiter.Text fires TextChanged, which copies the raw text into
            ' strDelimiter, so the real delimiter is assigned afterwards to win.
            strDelimiter = ","
            strFilter = "Comma separated values file (*.csv)|*.csv"
            txtFile.Text = Environment.GetFolderPath(Environment.SpecialFolder.Personal).ToString & "\export.csv"
        ElseIf cboType.SelectedIndex = 1 Then 'TAB
            txtDelimiter.Enabled = False
            txtDelimiter.Text = "{TAB}"
            ' Must follow the Text assignment above, or TextChanged would leave the literal
            ' "{TAB}" as the delimiter.
            strDelimiter = Chr(9)
            strFilter = "Text file (*.txt)|*.txt"
            txtFile.Text = Environment.GetFolderPath(Environment.SpecialFolder.Personal).ToString & "\export.txt"
        Else 'CUSTOM
            txtDelimiter.Enabled = True
            txtDelimiter.Text = ""
            txtDelimiter.Focus()
            strDelimiter = ""
            strFilter = "All files (*.*)|*"
            txtFile.Text = Environment.GetFolderPath(Environment.SpecialFolder.Personal).ToString & "\export.txt"
        End If
    End Sub

    ''' <summary>
    ''' Turns the "{TAB}" placeholder into a real tab character; any other text, including ",", is
    ''' used as given.
    ''' </summary>
    Private Sub setDelimiter(ByVal strDel As String)
        Select Case (strDel)
            Case "{TAB}"
                strDelimiter = Chr(9)
                Exit Select
            Case ","
                strDelimiter = ","
                Exit Select
            Case Else
                strDelimiter = strDel
        End Select
    End Sub

    Private Sub txtDelimiter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDelimiter.TextChanged
        ' Copies the box text without translation, so typing "{TAB}" by hand yields that literal
        ' text until setDelimiter is called.
        strDelimiter = txtDelimiter.Text
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        'Present a save dialog
        SaveDialog = New SaveFileDialog
        SaveDialog.Title = "Save as"
        SaveDialog.Filter = strFilter
        SaveDialog.FilterIndex = 0
        SaveDialog.OverwritePrompt = True
        SaveDialog.RestoreDirectory = True
        SaveDialog.AddExtension = True
        SaveDialog.DefaultExt = "txt"
        SaveDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal).ToString
        SaveDialog.ShowDialog()

        ' A cancelled dialog leaves FileName empty, so the current path in txtFile is kept.
        If Len(SaveDialog.FileName) > 1 Then
            txtFile.Text = SaveDialog.FileName
        End If

        SaveDialog = Nothing
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        exportContacts()
    End Sub

    Private Sub exportContacts()
        Dim iGroup As Integer
        Dim iNumCols As Integer
        Dim iStart As Integer
        Dim wStream As StreamWriter = Nothing
        Dim dataRowContacts As DataRow
        Dim dsContacts As DataSet = Nothing
        Dim blnHeaders As Boolean = chkHeaders.Checked

        'Loop thorough each group and get the contacts from each group 
        clsDB = New Database

        clsDB.BatchMode = True
        Try
            ' The StreamWriter creates the file or overwrites an existing one; a bad path or a
            ' locked file lands in the Catch block.
            wStream = New StreamWriter(txtFile.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' wStream stays Nothing only when the constructor threw an exception, which has already
        ' been shown to the user.
        If wStream Is Nothing Then
            clsDB.BatchMode = False
            Exit Sub
        End If

        ' Rows from all checked groups go into the one file, in checklist order.
        For i = 0 To lstGroups.Items.Count - 1
            If lstGroups.GetItemChecked(i) = True Then

                Dim group As EMP.Group = lstGroups.Items.Item(i)
                iGroup = group.ID

                If rbAll.Checked Then
                    dsContacts = clsDB.GetContacts(iGroup)
                Else
                    dsContacts = clsDB.GetContactsBySubscribed(iGroup, rbSubscribed.Checked)
                End If

                If clsDB.blnDatasetIsEmpty(dsContacts) = False Then

                    'If only export email addresses...
                    Select Case cboItem.SelectedIndex
                        ' Email only: just column index 1 is written. The delimiter is cleared
                        ' because a single column needs no separator.
                        Case 0
                            iNumCols = 1
                            iStart = 1
                            strDelimiter = ""
                            Exit Select
                        Case 1
                            'Check if a custom delimiter wasn't supplied
                            If strDelimiter = "" Then
                                setDelimiter(txtDelimiter.Text)
                            End If

                            ' Writes column indexes 1 to 3 inclusive, which assumes the table
                            ' holds at least four columns.
                            iNumCols = 3

                            iStart = 1
                            Exit Select
                        Case Else
                            ' Last column index: a row with 6 values gives 5, so with iStart = 0
                            ' all six columns, 0 to 5, are written.
                            iNumCols = dsContacts.Tables(0).Rows(0).ItemArray.Length - 1

                            iStart = 0

                            'Check if a custom delimiter wasn't supplied
                            If strDelimiter = "" Then
                                setDelimiter(txtDelimiter.Text)
                            End If
                            Exit Select
                    End Select

                    If blnHeaders Then
                        'Put the column headers in the export file
                        For j = iStart To iNumCols
                            Dim strDel As String = strDelimiter
                            dataRowContacts = dsContacts.Tables(0).Rows(0)

                            ' The last column gets no trailing separator, so a line ends with a
                            ' closing quote.
                            If j = iNumCols Then strDel = ""
                            wStream.Write(ControlChars.Quote & dsContacts.Tables(0).Columns(j).ColumnName & ControlChars.Quote & strDel)
                        Next
                        wStream.Write(wStream.NewLine)
                        ' Cleared so later groups do not write the header line again; the headers
                        ' come from the first group with contacts.
                        blnHeaders = False
                    End If
                    For z = 0 To dsContacts.Tables(0).Rows.Count - 1
                        For l = iStart To iNumCols

                            Dim strDel As String = strDelimiter

                            dataRowContacts = dsContacts.Tables(0).Rows(z)

                            If l = iNumCols Then strDel = ""

                            ' Each value is wrapped in quotes and embedded quotes are doubled, so
                            ' Ann "Jo" is written as "Ann ""Jo""".
                            wStream.Write(""""c & CStr(dataRowContacts.Item(l) & "").Replace("""", """""") & """"c & strDel)
                        Next
                        wStream.Write(wStream.NewLine)
                    Next
                End If
            End If
        Next
        ' LastError is checked once after all groups, so a database error in any group replaces
        ' the success message.
        If clsDB.LastError <> "" Then
            MessageBox.Show(clsDB.LastError)
        Else
            MessageBox.Show("Successfully exported contacts!")
        End If
        ' The writer is closed only after the message box is dismissed, so the file stays open
        ' while the message is shown.
        wStream.Close()
        wStream = Nothing
        dsContacts = Nothing
        ' Batch mode stays on for every query in the export and is turned off here and on the
        ' early exit above.
        clsDB.BatchMode = False
        Me.Hide()
        RaiseEvent done()
    End Sub
End Class
End Namespace
