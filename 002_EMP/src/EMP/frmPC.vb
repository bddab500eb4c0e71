' Fills the primary screen's working area and shows a local HTML page from the user's roaming
' application data folder in the embedded browser, with script error dialogs suppressed.
Namespace EMP
Public Class frmPC
    Private Sub frmPC_LOad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = Screen.PrimaryScreen.WorkingArea.Width
        Me.Height = Screen.PrimaryScreen.WorkingArea.Height
        Me.Top = 0
        Me.Left = 0

        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Dim uriPC As New Uri(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\emp4_4\mobile\index.htm")
        WebBrowser1.Navigate(uriPC)
    End Sub
End Class
End Namespace
