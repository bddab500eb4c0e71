' Unsubscribes a pasted list of email addresses. Each line of the text box is looked up for
' matching contact IDs, and every match is marked False through the database helper. A run ends
' with a summary of matched and unmatched addresses. The Cancel button sets a shared flag that the
' loop checks before each address.
Namespace EMP
Public Class frmList
    Inherits DevComponents.DotNetBar.Office2007Form

    Dim clsDB As New Database
    Dim blnCancel As Boolean = False

    Private Sub btnUnsubscribe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnsubscribe.Click
        Dim alist As ArrayList
        Dim strEmail As String
        Dim str() As String = txtEmails.Lines
        Dim i2 As Integer = 0
        Dim i3 As Integer = 0
        blnCancel = False
        For Each strEmail In str
            ' Cancel sets this flag and each new run clears it first. After a cancel, the loop ends
            ' early and no summary is shown.
            If blnCancel = True Then Exit Sub
            alist = clsDB.GetContactIDsByEmailAddress(strEmail)
            lblStatus.Text = "Processing " & strEmail
            If alist.Count > 0 Then
                ' This counts addresses, not contacts: one address matching three contacts adds
                ' one. For lines a, b and c where only b matches, the summary reads Processed 3,
                ' Unsubscribed 1, Not Found 2.
                i2 += 1
                Dim i As Integer
                For Each i In alist
                    clsDB.MarkContact(i, False)
                    lblStatus.Text = "Unsubscribing " & strEmail
                    ' DoEvents lets the Cancel click run while this loop is busy.
                    Application.DoEvents()
                Next
            Else
                i3 += 1
            End If
        Next
        lblStatus.Text = "Ready."
        MsgBox("Processed " & str.Length & " email(s). " & vbCrLf & "Unsubscribed Count: " & i2 & vbCrLf & "Not Found Count: " & i3)
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        blnCancel = True
        Me.Hide()
    End Sub

End Class
End Namespace
