Namespace EMP
''' <summary>
''' Adds or edits one contact of a group. ID -1 means a new contact; any other ID is loaded by
''' LoadTextBoxes and updated on save. done is raised after every save so the caller can reload its
''' list. With chkCycle checked the form empties itself for the next new contact instead of closing.
''' </summary>
Public Class frmC
    Public Delegate Sub finished()
    Public Event done As finished
    Private clsDB As New Database
    Private clsContact As New Contact
    Private intGroup As Integer

    Public Property ID() As Integer
        Get
            Return clsContact.ID
        End Get
        Set(ByVal value As Integer)
            clsContact.ID = value
        End Set
    End Property

    Public Property group() As Integer
        Get
            Return intGroup
        End Get
        Set(ByVal value As Integer)
            intGroup = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the boxes from the contact with this ID. An ID that is not found leaves the form empty
    ''' and the save adds a new contact.
    ''' </summary>
    Public Sub LoadTextBoxes()
        Dim c As Contact = clsDB.Getcontact(clsContact.ID)
        If c Is Nothing Then
            clsContact = New Contact
            Exit Sub
        End If
        clsContact = c
        txtEmail.Text = c.Email
        txtFirstName.Text = c.FirstName
        txtLastName.Text = c.LastName
        txtJobTitle.Text = c.JobTitle
        txtCompany.Text = c.Company
        txtAddress.Text = c.Address
        txtCity.Text = c.City
        txtState.Text = c.State
        txtZipPostal.Text = c.ZipPostal
        txtCountry.Text = c.Country
        txtPhone.Text = c.Phone
        txtFax.Text = c.Fax
        txtCustom1.Text = c.Custom1
        txtCustom2.Text = c.Custom2
        txtCustom3.Text = c.Custom3
        txtCustom4.Text = c.Custom4
        txtCustom5.Text = c.Custom5
        txtNotes.Text = c.Notes
        chkSubscribed.Checked = c.Subscribed
    End Sub

    Private Sub frmC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2)
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not Validator.IsValidEmailAddress(txtEmail.Text) Then
            lblErr.Text = "Please enter a valid e-mail address."
            txtEmail.Focus()
            Exit Sub
        End If
        lblErr.Text = ""

        clsContact.GroupID = intGroup
        clsContact.Email = txtEmail.Text.Trim
        clsContact.FirstName = txtFirstName.Text
        clsContact.LastName = txtLastName.Text
        clsContact.JobTitle = txtJobTitle.Text
        clsContact.Company = txtCompany.Text
        clsContact.Address = txtAddress.Text
        clsContact.City = txtCity.Text
        clsContact.State = txtState.Text
        clsContact.ZipPostal = txtZipPostal.Text
        clsContact.Country = txtCountry.Text
        clsContact.Phone = txtPhone.Text
        clsContact.Fax = txtFax.Text
        clsContact.Custom1 = txtCustom1.Text
        clsContact.Custom2 = txtCustom2.Text
        clsContact.Custom3 = txtCustom3.Text
        clsContact.Custom4 = txtCustom4.Text
        clsContact.Custom5 = txtCustom5.Text
        clsContact.Notes = txtNotes.Text
        clsContact.Subscribed = chkSubscribed.Checked
        clsDB.SaveContact(clsContact)

        RaiseEvent done()

        If chkCycle.Checked Then
            ' Ready for the next new contact in the same group.
            clsContact = New Contact
            For Each ctl As Control In Me.Controls
                If TypeOf ctl Is TextBox Then ctl.Text = ""
            Next
            chkSubscribed.Checked = True
            Me.Text = "     Add New Contact"
            txtEmail.Focus()
        Else
            Me.Close()
        End If
    End Sub
End Class
End Namespace
