' Downloads unsubscribe, open and bounce records from a web API, shows them in a grid and applies
' each record to the local database. LoadUnsubscribes, LoadReads and LoadBounces each follow the
' same path: reload settings, POST the SMTP user name and password as form fields, read the XML
' reply into the shared ds field, set a matching grid table style, then walk the rows while
' showing progress. The Close button sets blnCancel, and the loops pick it up between rows through
' Application.DoEvents. The export button later writes the email column of whatever the last load
' put in ds, using dg.Tag as the default file name.
Imports System.Text
Imports System.Net
Imports System.IO
Imports Mivitro.EMPToolbox

Namespace EMP
Public Class frmStats
    ''' <summary>
    ''' Database helper used for settings, dataset checks and every campaign-result read and write.
    ''' </summary>
    Dim clsDB As New Database
    ''' <summary>
    ''' Replaced with a fresh copy from clsDB at the start of each load, so settings changes between
    ''' loads are picked up.
    ''' </summary>
    Dim clsSettings As New Settings
    ''' <summary>
    ''' Each load appends its own page name to this base before creating the request.
    ''' </summary>
    Dim strBaseURL As String = "https://api-host.example/api/"
    ''' <summary>
    ''' Shared between the three load methods and btnExport_Click, so an export always reflects the
    ''' most recent successful load.
    ''' </summary>
    Dim ds As DataSet
    ''' <summary>
    ''' Public so other code can also stop a running load; each loop reads it after DoEvents, so a
    ''' Close click ends the loop before the next row is processed.
    ''' </summary>
    Public blnCancel As Boolean = False
    Dim afterCurrentCellChanged As Boolean = False

    ''' <summary>
    ''' Handles already-processed rows one at a time, so a cancel partway through leaves earlier
    ''' rows applied and later rows untouched.
    ''' </summary>
    Public Sub LoadUnsubscribes()
        Dim sb As New StringBuilder
        Dim strPostData As String = "", strPostResponse As String
        Dim Request As HttpWebRequest
        Dim Response As HttpWebResponse
        Dim Encoding As System.Text.Encoding
        Dim PostStream As Stream
        Dim EncodedPostData As Byte(), PostDataString As String
        Dim clsResult As New CampaignResult
        Dim ctr As Integer = 0, dr As DataRow = Nothing
        ' Cleared before the request so that a failed download does not leave the previous result
        ' set in ds.
        ds = Nothing
        lblStatus.Text = "Downloading..."
        lblStatus.Refresh()
        ' Lets the form repaint the status text before the request blocks the UI thread.
        Application.DoEvents()
        clsSettings = clsDB.GetSettings
        sb.Append(strBaseURL)
        sb.Append("usubscribes.aspx")
        Request = DirectCast(WebRequest.Create(sb.ToString), HttpWebRequest)
        Request.Method = "POST"
        ' UrlEncode keeps both values safe inside the form body, for example a space becomes "+"
        ' and "&" becomes "%26".
        PostDataString = "userid=" & WebUtility.UrlEncode(clsSettings.SMTPUserName) & "&" & _
                   "key=" & WebUtility.UrlEncode(clsSettings.SMTPPassword)

        'Create http post data
        EncodedPostData = Encoding.UTF8.GetBytes(PostDataString)
        Request.ContentType = "application/x-www-form-urlencoded"
        ' Must equal the byte count of the encoded body, not the string length, or the request
        ' stream write will not match the declared length.
        Request.ContentLength = EncodedPostData.Length
        Try
            PostStream = Request.GetRequestStream()
            PostStream.Write(EncodedPostData, 0, EncodedPostData.Length)
            PostStream.Close()
            ' Any network or HTTP error status surfaces here as an exception, is shown to the
            ' user, and ends the method before ds is created.
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
        Catch ex As Exception
            MsgBox(ex.Message)
            lblStatus.Text = "Failed to download statistics."
            lblStatus.Refresh()
            Exit Sub
        End Try
        ds = New DataSet
        Try
            ' ReadXml names each table after its repeating XML element, which is what
            ' SetTableStyle's mapping name has to match; the Finally closes the response even if
            ' parsing throws.
            ds.ReadXml(Response.GetResponseStream)
        Finally
            Response.Close()
        End Try
        ' Becomes the default export file name, so this load exports to "unsubscribes.txt".
        dg.Tag = "unsubscribes"

        If clsDB.blnDatasetIsEmpty(ds) = False Then
            SetTableStyle("unsubscribe")
            dg.DataSource = ds.Tables(0)
            dg.Refresh()
        Else
            lblStatus.Text = "No unsubscribe requests found."
            lblStatus.Refresh()
            Exit Sub
        End If
        Application.DoEvents()
        ' A reply whose first table is named "errors" is treated as no data, and the row loop is
        ' skipped.
        If ds.Tables(0).TableName = "errors" Then
            lblStatus.Text = "No opens (reads) found."
            lblStatus.Refresh()
            Exit Sub
        End If

        For ctr = 0 To ds.Tables(0).Rows.Count - 1
            Application.DoEvents()
            If blnCancel = True Then
                btnClose.Refresh()
                Exit Sub
            End If
            dr = ds.Tables(0).Rows(ctr)

            ' The counter is zero-based, so with five rows the status reads "0 of 5" through "4 of
            ' 5".
            lblStatus.Text = "Unsubscribing: " & ctr.ToString & " of " & ds.Tables(0).Rows.Count
            lblStatus.Refresh()
            clsDB.UnsubscribeByEmail(dr("email"))
            ' The lookup receives the raw email and the "created" value from the same row.
            clsResult = clsDB.GetMaxCampaignResult(dr("email"), dr("created"))
            If clsResult Is Nothing = False Then
                clsResult.Unsubscribed = True
                ' The "created" text is parsed and converted with ToLocalTime before being stored
                ' as the unsubscribe date.
                clsResult.UnsubscribeDate = DateTime.Parse(dr("created")).ToLocalTime
                clsDB.SaveCampaignResult(clsResult)
            End If
        Next
        lblStatus.Text = ds.Tables(0).Rows.Count.ToString & " unsubscribe requests since the last check. They'be been unsubscribed and added to reports."

        lblStatus.Refresh()
    End Sub

    ''' <summary>
    ''' Same request and cancel flow as LoadUnsubscribes, but each row adds one open to an existing
    ''' campaign result instead of unsubscribing.
    ''' </summary>
    Public Sub LoadReads()
        Dim sb As New StringBuilder
        Dim strPostData As String = "", strPostResponse As String
        Dim Request As HttpWebRequest
        Dim Response As HttpWebResponse
        Dim Encoding As System.Text.Encoding
        Dim PostStream As Stream
        Dim EncodedPostData As Byte(), PostDataString As String
        Dim clsResult As New CampaignResult
        Dim ctr As Integer = 0, dr As DataRow = Nothing
        ds = Nothing
        lblStatus.Text = "Downloading..."
        lblStatus.Refresh()
        Application.DoEvents()
        clsSettings = clsDB.GetSettings
        sb.Append(strBaseURL)
        sb.Append("opens.aspx")
        Request = DirectCast(WebRequest.Create(sb.ToString), HttpWebRequest)
        Request.Method = "POST"
        PostDataString = "userid=" & WebUtility.UrlEncode(clsSettings.SMTPUserName) & "&" & _
                   "key=" & WebUtility.UrlEncode(clsSettings.SMTPPassword)

        'Create http post data
        EncodedPostData = Encoding.UTF8.GetBytes(PostDataString)
        Request.ContentType = "application/x-www-form-urlencoded"
        Request.ContentLength = EncodedPostData.Length
        Try
            PostStream = Request.GetRequestStream()
            PostStream.Write(EncodedPostData, 0, EncodedPostData.Length)
            PostStream.Close()
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
        Catch ex As Exception
            MsgBox(ex.Message)
            lblStatus.Text = "Failed to download statistics."
            lblStatus.Refresh()
            Exit Sub
        End Try
        ds = New DataSet
        Try
            ds.ReadXml(Response.GetResponseStream)
        Finally
            Response.Close()
        End Try
        ' Default export name becomes "opens.txt".
        dg.Tag = "opens"

        If clsDB.blnDatasetIsEmpty(ds) = False Then
            SetTableStyle("open")
            dg.DataSource = ds.Tables(0)
            dg.Refresh()
        Else
            lblStatus.Text = "No opens (reads) found."
            lblStatus.Refresh()
            Exit Sub
        End If
        Application.DoEvents()
        If ds.Tables(0).TableName = "errors" Then
            lblStatus.Text = "No opens (reads) found."
            lblStatus.Refresh()
            Exit Sub
        End If

        For ctr = 0 To ds.Tables(0).Rows.Count - 1
            Application.DoEvents()
            If blnCancel = True Then
                btnClose.Refresh()
                Exit Sub
            End If
            dr = ds.Tables(0).Rows(ctr)

            lblStatus.Text = "Processing: " & ctr.ToString & " of " & ds.Tables(0).Rows.Count & " opens"
            lblStatus.Refresh()
            ' Matches on the numeric CampaignID and the email; rows with no matching campaign
            ' result are skipped without error.
            clsResult = clsDB.GetCampaignResult(CInt(dr("CampaignID")), CStr(dr("email")))
            If clsResult Is Nothing = False Then
                clsResult.Opened = True
                clsResult.OpenDate = CDate(dr("DateAdded"))
                ' Incremented once per row, so three rows for the same campaign and email add 3
                ' and leave OpenDate at the last of those rows' DateAdded values.
                clsResult.NumOpens += 1
                clsDB.SaveCampaignResult(clsResult)
            End If
        Next
        lblStatus.Text = ds.Tables(0).Rows.Count.ToString & " opens (reads) since the last check. They'be been processed and added to reports."

        lblStatus.Refresh()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid's only table style; the DataGrid applies a style only when MappingName
    ''' equals the bound DataTable's TableName, so these names must match the XML element names. Any
    ''' other name leaves no styles and the grid shows its default columns.
    ''' </summary>
    Private Sub SetTableStyle(ByVal strMappingName As String)
        Dim tStyle As New DataGridTableStyle
        ' The grid is unbound before its styles are replaced, and each caller binds the new table
        ' afterwards.
        dg.DataSource = Nothing
        dg.TableStyles.Clear()
        tStyle.MappingName = strMappingName
        Select Case strMappingName
            Case "unsubscribe"
                Dim ColumnGridText As New DataGridTextBoxColumn
                Dim ColumnGridText1 As New DataGridTextBoxColumn

                ColumnGridText.Width = 200
                ColumnGridText.MappingName = "email"
                ColumnGridText.HeaderText = "Email"
                ColumnGridText.TextBox.ReadOnly = True
                tStyle.GridColumnStyles.Add(ColumnGridText)

                ColumnGridText1.Width = 150
                ColumnGridText1.MappingName = "created"
                ColumnGridText1.HeaderText = "Date Unsubscribed"
                ColumnGridText1.TextBox.ReadOnly = True
                tStyle.GridColumnStyles.Add(ColumnGridText1)

                dg.TableStyles.Add(tStyle)
            Case "bounce"
                Dim ColumnGridText As New DataGridTextBoxColumn
                Dim ColumnGridText1 As New DataGridTextBoxColumn
                Dim ColumnGridText2 As New DataGridTextBoxColumn
                Dim ColumnGridText3 As New DataGridTextBoxColumn

                ' Status is added first, so it becomes the leftmost column even though it is
                ' declared last.
                ColumnGridText3.Width = 50
                ColumnGridText3.MappingName = "status"
                ColumnGridText3.HeaderText = "Status"
                ColumnGridText3.TextBox.ReadOnly = True
                tStyle.GridColumnStyles.Add(ColumnGridText3)

                ColumnGridText.Width = 200
                ColumnGridText.MappingName = "email"
                ColumnGridText.HeaderText = "Email"
                ColumnGridText.TextBox.ReadOnly = True
                tStyle.GridColumnStyles.Add(ColumnGridText)

                ColumnGridText1.Width = 150
                ColumnGridText1.MappingName = "created"
                ColumnGridText1.HeaderText = "Date Bounced"
                ColumnGridText1.TextBox.ReadOnly = True
                tStyle.GridColumnStyles.Add(ColumnGridText1)

                ColumnGridText2.Width = 400
                ColumnGridText2.MappingName = "reason"
                ColumnGridText2.HeaderText = "Reason"
                ColumnGridText2.TextBox.ReadOnly = True
                tStyle.GridColumnStyles.Add(ColumnGridText2)

                dg.TableStyles.Add(tStyle)
            Case "open"
                Dim ColumnGridText As New DataGridTextBoxColumn
                Dim ColumnGridText1 As New DataGridTextBoxColumn
                Dim ColumnGridText2 As New DataGridTextBoxColumn
                Dim ColumnGridText4 As New DataGridTextBoxColumn
                Dim ColumnGridText3 As New DataGridTextBoxColumn

                ColumnGridText.Width = 50
                ColumnGridText.MappingName = "CampaignID"
                ColumnGridText.HeaderText = "Campaign ID"
                ColumnGridText.TextBox.ReadOnly = True
                tStyle.GridColumnStyles.Add(ColumnGridText)

                ColumnGridText1.Width = 100
                ColumnGridText1.MappingName = "CampaignName"
                ColumnGridText1.HeaderText = "Campaign Name"
                ColumnGridText1.TextBox.ReadOnly = True
                tStyle.GridColumnStyles.Add(ColumnGridText1)

                ColumnGridText2.Width = 50
                ColumnGridText2.MappingName = "ContactID"
                ColumnGridText2.HeaderText = "Contact ID"
                ColumnGridText2.TextBox.ReadOnly = True
                tStyle.GridColumnStyles.Add(ColumnGridText2)

                ' Mapped as "Email" while LoadReads and the export read "email"; DataTable column
                ' lookup by name ignores case unless two columns differ only in case.
                ColumnGridText4.Width = 200
                ColumnGridText4.MappingName = "Email"
                ColumnGridText4.HeaderText = "Email"
                ColumnGridText4.TextBox.ReadOnly = True
                tStyle.GridColumnStyles.Add(ColumnGridText4)

                ColumnGridText3.Width = 100
                ColumnGridText3.MappingName = "DateAdded"
                ColumnGridText3.HeaderText = "Date Added"
                ColumnGridText3.TextBox.ReadOnly = True
                tStyle.GridColumnStyles.Add(ColumnGridText3)

                dg.TableStyles.Add(tStyle)
        End Select
        

    End Sub
    ''' <summary>
    ''' Like LoadUnsubscribes, but each bounced address is unsubscribed and its latest campaign
    ''' result is marked both unsubscribed and bounced.
    ''' </summary>
    Public Sub LoadBounces()
        Dim sb As New StringBuilder
        Dim strPostData As String = "", strPostResponse As String
        Dim Request As HttpWebRequest
        Dim Response As HttpWebResponse
        Dim Encoding As System.Text.Encoding
        Dim PostStream As Stream
        Dim EncodedPostData As Byte(), PostDataString As String
        Dim clsResult As CampaignResult
        Dim ctr As Integer = 0, dr As DataRow
        lblStatus.Text = "Downloading..."
        lblStatus.Refresh()
        Application.DoEvents()
        clsSettings = clsDB.GetSettings
        sb.Append(strBaseURL)
        sb.Append("bounces.aspx")
        Request = DirectCast(WebRequest.Create(sb.ToString), HttpWebRequest)
        Request.Method = "POST"
        PostDataString = "userid=" & WebUtility.UrlEncode(clsSettings.SMTPUserName) & "&" & _
                   "key=" & WebUtility.UrlEncode(clsSettings.SMTPPassword)

        'Create http post data
        EncodedPostData = Encoding.UTF8.GetBytes(PostDataString)
        Request.ContentType = "application/x-www-form-urlencoded"
        Request.ContentLength = EncodedPostData.Length
        Try
            PostStream = Request.GetRequestStream()
            PostStream.Write(EncodedPostData, 0, EncodedPostData.Length)
            PostStream.Close()
            Response = DirectCast(Request.GetResponse(), HttpWebResponse)
        Catch ex As Exception
            MsgBox(ex.Message)
            lblStatus.Text = "Failed to download bounced email statistics."
            lblStatus.Refresh()
            Exit Sub
        End Try
        ds = New DataSet
        Try
            ds.ReadXml(Response.GetResponseStream)
        Finally
            Response.Close()
        End Try
        ' Default export name becomes "bounce.txt".
        dg.Tag = "bounce"

        If clsDB.blnDatasetIsEmpty(ds) = False Then
            SetTableStyle("bounce")
            dg.DataSource = ds.Tables(0)
            dg.Refresh()
        Else
            lblStatus.Text = "No bounced emails found."
            lblStatus.Refresh()
            Exit Sub
        End If

        If ds.Tables(0).TableName = "errors" Then
            lblStatus.Text = "No opens (reads) found."
            lblStatus.Refresh()
            Exit Sub
        End If

        For ctr = 0 To ds.Tables(0).Rows.Count - 1
            Application.DoEvents()
            If blnCancel = True Then
                Exit Sub
            End If
            dr = ds.Tables(0).Rows(ctr)
            lblStatus.Text = "Unsubscribing: " & ctr.ToString & " of " & ds.Tables(0).Rows.Count
            lblStatus.Refresh()
            ' Single quotes are removed only for the unsubscribe call, so "o'neil@x" is passed as
            ' "oneil@x", while the lookup on the next line still gets the original text.
            clsDB.UnsubscribeByEmail(dr("email").ToString.Replace("'", ""))
            clsResult = clsDB.GetMaxCampaignResult(dr("email"), dr("created"))
            If clsResult Is Nothing = False Then
                clsResult.Unsubscribed = True
                clsResult.Bounced = True
                clsResult.BounceDate = DateTime.Parse(dr("created")).ToLocalTime
                clsDB.SaveCampaignResult(clsResult)
            End If
        Next
        lblStatus.Text = ds.Tables(0).Rows.Count.ToString & " bounced emails since the last check. They'be been unsubscribed and added to reports."

        lblStatus.Refresh()
    End Sub

    ''' <summary>
    ''' Keeps the grid filling the form and right-aligns the buttons under it. For example, an
    ''' 800x600 form with 50 and 40 pixel panels gives a 760x460 grid; with dg.Left 10 and 75-pixel
    ''' buttons, Close lands at 695 and Export at 610.
    ''' </summary>
    Private Sub frmStats_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        dg.Width = Me.Width - 40
        dg.Height = Me.Height - pnlTop.Height - pnlBottom.Height - 50
        btnClose.Left = dg.Left + (dg.Width) - (btnClose.Width)
        btnExport.Left = btnClose.Left - btnClose.Width - 10
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Unbinding first and then setting blnCancel lets a running load loop stop at its next
        ' DoEvents check; the form is hidden, not disposed, so it can be shown again.
        dg.DataSource = Nothing
        blnCancel = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Writes one address per line from the first table of the last loaded dataset, with no header
    ''' row.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim sw As StreamWriter = Nothing
        Dim ex As Exception
        Dim dr As DataRow
        If clsDB.blnDatasetIsEmpty(ds) = True Then
            MsgBox("Nothing to export.")
            Exit Sub
        End If
        sdSave.Filter = "Text Files (*.txt)|*.txt"
        sdSave.DefaultExt = ".txt"
        sdSave.Title = "Enter export file name."
        ' dg.Tag holds the name set by the last load, for example "bounce" suggests "bounce.txt".
        sdSave.FileName = dg.Tag & ".txt"
        If sdSave.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Guards against an OK result that still has an empty file name.
        If sdSave.FileName = "" Then Exit Sub
        Try
            sw = New StreamWriter(sdSave.FileName)
        Catch e1 As Exception
            ex = e1
            MsgBox(e1.Message)
        End Try
        ' If the file cannot be opened, the export stops after showing the error.
        If sw Is Nothing Then Exit Sub
        For Each dr In ds.Tables(0).Rows
            ' Every table these loads produce is read through the same "email" column name, which
            ' is why the export works for all three lists.
            sw.WriteLine(dr("email"))
        Next
        sw.Close()
    End Sub
End Class
End Namespace
