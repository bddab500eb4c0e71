' Edits one tracking flag. LoadMe sets the checkbox before the form is shown. Save raises done
' with the checkbox state and hides the form. Cancel hides it without raising done.
Namespace EMP
Public Class frmOpens
    Public Event done(ByVal blnOpens As Boolean)

    Public Delegate Sub finished(ByVal blnOpens As Boolean)

    Public Sub LoadMe(ByVal blnOpens As Boolean)
        Me.chkTrack.Checked = blnOpens
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        RaiseEvent done(Me.chkTrack.Checked)
        Me.Hide()
    End Sub
End Class
End Namespace
