' Looks up the mail server (MX record) for the domain typed into the form and adds the result, or
' a failure line, to the results list. The start button runs the lookup. The other button only
' hides the form, so it can be shown again.
Namespace EMP
Public Class frmMX
    Public Delegate Sub finished()

    Public Event done As finished

    Private Sub frmMX_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'center on screen
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2)
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2)
    End Sub

    Private Sub QueryMX()
        Dim mailman As New Chilkat.MailMan()
        mailman.UnlockComponent("CHILKAT_UNLOCK_CODE")

        Dim domain As String = Me.txtDomain.Text
        If domain = "" Then
            MsgBox("Please enter a valid email address", vbOKOnly, "Error")
            Return
        End If

        Dim strResult As String = mailman.MxLookup(domain)

        ' A Nothing result counts as a failed lookup. Lines build up across lookups because the
        ' list is never cleared.
        If strResult Is Nothing Then
            Me.lstResults.Items.Add("Failed to find mail server for " & domain)
            Return
        End If

        Me.lstResults.Items.Add(strResult)
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Me.Hide()
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        QueryMX()
    End Sub
End Class
End Namespace
