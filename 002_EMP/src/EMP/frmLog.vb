Namespace EMP
Public Class frmLog
    Inherits DevComponents.DotNetBar.Office2007Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub addLog(ByVal strin As String)
        ' Replaces the whole log text rather than appending.
        txtLog.Text = strin
        ' The caret goes to the start so the view opens at the top.
        txtLog.SelectionStart = 0
        txtLog.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Centers on the working area. For example, height 1040 and form 600 gives top 220.
    ''' </summary>
    Private Sub frmLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set form top to center of screen
        Me.Top = CInt(Screen.PrimaryScreen.WorkingArea.Height / 2 - Me.Height / 2)
        'set form left to center of screen
        Me.Left = CInt(Screen.PrimaryScreen.WorkingArea.Width / 2 - Me.Width / 2)
    End Sub
End Class
End Namespace
