// Stand-in for SQL Server, back end: one SQLite file per database; batches and procedures interpreted statement by statement,
// expressions and queries evaluated by SQLite after translation.
using System.Collections.Concurrent;
using System.Globalization;
using Microsoft.Data.Sqlite;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlStandIn;

public sealed class Engine {
    public readonly string Dir;
    public Engine(string dir) { Dir = dir; Directory.CreateDirectory(dir); if (!Exists("master")) Create("master"); }
    public string FileOf(string db) => Path.Combine(Dir, db.ToLowerInvariant() + ".sqlite");
    public bool Exists(string db) => File.Exists(FileOf(db));
    public void Create(string db) {
        using var c = new SqliteConnection("Data Source=" + FileOf(db)); c.Open();
        using var cmd = c.CreateCommand();
        cmd.CommandText = "CREATE TABLE IF NOT EXISTS __standin_objects(name TEXT PRIMARY KEY COLLATE NOCASE, kind TEXT, definition TEXT)";
        cmd.ExecuteNonQuery();
    }
    public readonly ConcurrentDictionary<string, TSqlFragment> ParseCache = new();
    public static TSqlFragment Parse(string sql) {
        var p = new TSql160Parser(true);
        var f = p.Parse(new StringReader(sql), out var errs);
        // Only the first parse error is reported, and always as number 102 at class 15 with the
        // parser's own text. SQL Server reports each syntax error and uses other numbers too, such
        // as 156 near a keyword.
        if (errs.Count > 0) throw new TsqlError(102, $"Incorrect syntax near line {errs[0].Line}: {errs[0].Message}", 15);
        return f;
    }
}

sealed class Var { public string Type; public object Value; }
sealed class Frame {
    public readonly Dictionary<string, Var> Vars = new(StringComparer.OrdinalIgnoreCase);
    public bool NoCount; public bool InProc; public long RowCount;
}
sealed class ReturnSignal : Exception { public int Value; public ReturnSignal(int v) { Value = v; } }

public sealed class Db : IDisposable {
    readonly Engine eng; SqliteConnection conn; SqliteTransaction tx;
    public string Name; public long TxId; static long txSeq;
    public Db(Engine e) { eng = e; }
    public void Dispose() { tx?.Dispose(); conn?.Dispose(); }

    public bool Use(string db) {
        if (!eng.Exists(db)) return false;
        conn?.Dispose(); conn = new SqliteConnection("Data Source=" + eng.FileOf(db)); conn.Open(); Name = db;
        RegisterFunctions(conn); Translator.FunctionLookup = n => Definition(n); return true;
    }
    public void Begin() { tx = conn.BeginTransaction(); TxId = Interlocked.Increment(ref txSeq); }
    public void Commit() { tx?.Commit(); tx = null; }
    public void Rollback() { tx?.Rollback(); tx = null; }

