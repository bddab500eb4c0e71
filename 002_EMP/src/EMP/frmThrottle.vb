' A dialog that edits a throttle on/off flag and a number. LoadMe fills the controls from the
' caller's values. Save reports the edited pair through the done event and then hides. Cancel
' hides without raising done, so the caller's values stay unchanged.
Namespace EMP
Public Class frmThrottle

#Region " Windows Form Designer generated code "

    Public Delegate Sub finished(ByVal blnOpens As Boolean)
    Public Event done(ByVal blnThrottle As Boolean, ByVal intThrottle As Integer)

#End Region

    Public Sub LoadMe(ByVal blnThrottle As Boolean, ByVal intThrottle As Integer)
        chkThrottle.Checked = blnThrottle
        txtNumber.Text = intThrottle
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Non-numeric or out-of-range text is reported as 0. Numeric text is converted to Integer
        ' when raised, so "2.5" arrives as 2.
        If IsNumeric(txtNumber.Text) = False OrElse CDbl(txtNumber.Text) < Integer.MinValue OrElse CDbl(txtNumber.Text) > Integer.MaxValue Then txtNumber.Text = 0
        ' Handlers run synchronously here, before the form is hidden.
        RaiseEvent done(chkThrottle.Checked, txtNumber.Text)
        Me.Hide()
    End Sub

End Class
End Namespace
