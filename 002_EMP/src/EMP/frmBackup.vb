' Backs up the program's database file by copying it to a chosen path on a BackgroundWorker. The
' click handler copies both text boxes into fields before starting the worker. The worker thread
' then does the copy, and ReportStatus carries status text and errors back to the UI thread. Paths
' are pre-filled only when VersionInfo reports an Access database.
Namespace EMP
Public Class frmBackup
    Dim clsVersion As New VersionInfo
    Dim clsOLE As New UtilOLE
    Dim strSourcePath As String
    Dim strBackupPath As String

    Private Delegate Sub ReportStatusDelegate(ByVal strStatus As String, ByVal strMessage As String)

    ''' <summary>
    ''' Called from the worker thread. Invoke re-enters this method on the UI thread and blocks
    ''' until it returns, so the label and message box run there.
    ''' </summary>
    Private Sub ReportStatus(ByVal strStatus As String, ByVal strMessage As String)
        If Me.InvokeRequired Then
            Me.Invoke(New ReportStatusDelegate(AddressOf ReportStatus), strStatus, strMessage)
            Exit Sub
        End If
        lblStatus.Text = strStatus
        ' An empty message only updates the label.
        If strMessage <> "" Then MsgBox(strMessage)
    End Sub

    Private Sub frmBackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If (clsVersion.AccessDB) Then
            txtPath.Text = clsOLE.DATASOURCE
            txtBackupPath.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\EMP\Backup.mdb"
        End If
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' Hides the form instead of closing it, so the form and its paths are kept for reuse.
        Me.Hide()
    End Sub

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        ' Ignores clicks while a backup is running. The paths are captured here so that the worker
        ' never reads the controls.
        If (bgBackup.IsBusy <> True) Then
            strSourcePath = txtPath.Text
            strBackupPath = txtBackupPath.Text
            bgBackup.RunWorkerAsync()
        End If
    End Sub

    Private Sub DoBackup()
        Try
            ' The default folder (My Documents\EMP) may not exist yet.
            System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(strBackupPath.Replace("\", System.IO.Path.DirectorySeparatorChar)))
            ' Overwrite is True, so an earlier backup at the same path is replaced.
            System.IO.File.Copy(strSourcePath, strBackupPath, True)
        Catch ex As Exception
            ReportStatus("Backup failed.", ex.Message.ToString)
            ' Leaving here skips the success status.
            Exit Sub
        End Try
        ReportStatus("Backup complete.", "")
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim strPath As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\EMP\"
        folders.SelectedPath = strPath
        folders.ShowNewFolderButton = True
        folders.ShowDialog()
        ' The dialog result is not checked, so the path is built from SelectedPath whichever
        ' button closed the dialog.
        txtBackupPath.Text = folders.SelectedPath & "\Backup.mdb"
        lblStatus.Text = "Ready."
    End Sub

    Private Sub bgBackup_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgBackup.DoWork
        ReportStatus("Backup in progress. Please wait.", "")
        DoBackup()
    End Sub
End Class
End Namespace