    void RegisterFunctions(SqliteConnection c) {
        c.CreateFunction<string>("getdate", () => DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff"), isDeterministic: false);
        c.CreateFunction<string, object>("db_id", (string n) => eng.Exists(n) ? (object)1L : null);
        c.CreateFunction<object, object>("len", (object s) => s == null || s is DBNull ? null : (object)(long)Convert.ToString(s, CultureInfo.InvariantCulture).TrimEnd(' ').Length);
        c.CreateFunction<string>("newid", () => Guid.NewGuid().ToString().ToUpperInvariant(), isDeterministic: false);
        // CHARINDEX always compares case-insensitively here, while SQL Server follows the
        // collation of its arguments.
        c.CreateFunction<string, string, object>("charindex", (string a, string b) => a == null || b == null ? null : (object)(long)(b.IndexOf(a, StringComparison.OrdinalIgnoreCase) + 1));
        c.CreateFunction<object, object, object>("tsql_add", (object a, object b) => {
            if (a == null || a is DBNull || b == null || b is DBNull) return null;
            // A string plus a number is concatenated here. SQL Server instead converts the string
            // to the number's type by type precedence and fails if it is not numeric.
            if (a is string || b is string) return Convert.ToString(a, CultureInfo.InvariantCulture) + Convert.ToString(b, CultureInfo.InvariantCulture);
            if (a is long x && b is long y) return x + y;
            return Convert.ToDouble(a) + Convert.ToDouble(b);
        });
        // Only year, month, day, hour, minute and second are accepted here. SQL Server's DATEADD
        // also takes parts such as quarter, week and millisecond.
        c.CreateFunction<string, object, object, object>("dateadd", (string part, object n, object d) => {
            if (n is DBNull || d is DBNull || n == null || d == null) return null;
            var dt = DateTime.Parse(Convert.ToString(d, CultureInfo.InvariantCulture), CultureInfo.InvariantCulture); double k = Convert.ToDouble(n);
            dt = part switch { "year" or "yy" or "yyyy" => dt.AddYears((int)k), "month" or "mm" or "m" => dt.AddMonths((int)k), "day" or "dd" or "d" => dt.AddDays(k),
                "hour" or "hh" => dt.AddHours(k), "minute" or "mi" or "n" => dt.AddMinutes(k), "second" or "ss" or "s" => dt.AddSeconds(k), _ => throw new TsqlError(155, $"'{part}' is not a recognized dateadd option.") };
            return dt.ToString("yyyy-MM-dd HH:mm:ss.fff");
        });
        c.CreateFunction<string, object, object>("tsql_convert", (string type, object v) => Coerce(type, v is DBNull ? null : v));
        c.CreateFunction<string, object, object, object>("tsql_convert", (string type, object v, object style) => Coerce(type, DateStyle(type, v is DBNull ? null : v, style)));
        c.CreateFunction<string, object>("quotename", (string s) => s == null ? null : "[" + s.Replace("]", "]]") + "]");
    }

    // ---------- value helpers ----------
    static string Base(string type) { int i = type.IndexOf('('); return (i < 0 ? type : type[..i]).Trim().ToLowerInvariant(); }
    public static object Coerce(string type, object v) {
        if (v == null || v is DBNull) return null;
        var inv = CultureInfo.InvariantCulture;
        switch (Base(type)) {
            // Every integer type becomes a 64-bit value with no range check, and Convert rounds a
            // fraction to the nearest value, ties to even. SQL Server truncates a numeric value
            // and raises an overflow error outside the type's range.
            case "int": case "bigint": case "smallint": case "tinyint": return Convert.ToInt64(v is string s ? decimal.Parse(s, inv) : v, inv);
            case "bit": return v is string sb ? (sb == "1" || sb.Equals("true", StringComparison.OrdinalIgnoreCase) ? 1L : 0L) : Convert.ToInt64(Convert.ToBoolean(v)) ;
            // Exact numerics and money become double here and lose the declared precision and
            // scale that SQL Server keeps.
            case "decimal": case "numeric": case "money": case "float": case "real": case "smallmoney": return Convert.ToDouble(v, inv);
            case "datetime": case "smalldatetime": case "date": case "datetime2":
                var dt = v is DateTime d ? d : DateTime.Parse(Convert.ToString(v, inv), inv);
                return dt.ToString("yyyy-MM-dd HH:mm:ss.fff");
            default:
                var str = v is byte[] ? (object)v : v is DateTime d2 ? d2.ToString("yyyy-MM-dd HH:mm:ss.fff") : v is bool bo ? (bo ? "1" : "0") : Convert.ToString(v, inv);
                if (str is string st && type.Contains('(') && !type.Contains("max") && int.TryParse(type[(type.IndexOf('(') + 1)..type.IndexOf(')')].Split(',')[0], out int n) && st.Length > n) str = st[..n];
                return str;
        }
    }
    // CONVERT(char(n), date, style): the text of the given style, then cut to n by Coerce.
    static object DateStyle(string type, object v, object style) {
        if (v is not string s || style == null || style is DBNull || !Base(type).Contains("char") || !DateTime.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, out var d) || s.Length < 10 || s[4] != '-') return v;
        // Only these styles are formatted, and any other style gives the value back unchanged. SQL
        // Server supports many more, such as 101 and 103.
        return Convert.ToInt32(style) switch { 20 or 120 => d.ToString("yyyy-MM-dd HH:mm:ss"), 21 or 121 => d.ToString("yyyy-MM-dd HH:mm:ss.fff"), 23 => d.ToString("yyyy-MM-dd"),
            102 => d.ToString("yyyy.MM.dd"), 111 => d.ToString("yyyy/MM/dd"), 112 => d.ToString("yyyyMMdd"), 108 => d.ToString("HH:mm:ss"), _ => v };
    }
    static object ToSqlite(object v) => v switch {
        null => DBNull.Value, bool b => b ? 1L : 0L, DateTime d => d.ToString("yyyy-MM-dd HH:mm:ss.fff"),
        decimal m => (double)m, Guid g => g.ToString().ToUpperInvariant(), int i => (long)i, _ => v };
    static string TsqlTypeOf(TypeInfo t) => t.T switch {
        TypeInfo.INTN => t.Len == 8 ? "bigint" : "int", TypeInfo.BITN => "bit", TypeInfo.DTN => "datetime", TypeInfo.DECN or TypeInfo.NUMN => "decimal",
        TypeInfo.FLTN => "float", TypeInfo.MONEYN => "money", TypeInfo.GUID => "uniqueidentifier", TypeInfo.BIGVARBIN or TypeInfo.BIGBIN or TypeInfo.IMAGE => "varbinary(max)",
        _ => "nvarchar(max)" };

