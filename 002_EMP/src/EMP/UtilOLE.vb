' Wraps OLE DB access to a Jet database file. Each call builds a fresh connection string from the
' public credential fields and DATASOURCE, and GetConnection creates the file from a script when
' it is missing. Parameters travel as a two-dimensional string array with one row per parameter:
' name, type name, size and value. BuildParameterList grows that array, and GetDataSet,
' ExecSQLCommand and GetCommand turn its rows into OleDbParameter objects through GetSQLParameter.
' Query failures are written to a text log under My Documents by WriteToErrorLog, which also
' counts errors and keeps the last message.
Imports System.Data.OleDb
Imports System.IO

Namespace EMP
Public Class UtilOLE

	''' <summary>
	''' Read on every GetConnection call, so a change here affects only connections built
	''' afterwards.
	''' </summary>
	Public USER_ID As String = "Admin"
	Public PWD As String = "YOUR_DB_PASSWORD"
	''' <summary>
	''' Set by the constructors; New(strCatalog) leaves it empty when passed Nothing.
	''' </summary>
	Public DATASOURCE As String = ""

	''' <summary>
	''' Incremented in WriteToErrorLog before the log file is opened, so a write that fails still
	''' counts.
	''' </summary>
	Private intErrCount As Integer = 0


	''' <summary>
	''' When True, GetDataSet logs OleDb errors without showing a message box.
	''' </summary>
	Private blnBatchMode As Boolean = False
	Private strLastError As String

	Private conConnection As OleDbConnection = Nothing
	Private blnConnectionInst As Boolean = False

	Private clsVersionInfo As VersionInfo

	''' <summary>
	''' Database passes Direction.knlParmInput where BuildParameterList takes the size, which is not read.
	''' </summary>
	Public Enum Direction
		knlParmInput = 1
	End Enum

	Public ReadOnly Property ErrCount() As Integer
		Get
			Return intErrCount
		End Get
	End Property
	Public Property BatchMode() As Boolean
		Get
			Return blnBatchMode
		End Get
		Set(ByVal Value As Boolean)
			blnBatchMode = Value
		End Set
	End Property
	Public Property LastError() As String
		Get
			Return strLastError
		End Get
		Set(ByVal Value As String)
			strLastError = Value
		End Set
	End Property
	''' <summary>
	''' Each read builds a name from the tick count at that moment, so separate reads generally give
	''' different names.
	''' </summary>
	Public ReadOnly Property CurrentErrorLog() As String
		Get
			Dim strMyAppFolder As String = ""
			strMyAppFolder = "errlog" & DateTime.Now.Ticks.ToString & ".txt"
			Return strMyAppFolder
		End Get
	End Property
	''' <summary>
	''' Debug builds use the database beside the executable; otherwise it lives in the
	''' VersionInfo.DBFolder subfolder of the roaming application data folder.
	''' </summary>
	Public Sub New()
		clsVersionInfo = New VersionInfo
		If clsVersionInfo.Debug Then
			DATASOURCE = Application.StartupPath & "\DBPro.mdb"
		Else
			DATASOURCE = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & clsVersionInfo.DBFolder & "\DBPro.mdb"
		End If

	End Sub
	''' <summary>
	''' Takes the given path as is, with no existence check until GetConnection runs.
	''' </summary>
	Public Sub New(ByVal strCatalog As String)
		clsVersionInfo = New VersionInfo
		If strCatalog IsNot Nothing Then
			DATASOURCE = strCatalog
		End If
	End Sub
	''' <summary>
	''' Chooses the path the same way as New(), then makes sure the database holds a program GUID.
	''' </summary>
	Public Sub New(ByVal blnCheckTrial As Boolean, ByVal blnCheckGUID As Boolean)
		clsVersionInfo = New VersionInfo
		If clsVersionInfo.Debug Then
			DATASOURCE = Application.StartupPath & "\DBPro.mdb"
		Else
			DATASOURCE = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & clsVersionInfo.DBFolder & "\DBPro.mdb"
		End If
		CreateGUID()
	End Sub
	''' <summary>
	''' Reads ProgramGUID through the stored query pGetGUID and writes a new GUID through
	''' pUpdateGUID only when none comes back. An empty result, missing table or missing column all
	''' land in the empty Catch and leave ProgramGUID empty, which leads to the write; errors from
	''' the write are swallowed too.
	''' </summary>
	Private Sub CreateGUID()
		Dim datRow As DataRow
		Dim datSet As DataSet
		Dim newGUID As Guid
		newGUID = Guid.NewGuid()
		Dim ProgramGUID As String = ""
		Dim strParam(,) As String = Nothing
		Dim strSQL As String = "EXECUTE pGetGUID"
		datSet = GetDataSet(strSQL)
		Try
			datRow = CType(datSet.Tables(0).Rows(0), DataRow)
			ProgramGUID = datRow.Item("ProgramGUID").ToString
		Catch ex As Exception
		End Try
		If ProgramGUID = "" Then
			strSQL = "EXECUTE pUpdateGUID"
			' Produces a one-row array: name inGUID, type Text, size 100, value the new GUID
			' string.
			BuildParameterList(strParam, "inGUID", "Text", 100, newGUID.ToString)
			Try
				ExecSQLCommand(strSQL, strParam)
			Catch ex As Exception
			End Try
		End If
	End Sub
	''' <summary>
	''' Returns a new, closed connection on each call, so callers own opening and closing it. Jet
	''' can only open an existing file, so when the file is absent an empty one is created first and
	''' then the script is run against it.
	''' </summary>
	Public Function GetConnection(Optional ByRef lblErrMsg As Label = Nothing) As OleDbConnection
		Dim sqlCon As OleDbConnection
		Dim strConn As String

		strConn = "Provider=Microsoft.Jet.OLEDB.4.0;data source=" & DATASOURCE & ";User ID=" & USER_ID & ";Jet OLEDB:Database Password=" & PWD & ";"
		sqlCon = New OleDbConnection(strConn)
		' A missing database is made from DBPro.sql, the Jet SQL script shipped beside the program.
		If Not File.Exists(DATASOURCE) Then
			' Backslashes become the platform separator before the directory is taken, so the
			' folder exists before File.Create needs it.
			Directory.CreateDirectory(Path.GetDirectoryName(DATASOURCE.Replace("\", Path.DirectorySeparatorChar)))
			File.Create(DATASOURCE).Close()
			sqlCon.Open()
			' With Multiline, $ matches at every line end, so the script is cut at each semicolon
			' that ends a line; every statement must finish its line with a semicolon, and blank
			' pieces are skipped.
			For Each strCmd As String In Text.RegularExpressions.Regex.Split(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DBPro.sql")), ";\s*$", Text.RegularExpressions.RegexOptions.Multiline)
				If strCmd.Trim <> "" Then Call New OleDbCommand(strCmd, sqlCon).ExecuteNonQuery()
			Next
			' Closed again so the caller gets the same closed connection as when the file already
			' existed.
			sqlCon.Close()
		End If

		Return sqlCon
	End Function
    ''' <summary>
    ''' Fills a table named Data, and Fill opens and closes the closed connection itself. An unknown
    ''' type name in any row returns the empty DataSet before the query runs. OleDb errors are
    ''' logged and, outside batch mode, shown; either way the DataSet is returned, possibly empty,
    ''' while other exception types propagate.
    ''' </summary>
    Public Function GetDataSet(ByVal strSQL As String, Optional ByRef strParam(,) As String = Nothing, Optional ByRef lblErrMsg As Label = Nothing) As DataSet

        Dim oleDbAdapter As OleDbDataAdapter
        Dim oleDbCommand As New OleDbCommand
        Dim sqlConnection As OleDbConnection
        Dim sqlParam As OleDbParameter
        oleDbAdapter = New OleDbDataAdapter

        Dim sqlDataSet As New DataSet
        With oleDbCommand
            .CommandText = strSQL
            .CommandType = CommandType.Text
            'Build the Parameter
            If strParam IsNot Nothing Then
                ' UBound on a two-dimensional array gives the upper bound of the first dimension,
                ' the last row index; for three parameters it is 2.
                For x As Integer = 0 To UBound(strParam)
                    sqlParam = GetSQLParameter(strParam(x, 0), strParam(x, 1), strParam(x, 2))
                    If sqlParam Is Nothing Then
                        Return sqlDataSet
                    End If
                    sqlParam.Value = strParam(x, 3)
                    ' OLE DB binds parameters by position, so the row order must match the
                    ' placeholder order in strSQL.
                    .Parameters.Add(sqlParam)
                Next
            End If
        End With
        sqlConnection = GetConnection(lblErrMsg)
        oleDbCommand.Connection = sqlConnection
        oleDbAdapter.SelectCommand = oleDbCommand
        Try
            oleDbAdapter.Fill(sqlDataSet, "Data")
        Catch ex As OleDbException
            If blnBatchMode Then
                WriteToErrorLog(ex.Message, ex.StackTrace, "Error Getting dataset for " & strSQL)
            Else
                WriteToErrorLog(ex.Message, ex.StackTrace, "Error Getting dataset for " & strSQL)
                MsgBox(ex.ToString)
            End If
        End Try
        Return sqlDataSet
    End Function

    ''' <summary>
    ''' Runs a statement that returns no rows; an empty strSQL shows a message box and returns. The
    ''' connection is opened here and closed in Finally, but an execution error still reaches the
    ''' caller.
    ''' </summary>
    Public Sub ExecSQLCommand(ByVal strSQL As String, Optional ByRef strParam(,) As String = Nothing, Optional ByRef lblErrMsg As Label = Nothing)
        Dim sqlCommand As New OleDbCommand
        Dim sqlConnection As OleDbConnection

        Dim x As Integer
        Dim sqlParam As OleDbParameter

        If strSQL = "" Then
            MsgBox("ERROR! Problems executing SQL Command." & vbCrLf & _
            "ErrMsg -> Missing SQL command")
            Exit Sub
        End If
        With sqlCommand
            .CommandText = strSQL
            .CommandType = CommandType.Text
            If Not strParam Is Nothing Then
                For x = 0 To UBound(strParam)
                    sqlParam = GetSQLParameter(strParam(x, 0), strParam(x, 1), strParam(x, 2))
                    sqlParam.Value = strParam(x, 3)
                    .Parameters.Add(sqlParam)
                Next
            End If
        End With
        sqlConnection = GetConnection(lblErrMsg)

        sqlConnection.Open()
        sqlCommand.Connection = sqlConnection
        Try
            sqlCommand.ExecuteNonQuery()
        Finally
            sqlConnection.Close()
        End Try
        sqlConnection = Nothing
        sqlCommand = Nothing

    End Sub

    ''' <summary>
    ''' Maps Access-style type names to OleDbType, with Autonumber becoming a 32-bit Integer; any
    ''' other name returns Nothing, which GetDataSet and GetCommand treat as a reason to stop.
    ''' </summary>
    Public Function GetSQLParameter(ByVal strParamName As String, ByVal strDataType As String, Optional ByVal intSize As Integer = 0) As OleDbParameter
        Select Case strDataType
            Case "Text"
                Return New OleDbParameter(strParamName, OleDbType.VarWChar)
            Case "Memo"
                Return New OleDbParameter(strParamName, OleDbType.LongVarWChar)
            Case "Number"
                Return New OleDbParameter(strParamName, OleDbType.Numeric)
            Case "Yes/No"
                Return New OleDbParameter(strParamName, OleDbType.Boolean)
            Case "Date/Time"
                Return New OleDbParameter(strParamName, OleDbType.Date)
            Case "Currency"
                Return New OleDbParameter(strParamName, OleDbType.Currency)
            Case "Decimal"
                Return New OleDbParameter(strParamName, OleDbType.Decimal)
            Case "Autonumber"
                Return New OleDbParameter(strParamName, OleDbType.Integer)
        End Select

        Return Nothing
    End Function

    ''' <summary>
    ''' Appends one row by copying into an array one row longer, since ReDim without Preserve
    ''' discards contents and Preserve cannot grow the first dimension. On Nothing, UBound throws
    ''' and the count starts at 0. With two rows, intParamDim is 2, ReDim gives rows 0 to 2, rows 0
    ''' and 1 are copied and row 2 takes the new values.
    ''' </summary>
    Public Sub BuildParameterList(ByRef strParam(,) As String, ByVal strParamName As String, ByVal strDataType As String, Optional ByVal intSize As Integer = 0, Optional ByVal strValue As String = "")
        Dim intParamDim As Integer
        Dim x As Integer
        Dim strTempParam(,) As String = strParam

        Try
            intParamDim = UBound(strParam) + 1
        Catch ex As Exception
            intParamDim = 0
        End Try
        ReDim strParam(intParamDim, 3)
        For x = 0 To intParamDim - 1
            strParam(x, 0) = strTempParam(x, 0)
            strParam(x, 1) = strTempParam(x, 1)
            strParam(x, 2) = strTempParam(x, 2)
            strParam(x, 3) = strTempParam(x, 3)
        Next

        strParam(intParamDim, 0) = strParamName
        strParam(intParamDim, 1) = strDataType
        ' The Integer is stored as text, 100 becoming "100", and is converted back when the row is
        ' passed to GetSQLParameter.
        strParam(intParamDim, 2) = intSize
        strParam(intParamDim, 3) = strValue
    End Sub
	''' <summary>
	''' Builds the same parameterised command as GetDataSet but returns it unexecuted, holding a
	''' closed connection that the caller must open and close. Returns Nothing for empty SQL or an
	''' unknown type name.
	''' </summary>
	Public Function GetCommand(ByVal strSQL As String, Optional ByRef strParam(,) As String = Nothing) As OleDbCommand
		Dim sqlCommand As New OleDbCommand

		If strSQL = "" Then
			Return Nothing
		End If
		With sqlCommand
			.CommandText = strSQL
			.CommandType = CommandType.Text
			If Not strParam Is Nothing Then
				For x As Integer = 0 To UBound(strParam)
					Dim sqlParam As OleDbParameter = GetSQLParameter(strParam(x, 0), strParam(x, 1), strParam(x, 2))
					If sqlParam Is Nothing Then
						Return Nothing
					End If
					sqlParam.Value = strParam(x, 3)
					.Parameters.Add(sqlParam)
				Next
			End If
		End With
		sqlCommand.Connection = GetConnection()

		Return sqlCommand
	End Function

	''' <summary>
	''' Uses late binding: objList must expose DataSource, DataValueField, DataTextField and
	''' DataBind. Binding is skipped if a passed label is visible after the query; GetDataSet itself
	''' never changes the label.
	''' </summary>
	Public Sub LoadListControl(ByRef objList As Object, ByVal strSQL As String, ByVal strValueField As String, ByVal strTextField As String, Optional ByVal strParam(,) As String = Nothing, Optional ByRef lblErrMsg As Label = Nothing)
		Dim dataSet As DataSet

		dataSet = GetDataSet(strSQL, strParam, lblErrMsg)
		If lblErrMsg IsNot Nothing Then
			If lblErrMsg.Visible Then
				Exit Sub
			End If
		End If
		objList.DataSource = dataSet
		objList.DataValueField = strValueField
		objList.DataTextField = strTextField
		objList.DataBind()

		dataSet = Nothing
	End Sub
	''' <summary>
	''' Selects only the first item whose Value equals strTargetValue; when none matches, nothing
	''' remains selected.
	''' </summary>
	Public Sub SetListControl(ByRef objList As Object, ByVal strTargetValue As String)
		Dim x As Integer
		objList.ClearSelection()
		For x = 0 To objList.Items.Count - 1
			If objList.Items(x).Value = strTargetValue Then
				objList.Items(x).Selected = True
				Exit For
			End If
		Next
	End Sub

	''' <summary>
	''' Creates the EMP\Errors folder under My Documents and an empty log file named from
	''' CurrentErrorLog when they are missing.
	''' </summary>
	Public Sub CheckErrorLOg()
		Dim strMyAppFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\EMP\Errors\"
        Dim strMyAppFile As String = strMyAppFolder & CurrentErrorLog


		If Not Directory.Exists(strMyAppFolder) Then
			Directory.CreateDirectory(strMyAppFolder) ' if App folder doesnt exist create it
		End If
		If Not File.Exists(strMyAppFile) Then
			' if .txt log file not exist create it
			File.Create(strMyAppFile).Close()
		End If

	End Sub
	''' <summary>
	''' Appends a five-line entry ending in a separator, at a path built from its own
	''' CurrentErrorLog read. I/O failures inside the Try are swallowed, and strLastError is set
	''' after it, so it updates even then.
	''' </summary>
	Public Sub WriteToErrorLog(ByVal msg As String, ByVal stkTrace As String, ByVal title As String)
		CheckErrorLOg()
		Try

			Dim strMyAppFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\EMP\Errors\"
            Dim strMyAppFile As String = strMyAppFolder & CurrentErrorLog

			intErrCount = intErrCount + 1

			Dim stream As New FileStream(strMyAppFile, FileMode.Append, FileAccess.Write)
			Dim streamWriter As New StreamWriter(stream)
			streamWriter.Write("Title: " & title & vbNewLine)
			streamWriter.Write("Message: " & msg & vbNewLine)
			streamWriter.Write("StackTrace: " & stkTrace & vbNewLine)
			streamWriter.Write("Date/Time: " & DateTime.Now.ToString & vbNewLine)
			streamWriter.Write("===========================================================================================" & vbNewLine)
			' Closing the writer flushes its buffered text before the underlying stream is closed.
			streamWriter.Close()
			stream.Close()

		Catch
		End Try

		strLastError = msg
	End Sub

End Class
End Namespace
