' Saves messages to a saved-message store and keeps their group links in step with them. Each call
' uses clsVersionInfo.AccessDB to choose between an Access database driven through clsOLE and a
' SQL Server database driven through clsSQL. InsertMessageToSaved writes the message row, reads it
' back by its Guid to learn its MessageID, and then links that ID to each of the message's groups.
' UpdateSavedMessage rewrites the editable columns of the row keyed by MessageID and then rebuilds
' that message's group links. Failures caught here are shown in message boxes rather than
' rethrown.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.SqlTypes
Imports System.Text.RegularExpressions

Namespace EMP
Partial Public Class Database

    ''' <summary>
    ''' Returns the MessageID read back for the new row and also stores it on clsMessage. The Guid
    ''' is the only link between the insert and the lookup, so it must be set and unique before the
    ''' call. If the lookup finds no row, the method returns whatever MessageID the message already
    ''' held, and no group links are written.
    ''' </summary>
    Public Function InsertMessageToSaved(ByVal clsMessage As Message) As Integer

        Dim strCommand As String = ""
        Dim dsResults As DataSet
        Dim drResult As DataRow
        Dim strParamList(,) As String = Nothing

        ' In the Access branch the command text puts EXECUTE before the saved query name,
        ' parameter names have no @ prefix, and types use Access field type names such as Memo and
        ' Yes/No.
        If clsVersionInfo.AccessDB Then

            strCommand = "EXECUTE pInsertSavedMessage"
            ' OleDb matches parameters by position, so reordering these calls could shift values
            ' into the wrong inputs of the saved query.
            clsOLE.BuildParameterList(strParamList, "inSubject", _
                    "Text", 0, clsMessage.Subject)
            clsOLE.BuildParameterList(strParamList, "inFrom", _
                    "Text", 0, clsMessage.From)
            clsOLE.BuildParameterList(strParamList, "inReplyTo", _
                    "Text", 0, clsMessage.ReplyTo)
            clsOLE.BuildParameterList(strParamList, "inAttachment", _
                    "Memo", 0, clsMessage.Attachment)
            clsOLE.BuildParameterList(strParamList, "inPlain", _
                    "Memo", 0, clsMessage.Plain)
            clsOLE.BuildParameterList(strParamList, "inHTML", _
                    "Memo", 0, clsMessage.HTML)
            clsOLE.BuildParameterList(strParamList, "inIsPlain", _
                    "Yes/No", 0, clsMessage.IsPlain)
            clsOLE.BuildParameterList(strParamList, "inIsHTML", _
                    "Yes/No", 0, clsMessage.IsHTML)
            clsOLE.BuildParameterList(strParamList, "inIsSent", _
                    "Yes/No", 0, clsMessage.IsSent)
            clsOLE.BuildParameterList(strParamList, "inSentDate", _
                    "Date/Time", 0, clsMessage.SentDate)
            clsOLE.BuildParameterList(strParamList, "inIsSaved", _
                    "Yes/No", 0, clsMessage.IsSaved)
            clsOLE.BuildParameterList(strParamList, "inSavedDate", _
                    "Date/Time", 0, clsMessage.SavedDate)
            clsOLE.BuildParameterList(strParamList, "inCreateDate", _
                    "Date/Time", 0, clsMessage.CreateDate)
            clsOLE.BuildParameterList(strParamList, "inGuid", _
                    "Text", 0, clsMessage.Guid)
            clsOLE.BuildParameterList(strParamList, "inCharset", _
                    "Text", 0, clsMessage.Charset)
            clsOLE.BuildParameterList(strParamList, "inTemplate", _
                    "Text", 0, clsMessage.Template)
            ' A failed insert is only reported. Execution still goes on to the Guid lookup below,
            ' which then finds no row unless one with this Guid was already stored.
            Try
                clsOLE.ExecSQLCommand(strCommand, strParamList, Nothing)
            Catch excThrown As Exception
                MsgBox(excThrown.Message)
            End Try

            ' Resetting the array starts a fresh parameter list, so the lookup receives only the
            ' Guid and not the sixteen insert parameters as well.
            strParamList = Nothing
            dsResults = Nothing

            strCommand = "EXECUTE pGetSavedMessageByGUID"
            clsOLE.BuildParameterList(strParamList, "inGuid", _
                    "Text", 0, clsMessage.Guid)
            ' This call sits outside any Try, so exceptions it raises reach the caller.
            dsResults = clsOLE.GetDataSet(strCommand, strParamList, Nothing)
            Try
                ' Only the first row is used. An empty result makes Rows(0) throw
                ' IndexOutOfRangeException, which jumps to CLEANUP and skips all group links;
                ' other exception types are not caught here.
                drResult = dsResults.Tables(0).Rows(0)
                clsMessage.MessageID = CType(drResult.Item("MessageID"), Integer)
            Catch excThrown As IndexOutOfRangeException
                MsgBox(excThrown.Message)
                GoTo CLEANUP
            End Try

            strCommand = "EXECUTE pInsertSavedMessageGroup"
            ' Each group adds one link row; for example, MessageID 42 with groups 3 and 7 gives
            ' two calls, with the pairs (42, 3) and (42, 7). An empty Groups collection adds none.
            For Each grMember As Group In clsMessage.Groups
                ' The list is cleared on every pass so each call carries exactly two parameters
                ' instead of growing with each group.
                strParamList = Nothing
                clsOLE.BuildParameterList(strParamList, "inMessageID", _
                        "Number", 0, clsMessage.MessageID)
                clsOLE.BuildParameterList(strParamList, "inGroupID", _
                        "Number", 0, grMember.ID)
                Try
                    clsOLE.ExecSQLCommand(strCommand, strParamList, Nothing)
                Catch excThrown As Exception
                    MsgBox(excThrown.Message)
                    ' The first failed link ends the loop, so groups after it are not linked,
                    ' while links already inserted stay.
                    GoTo CLEANUP
                End Try
            Next

        Else

            ' In the SQL Server branch the bare procedure name is used, parameter names carry the
            ' @ prefix, and the Access Memo fields are sent as nvarchar.
            strCommand = "pInsertSavedMessage"
            clsSQL.BuildParameterList(strParamList, "@inSubject", _
                    "nvarchar", 0, clsMessage.Subject)
            clsSQL.BuildParameterList(strParamList, "@inFrom", _
                    "nvarchar", 0, clsMessage.From)
            clsSQL.BuildParameterList(strParamList, "@inReplyTo", _
                    "nvarchar", 0, clsMessage.ReplyTo)
            clsSQL.BuildParameterList(strParamList, "@inAttachment", _
                    "nvarchar", 0, clsMessage.Attachment)
            clsSQL.BuildParameterList(strParamList, "@inPlain", _
                    "nvarchar", 0, clsMessage.Plain)
            clsSQL.BuildParameterList(strParamList, "@inHTML", _
                    "nvarchar", 0, clsMessage.HTML)
            clsSQL.BuildParameterList(strParamList, "@inIsPlain", _
                    "bit", 0, clsMessage.IsPlain)
            clsSQL.BuildParameterList(strParamList, "@inIsHTML", _
                    "bit", 0, clsMessage.IsHTML)
            clsSQL.BuildParameterList(strParamList, "@inIsSent", _
                    "bit", 0, clsMessage.IsSent)
            clsSQL.BuildParameterList(strParamList, "@inSentDate", _
                    "datetime", 0, clsMessage.SentDate)
            clsSQL.BuildParameterList(strParamList, "@inIsSaved", _
                    "bit", 0, clsMessage.IsSaved)
            clsSQL.BuildParameterList(strParamList, "@inSavedDate", _
                    "datetime", 0, clsMessage.SavedDate)
            clsSQL.BuildParameterList(strParamList, "@inCreateDate", _
                    "datetime", 0, clsMessage.CreateDate)
            clsSQL.BuildParameterList(strParamList, "@inGuid", _
                    "nvarchar", 0, clsMessage.Guid)
            clsSQL.BuildParameterList(strParamList, "@inCharset", _
                    "nvarchar", 0, clsMessage.Charset)
            clsSQL.BuildParameterList(strParamList, "@inTemplate", _
                    "nvarchar", 0, clsMessage.Template)
            Try
                clsSQL.ExecSQLCommand(strCommand, strParamList, Nothing)
            Catch excThrown As Exception
                MsgBox(excThrown.Message)
            End Try

            strParamList = Nothing
            dsResults = Nothing

            strCommand = "pGetSavedMessageByGUID"
            clsSQL.BuildParameterList(strParamList, "@inGuid", _
                    "nvarchar", 0, clsMessage.Guid)
            ' As in the Access branch, this lookup is outside the Try, and only the missing-row
            ' case below is handled.
            dsResults = clsSQL.GetDataSet(strCommand, strParamList, Nothing)
            Try
                drResult = dsResults.Tables(0).Rows(0)
                clsMessage.MessageID = CType(drResult.Item("MessageID"), Integer)
            Catch excThrown As IndexOutOfRangeException
                MsgBox(excThrown.Message)
                GoTo CLEANUP
            End Try

            ' Same linking rule as the Access branch: one call per group, stopping at the first
            ' failure.
            strCommand = "pInsertSavedMessageGroup"
            For Each grMember As Group In clsMessage.Groups
                strParamList = Nothing
                clsSQL.BuildParameterList(strParamList, "@inMessageID", _
                        "int", 0, clsMessage.MessageID)
                clsSQL.BuildParameterList(strParamList, "@inGroupID", _
                        "int", 0, grMember.ID)
                Try
                    clsSQL.ExecSQLCommand(strCommand, strParamList, Nothing)
                Catch excThrown As Exception
                    MsgBox(excThrown.Message)
                    GoTo CLEANUP
                End Try
            Next

        End If

