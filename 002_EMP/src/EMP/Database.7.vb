' Partial Database methods that store a message in the temp tables, look up a group by name, read
' and save campaign results per campaign and email, and clear the outbox. Every method checks
' clsVersionInfo.AccessDB. The Access branch goes through clsOLE, using "EXECUTE" queries or
' inline SQL with Access type names. The other branch goes through clsSQL, using stored procedure
' names, @-prefixed parameters and SQL Server type names. Each statement's parameters are built by
' passing one varParameterList to successive BuildParameterList calls, and the list is set back to
' Nothing before the next statement so earlier entries are not reused. Lookups return Nothing when
' no row comes back, and SaveCampaignResult relies on that to choose between insert and update.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports EMP.MailUtilities


Namespace EMP
Partial Public Class Database

#Region "Temp"

    ''' <summary>
    ''' Inserts the message, reads its generated MessageID back by Guid, then writes one temp
    ''' message/group link row per group. The return value is that MessageID, or 0 when the
    ''' read-back fails. A failed insert is only shown in a MsgBox, and the method still goes on to
    ''' the Guid lookup.
    ''' </summary>
    Function InsertMessageToTemp(ByVal clsMessage As Message) As Integer
        Dim strSQLStatement As String = ""
        Dim varParameterList(,) As String = Nothing
        Dim dsIndentity As DataSet

        If clsVersionInfo.AccessDB Then
            strSQLStatement = "EXECUTE pInsertTempMessage"

            clsOLE.BuildParameterList(varParameterList, "inSubject", "Text", 0, clsMessage.Subject)
            clsOLE.BuildParameterList(varParameterList, "inFrom", "Text", 0, clsMessage.From)
            clsOLE.BuildParameterList(varParameterList, "inReplyTo", "Text", 0, clsMessage.ReplyTo)
            clsOLE.BuildParameterList(varParameterList, "inAttachment", "Memo", 0, clsMessage.Attachment)
            clsOLE.BuildParameterList(varParameterList, "inPlain", "Memo", 0, clsMessage.Plain)
            clsOLE.BuildParameterList(varParameterList, "inHTML", "Memo", 0, clsMessage.HTML)
            clsOLE.BuildParameterList(varParameterList, "inIsPlain", "Yes/No", 0, clsMessage.IsPlain)
            clsOLE.BuildParameterList(varParameterList, "inIsHTML", "Yes/No", 0, clsMessage.IsHTML)
            clsOLE.BuildParameterList(varParameterList, "inIsSent", "Yes/No", 0, clsMessage.IsSent)
            clsOLE.BuildParameterList(varParameterList, "inSentDate", "Date/Time", 0, clsMessage.SentDate)
            clsOLE.BuildParameterList(varParameterList, "inIsSaved", "Yes/No", 0, clsMessage.IsSaved)
            clsOLE.BuildParameterList(varParameterList, "inSavedDate", "Date/Time", 0, clsMessage.SavedDate)
            clsOLE.BuildParameterList(varParameterList, "inCreateDate", "Date/Time", 0, clsMessage.CreateDate)
            clsOLE.BuildParameterList(varParameterList, "inGuid", "Text", 0, clsMessage.Guid)
            clsOLE.BuildParameterList(varParameterList, "inCharset", "Text", 0, clsMessage.Charset)

            Try
                clsOLE.ExecSQLCommand(strSQLStatement, varParameterList, Nothing)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            ' Resetting MessageID here makes every later jump to Cleanup return 0 rather than a
            ' stale ID. Clearing varParameterList stops the fifteen insert parameters from being
            ' sent with the lookup.
            clsMessage.MessageID = 0
            varParameterList = Nothing
            dsIndentity = Nothing

            ' The Guid is the only link between the row just inserted and its generated ID, so it
            ' must identify a single temp message.
            strSQLStatement = "EXECUTE pGetTempMessageByGUID"

            clsOLE.BuildParameterList(varParameterList, "inGuid", "Text", 0, clsMessage.Guid)
            Try
                dsIndentity = clsOLE.GetDataSet(strSQLStatement, varParameterList, Nothing)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            Dim drCurRow As DataRow

            ' dsIndentity stays Nothing only when GetDataSet threw, which was already reported
            ' above.
            If dsIndentity Is Nothing Then GoTo Cleanup

            Try
                ' Only IndexOutOfRangeException is caught, which covers a result with no table or
                ' no row. Any other exception, such as a result without a MessageID column,
                ' propagates to the caller.
                drCurRow = dsIndentity.Tables(0).Rows(0)
                clsMessage.MessageID = drCurRow("MessageID")
            Catch ex As IndexOutOfRangeException
                MsgBox(ex.ToString)
                GoTo Cleanup
            End Try

            strSQLStatement = "EXECUTE pInsertTempMessageGroup"
            ' The list is rebuilt for each group because every call sends exactly two parameters.
            ' The first failing insert ends the loop, but links already written stay in place and
            ' the MessageID is still returned. For example, with groups 4, 7 and 9, a failure on 7
            ' leaves only the link to 4.
            For Each clsGroup As Group In clsMessage.Groups

                varParameterList = Nothing
                clsOLE.BuildParameterList(varParameterList, "inMessageID", "Number", 0, clsMessage.MessageID)
                clsOLE.BuildParameterList(varParameterList, "inGroupID", "Number", 0, clsGroup.ID)
                Try
                    clsOLE.ExecSQLCommand(strSQLStatement, varParameterList, Nothing)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    GoTo Cleanup
                End Try
            Next
        Else
            ' Runs the same three steps against SQL Server. Errors from the insert and link calls
            ' are shown as ex.Message, while the lookup shows ex.ToString.
            strSQLStatement = "pInsertTempMessage"

            clsSQL.BuildParameterList(varParameterList, "@inSubject", "nvarchar", 0, clsMessage.Subject)
            clsSQL.BuildParameterList(varParameterList, "@inFrom", "nvarchar", 0, clsMessage.From)
            clsSQL.BuildParameterList(varParameterList, "@inReplyTo", "nvarchar", 0, clsMessage.ReplyTo)
            clsSQL.BuildParameterList(varParameterList, "@inAttachment", "nvarchar", 0, clsMessage.Attachment)
            clsSQL.BuildParameterList(varParameterList, "@inPlain", "nvarchar", 0, clsMessage.Plain)
            clsSQL.BuildParameterList(varParameterList, "@inHTML", "nvarchar", 0, clsMessage.HTML)
            clsSQL.BuildParameterList(varParameterList, "@inIsPlain", "bit", 0, clsMessage.IsPlain)
            clsSQL.BuildParameterList(varParameterList, "@inIsHTML", "bit", 0, clsMessage.IsHTML)
            clsSQL.BuildParameterList(varParameterList, "@inIsSent", "bit", 0, clsMessage.IsSent)
            clsSQL.BuildParameterList(varParameterList, "@inSentDate", "datetime", 0, clsMessage.SentDate)
            clsSQL.BuildParameterList(varParameterList, "@inIsSaved", "bit", 0, clsMessage.IsSaved)
            clsSQL.BuildParameterList(varParameterList, "@inSavedDate", "datetime", 0, clsMessage.SavedDate)
            clsSQL.BuildParameterList(varParameterList, "@inCreateDate", "datetime", 0, clsMessage.CreateDate)
            clsSQL.BuildParameterList(varParameterList, "@inGuid", "nvarchar", 0, clsMessage.Guid)
            clsSQL.BuildParameterList(varParameterList, "@inCharset", "varchar", 0, clsMessage.Charset)

            Try
                clsSQL.ExecSQLCommand(strSQLStatement, varParameterList, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            clsMessage.MessageID = 0
            varParameterList = Nothing
            dsIndentity = Nothing

            strSQLStatement = "pGetTempMessageByGUID"

            clsSQL.BuildParameterList(varParameterList, "@inGuid", "nvarchar", 0, clsMessage.Guid)
            Try
                dsIndentity = clsSQL.GetDataSet(strSQLStatement, varParameterList, Nothing)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            Dim drCurRow As DataRow

            If dsIndentity Is Nothing Then GoTo Cleanup

            Try
                drCurRow = dsIndentity.Tables(0).Rows(0)
                clsMessage.MessageID = drCurRow("MessageID")
            Catch ex As IndexOutOfRangeException
                MsgBox(ex.ToString)
                GoTo Cleanup
            End Try

            strSQLStatement = "pInsertTempMessageGroup"
            For Each clsGroup As Group In clsMessage.Groups

                varParameterList = Nothing
                clsSQL.BuildParameterList(varParameterList, "@inMessageID", "int", 0, clsMessage.MessageID)
                clsSQL.BuildParameterList(varParameterList, "@inGroupID", "int", 0, clsGroup.ID)
                Try
                    clsSQL.ExecSQLCommand(strSQLStatement, varParameterList, Nothing)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    GoTo Cleanup
                End Try
            Next
        End If

' Shared exit for both branches and every failure jump, so the result is always whatever MessageID
' currently holds.
Cleanup:
        dsIndentity = Nothing

        Return clsMessage.MessageID
    End Function

#End Region

#Region "Group Function"

    ''' <summary>
    ''' Returns a Group whose ID comes from the first result row and whose Name is strName exactly
    ''' as passed, not as stored. Any failure, whether in the query or in reading the row, returns
    ''' Nothing.
    ''' </summary>
    Public Function GetGroupByName(ByVal strName As String) As Group
        Dim strSQLStatement As String = ""
        Dim varParameterList(,) As String = Nothing
        Dim clsThisGroup As New Group
        Dim dsGroup As DataSet
        Dim drGroup As DataRow
        If clsVersionInfo.AccessDB Then
            strSQLStatement = "EXECUTE pGetGroupID"

            clsOLE.BuildParameterList(varParameterList, "inName", "Text", 0, strName)
            Try
                dsGroup = clsOLE.GetDataSet(strSQLStatement, varParameterList, Nothing)
            Catch ex As Exception
                clsThisGroup = Nothing
                GoTo Cleanup
            End Try
        Else
            strSQLStatement = "pGetGroupID"

            clsSQL.BuildParameterList(varParameterList, "@inName", "nvarchar", 0, strName)
            Try
                dsGroup = clsSQL.GetDataSet(strSQLStatement, varParameterList, Nothing)
            Catch ex As Exception
                clsThisGroup = Nothing
                GoTo Cleanup
            End Try
        End If

        ' This point is reached only when GetDataSet returned. An empty result, a missing table or
        ' a missing ID column all land in the Catch and yield Nothing.
        Try
            drGroup = dsGroup.Tables(0).Rows(0)
            clsThisGroup.ID = drGroup("ID")
            clsThisGroup.Name = strName
        Catch ex As Exception
            clsThisGroup = Nothing
        End Try

Cleanup:
        dsGroup = Nothing

        Return clsThisGroup
    End Function


#End Region

#Region "Campaign Result"

    ''' <summary>
    ''' Reads the single row for a campaign and email pair, or returns Nothing when there is none.
    ''' GetDataSet itself is not wrapped in a Try, so query errors reach the caller. A Nothing
    ''' dataset fails on Tables and is treated as "no row".
    ''' </summary>
    Function GetCampaignResult(ByVal intCampaignID As Integer, _
                               ByVal strEmail As String) As CampaignResult
        Dim clsCR As New CampaignResult
        Dim strSQLStatement As String = ""
        Dim varParameterList(,) As String = Nothing
        Dim dsCR As DataSet = Nothing
        Dim drCR As DataRow = Nothing

        If clsVersionInfo.AccessDB Then
            ' OLE DB binds parameters by position, not by name, so the BuildParameterList calls
            ' below must keep the order in which the placeholders appear in this text.
            strSQLStatement = "SELECT CampaignResult.* " & _
                              "FROM CampaignResult " & _
                              "WHERE CampaignResult.CampaignID=@inCampaignID AND CampaignResult.Email=@inEmail"

            clsOLE.BuildParameterList(varParameterList, "@inCampaignID", _
                                      "Number", 0, intCampaignID)

            clsOLE.BuildParameterList(varParameterList, "@inEmail", _
                                      "Text", 0, strEmail)

            dsCR = clsOLE.GetDataSet(strSQLStatement, varParameterList, Nothing)

            Try
                drCR = dsCR.Tables(0).Rows(0)
            Catch ex As Exception
                clsCR = Nothing
                GoTo Cleanup
            End Try

            ' Here CID and Email come from the arguments, not the row. Only this branch reads
            ' Opened and NumOpens, and a NULL NumOpens becomes 0.
            clsCR.CID = intCampaignID
            clsCR.Email = strEmail
            clsCR.Success = drCR("Success")
            clsCR.Bounced = drCR("Bounced")
            clsCR.Unsubscribed = drCR("Unsubscribed")
            clsCR.Opened = drCR("Opened")
            clsCR.NumOpens = IIf(drCR("NumOpens") Is System.DBNull.Value, 0, drCR("NumOpens"))

            ' Each date gets its own Try, so a date that cannot be read, such as a NULL column,
            ' leaves only that property at its default while the other reads continue.
            Try
                clsCR.LogDate = drCR("LogDate")
            Catch ex As Exception

            End Try

            Try
                clsCR.BounceDate = drCR("BounceDate")
            Catch ex As Exception

            End Try

            Try
                clsCR.UnsubscribeDate = drCR("UnsubscribeDate")
            Catch ex As Exception

            End Try

            Try
                clsCR.OpenDate = drCR("OpenDate")
            Catch ex As Exception
            End Try
        Else

            ' The SQL branch passes explicit sizes (4 and 255) and takes CID and Email from the
            ' returned row. It does not read Opened, OpenDate or NumOpens, so those keep their
            ' defaults.
            strSQLStatement = "pGetCampaignResult"

            clsSQL.BuildParameterList(varParameterList, "@inCampaignID", _
                                      "int", 4, intCampaignID)

            clsSQL.BuildParameterList(varParameterList, "@inEmail", _
                                      "nvarchar", 255, strEmail)

            dsCR = clsSQL.GetDataSet(strSQLStatement, varParameterList, Nothing)

            Try
                drCR = dsCR.Tables(0).Rows(0)
            Catch ex As Exception
                clsCR = Nothing
                GoTo Cleanup
            End Try


            ' Success, Bounced and Unsubscribed are read with no guard, so a NULL in any of them
            ' raises an exception out of this method.
            clsCR.CID = drCR("CampaignID")
            clsCR.Email = drCR("Email")
            clsCR.Success = drCR("Success")
            clsCR.Bounced = drCR("Bounced")
            clsCR.Unsubscribed = drCR("Unsubscribed")

            Try
                clsCR.LogDate = drCR("LogDate")
            Catch ex As Exception

            End Try

            Try
                clsCR.BounceDate = drCR("BounceDate")
            Catch ex As Exception

            End Try

            Try
                clsCR.UnsubscribeDate = drCR("UnsubscribeDate")
            Catch ex As Exception

            End Try
        End If
Cleanup:
        dsCR = Nothing

        Return clsCR
    End Function

    ''' <summary>
    ''' On Access, this returns the earliest row for strEmail whose LogDate is after strDate,
    ''' because TOP 1 is combined with an ascending ORDER BY LogDate. It returns Nothing when no
    ''' such row exists. With AccessDB off, no query runs and a new empty CampaignResult is returned
    ''' instead of Nothing.
    ''' </summary>
    Function GetMaxCampaignResult(ByVal strEmail As String, _
                                  ByVal strDate As String) As CampaignResult
        Dim clsCR As New CampaignResult
        Dim strSQLStatement As String = ""
        Dim varParameterList(,) As String = Nothing
        Dim dsCR As DataSet = Nothing
        Dim drCR As DataRow = Nothing

        If clsVersionInfo.AccessDB Then
            strSQLStatement = "SELECT TOP 1 CampaignResult.* " & _
                              "FROM CampaignResult " & _
                              "WHERE CampaignResult.Email=@inEmail AND CampaignResult.LogDate > @inLogDate " & _
                              "ORDER BY LogDate"

            ' The names have no @ while the SQL text does, which still works because OLE DB
            ' matches parameters by position. The email must therefore come before the date.
            clsOLE.BuildParameterList(varParameterList, "inEmail", _
                                      "Text", 0, strEmail)

            ' strDate is passed as text with the Date/Time type, so it must be in a form the
            ' provider can parse as a date.
            clsOLE.BuildParameterList(varParameterList, "inLogDate", _
                                      "Date/Time", 0, strDate)

            dsCR = clsOLE.GetDataSet(strSQLStatement, varParameterList, Nothing)

            Try
                drCR = dsCR.Tables(0).Rows(0)
            Catch ex As Exception
                clsCR = Nothing
                GoTo Cleanup
            End Try


            clsCR.CID = drCR("CampaignID")
            clsCR.Email = drCR("Email")
            clsCR.Success = drCR("Success")
            clsCR.Bounced = drCR("Bounced")
            clsCR.Unsubscribed = drCR("Unsubscribed")

            Try
                clsCR.LogDate = drCR("LogDate")
            Catch ex As Exception

            End Try

            Try
                clsCR.BounceDate = drCR("BounceDate")
            Catch ex As Exception

            End Try

            Try
                clsCR.UnsubscribeDate = drCR("UnsubscribeDate")
            Catch ex As Exception

            End Try

        End If
Cleanup:
        dsCR = Nothing

        Return clsCR
    End Function


    ''' <summary>
    ''' Saves one result keyed by CID and Email. It calls GetCampaignResult first and inserts when
    ''' no row is found, otherwise it updates. Errors from ExecSQLCommand are not caught here.
    ''' </summary>
    Sub SaveCampaignResult(ByVal clsCR As CampaignResult)
        Dim varParameterList(,) As String = Nothing
        Dim strSQLStatement As String = ""

        If clsVersionInfo.AccessDB Then
            If GetCampaignResult(clsCR.CID, clsCR.Email) Is Nothing Then
                ' The Access insert fills only CampaignID, Email, Success and LogDate. The other
                ' columns get whatever the table provides.
                strSQLStatement = "INSERT INTO CampaignResult " & _
                                  "( CampaignID, Email, Success, LogDate )" & _
                                  "SELECT [inCampaignID], [inEmail], [inSuccess], [inLogDate]"

                clsOLE.BuildParameterList(varParameterList, _
                                          "inCampaignID", "Number", 0, clsCR.CID)

                clsOLE.BuildParameterList(varParameterList, _
                                          "inEmail", "Text", 0, clsCR.Email)

                clsOLE.BuildParameterList(varParameterList, _
                                          "inSuccess", "Yes/No", 0, clsCR.Success)

                ' The inserted LogDate is the current time rendered as a string, not
                ' clsCR.LogDate.
                clsOLE.BuildParameterList(varParameterList, _
                                          "inLogDate", "Date/Time", 0, Now.ToString)

                clsOLE.ExecSQLCommand(strSQLStatement, varParameterList, Nothing)
            Else
                ' The update overwrites all ten result columns from clsCR, including dates that
                ' were never set. The parameters below follow the placeholder order, and
                ' CampaignID and Email come last to match the WHERE clause.
                strSQLStatement = "UPDATE CampaignResult " & _
                                  "SET CampaignResult.Success = @inSuccess, " & _
                                  "CampaignResult.Bounced = @inBounced, " & _
                                  "CampaignResult.Unsubscribed = @inUnsubscribed, " & _
                                  "CampaignResult.LogDate = @inLogDate, " & _
                                  "CampaignResult.BounceDate = @inBDate, " & _
                                  "CampaignResult.UnsubscribeDate = @inUDate, " & _
                                  "CampaignResult.Opened = @inOpened, " & _
                                  "CampaignResult.OpenDate = @inOpenDate, " & _
                                  "CampaignResult.NumOpens = @inNumOpens " & _
                                 "WHERE CampaignResult.CampaignID=@inCampaignID " & _
                                 " AND  CampaignResult.Email =@inEmail"

                clsOLE.BuildParameterList(varParameterList, _
                                          "@inSuccess", "Yes/No", 0, clsCR.Success)

                clsOLE.BuildParameterList(varParameterList, _
                                          "@inBounced", "Yes/No", 0, clsCR.Bounced)

                clsOLE.BuildParameterList(varParameterList, _
                                          "@inUnsubscribed", "Yes/No", 0, clsCR.Unsubscribed)

                clsOLE.BuildParameterList(varParameterList, _
                                          "@inLogDate", "Date/Time", 0, clsCR.LogDate)

                clsOLE.BuildParameterList(varParameterList, _
                                          "@inBDate", "Date/Time", 0, clsCR.BounceDate)

                clsOLE.BuildParameterList(varParameterList, _
                                          "@inUDate", "Date/Time", 0, clsCR.UnsubscribeDate)

                clsOLE.BuildParameterList(varParameterList, _
                                          "@inOpened", "Yes/No", 0, clsCR.Opened)

                clsOLE.BuildParameterList(varParameterList, _
                                          "@inOpenDate", "Date/Time", 0, clsCR.OpenDate)

                clsOLE.BuildParameterList(varParameterList, _
                                          "@inNumOpens", "Number", 0, clsCR.NumOpens)

                clsOLE.BuildParameterList(varParameterList, _
                                          "@inCampaignID", "Number", 0, clsCR.CID)

                clsOLE.BuildParameterList(varParameterList, _
                                          "@inEmail", "Text", 0, clsCR.Email)

                clsOLE.ExecSQLCommand(strSQLStatement, varParameterList, Nothing)
            End If
        Else
            ' The SQL Server insert passes only CampaignID and Email. Success and the other fields
            ' in clsCR are not sent on this path.
            If GetCampaignResult(clsCR.CID, clsCR.Email) Is Nothing Then

                strSQLStatement = "pInsertCampaignResult"

                clsSQL.BuildParameterList(varParameterList, _
                                          "@inCampaignID", "int", 0, clsCR.CID)

                clsSQL.BuildParameterList(varParameterList, _
                                         "@inEmail", "nvarchar", 0, clsCR.Email)

                clsSQL.ExecSQLCommand(strSQLStatement, varParameterList, Nothing)

            Else

                ' This update sends Success, Bounced, Unsubscribed and the three dates plus the
                ' two keys. Opened, OpenDate and NumOpens are not passed, unlike the Access
                ' update.
                strSQLStatement = "pUpdateCampaignResult"

                clsSQL.BuildParameterList(varParameterList, _
                                         "@inSuccess", "bit", 0, clsCR.Success)

                clsSQL.BuildParameterList(varParameterList, _
                                         "@inBounced", "bit", 0, clsCR.Bounced)

                clsSQL.BuildParameterList(varParameterList, _
                                         "@inUnsubscribed", "bit", 0, clsCR.Unsubscribed)

                clsSQL.BuildParameterList(varParameterList, _
                                         "@inLogDate", "datetime", 0, clsCR.LogDate)
                clsSQL.BuildParameterList(varParameterList, _
                                         "@inBDate", "datetime", 0, clsCR.BounceDate)

                clsSQL.BuildParameterList(varParameterList, _
                                         "@inUDate", "datetime", 0, clsCR.UnsubscribeDate)

                clsSQL.BuildParameterList(varParameterList, _
                                         "@inCampaignID", "int", 0, clsCR.CID)

                clsSQL.BuildParameterList(varParameterList, _
                                         "@inEmail", "nvarchar", 0, clsCR.Email)

                clsSQL.ExecSQLCommand(strSQLStatement, varParameterList, Nothing)
            End If
        End If
    End Sub

#End Region

#Region "Outbox"

    ''' <summary>
    ''' Deletes the outbox entry for one message ID through the delete procedure on either database.
    ''' Nothing is caught, so a failed delete throws to the caller.
    ''' </summary>
    Sub DeleteMessageFromOutbox(ByVal intMessageID As Integer)
        Dim varParameterList(,) As String = Nothing
        Dim strSQLStatement As String = ""

        If clsVersionInfo.AccessDB Then
            strSQLStatement = "EXECUTE pDeleteFromOutbox"

            clsOLE.BuildParameterList(varParameterList, _
                                      "inMessageID", "Number", 0, intMessageID)

            clsOLE.ExecSQLCommand(strSQLStatement, varParameterList, Nothing)

        Else
            strSQLStatement = "pDeleteFromOutbox"

            clsSQL.BuildParameterList(varParameterList, _
                                      "@inMessageID", "int", 0, intMessageID)

            clsSQL.ExecSQLCommand(strSQLStatement, varParameterList, Nothing)

        End If

    End Sub

    ''' <summary>
    ''' Clears the outbox with no parameters. varParameterList is still Nothing when it is passed to
    ''' ExecSQLCommand.
    ''' </summary>
    Sub DeleteAllFromOutbox()
        Dim varParameterList(,) As String = Nothing
        Dim strSQLStatement As String = ""

        If clsVersionInfo.AccessDB Then
            strSQLStatement = "EXECUTE pDeleteAllFromOutbox"

            clsOLE.ExecSQLCommand(strSQLStatement, varParameterList, Nothing)

        Else
            strSQLStatement = "pDeleteAllFromOutbox"

            clsSQL.ExecSQLCommand(strSQLStatement, varParameterList, Nothing)

        End If
    End Sub

#End Region

End Class
End Namespace
