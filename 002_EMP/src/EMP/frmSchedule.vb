Namespace EMP
Public Class frmSchedule
	Inherits DevComponents.DotNetBar.Office2007Form

	Dim intCID As Integer = 0
	Dim clsDB As New Database()
	Dim clsVersion As New VersionInfo()

	Public Delegate Sub finished()
	Public Event done as finished

	Public Property CampaignID() As Integer
		Get
			Return intCID
		End Get
		Set(ByVal Value As Integer)
			intCID = Value
		End Set
	End Property

#Region "Form Business Functions"


	''' <summary>
	''' Cancel does not save and does not raise done.
	''' </summary>
	Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		' Close Form
		Me.Hide()
	End Sub

	''' <summary>
	''' For example, a 1080-high working area and a 300-high form give Top 390.
	''' </summary>
	Private Sub frmSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		' Position form on primary monitor screen
		Me.Top = CDbl(Screen.PrimaryScreen.WorkingArea.Height / 2) - CDbl(Me.Height / 2)
		Me.Left = CDbl(Screen.PrimaryScreen.WorkingArea.Width / 2) - CDbl(Me.Width / 2)
	End Sub
	''' <summary>
	''' CampaignID must be set first, because a value of 0 skips loading.
	''' </summary>
	Public Sub LoadSchedule()

		Dim dsData As DataSet
		Dim drData As DataRow
		Dim strLoadText As String = ""
		Dim strSelect(,) As String = Nothing

		'If nothing selected close form
		If intCID = 0 Then
		Else

			' Get schedule information to populate the form
            dsData = clsDB.GetSchedule(intCID)

            Try
                ' Select first row
                drData = dsData.Tables(0).Rows(0)
            Catch ex As Exception 'If no schedule row is found skip loading
                ' With no schedule row, the controls keep their current state, which is disabled
                ' from the designer on first load.
                GoTo LoadDone
            End Try

            ' Get schedule state (active or not active)
            chkSchedule.Checked = drData("ScheduleEnabled")

            ' Setting Checked above raises CheckedChanged only when the value changes, so
            ' ActivateControls is still called here to set the groups either way.
            If chkSchedule.Checked = False Then

                'If Schedule no active set default date values
                dpTime.Value = Date.Parse("1/1/1900 " & Now.ToShortTimeString)
                Call ActivateControls(False)

            Else
                Call ActivateControls(True)

                'Slect day on calendar
                If drData("StartDate").ToString <> "" Then calDay.SetDate(Date.Parse(drData("StartDate")))

                'Select start time
                If drData("StartTime").ToString <> "" Then dpTime.Value = Date.Parse(drData("StartTime"))

            End If
		End If

LoadDone:
		' Release objects here
		dsData = Nothing

	End Sub
	Private Sub SaveSchedule()

		Dim strInsert As String = ""
        Dim strSelect(,) As String = Nothing

		' Build query to insert or update data in existing record
        If clsVersion.AccessDB Then

            ' The Access path uses an EXECUTE prefix and parameter names without @, while the SQL
            ' Server path uses the bare procedure name and @ names.
            Dim clsOLE As New UtilOLE

            ' Build SQL query
            strInsert = "EXECUTE pSaveCampaignSchedule"

            ' Build parameters
            clsOLE.BuildParameterList(strSelect, "inScheduleEnabled", "Yes/No", 0, chkSchedule.Checked)
            ' Only the short time text is sent, so the date part of dpTime is dropped.
            clsOLE.BuildParameterList(strSelect, "inStartTime", "Text", 0, dpTime.Value.ToShortTimeString)
            ' SelectionStart is the first day of the calendar selection.
            clsOLE.BuildParameterList(strSelect, "inStartDate", "Text", 0, calDay.SelectionStart)
            ' This dialog saves a single start only, so the repeat values are always 0 and empty.
            clsOLE.BuildParameterList(strSelect, "inRepeatEvery", "Number", 0, 0)
            clsOLE.BuildParameterList(strSelect, "inRepeatInterval", "Text", 0, "")
            clsOLE.BuildParameterList(strSelect, "inCampaignID", "Number", 0, intCID)

            ' Save schedule information to the database
            clsOLE.ExecSQLCommand(strInsert, strSelect, Nothing)

        Else

            Dim clsSQL As New UtilSQL

            ' Build SQL query
            strInsert = "pSaveCampaignSchedule"

            ' Build parameters
            clsSQL.BuildParameterList(strSelect, "@inScheduleEnabled", "bit", 0, chkSchedule.Checked)
            clsSQL.BuildParameterList(strSelect, "@inStartTime", "datetime", 0, dpTime.Value.ToShortTimeString)
            clsSQL.BuildParameterList(strSelect, "@inStartDate", "datetime", 0, calDay.SelectionStart)
            clsSQL.BuildParameterList(strSelect, "@inRepeatEvery", "int", 0, 0)
            clsSQL.BuildParameterList(strSelect, "@inRepeatInterval", "ntext", 0, "")
            clsSQL.BuildParameterList(strSelect, "@inCampaignID", "int", 0, intCID)

            ' Save schedule information to the database
            clsSQL.ExecSQLCommand(strInsert, strSelect, Nothing)

        End If

        ' The form is hidden, not closed, so the same instance can be loaded and shown again.
        Me.Hide()
        RaiseEvent done()
	End Sub

	Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

		'Save Schedule
		SaveSchedule()

		' Close form and refesh
		RaiseEvent done()

	End Sub

	Private Sub chkSchedule_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSchedule.CheckedChanged

		ActivateControls(chkSchedule.Checked)

	End Sub
	Private Sub ActivateControls(ByVal blnActive As Boolean)

		' Enable or disable controls
		GroupBox1.Enabled = blnActive
		GroupBox2.Enabled = blnActive

		'Gray calender
		If blnActive = True Then
			calDay.BackColor = Color.White
		Else
			calDay.BackColor = Color.WhiteSmoke
		End If

	End Sub
#End Region

End Class
End Namespace
