Namespace EMP
''' <summary>
''' The free edition's registration screen. It only tells the edition's limits and points to the
''' upgrade page; it takes no key and changes no limit.
''' </summary>
Public Class frmReg

    Private clsVersionInfo As New VersionInfo

    Private Sub frmReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblInfo.Text = clsVersionInfo.Title & vbNewLine & vbNewLine & _
            "This edition sends up to " & clsVersionInfo.MaxEmails & " e-mails a day, holds up to 100 contacts " & _
            "and offers no premium templates. Upgrade to lift these limits."
    End Sub

    Private Sub btnUpgrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpgrade.Click
        frmMain.ShowUpgrade()
        Me.Hide()
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        frmMain.HideReg()
    End Sub

End Class
End Namespace
