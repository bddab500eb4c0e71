Namespace EMP
Public Class frmMail
    ''' <summary>
    ''' A value of 0 marks a new, unsaved message. SaveMessageToSaved replaces it with the id
    ''' returned by the insert, so later saves from the same form update that record instead of
    ''' inserting another.
    ''' </summary>
    Private msgID As Integer = 0
    Private clsDB As New Database
    Private clsMessage As New Message
    ''' <summary>
    ''' LoadMessage uses this to choose its source: 0 shows a refusal, 1 reads a saved message, 2
    ''' reads a sent one. Any other value leaves the fresh, empty Message in place.
    ''' </summary>
    Private selBox As Integer
    Private clsS As Settings
    ''' <summary>
    ''' After the user declines to add a subject, this stays True for the life of the form, so later
    ''' saves skip the subject prompt.
    ''' </summary>
    Private blnNoSubject As Boolean
    Private blnNoBody As Boolean
    Private intControlFocus As ControlFocus
    Private clsVersionInfo As New VersionInfo
    ''' <summary>
    ''' Both fields are reassigned for each menu item built, so they end up holding the last item
    ''' created. Clicks on earlier items reach their handlers through the AddHandler calls made as
    ''' each item is added.
    ''' </summary>
    Friend WithEvents btnlang As New DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents b As New DevComponents.DotNetBar.ButtonItem
    Friend WithEvents oBox As MailSender
    Friend WithEvents frmGroupsNew As frmGroups
    ''' <summary>
    ''' Raised after each save that passes validation, so a listener can refresh its view of stored
    ''' messages.
    ''' </summary>
    Public Delegate Sub finished()
    Public Event done As finished
    Public Enum ControlFocus
        Plain = 1 'Text box
        HTML = 2
        Source = 3 'Source Capture
        Subject = 4
    End Enum
    ''' <summary>
    ''' The menus must be filled before a message is loaded. SetCharset, called from LoadMessage,
    ''' ticks one of the encoding menu items, and with an empty menu nothing could be ticked.
    ''' </summary>
    Private Sub DoLoad()
        'get our menu items
        FillPersonalizeMenu()
        LoadCharEncodings()
        If msgID > 0 Then
            GetSettings()
            LoadMessage()
        Else
            GetSettings()
        End If
    End Sub
    Private Sub frmMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The editor's own buttons are hidden or reused: their images are copied onto the form's
        ' toolbar buttons.
        txtHTML._factoryBtnSpellCheck.Visible = False
        btnCut.Image = txtHTML._factoryBtnCut.Image
        btnCopy.Image = txtHTML._factoryBtnCopy.Image
        btnPaste.Image = txtHTML._factoryBtnPaste.Image
        btnUndo.Image = txtHTML._factoryBtnUndo.Image
        btnRedo.Image = txtHTML._factoryBtnRedo.Image
        DoLoad()
        ' This is set after DoLoad, so the HTML editor counts as the focused control once loading
        ' is done.
        intControlFocus = ControlFocus.HTML
    End Sub
    Private Sub FillPersonalizeMenu()
        ' Each column of the first table whose name does not contain "ID" (case-insensitive)
        ' becomes a merge-field button. For example, columns ID, FirstName and GroupID give only a
        ' FirstName button.
        Dim ds As DataSet = clsDB.GetPersonalizeMenu
        For Each dc As DataColumn In ds.Tables(0).Columns
            If (InStr(dc.ColumnName, "ID", CompareMethod.Text)) < 1 Then
                b = New DevComponents.DotNetBar.ButtonItem
                b.Name = "btn" & dc.ColumnName
                b.Text = dc.ColumnName
                btnPersonalize.SubItems.Add(b)
                AddHandler b.Click, AddressOf insertPersonal
            End If
        Next
        ' A hidden Test item is always appended after the column buttons.
        b = New DevComponents.DotNetBar.ButtonItem
        b.Name = "btnTest"
        b.Text = "Test"
        btnPersonalize.SubItems.Add(b)
        btnPersonalize.SubItems(btnPersonalize.SubItems.Count - 1).Visible = False
    End Sub
    ''' <summary>
    ''' Each item's Text and Tag have the form "Name (charset)", which StripOutRealCharset and
    ''' SetCharset depend on. The three fixed entries come first, followed by the list from Langs.
    ''' </summary>
    Private Sub LoadCharEncodings()
        Dim l As New Langs
        btnlang = New DevComponents.DotNetBar.CheckBoxItem
        btnlang.Text = "Default (" & System.Text.Encoding.Default.HeaderName & ")"
        btnlang.Tag = "Default (" & System.Text.Encoding.Default.HeaderName & ")"
        btnEncoding.SubItems.Add(btnlang)
        AddHandler btnlang.Click, AddressOf insertEncoding
        btnlang = New DevComponents.DotNetBar.CheckBoxItem
        btnlang.Text = System.Text.Encoding.UTF8.HeaderName & " (" & System.Text.Encoding.UTF8.HeaderName & ")"
        btnlang.Tag = System.Text.Encoding.UTF8.HeaderName & " (" & System.Text.Encoding.UTF8.HeaderName & ")"
        btnEncoding.SubItems.Add(btnlang)
        AddHandler btnlang.Click, AddressOf insertEncoding
        btnlang = New DevComponents.DotNetBar.CheckBoxItem
        btnlang.Text = System.Text.Encoding.UTF7.HeaderName & " (" & System.Text.Encoding.UTF7.HeaderName & ")"
        btnlang.Tag = System.Text.Encoding.UTF7.HeaderName & " (" & System.Text.Encoding.UTF7.HeaderName & ")"
        btnEncoding.SubItems.Add(btnlang)
        AddHandler btnlang.Click, AddressOf insertEncoding
        For Each la As Langs.Encod In l.GetLanguages
            btnlang = New DevComponents.DotNetBar.CheckBoxItem
            btnlang.Text = la.Language & " (" & la.Charset & ")"
            btnlang.Tag = la.Language & " (" & la.Charset & ")"
            btnEncoding.SubItems.Add(btnlang)
            AddHandler btnlang.Click, AddressOf insertEncoding
        Next la
    End Sub
    ''' <summary>
    ''' The items act as a radio group: every item is unchecked, the clicked one is checked, and the
    ''' charset inside its brackets is passed to the HTML editor.
    ''' </summary>
    Private Sub insertEncoding(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnlang.Click
        For Each langItem As DevComponents.DotNetBar.CheckBoxItem In btnEncoding.SubItems
            langItem.Checked = False
        Next langItem
        Dim zz As DevComponents.DotNetBar.CheckBoxItem = sender
        zz.Checked = True
        txtHTML.Charset = StripOutRealCharset(GetSelectedCharset)
        txtHTML.Refresh()
    End Sub
    ''' <summary>
    ''' Returns the text between the first "(" and the first ")". For "utf-8 (utf-8)", i = 6 and j =
    ''' 12, so Substring(7, 5) gives "utf-8". Both brackets must be present in that order, or
    ''' Substring throws.
    ''' </summary>
    Private Function StripOutRealCharset(ByVal strCharset As String) As String
        Dim i As Integer = 0
        Dim j As Integer = 0
        i = strCharset.IndexOf("(")
        j = strCharset.IndexOf(")")
        Return strCharset.Substring(i + 1, j - i - 1)
    End Function
    Private Sub insertPersonal(ByVal sender As Object, ByVal e As System.EventArgs) Handles b.Click
        Dim zz As DevComponents.DotNetBar.ButtonItem = sender
        ' A column button labelled FirstName inserts the placeholder ###FIRSTNAME###, always in
        ' upper case.
        txtHTML.InsertHtml("###" & zz.Text.ToUpper & "###", False)
    End Sub
    ''' <summary>
    ''' Handles frmGroups.sendGroup. Each picked group's name is appended with a trailing comma, and
    ''' a Group carrying its id is added to the current message.
    ''' </summary>
    Private Sub addGroup(ByVal id As Integer, ByVal val As String) Handles frmGroupsNew.sendGroup
        txtTo.Text = txtTo.Text & val & ","
        Dim tG As New Group
        tG.ID = id
        tG.Name = val
        clsMessage.Groups.Add(tG)
    End Sub
    Public Property messageid() As Integer
        Get
            Return msgID
        End Get
        Set(ByVal Value As Integer)
            msgID = Value
        End Set
    End Property
    Public Property selectedBox() As Integer
        Get
            Return selBox
        End Get
        Set(ByVal Value As Integer)
            selBox = Value
        End Set
    End Property
    ''' <summary>
    ''' When selBox is 0, only the message box is shown; the fields are then filled from the empty
    ''' Message.
    ''' </summary>
    Public Sub LoadMessage()
        clsMessage = New Message
        Select Case selBox
            Case 0
                MsgBox("You cannot edit messages in the Outbox.")
            Case 1
                ' This replaces clsMessage entirely, so its Groups list now comes from the stored
                ' message.
                clsMessage = clsDB.GetSavedMessage(msgID)
            Case 2
                clsMessage = clsDB.GetSentMessage(msgID)
        End Select
        txtSubject.Text = clsMessage.Subject
        txtAttach.Text = clsMessage.Attachment
        txtPlain.Text = clsMessage.Plain
        txtHTML.DocumentHtml = clsMessage.HTML
        txtTo.Text = clsMessage.GroupString
        ' The stored charset must match an item's full "Name (charset)" Tag, the form
        ' GetSelectedCharset returns when saving.
        SetCharset(clsMessage.Charset)
    End Sub
    Private Sub GetSettings()
        clsS = clsDB.GetSettings
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Hide()
    End Sub
    ''' <summary>
    ''' A new message (msgID 0) is built from scratch and inserted. An existing one is updated in
    ''' place, with its groups rebuilt from the To box.
    ''' </summary>
    Public Sub SaveMessageToSaved()
        If msgID = 0 Then
            'We need to create a new saved message
            Dim tGroups As New ArrayList
            ' clsMessage is rebuilt just below, so the groups picked through frmGroups are carried
            ' across in tGroups. The ArrayList created on the line above is discarded.
            tGroups = clsMessage.Groups
            clsMessage = New Message
            clsMessage.Groups = tGroups
            Dim guid As Guid = guid.NewGuid()
            clsMessage.Subject = txtSubject.Text
            clsMessage.ReplyTo = ""
            clsMessage.Attachment = txtAttach.Text
            clsMessage.Plain = txtPlain.Text
            clsMessage.HTML = txtHTML.DocumentHtml
            clsMessage.IsSent = False
            clsMessage.SentDate = Nothing
            clsMessage.IsSaved = True
            clsMessage.SavedDate = Date.Now
            clsMessage.CreateDate = Date.Now
            clsMessage.Guid = guid.ToString
            clsMessage.Charset = GetSelectedCharset()
            ' Storing the returned id sends every later save from this form down the update
            ' branch.
            msgID = clsDB.InsertMessageToSaved(clsMessage)
        Else
            'We are working with an existing message
            'update it
            clsMessage.MessageID = msgID
            clsMessage.Subject = txtSubject.Text
            clsMessage.ReplyTo = ""
            clsMessage.Attachment = txtAttach.Text
            clsMessage.Plain = txtPlain.Text
            clsMessage.HTML = txtHTML.DocumentHtml
            clsMessage.IsSaved = True
            clsMessage.SavedDate = Date.Now
            clsMessage.Charset = GetSelectedCharset()
            ' Splitting "Sales,News," gives "Sales", "News" and a trailing empty piece. Any name
            ' for which GetGroupByName returns Nothing is dropped from the message.
            clsMessage.Groups.Clear()
            For Each s As String In txtTo.Text.Split(CChar(","))
                Dim g As Group = clsDB.GetGroupByName(s)
                If Not g Is Nothing Then
                    clsMessage.Groups.Add(g)
                End If
            Next
            clsDB.UpdateSavedMessage(clsMessage)
        End If
    End Sub
    ''' <summary>
    ''' Returns the Tag of the first checked item. With nothing checked, it falls back to the same
    ''' "Default (…)" string used as the first menu item's Tag.
    ''' </summary>
    Public Function GetSelectedCharset() As String
        For Each langItem As DevComponents.DotNetBar.CheckBoxItem In btnEncoding.SubItems
            If langItem.Checked = True Then
                Return CType(langItem.Tag, String).ToString
            End If
        Next
        Return "Default (" & System.Text.Encoding.Default.HeaderName & ")"
    End Function
    ''' <summary>
    ''' The comparison ignores case and surrounding spaces. If nothing matches, every item is left
    ''' unchecked, and GetSelectedCharset then reports the default.
    ''' </summary>
    Public Sub SetCharset(ByVal strCharset As String)
        For Each langItem As DevComponents.DotNetBar.CheckBoxItem In btnEncoding.SubItems
            If CType(langItem.Tag, String).ToString.Trim.ToLower = strCharset.Trim.ToLower Then
                langItem.Checked = True
            Else
                langItem.Checked = False
            End If
        Next
    End Sub
    Private Sub tabHTML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabHTML.Click
        btnEncoding.Enabled = True
    End Sub
    ''' <summary>
    ''' Only one attachment is kept at a time: a successful copy overwrites txtAttach with the full
    ''' path of the new copy.
    ''' </summary>
    Private Sub Attachfile()
        Dim fiImage As IO.FileInfo = Nothing
        fdAttach.Filter = "All Files(*.*)|*.*"
        fdAttach.Title = "Add Attachment"
        If fdAttach.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        ' The Attachments root under the common application data folder is created on first use.
        If Not IO.Directory.Exists(Application.CommonAppDataPath & "\Attachments") Then
            IO.Directory.CreateDirectory(Application.CommonAppDataPath & "\Attachments")
        End If
        Try
            fiImage = New System.IO.FileInfo(fdAttach.FileName)
        Catch ex As Exception
        End Try
        ' A cancelled dialog has left above, so FileName holds the chosen file.
        If Not fdAttach.FileName = "" Then
            ' A new GUID names the folder that holds this copy.
            Dim strDest As String = Application.CommonAppDataPath & "\Attachments\" & System.Guid.NewGuid().ToString
            Try
                ' Each copy goes into its own folder under Attachments, so a file with the same
                ' name as an earlier attachment never replaces or stands in for it.
                IO.Directory.CreateDirectory(strDest)
                IO.File.Copy(fdAttach.FileName, strDest & "\" & fiImage.Name)
            Catch ex As Exception
                ' If the copy fails, txtAttach keeps its previous value.
                MsgBox("The attachment could not be copied: " & ex.Message)
                Exit Sub
            End Try
            txtAttach.Text = strDest & "\" & fiImage.Name
        End If
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAttach2.Click
        Attachfile()
    End Sub
    Private Sub btnAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Attachfile()
    End Sub

    Private Sub frmMail_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        'set sizes for our controls
        TabControl1.Height = Me.Height - Me.barMenu.Height - Me.txtTo.Height - Me.txtSubject.Height - Me.txtAttach.Height - 40
        TabControl1.Width = Me.Width - 4
        txtHTML.Height = TabControl1.Height - 75
        txtHTML.Width = TabControl1.Width - 20
        txtPlain.Height = TabControl1.Height - Me.ToolStrip1.Height - 75
        txtPlain.Width = TabControl1.Width - 20
    End Sub

    Private Sub btnGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGroups.Click
        ' The recipients are cleared before the picker opens, so the groups picked next replace
        ' the old ones rather than adding to them.
        txtTo.Text = ""
        clsMessage.Groups.Clear()
        frmGroupsNew = New frmGroups
        frmGroupsNew.Show()
    End Sub

    Private Sub btnSignature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSignature.Click
        Dim sig As New Signature
        ' Only the signature with id 1 is ever read.
        sig = clsDB.GetSignature(1)
        If Not sig Is Nothing Then
            txtHTML.InsertHtml(sig.SignatureText, False)
            txtHTML.Refresh()
        Else
            MsgBox("You have not created a signature yet.")
        End If
    End Sub
    ''' <summary>
    ''' Checks run in order: recipients, then subject, then plain text. Each Exit Function returns
    ''' False, the Boolean default, and leaves the reason in the status label. Only a save that
    ''' passes every check returns True.
    ''' </summary>
    Private Function SaveMessage() As Boolean
        Dim intResult As Integer = 0
        If txtTo.Text = "" Then
            MsgBox("There must be at least one group in the To: box")
            lblStatus.Text = "Message not saved. Group assignment required."
            Exit Function
        End If
        If txtSubject.Text = "" And blnNoSubject = False Then
            'prompt the user
            If MessageBox.Show("You have not specified a subject. Would you like to specify one before saving?", _
                               "Attention", _
                               MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                lblStatus.Text = "Message not saved. Subject required."
                Exit Function
            Else
                blnNoSubject = True
            End If
        End If
        ' Answering Yes fills the plain text from the HTML body and continues the save; answering
        ' No aborts it.
        If txtPlain.Text = "" Then
            'prompt the user
            intResult = MessageBox.Show("You have not entered a plain text alternative, as required by many SPAM Filters. Would you like to autogenerate one?", _
                                 "EMP", MessageBoxButtons.YesNo)
            If intResult = Windows.Forms.DialogResult.Yes Then
                txtPlain.Text = txtHTML.GetBodyText()
            Else
                lblStatus.Text = "Message not saved. Plain text alternative required."
                Exit Function
            End If
        End If
        SaveMessageToSaved()
        lblStatus.Text = "Message saved " & Date.Now.ToString
        ' The event fires only after the database write.
        RaiseEvent done()
        Return True
    End Function
    Private Sub btnSave_Click_(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveMessage()
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        If SaveMessage() = True Then
            ' The form is hidden rather than closed, so the instance and its msgID remain
            ' available to the caller.
            Me.Hide()
        End If

    End Sub

    Private Sub btnPersonalize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPersonalize.Click
        btnPersonalize.Expanded = True
    End Sub

    Private Sub btnEncoding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncoding.Click
        btnEncoding.Expanded = True
    End Sub

    Private Sub btnAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuto.Click
        ' Replaces whatever is in the plain text box with the current HTML body text.
        txtPlain.Text = txtHTML.GetBodyText()
    End Sub

    Private Sub btnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUndo.Click
        ' These edit buttons act on the plain text box, even though their images come from the
        ' HTML editor.
        txtPlain.Undo()
    End Sub

    Private Sub btnRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRedo.Click
        txtPlain.Undo()
    End Sub

    Private Sub btnCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCut.Click
        txtPlain.Cut()
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        txtPlain.Copy()
    End Sub

    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        txtPlain.Paste()
    End Sub

    Private Sub txtPlain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPlain.KeyDown
        ' Ctrl+A selects all text in the plain text box.
        If e.Control = True AndAlso e.KeyCode = Keys.A Then
            txtPlain.SelectAll()
        End If
    End Sub
End Class
End Namespace
