' Stand-in for System.Data.OleDb (Mono has no OLE DB and the Access engine cannot be had): the classes and members EMP calls,
' handing the work to SQLite (Mono.Data.Sqlite). An .mdb here is an SQLite file; Jet SQL is read as the program sends it:
' TOP n, True/False, Now(), [names], ? / @name / [name] parameters bound by position, CREATE PROCEDURE and EXECUTE of saved
' queries (kept in the table MSysProcs), COUNTER columns; the Text driver (Extended Properties="Text;") reads a folder's
' delimited files as described by its schema.ini; GetOleDbSchemaTable lists a database's tables.
Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    ''' <summary>
    ''' Only these members of the real enum are defined, with the same numeric values. The real
    ''' OleDbType has many more.
    ''' </summary>
    Public Enum OleDbType
        [Integer] = 3
        Currency = 6
        [Date] = 7
        [Boolean] = 11
        [Decimal] = 14
        WChar = 130
        Numeric = 131
        VarWChar = 202
        LongVarWChar = 203
    End Enum

    Public NotInheritable Class OleDbSchemaGuid
        ''' <summary>
        ''' Tables is the only rowset GUID defined here, and it is the only one GetOleDbSchemaTable
        ''' accepts.
        ''' </summary>
        Public Shared ReadOnly Tables As Guid = New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    ''' <summary>
    ''' Unlike the real OleDbException, this one has a public constructor and carries no Errors
    ''' collection of provider errors.
    ''' </summary>
    Public Class OleDbException
        Inherits DbException
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter
        ''' <summary>
        ''' OleDbType and DbType are independent here. In the real class, setting one changes the
        ''' other.
        ''' </summary>
        Public Property OleDbType As OleDbType = OleDbType.VarWChar
        Public Overrides Property DbType As DbType = DbType.String
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Sub New()
        End Sub
        Public Sub New(ByVal name As String, ByVal type As OleDbType)
            ParameterName = name
            OleDbType = type
        End Sub
        Public Sub New(ByVal name As String, ByVal type As OleDbType, ByVal size As Integer, ByVal sourceColumn As String)
            Me.New(name, type)
            Me.Size = size
            Me.SourceColumn = sourceColumn
        End Sub
        ''' <summary>
        ''' Does nothing here. The real ResetDbType restores the type inferred from Value.
        ''' </summary>
        Public Overrides Sub ResetDbType()
        End Sub
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection
        Private ReadOnly lst As New List(Of OleDbParameter)

        ''' <summary>
        ''' Accepts Nothing and parameters that already belong to another collection. The real
        ''' collection throws ArgumentNullException or ArgumentException for these.
        ''' </summary>
        Public Overloads Function Add(ByVal p As OleDbParameter) As OleDbParameter
            lst.Add(p)
            Return p
        End Function
        Public Overloads Function Add(ByVal name As String, ByVal type As OleDbType, ByVal size As Integer, ByVal sourceColumn As String) As OleDbParameter
            Return Add(New OleDbParameter(name, type, size, sourceColumn))
        End Function
        Public Overloads Overrides Function Add(ByVal value As Object) As Integer
            lst.Add(CType(value, OleDbParameter))
            Return lst.Count - 1
        End Function
        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub
        Public Overrides Sub Clear()
            lst.Clear()
        End Sub
        Public Overloads Overrides Function Contains(ByVal value As Object) As Boolean
            Return lst.Contains(TryCast(value, OleDbParameter))
        End Function
        Public Overloads Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function
        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(lst, ICollection).CopyTo(array, index)
        End Sub
        Public Overrides ReadOnly Property Count As Integer
            Get
                Return lst.Count
            End Get
        End Property
        Public Overrides Function GetEnumerator() As IEnumerator
            Return lst.GetEnumerator()
        End Function
        Protected Overloads Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return lst(index)
        End Function
        ''' <summary>
        ''' An unknown name gives List's ArgumentOutOfRangeException here. The real collection
        ''' throws IndexOutOfRangeException naming the parameter.
        ''' </summary>
        Protected Overloads Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return lst(IndexOf(parameterName))
        End Function
        Public Overloads Overrides Function IndexOf(ByVal value As Object) As Integer
            Return lst.IndexOf(TryCast(value, OleDbParameter))
        End Function
        Public Overloads Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return lst.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function
        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            lst.Insert(index, CType(value, OleDbParameter))
        End Sub
        Public Overrides Sub Remove(ByVal value As Object)
            lst.Remove(CType(value, OleDbParameter))
        End Sub
        Public Overloads Overrides Sub RemoveAt(ByVal index As Integer)
            lst.RemoveAt(index)
        End Sub
        Public Overloads Overrides Sub RemoveAt(ByVal parameterName As String)
            lst.RemoveAt(IndexOf(parameterName))
        End Sub
        Protected Overloads Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            lst(index) = CType(value, OleDbParameter)
        End Sub
        Protected Overloads Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            lst(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub
        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return lst
            End Get
        End Property
    End Class

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection
        Private strConn As String = ""
        Private conState As ConnectionState = ConnectionState.Closed
        Friend Db As SqliteConnection
        ' Data Source with "/" separators; for the Text driver, the folder that holds the files.
        Friend Source As String = ""
        Friend IsText As Boolean

        Public Sub New()
        End Sub
        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return strConn
            End Get
            Set(ByVal value As String)
                strConn = value
                Dim b As New DbConnectionStringBuilder With {.ConnectionString = value}
                Dim o As Object = Nothing
                ' Backslashes become "/", so DataSource returns the path in that form. The real
                ' connection returns Data Source exactly as written.
                If b.TryGetValue("Data Source", o) Then Source = CStr(o).Trim.Replace("\"c, "/"c)
                IsText = b.TryGetValue("Extended Properties", o) AndAlso CStr(o).Trim.StartsWith("Text", StringComparison.OrdinalIgnoreCase)
            End Set
        End Property
        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property
        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Source
            End Get
        End Property
        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "04.00.0000"
            End Get
        End Property
        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return conState
            End Get
        End Property

        ''' <summary>
        ''' Opening a connection that is already open replaces Db without error. The real
        ''' OleDbConnection throws InvalidOperationException.
        ''' </summary>
        Public Overrides Sub Open()
            If IsText Then
                If Not Directory.Exists(Source) Then Throw New OleDbException("'" & Source & "' is not a valid path.", Nothing)
            Else
                If Not File.Exists(Source) Then Throw New OleDbException("Could not find file '" & Source & "'.", Nothing)
                Db = New SqliteConnection("Data Source=" & Source & ";Version=3;Default Timeout=30")
                Db.Open()
            End If
            conState = ConnectionState.Open
        End Sub
        Public Overrides Sub Close()
            If Db IsNot Nothing Then Db.Close()
            Db = Nothing
            conState = ConnectionState.Closed
        End Sub
        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub
        ''' <summary>
        ''' Transactions are not supported here, whereas the real connection begins a provider
        ''' transaction.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Throw New NotSupportedException()
        End Function
        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        ''' <summary>Tables (restriction 2 = name, 3 = type: TABLE, VIEW, SYSTEM TABLE) of the open database.</summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            If schema <> OleDbSchemaGuid.Tables Then Throw New NotSupportedException()
            Dim dt As New DataTable("Tables")
            For Each c As String In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                dt.Columns.Add(c)
            Next
            ' Rows have only these four columns. The real Tables rowset also has TABLE_GUID,
            ' DESCRIPTION, TABLE_PROPID, DATE_CREATED and DATE_MODIFIED.
            Using cmd As New SqliteCommand("SELECT name, type FROM sqlite_master WHERE type IN ('table', 'view') ORDER BY name", Db), r As SqliteDataReader = cmd.ExecuteReader()
                While r.Read()
                    Dim strName As String = r.GetString(0)
                    Dim strType As String = If(r.GetString(1) = "view", "VIEW", If(strName.StartsWith("MSys") OrElse strName.StartsWith("sqlite_"), "SYSTEM TABLE", "TABLE"))
                    If Restricted(restrictions, 2, strName) OrElse Restricted(restrictions, 3, strType) Then Continue While
                    dt.Rows.Add(DBNull.Value, DBNull.Value, strName, strType)
                End While
            End Using
            Return dt
        End Function
        Private Shared Function Restricted(ByVal restrictions As Object(), ByVal i As Integer, ByVal value As String) As Boolean
            Return restrictions IsNot Nothing AndAlso restrictions.Length > i AndAlso restrictions(i) IsNot Nothing AndAlso
                Not String.Equals(CStr(restrictions(i)), value, StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand
        Private ReadOnly params As New OleDbParameterCollection
        Public Overrides Property CommandText As String = ""
        ''' <summary>
        ''' CommandTimeout and CommandType are stored but never read. A StoredProcedure command type
        ''' is therefore run as plain text.
        ''' </summary>
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        ' None: DbDataAdapter.Update then runs ExecuteNonQuery and reads its row count.
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None
        Public Shadows Property Connection As OleDbConnection
        Protected Overrides Property DbTransaction As DbTransaction

        Public Sub New()
        End Sub
        Public Sub New(ByVal cmdText As String, ByVal conn As OleDbConnection)
            CommandText = cmdText
            Connection = conn
        End Sub

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return params
            End Get
        End Property
        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return params
            End Get
        End Property
        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
            Set(ByVal value As DbConnection)
                Connection = CType(value, OleDbConnection)
            End Set
        End Property

        ''' <summary>
        ''' Does nothing, unlike the real Cancel, which asks the provider to stop a running command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub
        ''' <summary>
        ''' Does nothing. The real Prepare needs an open connection and has the provider prepare the
        ''' statement.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub
        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Try
                Dim m As Match = Regex.Match(CommandText.Trim.TrimEnd(";"c), "^CREATE\s+PROC(?:EDURE)?\s+\[?(\w+)\]?\s*(?:\(((?:[^()]|\([^()]*\))*)\))?\s*AS\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                If m.Success Then
                    Using cmd As New SqliteCommand("CREATE TABLE IF NOT EXISTS MSysProcs (Name TEXT PRIMARY KEY COLLATE NOCASE, Params TEXT, Body TEXT)", Db)
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "INSERT OR REPLACE INTO MSysProcs (Name, Params, Body) VALUES (@n, @p, @b)"
                        cmd.Parameters.AddWithValue("@n", m.Groups(1).Value)
                        cmd.Parameters.AddWithValue("@p", m.Groups(2).Value)
                        cmd.Parameters.AddWithValue("@b", m.Groups(3).Value)
                        Return cmd.ExecuteNonQuery()
                    End Using
                End If
                Using cmd As SqliteCommand = Translate()
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            Catch ex As InvalidCastException
                Throw New OleDbException("Data type mismatch in criteria expression.", ex)
            End Try
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r As DbDataReader = ExecuteDbDataReader(CommandBehavior.Default)
                Return If(r.Read(), r.GetValue(0), Nothing)
            End Using
        End Function

        ''' <summary>
        ''' The whole result is buffered into a DataTable before the reader is returned, and
        ''' behavior is ignored. CloseConnection, for example, never closes the connection, unlike
        ''' the real streaming reader.
        ''' </summary>
        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            If Connection.IsText Then Return ReadText().CreateDataReader()
            Try
                Using cmd As SqliteCommand = Translate(), r As SqliteDataReader = cmd.ExecuteReader()
                    Return Load(r).CreateDataReader()
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            Catch ex As InvalidCastException
                Throw New OleDbException("Data type mismatch in criteria expression.", ex)
            End Try
        End Function

        Private ReadOnly Property Db As SqliteConnection
            Get
                If Connection Is Nothing OrElse Connection.Db Is Nothing Then Throw New InvalidOperationException("ExecuteReader requires an open and available Connection.")
                Return Connection.Db
            End Get
        End Property

        ''' <summary>
        ''' Jet SQL to SQLite. EXECUTE name runs the saved query's body with the command's parameters bound by position to
        ''' its declared names. Elsewhere ?, @name and [name] (a name the command's parameters carry) are parameters,
        ''' numbered in order of first appearance.
        ''' </summary>
        Private Function Translate() As SqliteCommand
            Dim strSQL As String = CommandText.Trim.TrimEnd(";"c).Trim
            Dim declared As New List(Of String()) ' name, type
            Dim m As Match = Regex.Match(strSQL, "^EXEC(?:UTE)?\s+\[?(\w+)\]?$", RegexOptions.IgnoreCase)
            If m.Success Then
                Using cmd As New SqliteCommand("SELECT Params, Body FROM MSysProcs WHERE Name = @n", Db)
                    cmd.Parameters.AddWithValue("@n", m.Groups(1).Value)
                    Using r As SqliteDataReader = cmd.ExecuteReader()
                        If Not r.Read() Then Throw New OleDbException("The Microsoft Jet database engine cannot find the input table or query '" & m.Groups(1).Value & "'.", Nothing)
                        For Each strDecl As String In r.GetString(0).Split(","c)
                            If strDecl.Trim <> "" Then declared.Add(strDecl.Trim.Split({" "c}, 2))
                        Next
                        strSQL = r.GetString(1)
                    End Using
                End Using
            End If
            Dim blnDDL As Boolean = Regex.IsMatch(strSQL, "^CREATE\s+TABLE\b", RegexOptions.IgnoreCase)
            Dim names As New List(Of String) ' inline placeholders, in order of first appearance
            Dim sb As New StringBuilder
            Dim i As Integer = 0
            While i < strSQL.Length
                Dim c As Char = strSQL(i)
                If c = "'"c Then
                    Dim j As Integer = i + 1
                    While j < strSQL.Length AndAlso Not (strSQL(j) = "'"c AndAlso Not (j + 1 < strSQL.Length AndAlso strSQL(j + 1) = "'"c))
                        j += If(strSQL(j) = "'"c, 2, 1)
                    End While
                    sb.Append(strSQL, i, Math.Min(j + 1, strSQL.Length) - i)
                    i = j + 1
                ElseIf c = "?"c Then
                    names.Add(Nothing)
                    sb.Append("@p" & (names.Count - 1))
                    i += 1
                ElseIf c = "["c OrElse c = "@"c OrElse Char.IsLetter(c) OrElse c = "_"c Then
                    Dim j As Integer = i + 1
                    If c = "["c Then
                        j = strSQL.IndexOf("]"c, i) + 1
                    Else
                        While j < strSQL.Length AndAlso (Char.IsLetterOrDigit(strSQL(j)) OrElse strSQL(j) = "_"c)
                            j += 1
                        End While
                    End If
                    Dim strWord As String = strSQL.Substring(i, j - i)
                    Dim strName As String = strWord.Trim("["c, "]"c, "@"c)
                    Dim blnQualified As Boolean = sb.ToString.TrimEnd.EndsWith(".")
                    Dim d As Integer = declared.FindIndex(Function(x) String.Equals(x(0), strName, StringComparison.OrdinalIgnoreCase))
                    If blnQualified Then
                        sb.Append(strWord)
                    ElseIf d >= 0 Then
                        sb.Append("@d" & d)
                    ElseIf declared.Count = 0 AndAlso (c = "@"c OrElse (c = "["c AndAlso params.IndexOf(strName) + params.IndexOf("@" & strName) > -2)) Then
                        Dim n As Integer = names.FindIndex(Function(x) String.Equals(x, strName, StringComparison.OrdinalIgnoreCase))
                        If n < 0 Then
                            names.Add(strName)
                            n = names.Count - 1
                        End If
                        sb.Append("@p" & n)
                    ElseIf c <> "["c AndAlso (strName.ToUpper = "TRUE" OrElse strName.ToUpper = "FALSE") Then
                        sb.Append(If(strName.ToUpper = "TRUE", "1", "0"))
                    ElseIf c <> "["c AndAlso strName.ToUpper = "NOW" AndAlso Regex.IsMatch(strSQL.Substring(j), "^\s*\(\s*\)") Then
                        sb.Append("(datetime('now', 'localtime'))")
                        j = strSQL.IndexOf(")"c, j) + 1
                    ElseIf blnDDL AndAlso c <> "["c AndAlso (strName.ToUpper = "TEXT" OrElse strName.ToUpper = "MEMO") Then
                        Dim mLen As Match = Regex.Match(strSQL.Substring(j), "^\s*\(\s*\d+\s*\)")
                        sb.Append(strWord & mLen.Value & " COLLATE NOCASE")
                        j += mLen.Length
                    ElseIf blnDDL AndAlso strName.ToUpper = "COUNTER" Then
                        sb.Append("INTEGER")
                    Else
                        sb.Append(strWord)
                    End If
                    i = j
                Else
                    sb.Append(c)
                    i += 1
                End If
            End While
            strSQL = sb.ToString
            ' SELECT TOP n ... becomes SELECT ... LIMIT n.
            m = Regex.Match(strSQL, "^(\s*SELECT\s+(?:DISTINCT\s+)?)TOP\s+(\d+)\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then strSQL = m.Groups(1).Value & m.Groups(3).Value & " LIMIT " & m.Groups(2).Value
            ' UPDATE t SET t.col = ...: SQLite takes no table name before an assigned column.
            m = Regex.Match(strSQL, "^\s*UPDATE\s+(\[?\w+\]?)\s+SET\s", RegexOptions.IgnoreCase)
            If m.Success Then strSQL = Regex.Replace(strSQL, "(\bSET\s+|,\s*)" & Regex.Escape(m.Groups(1).Value) & "\.", "$1", RegexOptions.IgnoreCase)
            If blnDDL Then strSQL = Regex.Replace(strSQL, "INTEGER\s+PRIMARY\s+KEY", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)

            Dim sqlCmd As New SqliteCommand(strSQL, Db)
            For d As Integer = 0 To declared.Count - 1
                Dim p As OleDbParameter = If(d < params.Count, CType(params(d), OleDbParameter), Nothing)
                sqlCmd.Parameters.AddWithValue("@d" & d, ToSqlite(If(p Is Nothing, Nothing, p.Value), If(declared(d).Length > 1, declared(d)(1), "")))
            Next
            For n As Integer = 0 To names.Count - 1
                Dim p As OleDbParameter = If(n < params.Count, CType(params(n), OleDbParameter), Nothing)
                sqlCmd.Parameters.AddWithValue("@p" & n, ToSqlite(If(p Is Nothing, Nothing, p.Value), If(p Is Nothing, "", p.OleDbType.ToString)))
            Next
            Return sqlCmd
        End Function

        ''' <summary>A value (often text, as the program passes it) in the form SQLite keeps for the Jet type.</summary>
        Private Shared Function ToSqlite(ByVal v As Object, ByVal strType As String) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            Dim t As String = strType.ToUpperInvariant
            If TypeOf v Is String AndAlso CStr(v) = "" AndAlso Not t.StartsWith("TEXT") AndAlso Not t.Contains("CHAR") AndAlso t <> "MEMO" Then Return DBNull.Value
            If t.StartsWith("YESNO") OrElse t.StartsWith("BIT") OrElse t.StartsWith("BOOLEAN") OrElse t.StartsWith("LOGICAL") Then Return If(CBool(v), 1, 0)
            If t.StartsWith("DATE") Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            If t.StartsWith("LONG") OrElse t.StartsWith("INT") OrElse t.StartsWith("NUMERIC") OrElse t = "COUNTER" Then
                Dim dec As Decimal = CDec(v)
                Return If(dec = Decimal.Truncate(dec), CObj(CLng(dec)), CObj(CDbl(dec)))
            End If
            If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
            Return CStr(v)
        End Function

        ''' <summary>The rows in a DataTable; a column takes the declared type, or the values' own type when they differ.</summary>
        Private Shared Function Load(ByVal r As SqliteDataReader) As DataTable
            Dim dt As New DataTable
            Dim types(r.FieldCount - 1) As Type
            For c As Integer = 0 To r.FieldCount - 1
                types(c) = r.GetFieldType(c)
            Next
            Dim rows As New List(Of Object())
            While r.Read()
                Dim vals(r.FieldCount - 1) As Object
                For c As Integer = 0 To r.FieldCount - 1
                    Try
                        vals(c) = r.GetValue(c)
                    Catch ex As FormatException
                        vals(c) = r.GetString(c)
                    End Try
                Next
                rows.Add(vals)
            End While
            For c As Integer = 0 To r.FieldCount - 1
                Dim seen As Type = Nothing
                For Each vals As Object() In rows
                    If IsDBNull(vals(c)) Then Continue For
                    If seen Is Nothing Then
                        seen = vals(c).GetType
                    ElseIf seen IsNot vals(c).GetType Then
                        seen = GetType(Object)
                    End If
                Next
                If seen IsNot Nothing AndAlso seen IsNot types(c) Then types(c) = seen
                Dim strName As String = r.GetName(c)
                If strName = "" OrElse dt.Columns.Contains(strName) Then strName = "Expr" & (1000 + c)
                dt.Columns.Add(strName, types(c))
            Next
            For Each vals As Object() In rows
                dt.Rows.Add(vals)
            Next
            Return dt
        End Function

        ''' <summary>
        ''' The Text driver: SELECT * FROM [file] reads Connection's folder\file as its schema.ini section says
        ''' (ColNameHeader, Format=TabDelimited | CSVDelimited | Delimited(x)); text in double quotes may hold delimiters.
        ''' Without a header the columns are F1, F2, ...
        ''' </summary>
        Private Function ReadText() As DataTable
            Dim m As Match = Regex.Match(CommandText, "\bFROM\s+(?:\[([^\]]+)\]|(\S+))", RegexOptions.IgnoreCase)
            Dim strFile As String = m.Groups(1).Value & m.Groups(2).Value
            Dim strPath As String = Path.Combine(Connection.Source, strFile)
            If Not File.Exists(strPath) Then Throw New OleDbException("The Microsoft Jet database engine could not find the object '" & strFile & "'.", Nothing)
            Dim blnHeader As Boolean = True
            Dim chDelim As Char = ","c
            Dim strIni As String = Path.Combine(Connection.Source, "schema.ini")
            If File.Exists(strIni) Then
                Dim blnSection As Boolean = False
                For Each strLine As String In File.ReadAllLines(strIni)
                    strLine = strLine.Trim
                    If strLine.StartsWith("[") Then
                        blnSection = String.Equals(strLine.Trim("["c, "]"c), strFile, StringComparison.OrdinalIgnoreCase)
                    ElseIf blnSection AndAlso strLine.StartsWith("ColNameHeader=", StringComparison.OrdinalIgnoreCase) Then
                        blnHeader = strLine.Substring(14).Trim.ToUpper = "TRUE"
                    ElseIf blnSection AndAlso strLine.StartsWith("Format=", StringComparison.OrdinalIgnoreCase) Then
                        Dim strFormat As String = strLine.Substring(7).Trim
                        If strFormat.ToUpper = "TABDELIMITED" Then chDelim = ControlChars.Tab
                        If strFormat.ToUpper.StartsWith("DELIMITED(") AndAlso strFormat.Length > 10 Then chDelim = strFormat(10)
                    End If
                Next
            End If
            ' Records and fields, with "" inside quotes standing for one quote.
            Dim records As New List(Of List(Of String))
            Dim rec As New List(Of String)
            Dim fld As New StringBuilder
            Dim blnQuoted As Boolean = False
            Dim strText As String = File.ReadAllText(strPath) & vbLf
            For i As Integer = 0 To strText.Length - 1
                Dim ch As Char = strText(i)
                If blnQuoted Then
                    If ch = """"c AndAlso i + 1 < strText.Length AndAlso strText(i + 1) = """"c Then
                        fld.Append(ch)
                        i += 1
                    ElseIf ch = """"c Then
                        blnQuoted = False
                    Else
                        fld.Append(ch)
                    End If
                ElseIf ch = """"c AndAlso fld.Length = 0 Then
                    blnQuoted = True
                ElseIf ch = chDelim Then
                    rec.Add(fld.ToString)
                    fld.Clear()
                ElseIf ch = vbLf Then
                    rec.Add(fld.ToString.TrimEnd(ControlChars.Cr))
                    fld.Clear()
                    If rec.Count > 1 OrElse rec(0) <> "" Then records.Add(rec)
                    rec = New List(Of String)
                Else
                    fld.Append(ch)
                End If
            Next
            Dim dt As New DataTable(strFile)
            Dim intCols As Integer = 0
            For Each r As List(Of String) In records
                intCols = Math.Max(intCols, r.Count)
            Next
            For c As Integer = 0 To intCols - 1
                Dim strName As String = If(blnHeader AndAlso records.Count > 0 AndAlso c < records(0).Count, records(0)(c).Trim, "")
                If strName = "" OrElse dt.Columns.Contains(strName) Then strName = "F" & (c + 1)
                dt.Columns.Add(strName, GetType(String))
            Next
            For i As Integer = If(blnHeader, 1, 0) To records.Count - 1
                Dim row As DataRow = dt.NewRow
                For c As Integer = 0 To records(i).Count - 1
                    If records(i)(c) <> "" Then row(c) = records(i)(c)
                Next
                dt.Rows.Add(row)
            Next
            Return dt
        End Function
    End Class

    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter
        Implements IDbDataAdapter

        ''' <summary>
        ''' The real OleDbDataAdapter also raises RowUpdating and RowUpdated and can fill from an
        ''' ADO recordset. This one has none of those.
        ''' </summary>
        Public Shadows Property SelectCommand As OleDbCommand
        Public Shadows Property InsertCommand As OleDbCommand
        Public Shadows Property UpdateCommand As OleDbCommand
        Public Shadows Property DeleteCommand As OleDbCommand

        Public Sub New()
        End Sub
        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Private Property IDbSelect As IDbCommand Implements IDbDataAdapter.SelectCommand
            Get
                Return SelectCommand
            End Get
            Set(ByVal value As IDbCommand)
                SelectCommand = CType(value, OleDbCommand)
            End Set
        End Property
        Private Property IDbInsert As IDbCommand Implements IDbDataAdapter.InsertCommand
            Get
                Return InsertCommand
            End Get
            Set(ByVal value As IDbCommand)
                InsertCommand = CType(value, OleDbCommand)
            End Set
        End Property
        Private Property IDbUpdate As IDbCommand Implements IDbDataAdapter.UpdateCommand
            Get
                Return UpdateCommand
            End Get
            Set(ByVal value As IDbCommand)
                UpdateCommand = CType(value, OleDbCommand)
            End Set
        End Property
        Private Property IDbDelete As IDbCommand Implements IDbDataAdapter.DeleteCommand
            Get
                Return DeleteCommand
            End Get
            Set(ByVal value As IDbCommand)
                DeleteCommand = CType(value, OleDbCommand)
            End Set
        End Property
    End Class

End Namespace