    /// Maps a column's declared type (or, failing that, its values) to a TDS TYPE_INFO.
    static TypeInfo MapColumn(string decl, IEnumerable<object> vals) {
        string b = decl == null ? null : Base(decl);
        switch (b) {
            case "int": case "integer": return new TypeInfo { T = TypeInfo.INTN, Len = 4 };
            case "bigint": return new TypeInfo { T = TypeInfo.INTN, Len = 8 };
            case "smallint": return new TypeInfo { T = TypeInfo.INTN, Len = 2 };
            case "tinyint": return new TypeInfo { T = TypeInfo.INTN, Len = 1 };
            case "bit": return new TypeInfo { T = TypeInfo.BITN, Len = 1 };
            case "datetime": case "smalldatetime": case "date": case "datetime2": return new TypeInfo { T = TypeInfo.DTN, Len = 8 };
            // Every decimal, numeric or money column is described as precision 38 and scale 4,
            // whatever was declared. SQL Server sends the declared precision and scale.
            case "decimal": case "numeric": case "money": case "smallmoney": return new TypeInfo { T = TypeInfo.DECN, Len = 17, Prec = 38, Scale = 4 };
            case "float": case "real": return new TypeInfo { T = TypeInfo.FLTN, Len = 8 };
            case "uniqueidentifier": return new TypeInfo { T = TypeInfo.GUID, Len = 16 };
            case "varbinary": case "binary": case "image": case "blob": return new TypeInfo { T = TypeInfo.BIGVARBIN, Len = 0xFFFF };
            // All character types are sent as nvarchar at the maximum length. SQL Server describes
            // each column's own type and length.
            case "nvarchar": case "varchar": case "nchar": case "char": case "text": case "ntext": return new TypeInfo { T = TypeInfo.NVARCHAR, Len = 0xFFFF };
        }
        var first = vals.FirstOrDefault(v => v != null && v is not DBNull);
        return first switch {
            long => vals.All(v => v is not long l || (l >= int.MinValue && l <= int.MaxValue)) ? new TypeInfo { T = TypeInfo.INTN, Len = 4 } : new TypeInfo { T = TypeInfo.INTN, Len = 8 },
            string when vals.All(v => v is not string x || System.Text.RegularExpressions.Regex.IsMatch(x, @"^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}$")) => new TypeInfo { T = TypeInfo.DTN, Len = 8 },   // datetimes are stored in this one form (MAX(日期))
            double => new TypeInfo { T = TypeInfo.FLTN, Len = 8 },
            byte[] => new TypeInfo { T = TypeInfo.BIGVARBIN, Len = 0xFFFF },
            _ => new TypeInfo { T = TypeInfo.NVARCHAR, Len = 4000 } };
    }

