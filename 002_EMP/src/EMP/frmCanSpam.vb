Namespace EMP
''' <summary>
''' The company's postal address and the address unsubscribe requests go to, which the campaign
''' wizard inserts into messages. Call LoadCustomer before showing.
''' </summary>
Public Class frmCanSpam
    Private clsDB As New Database
    Private clsCustomer As New Customer

    Public Sub LoadCustomer()
        clsCustomer = clsDB.GetCustomer
        txtCompany.Text = clsCustomer.Company
        txtFirstName.Text = clsCustomer.FirstName
        txtLastName.Text = clsCustomer.LastName
        txtAddress.Text = clsCustomer.Address
        txtCityStateZip.Text = clsCustomer.CityStateZip
        txtCountry.Text = clsCustomer.Country
        txtUnsubscribeEmail.Text = clsCustomer.UnsubscribeEmail
        lblErr.Text = ""
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtUnsubscribeEmail.Text.Trim <> "" AndAlso Not Validator.IsValidEmailAddress(txtUnsubscribeEmail.Text) Then
            lblErr.Text = "Please enter a valid unsubscribe e-mail address."
            Exit Sub
        End If
        clsCustomer.Company = txtCompany.Text
        clsCustomer.FirstName = txtFirstName.Text
        clsCustomer.LastName = txtLastName.Text
        clsCustomer.Address = txtAddress.Text
        clsCustomer.CityStateZip = txtCityStateZip.Text
        clsCustomer.Country = txtCountry.Text
        clsCustomer.UnsubscribeEmail = txtUnsubscribeEmail.Text.Trim
        clsDB.SaveCustomer(clsCustomer)
        ' The first save inserts row 1; reading it back makes the next save an update.
        clsCustomer = clsDB.GetCustomer
        Me.Hide()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub
End Class
End Namespace
