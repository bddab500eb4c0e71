' Reads and writes email campaigns, campaign–message links and mail statistics for the Database
' class. Every method branches on clsVersionInfo.AccessDB. The OLE path sends "EXECUTE name" text
' with bare parameter names and Access type names; the SQL Server path sends the bare procedure
' name with @-prefixed names and SQL types. In both paths, parameters build up in a 2-D string
' array through BuildParameterList and are then passed to GetDataSet or ExecSQLCommand.
' InsertCampaignSettings writes a campaign and then reads it back by GUID to learn its ID.
' CancelRunningCampaigns chains GetCampaign and UpdateCampaignSettings. With Option Strict Off,
' row values of type Object are converted to property types at run time, without casts.
Option Strict Off

Imports System.Data.SqlClient

Namespace EMP
Partial Public Class Database

    ''' <summary>
    ''' Loads one campaign by ID through pGetCampaign and copies the first returned row into a new
    ''' Campaign. If the dataset is empty or its first row cannot be read, the Campaign is returned
    ''' as constructed, never Nothing, so callers cannot tell a missing ID from a default object.
    ''' </summary>
    Public Function GetCampaign(ByVal intCampaignID As Integer) As Campaign
        Dim strSQL As String = ""
        Dim arrParams(,) As String = Nothing
        Dim clsC As New Campaign
        Dim dsC As DataSet
        Dim drowC As DataRow

        If clsVersionInfo.AccessDB = True Then
            strSQL = "EXECUTE pGetCampaign"
            ' The size argument is omitted here, while the SQL Server branch passes 4 for the int
            ' parameter.
            clsOLE.BuildParameterList(arrParams, "inCampaignID", "Number", , CStr(intCampaignID))
            dsC = clsOLE.GetDataSet(strSQL, arrParams)
        Else
            strSQL = "pGetCampaign"
            clsSQL.BuildParameterList(arrParams, "@inCampaignID", "int", 4, CStr(intCampaignID))
            dsC = clsSQL.GetDataSet(strSQL, arrParams)
        End If

        ' The empty Then branch is deliberate: an empty result skips all field copying and falls
        ' through to cleanup.
        If blnDatasetIsEmpty(dsC) Then
        Else
            Try
                ' Rows(0) throws when the table has no rows. The GoTo then skips the field copies
                ' so the default Campaign is returned.
                drowC = dsC.Tables(0).Rows(0)
            Catch ex As Exception
                GoTo cleanup
            End Try

            ' These assignments are outside any Try. A value that cannot be converted to its
            ' property's type, such as a DBNull going into a numeric property, raises an exception
            ' that reaches the caller.
            clsC.CampaignID = drowC("CampaignID")
            clsC.CampaignName = drowC("CampaignName")
            clsC.ScheduleEnabled = drowC("ScheduleEnabled")
            clsC.RepeatEvery = drowC("RepeatEvery")
            clsC.RepeatInterval = drowC("RepeatInterval")
            clsC.UnsubscribeCount = drowC("UnsubscribeCount")
            clsC.BounceBackCount = drowC("BounceBackCount")
            clsC.MessageCount = drowC("MessageCount")
            clsC.SuccessCount = drowC("SuccessCount")
            clsC.FailureCount = drowC("FailureCount")
            clsC.ThrottleEnabled = drowC("ThrottleEnabled")
            clsC.ThrottleEvery = drowC("ThrottleEvery")
            clsC.ThrottleNumber = drowC("ThrottleNumber")
            clsC.GUID = drowC("GUID")
            clsC.Status = drowC("Status")
            clsC.OpenTracking = drowC("OpenTracking")
            clsC.SendOnce = CBool(drowC("SendOnce"))

            ' The three dates share one Try, so the first failure stops the rest. For example, if
            ' StartDate converts but LastRun is DBNull, StartTime and StartDate keep their values
            ' and LastRun keeps its default. If StartTime fails, none of the three is set.
            Try
                clsC.StartTime = CDate(drowC("StartTime"))
                clsC.StartDate = CDate(drowC("StartDate"))
                clsC.LastRun = CDate(drowC("LastRun"))
            Catch ex As Exception
            End Try
        End If

' Reached both after normal copying and from the GoTo above. Only the local DataSet reference is
' cleared; the Campaign is returned either way.
cleanup:
        dsC = Nothing
        Return clsC
    End Function

    ''' <summary>
    ''' Runs pRemoveCampScheduled for one campaign ID. Any exception is shown in a message box and
    ''' swallowed, so the caller continues without knowing whether the command succeeded.
    ''' </summary>
    Public Sub RemoveCampaignScheduled(ByVal intCID As Integer)
        Dim strSQL As String
        Dim arrParams(,) As String = Nothing


        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pRemoveCampScheduled"
            clsOLE.BuildParameterList(arrParams, "inCampaignID", "Number", 0, CStr(intCID))

            Try
                clsOLE.ExecSQLCommand(strSQL, arrParams)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            strSQL = "pRemoveCampScheduled"
            clsSQL.BuildParameterList(arrParams, "@inCampaignID", "int", 0, CStr(intCID))

            Try
                clsSQL.ExecSQLCommand(strSQL, arrParams)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Unlike its neighbours, this uses the same inline SELECT text on both paths rather than a
    ''' stored procedure; only the parameter name and type differ. The DataSet is returned as is, so
    ''' callers must handle an empty table.
    ''' </summary>
    Public Function GetSavedMessageIDsForCampaign(ByVal intCampaignID As Integer) As DataSet
        Dim strSQL As String = ""
        Dim arrParams(,) As String = Nothing

        If clsVersionInfo.AccessDB = True Then
            strSQL = "SELECT SavedMessageID FROM CampaignMessage WHERE CampaignID = @CampaignID"
            clsOLE.BuildParameterList(arrParams, "CampaignID", "Number", 0, CStr(intCampaignID))
            Return clsOLE.GetDataSet(strSQL, arrParams)
        Else
            strSQL = "SELECT SavedMessageID FROM CampaignMessage WHERE CampaignID = @CampaignID"
            clsSQL.BuildParameterList(arrParams, "@CampaignID", "int", 4, CStr(intCampaignID))
            Return clsSQL.GetDataSet(strSQL, arrParams)
        End If
    End Function

    ''' <summary>
    ''' Returns the saved messages linked to a campaign through pGetSavedMsgsForCamp. Nothing is
    ''' caught, so a failing query throws to the caller.
    ''' </summary>
    Public Function GetSavedMessagesForCampaign(ByVal intCampaignID As Integer) As DataSet
        Dim strSQL As String = ""
        Dim arrParams(,) As String = Nothing

        If clsVersionInfo.AccessDB = True Then
            strSQL = "EXECUTE pGetSavedMsgsForCamp"
            clsOLE.BuildParameterList(arrParams, "inCampaignID", "Number", 0, CStr(intCampaignID))
            Return clsOLE.GetDataSet(strSQL, arrParams)
        Else
            strSQL = "pGetSavedMsgsForCamp"
            clsSQL.BuildParameterList(arrParams, "@inCampaignID", "int", 4, CStr(intCampaignID))
            Return clsSQL.GetDataSet(strSQL, arrParams)
        End If

    End Function

    ''' <summary>
    ''' Inserts a new campaign, then looks it up by GUID and returns its CampaignID, or 0 if the
    ''' lookup finds no row. The GUID therefore has to be filled in, and distinct from other
    ''' campaigns, before the call. Errors from the insert are not caught here. Schedule fields are
    ''' not taken from clsC: scheduling is stored as disabled, the start is set to now and repeat to
    ''' zero.
    ''' </summary>
    Public Function InsertCampaignSettings(ByVal clsC As Campaign) As Integer
        Dim strSQL As String = ""
        Dim dsC As DataSet
        Dim drowC As DataRow
        Dim arrParams(,) As String = Nothing

        If clsVersionInfo.AccessDB = True Then
            strSQL = "EXECUTE pInsertCampaign"
            clsOLE.BuildParameterList(arrParams, "inCampaignName", "Text", 50, clsC.CampaignName)
            clsOLE.BuildParameterList(arrParams, "inThrottleEnabled", "Yes/No", 1, CStr(clsC.ThrottleEnabled))
            ' With throttling disabled, zeros are sent whatever ThrottleEvery and ThrottleNumber
            ' hold on the object.
            If clsC.ThrottleEnabled Then
                clsOLE.BuildParameterList(arrParams, "inThrottleEvery", "Number", , CStr(clsC.ThrottleEvery))
                clsOLE.BuildParameterList(arrParams, "inThrottleNumber", "Number", , CStr(clsC.ThrottleNumber))
            Else
                clsOLE.BuildParameterList(arrParams, "inThrottleEvery", "Number", , CStr(0))
                clsOLE.BuildParameterList(arrParams, "inThrottleNumber", "Number", , CStr(0))
            End If
            clsOLE.BuildParameterList(arrParams, "inGUID", "Text", 100, clsC.GUID)
            ' Boolean.Parse("False") yields False, so CStr sends the string "False".
            clsOLE.BuildParameterList(arrParams, "inScheduleEnabled", "Yes/No", , CStr(Boolean.Parse("False")))
            ' Access receives the current time and date as separate short strings, whose format
            ' follows the current culture. The SQL Server branch sends the full CStr(Now) text to
            ' both datetime parameters instead.
            clsOLE.BuildParameterList(arrParams, "inStartTime", "Text", , System.DateTime.Now.ToShortTimeString)
            clsOLE.BuildParameterList(arrParams, "inStartDate", "Text", , System.DateTime.Now.ToShortDateString)
            clsOLE.BuildParameterList(arrParams, "inRepeatEvery", "Number", , CStr(0))
            ' The empty repeat interval is sent as empty Text here, while the SQL Server branch
            ' sends int 0.
            clsOLE.BuildParameterList(arrParams, "inRepeatInterval", "Text", , "")
            clsOLE.BuildParameterList(arrParams, "inSendOnce", "Yes/No", , CStr(clsC.SendOnce))
            clsOLE.BuildParameterList(arrParams, "inStatus", "Number", , CStr(clsC.Status))
            clsOLE.BuildParameterList(arrParams, "inOpenTracking", "Yes/No", , CStr(clsC.OpenTracking))
            clsOLE.ExecSQLCommand(strSQL, arrParams)

        Else
            strSQL = "pInsertCampaign"
            clsSQL.BuildParameterList(arrParams, "@inCampaignName", "nvarchar", 50, clsC.CampaignName)
            clsSQL.BuildParameterList(arrParams, "@inThrottleEnabled", "bit", 1, CStr(clsC.ThrottleEnabled))
            If clsC.ThrottleEnabled Then
                clsSQL.BuildParameterList(arrParams, "@inThrottleEvery", "int", , CStr(clsC.ThrottleEvery))
                clsSQL.BuildParameterList(arrParams, "@inThrottleNumber", "int", , CStr(clsC.ThrottleNumber))
            Else
                clsSQL.BuildParameterList(arrParams, "@inThrottleEvery", "int", , CStr(0))
                clsSQL.BuildParameterList(arrParams, "@inThrottleNumber", "int", , CStr(0))
            End If
            clsSQL.BuildParameterList(arrParams, "@inGUID", "nvarchar", 100, clsC.GUID)
            clsSQL.BuildParameterList(arrParams, "@inScheduleEnabled", "bit", , CStr(Boolean.Parse("False")))
            clsSQL.BuildParameterList(arrParams, "@inStartTime", "datetime", 8, CStr(System.DateTime.Now))
            clsSQL.BuildParameterList(arrParams, "@inStartDate", "datetime", 8, CStr(System.DateTime.Now))
            clsSQL.BuildParameterList(arrParams, "@inRepeatEvery", "int", 4, CStr(0))
            clsSQL.BuildParameterList(arrParams, "@inRepeatInterval", "int", 4, CStr(0))
            clsSQL.BuildParameterList(arrParams, "inSendOnce", "bit", 1, CStr(clsC.SendOnce))
            clsSQL.BuildParameterList(arrParams, "@inStatus", "int", , CStr(clsC.Status))
            clsSQL.ExecSQLCommand(strSQL, arrParams)

        End If

        ' The parameter array is reset so the GUID lookup starts from a fresh list instead of
        ' adding to the insert's parameters.
        If clsVersionInfo.AccessDB Then
            arrParams = Nothing
            dsC = Nothing

            strSQL = "EXECUTE pGetCampaignByGUID"
            clsOLE.BuildParameterList(arrParams, "inGUID", "Text", , clsC.GUID)
            dsC = clsOLE.GetDataSet(strSQL, arrParams)

            Try
                drowC = dsC.Tables(0).Rows(0)
                ' Assigning to the function name sets the return value. A lookup that returns no
                ' row throws at Rows(0) and lands in the Catch.
                InsertCampaignSettings = CType(drowC("CampaignID"), Integer)
            Catch ex As Exception
                ' Zero is the failure signal for callers; it is also the result if CampaignID
                ' cannot be converted to Integer.
                InsertCampaignSettings = 0
            End Try
        Else
            arrParams = Nothing
            dsC = Nothing

            strSQL = "pGetCampaignByGUID"
            clsSQL.BuildParameterList(arrParams, "@inGUID", "nvarchar", , clsC.GUID)
            dsC = clsSQL.GetDataSet(strSQL, arrParams)

            Try
                drowC = dsC.Tables(0).Rows(0)
                InsertCampaignSettings = CType(drowC("CampaignID"), Integer)
            Catch ex As Exception
                InsertCampaignSettings = 0
            End Try
        End If
        dsC = Nothing

    End Function

    ''' <summary>
    ''' Only acts on the Access path. For each row whose Status is 2, it reloads the full campaign,
    ''' sets the status to Cancelled and saves it. With SQL Server the method does nothing.
    ''' </summary>
    Public Sub CancelRunningCampaigns()
        Dim strSQL As String = ""
        Dim clsC As New Campaign
        Dim dsC As DataSet
        Dim drowC As DataRow

        If clsVersionInfo.AccessDB = True Then
            strSQL = "SELECT CampaignID FROM Campaign WHERE Status = 2"
            dsC = clsOLE.GetDataSet(strSQL)

            For Each drowC In dsC.Tables(0).Rows
                ' The full reload matters because UpdateCampaignSettings rewrites every field.
                ' Saving a bare Campaign carrying only an ID would overwrite the name, schedule
                ' and throttle settings with defaults.
                clsC = GetCampaign(CType(drowC("CampaignID"), Integer))
                clsC.Status = Campaign.enumStatus.Cancelled
                UpdateCampaignSettings(clsC)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every stored setting of the campaign identified by clsC.CampaignID. Unlike the
    ''' insert, execution errors are shown in a message box and swallowed, so callers such as
    ''' CancelRunningCampaigns carry on after a failed update.
    ''' </summary>
    Public Sub UpdateCampaignSettings(ByVal clsC As Campaign)
        Dim strSQL As String = ""
        Dim arrParams(,) As String = Nothing

        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pUpdateCampaign"
            clsOLE.BuildParameterList(arrParams, "inCampaignName", "Text", 50, clsC.CampaignName)
            clsOLE.BuildParameterList(arrParams, "inThrottleEnabled", "Yes/No", 1, CStr(clsC.ThrottleEnabled))
            ' This uses the same throttle rule as the insert: the stored values are zeroed
            ' whenever throttling is off.
            If clsC.ThrottleEnabled Then
                clsOLE.BuildParameterList(arrParams, "inThrottleEvery", "Number", , CStr(clsC.ThrottleEvery))
                clsOLE.BuildParameterList(arrParams, "inThrottleNumber", "Number", , CStr(clsC.ThrottleNumber))
            Else
                clsOLE.BuildParameterList(arrParams, "inThrottleEvery", "Number", , CStr(0))
                clsOLE.BuildParameterList(arrParams, "inThrottleNumber", "Number", , CStr(0))
            End If
            clsOLE.BuildParameterList(arrParams, "inScheduleEnabled", "Yes/No", , CStr(clsC.ScheduleEnabled))
            ' CStr formats the dates with the current culture. Access receives them as Text, while
            ' SQL Server must parse that same text as datetime.
            clsOLE.BuildParameterList(arrParams, "inStartTime", "Text", , CStr(clsC.StartTime))
            clsOLE.BuildParameterList(arrParams, "inStartDate", "Text", , CStr(clsC.StartDate))
            clsOLE.BuildParameterList(arrParams, "inRepeatEvery", "Number", , CStr(clsC.RepeatEvery))
            clsOLE.BuildParameterList(arrParams, "inRepeatInterval", "Text", , clsC.RepeatInterval)
            clsOLE.BuildParameterList(arrParams, "inSendOnce", "Yes/No", , CStr(clsC.SendOnce))
            clsOLE.BuildParameterList(arrParams, "inStatus", "Number", , CStr(clsC.Status))
            clsOLE.BuildParameterList(arrParams, "inOpenTracking", "Yes/No", , CStr(clsC.OpenTracking))
            clsOLE.BuildParameterList(arrParams, "inCampaignID", "Number", , CStr(clsC.CampaignID))

            Try
                clsOLE.ExecSQLCommand(strSQL, arrParams)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            strSQL = "pUpdateCampaign"
            clsSQL.BuildParameterList(arrParams, "@inCampaignName", "nvarchar", 50, clsC.CampaignName)
            clsSQL.BuildParameterList(arrParams, "@inThrottleEnabled", "bit", 1, CStr(clsC.ThrottleEnabled))
            If clsC.ThrottleEnabled Then
                clsSQL.BuildParameterList(arrParams, "@inThrottleEvery", "int", , CStr(clsC.ThrottleEvery))
                clsSQL.BuildParameterList(arrParams, "@inThrottleNumber", "int", , CStr(clsC.ThrottleNumber))
            Else
                clsSQL.BuildParameterList(arrParams, "@inThrottleEvery", "int", , CStr(0))
                clsSQL.BuildParameterList(arrParams, "@inThrottleNumber", "int", , CStr(0))
            End If
            clsSQL.BuildParameterList(arrParams, "@inScheduleEnabled", "bit", , CStr(clsC.ScheduleEnabled))
            clsSQL.BuildParameterList(arrParams, "@inStartTime", "datetime", 8, CStr(clsC.StartTime))
            clsSQL.BuildParameterList(arrParams, "@inStartDate", "datetime", 8, CStr(clsC.StartDate))
            clsSQL.BuildParameterList(arrParams, "@inRepeatEvery", "int", 4, CStr(clsC.RepeatEvery))
            clsSQL.BuildParameterList(arrParams, "@inRepeatInterval", "nvarchar", , clsC.RepeatInterval)
            clsSQL.BuildParameterList(arrParams, "@inSendOnce", "bit", 1, CStr(clsC.SendOnce))
            clsSQL.BuildParameterList(arrParams, "@inStatus", "int", , CStr(clsC.Status))
            clsSQL.BuildParameterList(arrParams, "@inCampaignID", "int", 4, CStr(clsC.CampaignID))

            Try
                clsSQL.ExecSQLCommand(strSQL, arrParams)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Links a saved message to a campaign by running pDeleteCampMsg and then pInsertCampMsg with
    ''' the same pair of IDs. Calling it twice for one pair runs the delete before each insert. A
    ''' message ID of 0 returns before anything runs.
    ''' </summary>
    Public Sub InsertCampaignMessage(ByVal intCid As Integer, ByVal intMid As Integer)

        Dim strSQL As String = ""
        Dim arrParams(,) As String = Nothing

        If intMid = 0 Then Exit Sub

        If clsVersionInfo.AccessDB Then
            arrParams = Nothing
            strSQL = "EXECUTE pDeleteCampMsg"
            clsOLE.BuildParameterList(arrParams, "inCampaignID", "Number", 0, CStr(intCid))
            clsOLE.BuildParameterList(arrParams, "inSavedMessageID", "Number", 0, CStr(intMid))
            Try
                ' A failed delete is only reported; the insert below is still attempted.
                clsOLE.ExecSQLCommand(strSQL, arrParams)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' The parameter list built for the delete is reused unchanged, so both procedures
            ' receive the same campaign and message IDs in the same order.
            strSQL = "EXECUTE pInsertCampMsg"
            Try
                clsOLE.ExecSQLCommand(strSQL, arrParams)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            arrParams = Nothing
            strSQL = "pDeleteCampMsg"
            clsSQL.BuildParameterList(arrParams, "@inCampaignID", "int", 0, CStr(intCid))
            clsSQL.BuildParameterList(arrParams, "@inSavedMessageID", "int", 0, CStr(intMid))
            Try
                clsSQL.ExecSQLCommand(strSQL, arrParams)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            strSQL = "pInsertCampMsg"
            Try
                clsSQL.ExecSQLCommand(strSQL, arrParams)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Runs only the delete step of InsertCampaignMessage. Unlike that method, there is no zero-ID
    ''' guard, and errors are shown and swallowed.
    ''' </summary>
    Public Sub DeleteCampaignMessage(ByVal intCID As Integer, ByVal intMID As Integer)
        Dim strSQL As String = ""
        Dim arrParams(,) As String = Nothing

        If clsVersionInfo.AccessDB = True Then
            arrParams = Nothing
            strSQL = "EXECUTE pDeleteCampMsg"
            clsOLE.BuildParameterList(arrParams, "inCampaignID", "Number", 0, CStr(intCID))
            clsOLE.BuildParameterList(arrParams, "inSavedMessageID", "Number", 0, CStr(intMID))
            Try
                clsOLE.ExecSQLCommand(strSQL, arrParams)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            arrParams = Nothing
            strSQL = "pDeleteCampMsg"
            clsSQL.BuildParameterList(arrParams, "@inCampaignID", "int", 0, CStr(intCID))
            clsSQL.BuildParameterList(arrParams, "@inSavedMessageID", "int", 0, CStr(intMID))
            Try
                clsSQL.ExecSQLCommand(strSQL, arrParams)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads POP settings through pGetPopSettings without parameters and returns the DataSet
    ''' unchanged.
    ''' </summary>
    Public Function GetPopSettings() As DataSet
        Dim strSQL As String = ""
        Dim arrParams(,) As String = Nothing

        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pGetPopSettings"
            Return clsOLE.GetDataSet(strSQL)
        Else
            strSQL = "pGetPopSettings"
            Return clsSQL.GetDataSet(strSQL)
        End If
    End Function


    ''' <summary>
    ''' For each address in emails, runs one statistics procedure chosen by type: "U" runs
    ''' pUpdateUnsubscribe and "B" runs pUpdateBounce. Execution is not wrapped in Try, so an
    ''' exception on one address stops the loop and later addresses are not processed. An empty list
    ''' runs nothing.
    ''' </summary>
    Public Sub UpdateCampaignStats(ByRef emails As ArrayList, ByRef type As String)
        Dim strSQL As String = CStr(True)
        Dim arrParams(,) As String = Nothing

        For Each Item As String In emails

            ' The list is cleared on every pass so each call carries only the current address.
            arrParams = Nothing

            If clsVersionInfo.AccessDB Then
                ' The Access Text parameter is sent without a size, while the SQL Server nvarchar
                ' parameter is declared as 255.
                clsOLE.BuildParameterList(arrParams, "inEmail", "Text", , CStr(Item))
            Else
                clsSQL.BuildParameterList(arrParams, "@inEmail", "nvarchar", 255, CStr(Item))
            End If

            ' The procedure text is chosen after the parameter is built. Both depend only on type
            ' and the database flag, so each pass picks the same procedure.
            Select Case type
                Case "U"
                    If clsVersionInfo.AccessDB Then
                        strSQL = "EXECUTE pUpdateUnsubscribe"
                    Else
                        strSQL = "pUpdateUnsubscribe"
                    End If
                Case "B"
                    If clsVersionInfo.AccessDB Then
                        strSQL = "EXECUTE pUpdateBounce"
                    Else
                        strSQL = "pUpdateBounce"
                    End If
            End Select


            If clsVersionInfo.AccessDB Then
                clsOLE.ExecSQLCommand(strSQL, arrParams)
            Else
                clsSQL.ExecSQLCommand(strSQL, arrParams)
            End If
        Next
    End Sub

End Class
End Namespace
