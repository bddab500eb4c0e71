' Runs the campaign wizard's four steps: the tab strip handler saves the current step with
' SaveStep, moves intStep to the new tab and fills it with LoadStep, which also sets the Prev/Next
' buttons and relayouts through DoResize. intStep, intPrevStep and blnReadOnly are shared form
' state that these methods read and update in that order. Other handlers insert CAN-SPAM address
' and unsubscribe HTML at the editor selection, load a chosen template into a browser, write a
' preview file, and fill ###TOKEN### placeholders from a contact.
Option Strict Off
Imports System.IO
Imports System.Text

Namespace EMP
Partial Public Class frmCampaignWiz
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Swaps every ###TOKEN### placeholder for the matching contact field, e.g. "Hi
    ''' ###FIRSTNAME###" with FirstName "Ana" gives "Hi Ana". Matching is case-sensitive, and
    ''' replacements run in the order listed, so a value that itself holds a later token is replaced
    ''' again.
    ''' </summary>
    Private Function Personalize(ByVal clsContact As Contact, ByVal strText As String) As String

        Dim sb As New StringBuilder

        sb = New StringBuilder

        sb.Insert(0, strText)

        sb.Replace("###EMAIL###", clsContact.Email)
        sb.Replace("###FIRSTNAME###", clsContact.FirstName)
        sb.Replace("###LASTNAME###", clsContact.LastName)
        sb.Replace("###JOBTITLE###", clsContact.JobTitle)
        sb.Replace("###COMPANY###", clsContact.Company)
        sb.Replace("###ADDRESS###", clsContact.Address)
        sb.Replace("###CITY###", clsContact.City)
        sb.Replace("###STATE###", clsContact.State)
        sb.Replace("###ZIPPOSTAL###", clsContact.ZipPostal)
        sb.Replace("###COUNTRY###", clsContact.Country)
        sb.Replace("###PHONE###", clsContact.Phone)
        sb.Replace("###FAX###", clsContact.Fax)
        sb.Replace("###CUSTOM1###", clsContact.Custom1)
        sb.Replace("###CUSTOM2###", clsContact.Custom2)
        sb.Replace("###CUSTOM3###", clsContact.Custom3)
        sb.Replace("###CUSTOM4###", clsContact.Custom4)
        sb.Replace("###CUSTOM5###", clsContact.Custom5)
        sb.Replace("###SUBSCRIBED###", clsContact.Subscribed)
        sb.Replace("###NOTES###", clsContact.Notes)

        Return sb.ToString

    End Function

    ''' <summary>
    ''' Returns the text between the first "(" and the first ")", e.g. "Unicode (utf-8)" gives
    ''' "utf-8". If either bracket is missing, or ")" comes first, the computed length is negative
    ''' and Substring throws.
    ''' </summary>
    Private Function GetCharset(ByVal strCharset As String) As String

        Dim intLeft, intRight As Integer


        intLeft = strCharset.IndexOf("(")
        intRight = strCharset.IndexOf(")")

        Return strCharset.Substring(intLeft + 1, intRight - intLeft - 1)

    End Function

    ''' <summary>
    ''' Saves whatever the current step (intStep) edits. Step 3 saves groups before the campaign
    ''' record. Any other step value saves nothing, and True is returned on every path.
    ''' </summary>
    Private Function SaveStep() As Boolean

        Select Case intStep
            Case 1

                SaveCampaign()

                ' Reloads the main form's campaign list after step 1 saves the campaign record.
                frmMain.GetCampaigns()

            Case 2

                SaveCampaign()
                SaveMessage()

            Case 3

                SaveGroups()
                SaveCampaign()

            Case 4

                SaveCampaign()

        End Select

        Return True

    End Function

    ''' <summary>
    ''' LoadCampaign runs before the step-specific loader on every step. Prev is disabled only on
    ''' step 1 and Next only on step 4.
    ''' </summary>
    Private Sub LoadStep()

        LoadCampaign()

        Select Case intStep

            Case 1

                btnPrev.Enabled = False
                btnNext.Enabled = True

                LoadTemplates()

            Case 2

                btnPrev.Enabled = True
                btnNext.Enabled = True

                LoadMessage()

                ' A message with ID 0 has no saved content yet, so it is filled straight from the
                ' selected template without asking.
                If clsMessage.MessageID = 0 Then
                    RefreshMessageWithTemplate()
                End If

                ' For a saved message reached from step 1, compares the template selected in the
                ' list with the one stored on the message. Because intPrevStep is set by the tab
                ' handler before LoadStep runs, this check happens only on the 1 to 2 move.
                If clsMessage.MessageID > 0 Then  'edit
                    If intPrevStep = 1 Then  'first step
                        'check if they changed the template selection and if so confirm overwriting edits with the new template
                        Dim strOriginalTemplate As String = ""


                        ' Takes the Tag of the last selected item. If nothing is selected, the
                        ' string stays empty and no prompt is shown.
                        For Each lvi As ListViewItem In lstTemplates.Items
                            If lvi.Selected Then
                                strOriginalTemplate = CStr(lvi.Tag)
                            End If
                        Next

                        If Not strOriginalTemplate = "" Then
                            If Not clsMessage.Template = strOriginalTemplate Then
                                Dim intResponse As Integer
                                intResponse = MessageBox.Show("Change the message template? This will erase the edits you have made so far.", "Confirm", MessageBoxButtons.OKCancel)

                                ' Cancel leaves the existing message edits in place and keeps the
                                ' old template.
                                If intResponse = DialogResult.OK Then
                                    RefreshMessageWithTemplate()

                                End If

                            End If

                        End If

                    End If
                End If

            Case 3

                btnPrev.Enabled = True
                btnNext.Enabled = True

                LoadGroups()

            Case 4

                btnPrev.Enabled = True
                btnNext.Enabled = False

                LoadSummary()

        End Select

        DoResize()

    End Sub

    Private Sub frmCampaignWiz_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        DoResize()
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Sizes controls from the form size. For example, an 800x600 form with a 100 px message header
    ''' and a 50 px nav panel gives a bottom panel of 756x450, and wbEdit of 746x346.
    ''' </summary>
    Public Sub DoResize()

        pnlTopGroups.Width = Me.Width
        pnlTopMessage.Width = Me.Width
        pnlTopSummary.Width = Me.Width
        pnlTopTemplate.Width = Me.Width

        btnSaveExit.Left = btnSave.Left + btnSave.Width + 10

        btnNext.Left = pnlNav.Width - btnNext.Width - 15
        ' Places Prev one Next-button width plus 5 px to the left of Next, which itself sits 15 px
        ' from the nav panel's right edge.
        btnPrev.Left = btnNext.Left - btnNext.Width - 5

        pnlMessageBottom.Width = Me.Width - 44
        pnlMessageBottom.Height = Me.Height - pnlTopMessage.Height - pnlNav.Height


        tabControlMessage.Width = pnlMessageBottom.Width
        tabControlMessage.Height = pnlMessageBottom.Height

        wbEdit.Width = pnlMessageBottom.Width - 10
        wbEdit.Height = pnlMessageBottom.Height - pnlNav.Height - 54

        txtSubject.Width = pnlMessageBottom.Width - btnSubject.Width

        txtPlain.Width = pnlMessageBottom.Width - 10
        txtPlain.Height = pnlMessageBottom.Height - pnlNav.Height - 84

        toolStripPlain.Location = New Point(2, 2)
        toolStripPlain.Visible = True

        ' Chains these buttons right to left, each butting against the left edge of the one
        ' before, starting from the bottom panel's right edge.
        btnPreview.Left = pnlMessageBottom.Width - btnPreview.Width
        btnCanSpam.Left = btnPreview.Left - btnCanSpam.Width
        btnPersonalize.Left = btnCanSpam.Left - btnPersonalize.Width
        btnImages.Left = btnPersonalize.Left - btnImages.Width


    End Sub

    Private Sub btnSaveExit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveExit.Click

        If SaveStep() Then
            frmMain.GetCampaigns()
            Me.Close()
        End If

    End Sub

    Private Sub btnSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If SaveStep() Then
            frmMain.GetCampaigns()
        End If

    End Sub

    Private Sub btnInsertAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsertAddress.Click

        Dim clsCustomer As New Customer
        Dim strAddress As String = ""

        ' Reads the sender's details from the database. An empty address sends the user to the
        ' CAN-SPAM form, and nothing is inserted.
        clsCustomer = clsDB.GetCustomer

        If clsCustomer.Address = "" Then
            MessageBox.Show("Before you can insert CAN-SPAM required elements automatically, we must first enter them into the database. Please do so now.")
            frmCanSpam.LoadCustomer()
            frmCanSpam.Show()
            Exit Sub
        End If

        'don't break this up into multiple lines, since it can break the link code if it spans multiple lines
        strAddress = clsCustomer.Company & "<br/>" & clsCustomer.Address & "<br/>" & clsCustomer.CityStateZip & "<br/>" & clsCustomer.Country

        ' Inserts the address as HTML at the editor's current selection, with each part on its own
        ' <br/>-separated line.
        SetSelectedHTML(strAddress)

    End Sub

    Private Sub btnUnsubscribe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnsubscribe.Click

        Dim strText As String
        Dim clsCustomer As New Customer
        Dim clsSettings As New Settings
        Dim strTest As String
        Dim link() As String

        strTest = ""
        strText = ""

        clsCustomer = clsDB.GetCustomer
        clsSettings = clsDB.GetSettings

        ' Without an unsubscribe address the link cannot be built, so the CAN-SPAM form opens
        ' instead and nothing is inserted.
        If clsCustomer.UnsubscribeEmail = "" Then
            MessageBox.Show("Before you can insert your unsubscribe link automatically, you must enter the email address unsubscribe requests will go to. Please do so now.")
            frmCanSpam.LoadCustomer()
            frmCanSpam.Show()
            Exit Sub
        End If

        If Not strTest = "" Then
            link = New String() {"<a href=""mailto:", clsCustomer.UnsubscribeEmail, "?subject=", clsSettings.UnsubscribeWords, """ >", strTest, "</a>"}
            strText = String.Concat(link)
        Else
            ' Builds a mailto link whose subject and visible text both come from the unsubscribe
            ' words setting, with the text lowercased.
            link = New String() {"<a href=""mailto:", clsCustomer.UnsubscribeEmail, "?subject=", clsSettings.UnsubscribeWords, """ >", clsSettings.UnsubscribeWords.ToLower, "</a>"}
            strText = String.Concat(link)
            SetSelectedHTML(strText)

        End If

    End Sub

    ''' <summary>
    ''' Tab names are expected to look like "tab3". Removing "tab" and parsing gives the step
    ''' number. A name that does not parse cancels the change, and intNewStep stays 0.
    ''' </summary>
    Private Sub tabStripMain_SelectedTabChanging(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles tabStripMain.SelectedTabChanging
        Dim intNewStep As Integer
        Dim strNewStep, strOldStep As String
        Dim strNewStep2, strOldStep2 As String

        strNewStep = ""
        strOldStep = ""

        intNewStep = 0

        strNewStep2 = ""
        strOldStep2 = ""

        Try
            strNewStep = e.NewTab.Name

            strNewStep2 = strNewStep.Replace("tab", "")

            intNewStep = Integer.Parse(strNewStep2)

        Catch ex As Exception

            e.Cancel = True
        End Try

        Try

            ' A failed parse of the old tab is ignored, so intPrevStep keeps its earlier value.
            strOldStep = e.OldTab.Name

            strOldStep2 = strOldStep.Replace("tab", "")

            intPrevStep = Integer.Parse(strOldStep2)

        Catch ex As Exception

        End Try

        If intNewStep <= 0 Then
            'do nothing

        ElseIf blnReadOnly Then
            intStep = intNewStep
            LoadStep()
        ElseIf intNewStep - intStep > 1 Then
            MsgBox("Please go step by step when creating a campaign.")

            e.Cancel = True
        Else
            ' The current step is saved before intStep changes, so SaveStep still sees the step
            ' being left.
            If SaveStep() Then
                intStep = intNewStep
                LoadStep()
            Else
                'error saving, cancel step
                e.Cancel = True
            End If

            Application.DoEvents()

        End If

    End Sub

    Private Sub SelectTemplate(ByVal blnProceed As Boolean)

        Dim uriIE As System.Uri

        ' Warns when the first listed template's index.html is not on disk, but does not stop.
        If Not System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\emp4_4\emailtemplates\" & lstTemplates.Items.Item(0).Tag & "\index.html") Then
            MsgBox("Unable to find template at " & Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\emp4_4\emailtemplates\" & lstTemplates.Items.Item(0).Tag & "\index.html. You may need to re-install Email Marketing Pro if it was installed under a different Windows user.")
        End If

        For Each lvi As ListViewItem In lstTemplates.Items

            If lvi.Selected Then

                ' In the free version, picking a template whose text contains "(Premium)" opens
                ' the registration dialog and returns before anything is loaded.
                If clsVersionInfo.TheVersion = VersionInfo.AppVersion.FreeVersion Then
                    If lvi.Text.Contains("(Premium)") Then
                        frmReg.ShowDialog()
                        Exit Sub
                    End If
                End If

                ' Templates live under the user's AppData folder, each in a folder named by the
                ' item's Tag, with index.html as the page loaded into wbRaw.
                uriIE = New System.Uri(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\emp4_4\emailtemplates\" & lvi.Tag & "\index.html")
                wbRaw.Navigate(uriIE)

            End If

        Next

    End Sub

    Private Sub lbClear_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbClear.LinkClicked

        txtAttach.Text = ""

    End Sub

    Private Sub lbUpgrade_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        OpenWebsite()

    End Sub

    Public Sub OpenWebsite()

        ' Opens the page through the shell so that the default browser handles it. Any failure is
        ' swallowed.
        Dim psi As New ProcessStartInfo()
        Dim strSite As String
        strSite = "http://www.upgrade-site.example/upgrade.htm"
        Try

            psi.UseShellExecute = True
            psi.FileName = strSite
            Process.Start(psi)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        OpenDesktopView()

    End Sub

    ''' <summary>
    ''' Writes the compiled message with CSS to src.htm in the preview folder, then shows index.htm
    ''' from that same folder.
    ''' </summary>
    Private Sub OpenDesktopView()
        Dim strText As String
        Dim io As StreamWriter
        Dim strDir As String
        Dim strFile As String


        strDir = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\emp4_4\preview\"

        strFile = strDir & "src.htm"

        strText = CompileMessageWithCSS()

        ' CreateText overwrites any earlier preview file and throws if the preview folder does not
        ' exist.
        io = File.CreateText(strFile)
        io.Write(strText)
        io.Close()

        frmWeb.URL = strDir & "index.htm"
        frmWeb.Show()

    End Sub

    Private Sub wbEdit_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbEdit.DocumentCompleted

    End Sub

    Private Sub lstTemplates_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstTemplates.DragDrop

    End Sub

    Private Sub txtAttach_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAttach.TextChanged

    End Sub

    Private Sub btnImages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImages.Click

        frmWeb.URL = "http://postimage.org/"
        frmWeb.Show()

    End Sub

    Private Sub txtCampaignName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCampaignName.Click

        ' Selects the whole campaign name on click so that typing replaces it.
        txtCampaignName.SelectAll()

    End Sub

End Class
End Namespace