    // ---------- entry points ----------
    /// Runs a script (the database script at a new install); errors are thrown.
    public void Script(string sql) { try { RunScript(Engine.Parse(sql), new Frame(), new Tokens()); } catch (ReturnSignal) { } }

    public void ExecBatch(string sql, Tokens t) {
        var f = new Frame();
        try { RunScript(Engine.Parse(sql), f, t); }
        catch (ReturnSignal) { }
        catch (Exception e) { Fail(e, t, 0xFD); return; }
        t.Done(0xFD, 0, 0, 0);
    }

    public void ExecRpc(string proc, List<RpcParam> ps, Tokens t) {
        var f = new Frame { InProc = true }; int ret = 0;
        try {
            if (proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase)) {
                foreach (var p in ps.Skip(2)) f.Vars[p.Name] = new Var { Type = TsqlTypeOf(p.Type), Value = ToSqlite(p.Value) };
                RunScript(Engine.Parse((string)ps[0].Value), f, t);
            } else {
                var def = Definition(proc) ?? throw new TsqlError(2812, $"Could not find stored procedure '{proc}'.");
                var cp = FindProc(def);
                for (int i = 0; i < cp.Parameters.Count; i++) {
                    var d = cp.Parameters[i]; string n = d.VariableName.Value; string ty = Translator.TypeName(d.DataType);
                    var given = ps.FirstOrDefault(p => p.Name.Equals(n, StringComparison.OrdinalIgnoreCase)) ?? (i < ps.Count && ps[i].Name == "" ? ps[i] : null);
                    object v = given != null ? ToSqlite(given.Value) : d.Value != null ? Eval(d.Value, f) : null;
                    if (given == null && d.Value == null) throw new TsqlError(201, $"Procedure or function '{proc}' expects parameter '{n}', which was not supplied.");
                    f.Vars[n] = new Var { Type = ty, Value = Coerce(ty, v) };
                }
                try { RunList(cp.StatementList.Statements, f, t); } catch (ReturnSignal r) { ret = r.Value; }
            }
        }
        catch (Exception e) { Fail(e, t, 0xFE); return; }
        t.ReturnStatus(ret);
        ushort ord = 0;
        foreach (var p in ps) { ord++; if (p.IsOutput) t.ReturnValue(ord, p.Name, p.Type, f.Vars.TryGetValue(p.Name, out var v) ? v.Value : null); }
        t.Done(0xFE, 0, 0xE0, 0);
    }

    void Fail(Exception e, Tokens t, byte doneTok) {
        var (num, cls, msg) = e switch {
            TsqlError te => (te.Number, te.Class, te.Message),
            SqliteException se when se.Message.Contains("no such table") => (208, (byte)16, "Invalid object name '" + se.Message.Split(':').Last().Trim().TrimEnd('.', '\'') + "'."),
            SqliteException se when se.Message.Contains("UNIQUE constraint") => (2627, (byte)14, "Violation of PRIMARY KEY or UNIQUE constraint. " + se.Message),
            SqliteException se => (50000, (byte)16, "SQLite: " + se.Message),
            _ => (50000, (byte)16, e.GetType().Name + ": " + e.Message) };
        Log.W("error " + num + ": " + msg);
        t.Error(num, cls, msg); t.Done(doneTok, Tokens.DONE_ERROR, 0, 0);
    }

    string Definition(string name) {
        using var c = conn.CreateCommand(); c.Transaction = tx;
        c.CommandText = "SELECT definition FROM __standin_objects WHERE name = $n"; c.Parameters.AddWithValue("$n", Unqualify(name));
        return c.ExecuteScalar() as string;
    }
    CreateProcedureStatement FindProc(string def) {
        var frag = eng.ParseCache.GetOrAdd(def, Engine.Parse);
        return (CreateProcedureStatement)((TSqlScript)frag).Batches[0].Statements[0];
    }
    static string Unqualify(string n) { var s = n.Split('.').Last().Trim(); return s.StartsWith("[") ? s[1..^1] : s; }

    // ---------- interpreter ----------
    void RunScript(TSqlFragment f, Frame fr, Tokens t) {
        foreach (var b in ((TSqlScript)f).Batches) RunList(b.Statements, fr, t);
    }
    void RunList(IList<TSqlStatement> list, Frame fr, Tokens t) { foreach (var s in list) Run(s, fr, t); }

    void Run(TSqlStatement s, Frame fr, Tokens t) {
        byte done = fr.InProc ? (byte)0xFF : (byte)0xFD;
        switch (s) {
            case PredicateSetStatement p: if (p.Options.HasFlag(SetOptions.NoCount)) fr.NoCount = p.IsOn; return;
            case DeclareVariableStatement d:
                foreach (var e in d.Declarations) { var ty = Translator.TypeName(e.DataType); fr.Vars[e.VariableName.Value] = new Var { Type = ty, Value = e.Value == null ? null : Coerce(ty, Eval(e.Value, fr)) }; }
                return;
            case SetVariableStatement sv: {
                var v = fr.Vars[sv.Variable.Name]; object val = Eval(sv.Expression, fr);
                if (sv.AssignmentKind == AssignmentKind.AddEquals) val = val == null || v.Value == null ? null : v.Value is string ? (string)v.Value + val : Convert.ToDouble(v.Value) + Convert.ToDouble(val);
                v.Value = Coerce(v.Type, val); return;
            }
            case IfStatement i: if (Truth(i.Predicate, fr)) Run(i.ThenStatement, fr, t); else if (i.ElseStatement != null) Run(i.ElseStatement, fr, t); return;
            // A WHILE loop stops with error 50002 after one million iterations, and SQL Server
            // sets no such limit.
            case WhileStatement w: { int guard = 0; while (Truth(w.Predicate, fr)) { if (++guard > 1_000_000) throw new TsqlError(50002, "loop limit"); Run(w.Statement, fr, t); } return; }
            case BeginEndBlockStatement be: RunList(be.StatementList.Statements, fr, t); return;
            case ReturnStatement r: throw new ReturnSignal(r.Expression == null ? 0 : Convert.ToInt32(Eval(r.Expression, fr)));
            case CreateDatabaseStatement cd: if (eng.Exists(cd.DatabaseName.Value)) throw new TsqlError(1801, $"Database '{cd.DatabaseName.Value}' already exists."); eng.Create(cd.DatabaseName.Value); t.Done(done, Tokens.DONE_MORE, 0, 0); return;
            // The old database name in this ENVCHANGE is left empty, while SQL Server sends the
            // previous name.
            case UseStatement u: if (!Use(u.DatabaseName.Value)) throw new TsqlError(911, $"Database '{u.DatabaseName.Value}' does not exist."); t.EnvChange(1, Name, ""); return;
            // Procedures and functions are stored under their base name alone, and Store replaces
            // one that already exists. SQL Server keeps the schema and raises error 2714 for a
            // name already in use.
            case CreateProcedureStatement cp: Store(cp.ProcedureReference.Name.BaseIdentifier.Value, "P", cp); t.Done(done, Tokens.DONE_MORE, 0, 0); return;
            case CreateFunctionStatement cf: Store(cf.Name.BaseIdentifier.Value, "F", cf); t.Done(done, Tokens.DONE_MORE, 0, 0); return;
            case CreateTableStatement ct: Exec(CreateTable(ct), fr); t.Done(done, Tokens.DONE_MORE, 0, 0); return;
            case ExecuteStatement ex: RunExec(ex, fr, t); return;
            case SelectStatement sel when sel.QueryExpression is QuerySpecification qs && qs.SelectElements.Any(e => e is SelectSetVariable): {
                // SELECT @a = x, @b = y FROM ...  -> run SELECT x, y and keep the last row
                var sets = qs.SelectElements.Cast<SelectSetVariable>().ToList();
                string sql = "SELECT " + string.Join(", ", sets.Select(x => Translator.ToSqlite(x.Expression))) + Tail(qs, sets.Last());
                var rows = Query(sql, fr, out _ , out _);
                if (rows.Count > 0) { var last = rows[^1]; for (int k = 0; k < sets.Count; k++) { var v = fr.Vars[sets[k].Variable.Name]; v.Value = Coerce(v.Type, last[k]); } }
                fr.RowCount = rows.Count; return;
            }
            case SelectStatement sel: {
                var hints = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                var rows = Query(Translator.ToSqlite(sel, hints), fr, out var names, out var decls);
                for (int k = 0; k < names.Length; k++) if (decls[k] == null) decls[k] = hints.GetValueOrDefault(names[k]);
                var cols = names.Select((n, k) => (n, MapColumn(decls[k], rows.Select(r => r[k])))).ToList();
                t.ColMetadata(cols); foreach (var r in rows) t.Row(cols, r);
                fr.RowCount = rows.Count; t.Done(done, (ushort)(Tokens.DONE_MORE | (fr.NoCount ? 0 : Tokens.DONE_COUNT)), 0xC1, rows.Count); return;
            }
            case InsertStatement or UpdateStatement or DeleteStatement: {
                long n = Exec(Translator.ToSqlite(s), fr); fr.RowCount = n;
                ushort cmd = s is InsertStatement ? (ushort)0xC3 : s is UpdateStatement ? (ushort)0xC5 : (ushort)0xC4;
                t.Done(done, (ushort)(Tokens.DONE_MORE | (fr.NoCount ? 0 : Tokens.DONE_COUNT)), cmd, n); return;
            }
            // RAISERROR always ends the batch here, even at severity 10 or lower, and its message
            // gets no argument substitution. In SQL Server a low severity only sends an
            // informational message, and the arguments are formatted into the text.
            case RaiseErrorStatement re: throw new TsqlError(50000, Convert.ToString(Eval(re.FirstParameter, fr)), (byte)Convert.ToInt32(Eval(re.SecondParameter, fr)));
            case DropProcedureStatement or DropFunctionStatement: {
                var names = s is DropProcedureStatement dp ? dp.Objects : ((DropFunctionStatement)s).Objects;
                // Dropping a procedure or function that does not exist succeeds silently. SQL
                // Server raises error 3701 unless IF EXISTS is given.
                foreach (var n in names) { using var c = conn.CreateCommand(); c.Transaction = tx; c.CommandText = "DELETE FROM __standin_objects WHERE name=$n"; c.Parameters.AddWithValue("$n", n.BaseIdentifier.Value); c.ExecuteNonQuery(); }
                return;
            }
            default:
                Exec(Translator.ToSqlite(s), fr); t.Done(done, Tokens.DONE_MORE, 0, 0); return; // DROP TABLE, CREATE INDEX, ...: passed through
        }
    }
    static string Tail(QuerySpecification qs, TSqlFragment lastElem) {
        // text after the select list (FROM/WHERE/ORDER BY), translated
        string lim = qs.TopRowFilter != null ? " LIMIT " + Translator.ToSqlite(qs.TopRowFilter.Expression) : "";
        if (qs.FromClause == null && qs.WhereClause == null) return lim;
        var start = (TSqlFragment)qs.FromClause ?? qs.WhereClause;
        return " " + Translator.ToSqliteRange(qs, start.FirstTokenIndex, qs.LastTokenIndex) + lim;
    }

    void RunExec(ExecuteStatement ex, Frame fr, Tokens t) {
        var pr = (ExecutableProcedureReference)ex.ExecuteSpecification.ExecutableEntity;
        string name = pr.ProcedureReference.ProcedureReference.Name.BaseIdentifier.Value;
        if (name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase)) {   // EXEC sp_executesql @sql, N'@a int, ...', @a = ..., ...
            var f = new Frame { InProc = true, NoCount = fr.NoCount };
            if (pr.Parameters.Count > 1)
                foreach (System.Text.RegularExpressions.Match m in System.Text.RegularExpressions.Regex.Matches(Convert.ToString(Eval(pr.Parameters[1].ParameterValue, fr)), @"(@\w+)\s+(\w+(\s*\([^)]*\))?)"))
                    f.Vars[m.Groups[1].Value] = new Var { Type = m.Groups[2].Value };
            foreach (var a in pr.Parameters.Skip(2)) { var v = f.Vars[a.Variable.Name]; v.Value = Coerce(v.Type, Eval(a.ParameterValue, fr)); }
            RunScript(Engine.Parse(Convert.ToString(Eval(pr.Parameters[0].ParameterValue, fr))), f, t);
            fr.RowCount = f.RowCount; return;
        }
        var def = Definition(name) ?? throw new TsqlError(2812, $"Could not find stored procedure '{name}'.");
        var cp = FindProc(def); var inner = new Frame { InProc = true, NoCount = fr.NoCount };
        for (int i = 0; i < cp.Parameters.Count; i++) {
            var d = cp.Parameters[i]; var ty = Translator.TypeName(d.DataType);
            var a = pr.Parameters.FirstOrDefault(p => p.Variable?.Name.Equals(d.VariableName.Value, StringComparison.OrdinalIgnoreCase) == true)
                    ?? (i < pr.Parameters.Count && pr.Parameters[i].Variable == null ? pr.Parameters[i] : null);
            inner.Vars[d.VariableName.Value] = new Var { Type = ty, Value = Coerce(ty, a != null ? Eval(a.ParameterValue, fr) : d.Value != null ? Eval(d.Value, fr) : null) };
        }
        int ret = 0;
        try { RunList(cp.StatementList.Statements, inner, t); } catch (ReturnSignal r) { ret = r.Value; }
        foreach (var a in pr.Parameters.Where(p => p.IsOutput)) {
            var formal = a.Variable?.Name ?? cp.Parameters[pr.Parameters.IndexOf(a)].VariableName.Value;
            var target = ((VariableReference)a.ParameterValue).Name; fr.Vars[target].Value = Coerce(fr.Vars[target].Type, inner.Vars[formal].Value);
        }
        if (ex.ExecuteSpecification.Variable != null) fr.Vars[ex.ExecuteSpecification.Variable.Name].Value = (long)ret;
    }

    void Store(string name, string kind, TSqlFragment def) {
        var text = string.Concat(def.ScriptTokenStream.Skip(def.FirstTokenIndex).Take(def.LastTokenIndex - def.FirstTokenIndex + 1).Select(x => x.Text));
        using var c = conn.CreateCommand(); c.Transaction = tx;
        c.CommandText = "INSERT OR REPLACE INTO __standin_objects(name, kind, definition) VALUES($n, $k, $d)";
        c.Parameters.AddWithValue("$n", name); c.Parameters.AddWithValue("$k", kind); c.Parameters.AddWithValue("$d", text); c.ExecuteNonQuery();
    }

    static string CreateTable(CreateTableStatement ct) {
        var cols = new List<string>(); var def = ct.Definition;
        var identity = def.ColumnDefinitions.FirstOrDefault(c => c.IdentityOptions != null)?.ColumnIdentifier.Value;
        foreach (var c in def.ColumnDefinitions) {
            var ty = Translator.TypeName(c.DataType); string col = "\"" + c.ColumnIdentifier.Value + "\" ";
            // An identity column becomes SQLite's INTEGER PRIMARY KEY AUTOINCREMENT, so its seed
            // and increment are ignored and it always becomes the primary key. SQL Server honours
            // IDENTITY(seed, increment).
            if (c.ColumnIdentifier.Value == identity) { cols.Add(col + "INTEGER PRIMARY KEY AUTOINCREMENT"); continue; }
            col += ty;
            foreach (var k in c.Constraints) {
                if (k is NullableConstraintDefinition n && !n.Nullable) col += " NOT NULL";
                if (k is UniqueConstraintDefinition u) col += u.IsPrimaryKey ? " PRIMARY KEY" : " UNIQUE";
            }
            if (c.DefaultConstraint != null) col += " DEFAULT (" + Translator.ToSqlite(c.DefaultConstraint.Expression) + ")";
            // SQLite's NOCASE folds only ASCII letters, while a case-insensitive SQL Server
            // collation folds other letters too.
            if (Base(ty).Contains("char") || Base(ty).Contains("text")) col += " COLLATE NOCASE";
            cols.Add(col);
        }
        foreach (var k in def.TableConstraints.OfType<UniqueConstraintDefinition>()) {
            var names = k.Columns.Select(x => x.Column.MultiPartIdentifier.Identifiers.Last().Value).ToList();
            if (k.IsPrimaryKey && names.Count == 1 && names[0] == identity) continue;
            cols.Add((k.IsPrimaryKey && identity == null ? "PRIMARY KEY (" : "UNIQUE (") + string.Join(", ", names.Select(x => "\"" + x + "\"")) + ")");
        }
        return $"CREATE TABLE \"{ct.SchemaObjectName.BaseIdentifier.Value}\" ({string.Join(", ", cols)})";
    }

    // ---------- SQLite access ----------
    SqliteCommand Cmd(string sql, Frame fr) {
        var c = conn.CreateCommand(); c.Transaction = tx; c.CommandText = sql;
        foreach (var kv in fr.Vars) if (sql.Contains(kv.Key, StringComparison.OrdinalIgnoreCase)) c.Parameters.AddWithValue(kv.Key, kv.Value.Value ?? DBNull.Value);
        if (sql.Contains("@__rowcount")) c.Parameters.AddWithValue("@__rowcount", fr.RowCount);
        // @@TRANCOUNT is at most 1 here, while SQL Server counts nested BEGIN TRANSACTION.
        if (sql.Contains("@__trancount")) c.Parameters.AddWithValue("@__trancount", tx == null ? 0 : 1);
        Log.W("  sqlite: " + sql);
        return c;
    }
    long Exec(string sql, Frame fr) { using var c = Cmd(sql, fr); return c.ExecuteNonQuery(); }
    List<object[]> Query(string sql, Frame fr, out string[] names, out string[] decls) {
        using var c = Cmd(sql, fr); using var r = c.ExecuteReader();
        names = Enumerable.Range(0, r.FieldCount).Select(r.GetName).ToArray();
        var rows = new List<object[]>(); string[] dt = new string[r.FieldCount];
        while (r.Read()) {
            var row = new object[r.FieldCount];
            for (int i = 0; i < row.Length; i++) { row[i] = r.IsDBNull(i) ? null : r.GetValue(i); dt[i] ??= DeclType(r, i); }
            rows.Add(row);
        }
        for (int i = 0; i < dt.Length; i++) dt[i] ??= rows.Count == 0 ? DeclType(r, i) : dt[i];
        decls = dt; return rows;
    }
    static string DeclType(SqliteDataReader r, int i) {
        try { var n = r.GetDataTypeName(i); return n is "INTEGER" or "REAL" or "TEXT" or "BLOB" ? null : n; } catch { return null; }
    }
    object Eval(ScalarExpression e, Frame fr) { using var c = Cmd("SELECT " + Translator.ToSqlite(e), fr); var v = c.ExecuteScalar(); return v is DBNull ? null : v; }
    bool Truth(BooleanExpression b, Frame fr) { using var c = Cmd("SELECT CASE WHEN " + Translator.ToSqlite(b) + " THEN 1 ELSE 0 END", fr); return Convert.ToInt64(c.ExecuteScalar()) == 1; }
}
