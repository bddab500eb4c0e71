' Wraps campaign and message stored procedures in the Database class, and each member picks its
' data back end from clsVersionInfo.AccessDB. When that flag is set, the call goes through clsOLE
' with an "EXECUTE "-prefixed procedure name and Access-style parameter names and types. Otherwise
' it goes through clsSQL with the bare name, "@"-prefixed names and SQL Server types. Parameters
' are gathered with BuildParameterList before the query runs. Most members show a message box
' instead of throwing, so callers get Nothing from the DataSet functions, an empty Message from
' the message readers, or no sign at all from the two update subs.
#Region " Imports "

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Net.Mail

#End Region

Namespace EMP
Partial Public Class Database

#Region " Declarations "

#End Region

    ''' <summary>
    ''' Runs pGetSentResults with the campaign ID and success flag and returns its DataSet. If the
    ''' query throws, the error text is shown and Exit Function leaves the function's implicit
    ''' return value at its default, so the caller receives Nothing rather than an exception and
    ''' must check for it.
    ''' </summary>
    Public Function rptGetSentResults(ByVal intCID As Integer, ByVal blnSuccess As Boolean) As DataSet

        Dim dstTemp As DataSet
        Dim strQuery As String = ""
        ' Starts as Nothing and is passed to each BuildParameterList call in turn, then handed to
        ' the query once all parameters have been added.
        Dim strParameters(,) As String = Nothing

        ' The flag is checked on every call. Both branches must pass the same values in the same
        ' order, differing only in name prefix, type names and the "EXECUTE " prefix on the
        ' procedure.
        If clsVersionInfo.AccessDB Then
            strQuery = "EXECUTE pGetSentResults"
            clsOLE.BuildParameterList(strParameters, "inCampaignID", "Number", 0, intCID)
            clsOLE.BuildParameterList(strParameters, "inSuccess", "Yes/No", 0, blnSuccess)

            Try
                dstTemp = clsOLE.GetDataSet(strQuery, strParameters)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try
        Else
            strQuery = "pGetSentResults"
            clsSQL.BuildParameterList(strParameters, "@inCampaignID", "int", 0, intCID)
            clsOLE.BuildParameterList(strParameters, "@inSuccess", "bit", 0, blnSuccess)

            Try
                dstTemp = clsSQL.GetDataSet(strQuery, strParameters)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try
        End If

        Return dstTemp

    End Function

    ''' <summary>
    ''' Returns the pGetCampMsgs result for one campaign, or Nothing after showing the exception
    ''' text if the call fails.
    ''' </summary>
    Public Function GetCampaignMessages(ByVal intCID As Integer) As DataSet

        Dim dstTemp As DataSet
        Dim strQuery As String = ""
        Dim strParameters(,) As String = Nothing

        If clsVersionInfo.AccessDB Then
            strQuery = "EXECUTE pGetCampMsgs"
            clsOLE.BuildParameterList(strParameters, "inCampaignID", "Number", 0, intCID)

            Try
                dstTemp = clsOLE.GetDataSet(strQuery, strParameters)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try
        Else
            strQuery = "pGetCampMsgs"
            clsSQL.BuildParameterList(strParameters, "@inCampaignID", "int", 0, intCID)

            Try
                dstTemp = clsSQL.GetDataSet(strQuery, strParameters)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try
        End If

        Return dstTemp

    End Function

    ''' <summary>
    ''' Returns the pGetCampaignThrottle result for one campaign, with the same Nothing-on-failure
    ''' behaviour as the functions above.
    ''' </summary>
    Public Function GetCampaignThrottle(ByVal intCID As Integer) As DataSet

        Dim dstTemp As DataSet
        Dim strQuery As String = ""
        Dim strParameters(,) As String = Nothing

        If clsVersionInfo.AccessDB Then
            strQuery = "EXECUTE pGetCampaignThrottle"
            clsOLE.BuildParameterList(strParameters, "inCampaignID", "Number", 0, intCID)

            Try
                dstTemp = clsOLE.GetDataSet(strQuery, strParameters)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try
        Else
            strQuery = "pGetCampaignThrottle"
            clsSQL.BuildParameterList(strParameters, "@inCampaignID", "int", 0, intCID)

            Try
                dstTemp = clsSQL.GetDataSet(strQuery, strParameters)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try
        End If

        Return dstTemp

    End Function

    ''' <summary>
    ''' Executes pUpdateLastRun for the campaign. A failure only shows a message box, so the caller
    ''' carries on exactly as if the update had succeeded.
    ''' </summary>
    Public Sub UpdateLastRun(ByVal intCID As Integer)

        Dim strQuery As String = ""
        Dim strParameters(,) As String = Nothing

        If clsVersionInfo.AccessDB Then
            strQuery = "EXECUTE pUpdateLastRun"
            clsOLE.BuildParameterList(strParameters, "inCampaignID", "Number", 0, intCID)

            Try
                clsOLE.ExecSQLCommand(strQuery, strParameters)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            strQuery = "pUpdateLastRun"
            clsSQL.BuildParameterList(strParameters, "@inCampaignID", "int", 0, intCID)

            Try
                clsSQL.ExecSQLCommand(strQuery, strParameters)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Executes pUpdateCampStatus with a status and a campaign ID. As in UpdateLastRun, errors are
    ''' shown and swallowed, not returned.
    ''' </summary>
    Public Sub UpdateStatus(ByVal intCID As Integer, ByVal intStatus As Integer)

        Dim strQuery As String = ""
        Dim strParameters(,) As String = Nothing

        If clsVersionInfo.AccessDB Then
            strQuery = "EXECUTE pUpdateCampStatus"
            ' Both branches add the status first and the campaign ID second. Changing the order in
            ' one branch without the other would give the two back ends different parameter lists.
            clsOLE.BuildParameterList(strParameters, "inStatus", "Number", 0, intStatus)
            clsOLE.BuildParameterList(strParameters, "inCampaignID", "Number", 0, intCID)

            Try
                clsOLE.ExecSQLCommand(strQuery, strParameters)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            strQuery = "pUpdateCampStatus"
            clsSQL.BuildParameterList(strParameters, "@inStatus", "int", 0, intStatus)
            clsSQL.BuildParameterList(strParameters, "@inCampaignID", "int", 0, intCID)

            Try
                clsSQL.ExecSQLCommand(strQuery, strParameters)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Loads all contacts through pGetAllContacts and passes Nothing as the parameter list. On
    ''' failure it shows a fixed hint about entering a contact instead of the exception text, and
    ''' returns Nothing.
    ''' </summary>
    Public Function GetPersonalizeMenu() As DataSet

        Dim dstTemp As DataSet
        Dim strQuery As String = ""

        If clsVersionInfo.AccessDB Then
            strQuery = "EXECUTE pGetAllContacts"
            Try
                dstTemp = clsOLE.GetDataSet(strQuery, Nothing)
            Catch ex As Exception
                MsgBox("Error getting personalization data. Try entering a contact.")
                Exit Function
            End Try
        Else
            strQuery = "pGetAllContacts"
            Try
                dstTemp = clsSQL.GetDataSet(strQuery, Nothing)
            Catch ex As Exception
                MsgBox("Error getting personalization data. Try entering a contact.")
                Exit Function
            End Try
        End If

        Return dstTemp

    End Function

    ''' <summary>
    ''' Builds a Message from the first row of pGetSavedMessage plus one Group per row of
    ''' pGetSavedMessageGroups. Unlike the other members, both fetches sit outside any Try, so a
    ''' failing query sends its exception to the caller. Only a missing table or row becomes a
    ''' message box and an empty Message.
    ''' </summary>
    Public Function GetSavedMessage(ByVal intMessageID As Integer) As Message

        Dim strQuery As String = ""
        Dim strGroupsQuery As String = ""
        Dim strParameters(,) As String = Nothing
        Dim dstTemp As DataSet = Nothing
        Dim dstlstTemp As DataSet = Nothing
        Dim msgReturn As New Message
        Dim drwTemp As DataRow = Nothing

        If clsVersionInfo.AccessDB Then
            strQuery = "EXECUTE pGetSavedMessage"
            strGroupsQuery = "EXECUTE pGetSavedMessageGroups"
            clsOLE.BuildParameterList(strParameters, "inMessageID", "Number", 0, intMessageID)
            dstTemp = clsOLE.GetDataSet(strQuery, strParameters)
            ' The same parameter array serves both procedures, so each must accept the one message
            ' ID parameter under the same name.
            dstlstTemp = clsOLE.GetDataSet(strGroupsQuery, strParameters)
        Else
            strQuery = "pGetSavedMessage"
            strGroupsQuery = "pGetSavedMessageGroups"
            clsSQL.BuildParameterList(strParameters, "@inMessageID", "int", 0, intMessageID)
            dstTemp = clsSQL.GetDataSet(strQuery, strParameters)
            dstlstTemp = clsSQL.GetDataSet(strGroupsQuery, strParameters)
        End If

        ' Only the first row is used and any further rows are ignored. Zero rows makes Rows(0)
        ' raise, which lands in the Catch below.
        Try
            'read the dataset
            drwTemp = dstTemp.Tables(0).Rows(0)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return msgReturn
        End Try

        ' MessageID is assigned without ToString, so a null in that column raises out of the
        ' method. The columns below go through ToString, which turns a DBNull into text instead of
        ' failing.
        msgReturn.MessageID = drwTemp.Item("MessageID")
        msgReturn.Subject = drwTemp.Item("Subject").ToString()
        msgReturn.From = drwTemp.Item("From").ToString()
        msgReturn.ReplyTo = drwTemp.Item("ReplyTo").ToString()
        msgReturn.Attachment = drwTemp.Item("Attachment").ToString()
        msgReturn.Plain = drwTemp.Item("Plain").ToString()
        msgReturn.HTML = drwTemp.Item("HTML").ToString()
        msgReturn.IsPlain = drwTemp.Item("IsPlain").ToString()
        msgReturn.IsHTML = drwTemp.Item("IsHTML").ToString()
        msgReturn.Charset = drwTemp.Item("Charset").ToString()
        ' Template is read only for saved messages. GetSentMessage leaves it as a new Message has
        ' it.
        msgReturn.Template = drwTemp.Item("Template").ToString()

        ' If SavedDate or CreateDate cannot be assigned, it keeps the value a new Message
        ' starts with.
        Try
            msgReturn.SavedDate = drwTemp.Item("SavedDate")
        Catch
        End Try
        Try
            msgReturn.CreateDate = drwTemp.Item("CreateDate")
        Catch
        End Try

        Dim grpTemp As Group
        ' drwTemp is reused as the loop variable because the message row has already been copied.
        ' Each group row yields one Group, and its ID is stored as text. There is no Nothing check
        ' here, since the fetch above either returned a DataSet or threw.
        For Each drwTemp In dstlstTemp.Tables(0).Rows

            grpTemp = New Group
            grpTemp.ID = drwTemp.Item("ID").ToString()
            grpTemp.Name = drwTemp.Item("Name").ToString()
            msgReturn.Groups.Add(grpTemp)

        Next

        dstTemp = Nothing
        dstlstTemp = Nothing

        Return msgReturn

    End Function

    ''' <summary>
    ''' Same mapping as GetSavedMessage but from the sent-message procedures, with each fetch
    ''' wrapped in its own Try. For example, if pGetSentMessage throws, its box is shown and dstTemp
    ''' stays Nothing. dstTemp.Tables then raises inside the row-read Try, so the caller sees a
    ''' second box and gets an empty Message.
    ''' </summary>
    Public Function GetSentMessage(ByVal intMessageID As Integer) As Message

        Dim strQuery As String = ""
        Dim strGroupsQuery As String = ""
        Dim strParameters(,) As String = Nothing
        Dim dstTemp As DataSet = Nothing
        Dim dstlstTemp As DataSet = Nothing
        Dim msgReturn As New Message
        Dim drwTemp As DataRow = Nothing

        If clsVersionInfo.AccessDB Then
            strQuery = "EXECUTE pGetSentMessage"
            strGroupsQuery = "EXECUTE pGetSentMessageGroups"
            ' One parameter array is shared by the message query and the groups query.
            clsOLE.BuildParameterList(strParameters, "inMessageID", "Number", 0, intMessageID)
            Try
                dstTemp = clsOLE.GetDataSet(strQuery, strParameters)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' The groups fetch is tried even when the message fetch failed, so a broken connection
            ' can show a box for each query.
            Try
                dstlstTemp = clsOLE.GetDataSet(strGroupsQuery, strParameters)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        Else
            strQuery = "pGetSentMessage"
            strGroupsQuery = "pGetSentMessageGroups"
            clsSQL.BuildParameterList(strParameters, "@inMessageID", "int", 0, intMessageID)
            Try
                dstTemp = clsSQL.GetDataSet(strQuery, strParameters)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Try
                dstlstTemp = clsSQL.GetDataSet(strGroupsQuery, strParameters)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        ' If this read fails, the box is shown and a new, empty Message is returned.
        Try
            'read the dataset
            drwTemp = dstTemp.Tables(0).Rows(0)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return msgReturn
        End Try

        msgReturn.MessageID = drwTemp.Item("MessageID")
        msgReturn.Subject = drwTemp.Item("Subject").ToString()
        msgReturn.From = drwTemp.Item("From").ToString()
        msgReturn.ReplyTo = drwTemp.Item("ReplyTo").ToString()
        msgReturn.Attachment = drwTemp.Item("Attachment").ToString()
        msgReturn.Plain = drwTemp.Item("Plain").ToString()
        msgReturn.HTML = drwTemp.Item("HTML").ToString()
        msgReturn.IsPlain = drwTemp.Item("IsPlain").ToString()
        msgReturn.IsHTML = drwTemp.Item("IsHTML").ToString()
        ' Template is not read here, so a sent Message keeps the Template value a new Message
        ' starts with.
        msgReturn.Charset = drwTemp.Item("Charset").ToString()
        ' If SavedDate or CreateDate cannot be assigned, it keeps the value a new Message
        ' starts with.
        Try
            msgReturn.SavedDate = drwTemp.Item("SavedDate")
        Catch
        End Try
        Try
            msgReturn.CreateDate = drwTemp.Item("CreateDate")
        Catch
        End Try

        Dim grpTemp As Group
        ' A failed groups fetch leaves dstlstTemp as Nothing. This check then returns the message
        ' with no groups instead of throwing.
        If dstlstTemp IsNot Nothing Then
            For Each drwTemp In dstlstTemp.Tables(0).Rows

                grpTemp = New Group
                grpTemp.ID = drwTemp.Item("ID").ToString()
                grpTemp.Name = drwTemp.Item("Name").ToString()
                msgReturn.Groups.Add(grpTemp)

            Next
        End If

        Return msgReturn

    End Function


End Class
End Namespace
