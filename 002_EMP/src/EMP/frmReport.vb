' Shows a window that lists campaigns and, for the chosen report kind, builds a two-column
' TabularReport and shows it in a print preview. The caller sets Report and then calls LoadList,
' which sets the title and fills the list. The Start button branches on the same stored integer to
' one of four Run methods. Each Run method reads the selected item's Tag as the ID, queries the
' shared Database instance and binds the first returned table's DefaultView. It then shows the
' preview modally and raises done, which the close button also raises, so the owner learns from
' that event when the form is finished.
Option Strict On
Option Explicit On 
Namespace EMP
Public Class frmReport
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Member values 1 to 5 match the literal Case values in LoadList, so the stored integer and
    ''' the enum can be compared with each other in btnStart_Click and RunSentReport.
    ''' </summary>
    Enum ReportType
        summary = 1
        bounceback = 2
        unsubscribe = 3
        success = 4
        failure = 5
    End Enum
    ''' <summary>
    ''' Holds the report kind as a plain integer. A value outside 1 to 5 leaves the list empty,
    ''' leaves the title unchanged and makes Start do nothing.
    ''' </summary>
    Private intReport As Integer
    ''' <summary>
    ''' Only LoadList, the Start branch and the close button read this form's state. The form never
    ''' closes itself, so the owner must handle done to hide or dispose it.
    ''' </summary>
    Public Delegate Sub finished()
    Public Event done As finished

    ''' <summary>
    ''' One Database instance per form, used for the campaign list and for every report query.
    ''' </summary>
    Dim clsDB As New Database

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Not validated. It must be set before LoadList, which reads the backing field to pick the
    ''' caption and title.
    ''' </summary>
    Public Property Report() As Integer
        Get
            Return intReport
        End Get
        Set(ByVal Value As Integer)
            intReport = Value
        End Set
    End Property
    ''' <summary>
    ''' Clears the list first, so calling it again after changing Report does not duplicate items.
    ''' Every kind loads the same campaign list, even where the caption says group; only the label
    ''' and window title change.
    ''' </summary>
    Public Sub LoadList()
        lbList.Items.Clear()
        Select Case intReport
            Case 1
                lblSelect.Text = "Select Campaign"
                Me.Text = "Campaign Summary"
                LoadCampaigns()
            Case 2
                lblSelect.Text = "Select Group"
                Me.Text = "Bounce Back Report"
                LoadCampaigns()
            Case 3
                lblSelect.Text = "Select Group"
                Me.Text = "Unsubscribe Report"
                LoadCampaigns()
            Case 4
                lblSelect.Text = "Send Successes"
                Me.Text = "Send Success Report"
                LoadCampaigns()
            Case 5
                lblSelect.Text = "Send Failures"
                Me.Text = "Send Failure Report"
                LoadCampaigns()
        End Select
    End Sub
    ''' <summary>
    ''' Rows(0) is read only as a probe. When the first table is missing or has no rows, the catch
    ''' returns early and leaves the list empty.
    ''' </summary>
    Private Sub LoadCampaigns()
        Dim strRateplan As String = ""
        Dim dsCampaign As DataSet = clsDB.GetCampaigns(False)
        Dim drCampaign As DataRow
        Try
            drCampaign = dsCampaign.Tables(0).Rows(0)
        Catch exp As Exception
            Exit Sub
        End Try
        For Each drCampaign In dsCampaign.Tables(0).Rows
            Dim MyListItem As ListViewItem = New ListViewItem()
            MyListItem.Text = CStr(drCampaign("CampaignName"))
            ' The Tag keeps the raw CampaignID object. Each Run method turns it back into an
            ' Integer with CInt.
            MyListItem.Tag = drCampaign("CampaignID")
            MyListItem.ImageIndex = 0
            lbList.Items.Add(MyListItem)
        Next
        dsCampaign = Nothing
    End Sub

    ''' <summary>
    ''' Success and failure share RunSentReport, which checks intReport again to tell them apart.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Select Case intReport
            Case ReportType.summary
                RunSummaryReport()
            Case ReportType.bounceback
                RunBounceBackReport()
            Case ReportType.unsubscribe
                RunUnsubscribeReport()
            Case ReportType.success, ReportType.failure
                RunSentReport()
        End Select
    End Sub

    ''' <summary>
    ''' Email and LogDate columns are added to a new table before querying. If the result has no
    ''' table, dtResult keeps this empty two-column table and the preview shows only the column
    ''' layout.
    ''' </summary>
    Private Sub RunSentReport()
        Dim strReportName As String = ""
        Dim bIsSuccess As Boolean
        Dim dvResult As DataView
        Dim dtResult As New DataTable
        Dim dsResult As DataSet
        Dim dreResult As DataRow
        Dim colEmail As New DataColumn("Email")
        Dim colLogDate As New DataColumn("LogDate")
        Dim colEmailInfo As ColumnInformation
        Dim colLogDateInfo As ColumnInformation
        Dim tabReport As New TabularReport
        Dim intCampaign As Integer = 0
        Dim strCampaign As String
        dtResult.Columns.Add(colEmail)
        dtResult.Columns.Add(colLogDate)
        ' Only kinds 4 and 5 reach here, so bIsSuccess is always set from one of these two cases.
        Select Case intReport
            Case ReportType.success
                bIsSuccess = True
                strReportName = "Email Send Successes"
            Case ReportType.failure
                bIsSuccess = False
                strReportName = "Email Send Failures"
        End Select
        ' With nothing selected, SelectedItems(0) throws and the user gets the prompt. For
        ' example, Tag 7 with text Spring for kind 4 queries campaign 7 and titles the report
        ' "Email Send Successes for Spring".
        Try
            intCampaign = CInt(lbList.SelectedItems(0).Tag)
            strCampaign = lbList.SelectedItems(0).Text
        Catch exp As Exception
            MsgBox("Please select a campaign.")
            Exit Sub
        End Try
        strReportName &= " for " & strCampaign
        Try
            intCampaign = CInt(lbList.SelectedItems(0).Tag)
        Catch exp As Exception
            MsgBox("Please select a campaign.")
            Exit Sub
        End Try
        dsResult = clsDB.rptGetSentResults(intCampaign, bIsSuccess)
        ' If Tables(0) exists, dtResult becomes the result table before the row probe. An empty
        ' result then still opens an empty preview rather than stopping.
        Try
            dtResult = dsResult.Tables(0)
            dreResult = dsResult.Tables(0).Rows(0)
        Catch exp As Exception

        End Try
        tabReport.DataView = dtResult.DefaultView
        ' The field name passed here must match a column name in the bound DataView.
        colEmailInfo = New ColumnInformation("Email", 3, StringAlignment.Near)
        colEmailInfo.DetailFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
        colLogDateInfo = New ColumnInformation("LogDate", 3, StringAlignment.Near)
        colLogDateInfo.DetailFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
        ' Same header height, footer height, fonts and maroon header as the other reports.
        ' DocumentName becomes the report's title text.
        With tabReport
            .ClearColumns()
            .AddColumn(colEmailInfo)
            .AddColumn(colLogDateInfo)
            .DetailBrush = Brushes.Black
            .HeaderHeight = 1
            .FooterHeight = 1
            .HeaderFont = New Font("Arial", 24, FontStyle.Regular, GraphicsUnit.Point)
            .HeaderBrush = Brushes.Maroon
            .DocumentName = strReportName
        End With

        ' ShowDialog blocks until the user closes the preview, so done is raised only after the
        ' report has been viewed.
        PrintPreviewDialog1.Document = tabReport

        PrintPreviewDialog1.WindowState = FormWindowState.Maximized

        'show our preview
        PrintPreviewDialog1.ShowDialog()
        RaiseEvent done()
        dtResult = Nothing

    End Sub
    ''' <summary>
    ''' Expects rptGetCampaignStats to return Header and Summary columns, shown as a label column
    ''' next to a value column.
    ''' </summary>
    Private Sub RunSummaryReport()
        Dim intSelectedCampaign As Integer = 0

        Try
            intSelectedCampaign = CInt(lbList.SelectedItems(0).Tag)
        Catch exp As Exception
            MsgBox("Please select a campaign.")
            Exit Sub
        End Try

        Dim dsResult As DataSet = clsDB.rptGetCampaignStats(intSelectedCampaign)
        Dim drResult As DataRow

        '//look at the first row in the data returned.

        Try
            ' An empty result is swallowed here, so the preview still opens with no detail rows.
            drResult = dsResult.Tables(0).Rows(0)
        Catch exp As Exception

        End Try


        'make a new tabular report
        Dim tabReport As New TabularReport

        'set the data source
        With tabReport
            '//tell the tabular report that the dataview is
            .DataView = dsResult.Tables(0).DefaultView
        End With
        'set up tablular columns

        'create a column and state the field name
        'set the format
        Dim colHeader As ColumnInformation
        Dim colSummary As ColumnInformation

        ' 16-point fonts, bold for the labels, set this report apart from the 12-point list
        ' reports.
        colHeader = New ColumnInformation("Header", 3, StringAlignment.Near)
        '//3 - near set
        colHeader.DetailFont = New Font("Arial", 16, FontStyle.Bold, GraphicsUnit.Point)

        colSummary = New ColumnInformation("Summary", 3, StringAlignment.Near)
        '//3 - near set
        colSummary.DetailFont = New Font("Arial", 16, FontStyle.Regular, GraphicsUnit.Point)

        With tabReport
            .ClearColumns()
            .AddColumn(colHeader)
            .AddColumn(colSummary)
            .DetailBrush = Brushes.Black
            .HeaderHeight = 1
            .FooterHeight = 1
            .HeaderFont = New Font("Arial", 24, FontStyle.Regular, GraphicsUnit.Point)
            .HeaderBrush = Brushes.Maroon
            .DocumentName = "Campaign Summary"
        End With

        PrintPreviewDialog1.Document = tabReport

        PrintPreviewDialog1.WindowState = FormWindowState.Maximized

        'show our preview
        PrintPreviewDialog1.ShowDialog()
        RaiseEvent done()
        dsResult = Nothing

    End Sub

    ''' <summary>
    ''' The Tag is passed to rptGetBounceBacks as the ID, although the prompt says group.
    ''' </summary>
    Private Sub RunBounceBackReport()
        Dim intSelectedCampaign As Integer = 0

        Try
            intSelectedCampaign = CInt(lbList.SelectedItems(0).Tag)
        Catch exp As Exception
            MsgBox("Please select a group.")
            Exit Sub
        End Try

        Dim dsResult As DataSet = clsDB.rptGetBounceBacks(intSelectedCampaign)
        Dim drResult As DataRow

        '//look at the first row in the data returned.

        Try
            drResult = dsResult.Tables(0).Rows(0)
        Catch exp As Exception

        End Try


        'make a new tabular report
        Dim tabReport As New TabularReport

        'set the data source
        Try
            ' The binding sits inside a Try. If the result has no first table, the user sees a
            ' message.
            With tabReport
                '//tell the tabular report that the dataview is
                .DataView = dsResult.Tables(0).DefaultView
            End With
        Catch exp As Exception
            ' Leaving here skips both the preview and the done event.
            MsgBox("Error retrieving data view.")
            Exit Sub
        End Try

        'set up tablular columns

        'create a column and state the field name
        'set the format
        Dim colEmail As ColumnInformation
        Dim colBounceDate As ColumnInformation

        colEmail = New ColumnInformation("Email", 3, StringAlignment.Near)
        '//3 - near set
        colEmail.DetailFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

        ' The field name BounceDate must match the result column for the dates to appear.
        colBounceDate = New ColumnInformation("BounceDate", 3, StringAlignment.Near)
        '//3 - near set
        colBounceDate.DetailFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

        With tabReport
            .ClearColumns()
            .AddColumn(colEmail)
            .AddColumn(colBounceDate)
            .DetailBrush = Brushes.Black
            .HeaderHeight = 1
            .FooterHeight = 1
            .HeaderFont = New Font("Arial", 24, FontStyle.Regular, GraphicsUnit.Point)
            .HeaderBrush = Brushes.Maroon
            ' The selected item is re-read for the title. It is still selected, because the
            ' preview has not opened yet.
            .DocumentName = "Bounce Backs for Campaign " & lbList.SelectedItems(0).Text
        End With

        PrintPreviewDialog1.Document = tabReport

        PrintPreviewDialog1.WindowState = FormWindowState.Maximized

        'show our preview
        PrintPreviewDialog1.ShowDialog()
        RaiseEvent done()
        dsResult = Nothing

    End Sub

    ''' <summary>
    ''' Same steps as the bounce-back report, but with rptGetUnbsubscribes and an UnsubscribeDate
    ''' column. Here the DataView binding is not wrapped in its own Try.
    ''' </summary>
    Private Sub RunUnsubscribeReport()
        Dim intSelectedCampaign As Integer = 0

        Try
            intSelectedCampaign = CInt(lbList.SelectedItems(0).Tag)
        Catch exp As Exception
            MsgBox("Please select a group.")
            Exit Sub
        End Try

        Dim dsResult As DataSet = clsDB.rptGetUnbsubscribes(intSelectedCampaign)
        Dim drResult As DataRow

        '//look at the first row in the data returned.

        Try
            drResult = dsResult.Tables(0).Rows(0)
        Catch exp As Exception

        End Try


        'make a new tabular report
        Dim tabReport As New TabularReport

        'set the data source
        With tabReport
            '//tell the tabular report that the dataview is
            .DataView = dsResult.Tables(0).DefaultView
        End With
        'set up tablular columns

        'create a column and state the field name
        'set the format
        Dim colEmail As ColumnInformation
        Dim colBounceDate As ColumnInformation

        colEmail = New ColumnInformation("Email", 3, StringAlignment.Near)
        '//3 - near set
        colEmail.DetailFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

        ' The variable name is reused from the bounce-back method, but the field bound is
        ' UnsubscribeDate.
        colBounceDate = New ColumnInformation("UnsubscribeDate", 3, StringAlignment.Near)
        '//3 - near set
        colBounceDate.DetailFont = New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)

        With tabReport
            .ClearColumns()
            .AddColumn(colEmail)
            .AddColumn(colBounceDate)
            .DetailBrush = Brushes.Black
            .HeaderHeight = 1
            .FooterHeight = 1
            .HeaderFont = New Font("Arial", 24, FontStyle.Regular, GraphicsUnit.Point)
            .HeaderBrush = Brushes.Maroon
            .DocumentName = "Unsubscribers for Campaign " & lbList.SelectedItems(0).Text.ToString
        End With

        PrintPreviewDialog1.Document = tabReport

        PrintPreviewDialog1.WindowState = FormWindowState.Maximized

        'show our preview
        PrintPreviewDialog1.ShowDialog()
        RaiseEvent done()
        dsResult = Nothing

    End Sub

    ''' <summary>
    ''' Raises done without running a report. Closing or hiding the form is left to the owner.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        RaiseEvent done()
    End Sub

    ''' <summary>
    ''' Centres the form using only the primary screen's working-area size, not its position. For
    ''' example, height 1041 and form height 400 give CInt(320.5), which rounds half to even, so Top
    ''' is 320.
    ''' </summary>
    Private Sub frmReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = CInt((Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2))
        Me.Left = CInt((Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2))
    End Sub

End Class
End Namespace
