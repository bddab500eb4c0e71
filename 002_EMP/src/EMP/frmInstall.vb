' Runs first-time database setup and later upgrades from SQL script files, showing progress on a
' small form. InstallDatabase creates EMPPro through a master connection if it is absent, runs
' tables.sql as one batch and procs.sql line by line, then calls two first-time procedures and
' records a FirstRun setting. RunUpdate applies scripts.sql and procs.sql from an update folder
' under the startup path, then renames that folder. Both store their UtilSQL in the shared field,
' which InstallDatabase2 reads.
Option Strict On
Option Explicit On
Imports System.Data.Sql
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO

Namespace EMP
Public Class frmInstall
    Inherits DevComponents.DotNetBar.Office2007Form
    ''' <summary>
    ''' Shared helper. InstallDatabase and RunUpdate set it, and InstallDatabase2 reads it.
    ''' </summary>
    Dim clsUtilSQL As UtilSQL
    Public Event done As finished
    Delegate Sub finished()

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Function InstallDatabase() As Boolean
        Dim strCmd As String = ""
        Dim sr As StreamReader
        Dim str As String
        Dim bln As Boolean = False

        Me.Text = "Setup"
        label1.Text = "Creating Database. Please wait..."
        Application.DoEvents()

        ' Connects to master because EMPPro may not exist yet. The db_id guard means a rerun
        ' leaves an existing EMPPro as it is.
        clsUtilSQL = New UtilSQL("Master")
        strCmd = "IF db_id ('EMPPro') IS NULL BEGIN" & _
            " CREATE DATABASE EMPPro" & _
            " END"

        clsUtilSQL.BatchMode = True
        clsUtilSQL.ExecTextCommand(strCmd)
        ' A default helper replaces the master one for the table script and every later command.
        clsUtilSQL = New UtilSQL
        clsUtilSQL.BatchMode = True

        clsUtilSQL.ExecTextCommand(File.ReadAllText("tables.sql"))

        Application.DoEvents()
        Try
            sr = New StreamReader("procs.sql")
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' If procs.sql cannot be opened, bln stays False, so FirstRun is not saved and the
            ' method returns False.
            GoTo SkipProcCreation
        End Try
        ' Each line of procs.sql is sent as its own command, so every statement in that file must
        ' fit on one line.
        Do While sr.Peek <> -1
            Application.DoEvents()
            str = sr.ReadLine
            clsUtilSQL.ExecTextCommand(str)
            Application.DoEvents()
        Loop
        sr.Close()

        clsUtilSQL.ExecSQLCommand("pFirstTimeSettings")
        Application.DoEvents()
        clsUtilSQL.ExecSQLCommand("pFirstTimeGroups")
        bln = True
SkipProcCreation:
        ' FirstRun is written to the user's application settings only after both first-time
        ' procedures ran.
        If bln = True Then SaveSetting("EMP", "Settings", "FirstRun", CStr(1))
        Me.Close()
        Return bln

    End Function

    Public Function RunUpdate() As Boolean
        Dim strCmd As String = ""
        Dim sr As StreamReader
        Dim str As String
        Dim bln As Boolean = False
        Dim dir As String = Application.StartupPath & "\update"
        ' With no update folder there is nothing to apply, and the function returns its default
        ' False.
        If Not Directory.Exists(dir) Then Exit Function

        Me.Text = "Upgrade"
        label1.Text = "Updating Database. Please wait..."
        Application.DoEvents()


        clsUtilSQL = New UtilSQL
        clsUtilSQL.BatchMode = True
        If File.Exists(dir & "\scripts.sql") Then
            sr = File.OpenText(dir & "\scripts.sql")
            ' scripts.sql is sent whole as a single command, unlike procs.sql, which is sent line
            ' by line.
            If sr.Peek() <> -1 Then clsUtilSQL.ExecTextCommand(sr.ReadToEnd)
            sr.Close()
        End If
        Application.DoEvents()

        If File.Exists(dir & "\procs.sql") Then
            Try
                sr = New StreamReader(dir & "\procs.sql")
            Catch ex As Exception
                MsgBox(ex.ToString)
                GoTo SkipProcCreation
            End Try
        Else
            GoTo SkipProcCreation
        End If
        Do While sr.Peek <> -1
            Application.DoEvents()
            str = sr.ReadLine
            clsUtilSQL.ExecTextCommand(str)
            Application.DoEvents()
        Loop
        sr.Close()
        Application.DoEvents()
        ' Success is set before the folder move, so a failed rename still returns True but leaves
        ' the update folder in place for the next RunUpdate call.
        bln = True
        ' Move Update Files
        Try
            ' Renaming the folder with the current file time appended keeps later calls from
            ' finding and reapplying the same scripts.
            Directory.Move(dir, Application.StartupPath & "\update" & Now.ToFileTime)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
SkipProcCreation:
        Return bln

    End Function

    Public Sub InstallDatabase2()
        Dim strCmd As String = ""

        Dim sql(,) As String = Nothing

        Dim cmd As SqlCommand
        Dim conn As SqlConnection
        cmd = New SqlCommand
        strCmd = "sp_attach_single_file_db @dbname = N'EMP', " & vbNewLine _
        & "@physname = N'C:\EMPPro.mdf'"
        cmd.CommandText = strCmd
        cmd.CommandType = CommandType.Text
        ' Takes its connection from the shared helper, so InstallDatabase or RunUpdate must have
        ' run first. Attach errors are shown in a message box, not raised.
        conn = clsUtilSQL.GetConnection
        conn.Open()
        cmd.Connection = conn
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conn.Close()

        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Label1.Visible = Not (Label1.Visible)
    End Sub

    Private Sub frmInstall_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set form top to center of screen
        Me.Top = CInt(Screen.PrimaryScreen.WorkingArea.Height / 2 - Me.Height / 2)
        'set form left to center of screen
        Me.Left = CInt(Screen.PrimaryScreen.WorkingArea.Width / 2 - Me.Width / 2)
    End Sub
End Class
End Namespace