' Both branches end here, whether normally or after a failed lookup or link, and the result is
' whatever MessageID clsMessage holds at this point.
CLEANUP:
        dsResults = Nothing
        InsertMessageToSaved = clsMessage.MessageID

    End Function

    ''' <summary>
    ''' Overwrites the saved row identified by clsMessage.MessageID, which must already hold the ID
    ''' returned by InsertMessageToSaved or loaded earlier. Guid, CreateDate, IsSent and SentDate
    ''' are not passed, so the procedure gets no new values for them. Errors show the full exception
    ''' text through ToString and never stop the method, so each later step still runs after a
    ''' failure.
    ''' </summary>
    Public Sub UpdateSavedMessage(ByVal clsMessage As Message)

        Dim strCommand As String = ""
        Dim strParamList(,) As String = Nothing

        If clsVersionInfo.AccessDB Then

            strCommand = "EXECUTE pUpdateSavedMessage"
            clsOLE.BuildParameterList(strParamList, "inSubject", _
                    "Text", 0, clsMessage.Subject)
            clsOLE.BuildParameterList(strParamList, "inFrom", _
                    "Text", 0, clsMessage.From)
            clsOLE.BuildParameterList(strParamList, "inReplyTo", _
                    "Text", 0, clsMessage.ReplyTo)
            clsOLE.BuildParameterList(strParamList, "inAttachment", _
                    "Memo", 0, clsMessage.Attachment)
            clsOLE.BuildParameterList(strParamList, "inPlain", _
                    "Memo", 0, clsMessage.Plain)
            clsOLE.BuildParameterList(strParamList, "inHTML", _
                    "Memo", 0, clsMessage.HTML)
            clsOLE.BuildParameterList(strParamList, "inIsPlain", _
                    "Yes/No", 0, clsMessage.IsPlain)
            clsOLE.BuildParameterList(strParamList, "inIsHTML", _
                    "Yes/No", 0, clsMessage.IsHTML)
            clsOLE.BuildParameterList(strParamList, "inIsSaved", _
                    "Yes/No", 0, clsMessage.IsSaved)
            clsOLE.BuildParameterList(strParamList, "inSavedDate", _
                    "Date/Time", 0, clsMessage.SavedDate)
            clsOLE.BuildParameterList(strParamList, "inCharset", _
                    "Text", 0, clsMessage.Charset)
            clsOLE.BuildParameterList(strParamList, "inTemplate", _
                    "Text", 0, clsMessage.Template)
            ' MessageID comes last, after the twelve values being written, and is the key that
            ' picks the row.
            clsOLE.BuildParameterList(strParamList, "inMessageID", _
                    "Number", 0, clsMessage.MessageID)
            Try
                clsOLE.ExecSQLCommand(strCommand, strParamList, Nothing)
            Catch excThrown As Exception
                MsgBox(excThrown.ToString)
            End Try

            ' Clearing the list here keeps the thirteen update parameters from being sent along
            ' with the MessageID to the next procedure.
            strParamList = Nothing

            ' The group links are rebuilt: the delete procedure is called with just the MessageID,
            ' and then one insert is made for each current group.
            strCommand = "EXECUTE pDeleteSavedMessageGroup"
            clsOLE.BuildParameterList(strParamList, "inMessageID", _
                    "Number", 0, clsMessage.MessageID)
            Try
                clsOLE.ExecSQLCommand(strCommand, strParamList, Nothing)
            Catch excThrown As Exception
                MsgBox(excThrown.ToString)
            End Try

            strCommand = "EXECUTE pInsertSavedMessageGroup"
            ' Unlike the insert method, a failed link here is reported and the loop moves on to
            ' the next group.
            For Each grMember As Group In clsMessage.Groups
                strParamList = Nothing
                clsOLE.BuildParameterList(strParamList, "inMessageID", _
                        "Number", 0, clsMessage.MessageID)
                clsOLE.BuildParameterList(strParamList, "inGroupID", _
                        "Number", 0, grMember.ID)
                Try
                    clsOLE.ExecSQLCommand(strCommand, strParamList, Nothing)
                Catch excThrown As Exception
                    MsgBox(excThrown.ToString)
                End Try
            Next

        Else

            ' The SQL Server branch sends the same columns in the same order as the Access branch,
            ' with @-prefixed names and SQL Server types.
            strCommand = "pUpdateSavedMessage"
            clsSQL.BuildParameterList(strParamList, "@inSubject", _
                    "nvarchar", 0, clsMessage.Subject)
            clsSQL.BuildParameterList(strParamList, "@inFrom", _
                    "nvarchar", 0, clsMessage.From)
            clsSQL.BuildParameterList(strParamList, "@inReplyTo", _
                    "nvarchar", 0, clsMessage.ReplyTo)
            clsSQL.BuildParameterList(strParamList, "@inAttachment", _
                    "nvarchar", 0, clsMessage.Attachment)
            clsSQL.BuildParameterList(strParamList, "@inPlain", _
                    "nvarchar", 0, clsMessage.Plain)
            clsSQL.BuildParameterList(strParamList, "@inHTML", _
                    "nvarchar", 0, clsMessage.HTML)
            clsSQL.BuildParameterList(strParamList, "@inIsPlain", _
                    "bit", 0, clsMessage.IsPlain)
            clsSQL.BuildParameterList(strParamList, "@inIsHTML", _
                    "bit", 0, clsMessage.IsHTML)
            clsSQL.BuildParameterList(strParamList, "@inIsSaved", _
                    "bit", 0, clsMessage.IsSaved)
            clsSQL.BuildParameterList(strParamList, "@inSavedDate", _
                    "datetime", 0, clsMessage.SavedDate)
            clsSQL.BuildParameterList(strParamList, "@inCharset", _
                    "nvarchar", 0, clsMessage.Charset)
            clsSQL.BuildParameterList(strParamList, "@inTemplate", _
                    "nvarchar", 0, clsMessage.Template)
            ' Kept last to match the Access branch, so both procedures receive the key in the same
            ' position.
            clsSQL.BuildParameterList(strParamList, "@inMessageID", _
                    "int", 0, clsMessage.MessageID)
            Try
                clsSQL.ExecSQLCommand(strCommand, strParamList, Nothing)
            Catch excThrown As Exception
                MsgBox(excThrown.ToString)
            End Try

            strParamList = Nothing

            ' As in the Access branch, the existing links for the message are handled before the
            ' current groups are inserted.
            strCommand = "pDeleteSavedMessageGroup"
            clsSQL.BuildParameterList(strParamList, "@inMessageID", _
                    "int", 0, clsMessage.MessageID)
            Try
                clsSQL.ExecSQLCommand(strCommand, strParamList, Nothing)
            Catch excThrown As Exception
                MsgBox(excThrown.ToString)
            End Try

            strCommand = "pInsertSavedMessageGroup"
            ' Every group in clsMessage.Groups gets its own call with a fresh two-entry list, and
            ' failures are shown without ending the loop.
            For Each grMember As Group In clsMessage.Groups
                strParamList = Nothing
                clsSQL.BuildParameterList(strParamList, "@inMessageID", _
                        "int", 0, clsMessage.MessageID)
                clsSQL.BuildParameterList(strParamList, "@inGroupID", _
                        "int", 0, grMember.ID)
                Try
                    clsSQL.ExecSQLCommand(strCommand, strParamList, Nothing)
                Catch excThrown As Exception
                    MsgBox(excThrown.ToString)
                End Try
            Next

        End If


    End Sub

End Class
End Namespace
