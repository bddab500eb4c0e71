// Stand-in for SQL Server, T-SQL -> SQLite text, by token rewriting driven by the ScriptDom AST.
using System.Text;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlStandIn;

public sealed class Translator : TSqlFragmentVisitor {
    readonly IList<TSqlParserToken> toks;
    // first token index -> rewrites starting there: (last token index, emitter)
    readonly Dictionary<int, List<(int last, Func<string> emit)>> rw = new();
    Translator(IList<TSqlParserToken> t) { toks = t; }

    public static string ToSqlite(TSqlFragment f, Dictionary<string, string> hints = null) {
        var t = new Translator(f.ScriptTokenStream) { hints = hints }; f.Accept(t); return t.Emit(f.FirstTokenIndex, f.LastTokenIndex).Trim();
    }
    // result column name -> T-SQL type of a CAST/CONVERT select element, for columns SQLite knows no declared type of
    Dictionary<string, string> hints;
    public override void Visit(SelectScalarExpression e) {
        if (hints == null || e.ColumnName == null) return;
        var d = e.Expression is CastCall c ? c.DataType : e.Expression is ConvertCall v ? v.DataType : null;
        if (d != null) hints[e.ColumnName.Value] = TypeName(d);
    }

    public static string ToSqliteRange(TSqlFragment f, int a, int b) {
        var t = new Translator(f.ScriptTokenStream); f.Accept(t); return t.Emit(a, b).Trim();
    }

    void Add(TSqlFragment f, Func<string> e) {
        if (!rw.TryGetValue(f.FirstTokenIndex, out var l)) rw[f.FirstTokenIndex] = l = new();
        l.Add((f.LastTokenIndex, e));
    }
    string E(TSqlFragment f) => Emit(f.FirstTokenIndex, f.LastTokenIndex);

    public string Emit(int a, int b) {
        var sb = new StringBuilder();
        for (int i = a; i <= b;) {
            if (rw.TryGetValue(i, out var l)) {
                // outermost rewrite that fits in [a,b] and is not the whole range being emitted by itself
                var fit = l.Where(x => x.last <= b && !(i == a && x.last == b && emitting.Contains((a, b)))).OrderByDescending(x => x.last).FirstOrDefault();
                if (fit.emit != null) { emitting.Add((i, fit.last)); sb.Append(fit.emit()); emitting.Remove((i, fit.last)); i = fit.last + 1; continue; }
            }
            sb.Append(Tok(toks[i])); i++;
        }
        return sb.ToString();
    }
    readonly HashSet<(int, int)> emitting = new();

    static string Tok(TSqlParserToken t) {
        switch (t.TokenType) {
            case TSqlTokenType.QuotedIdentifier:
                if (t.Text.StartsWith("[")) return "\"" + t.Text[1..^1].Replace("]]", "]").Replace("\"", "\"\"") + "\"";
                return t.Text;
            case TSqlTokenType.UnicodeStringLiteral: return t.Text[1..];                 // N'..' -> '..'
            case TSqlTokenType.Identifier when t.Text.StartsWith("#"): return "\"" + t.Text + "\"";
            default: return t.Text;
        }
    }

    [ThreadStatic] public static Func<string, string> FunctionLookup;   // name -> CREATE FUNCTION text
    Dictionary<string, string> varMap;                                   // parameter substitution inside inline TVFs

    // FROM dbo.Fn(@a, @b) AS t  ->  FROM (<Fn's SELECT with @params replaced by the arguments>) AS t
    public override void Visit(SchemaObjectFunctionTableReference r) {
        string name = r.SchemaObject.BaseIdentifier.Value;
        var def = FunctionLookup?.Invoke(name); if (def == null) return;
        var cf = (CreateFunctionStatement)((TSqlScript)Engine.Parse(def)).Batches[0].Statements[0];
        // Only inline table-valued functions expand here, and others throw error 50003, while SQL
        // Server also runs multi-statement table-valued functions.
        if (cf.ReturnType is not SelectFunctionReturnType sr) throw new TsqlError(50003, $"'{name}': only inline table-valued functions are supported by the stand-in.");
        Add(r, () => {
            var map = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            for (int i = 0; i < cf.Parameters.Count; i++) map[cf.Parameters[i].VariableName.Value] = "(" + (i < r.Parameters.Count ? E(r.Parameters[i]) : "NULL") + ")";
            QueryExpression q = sr.SelectStatement.QueryExpression; while (q is QueryParenthesisExpression pq) q = pq.QueryExpression;
            var inner = new Translator(q.ScriptTokenStream) { varMap = map, hints = hints }; q.Accept(inner);
            return "(" + inner.Emit(q.FirstTokenIndex, q.LastTokenIndex) + ") AS \"" + (r.Alias?.Value ?? name) + "\"";
        });
    }
    public override void Visit(VariableReference v) { if (varMap != null && varMap.TryGetValue(v.Name, out var s)) Add(v, () => s); }

    // TOP n  ->  LIMIT n at the end of the query specification (after its ORDER BY)
    public override void Visit(QuerySpecification q) {
        if (q.TopRowFilter == null) return;
        var top = q.TopRowFilter;
        // PERCENT and WITH TIES throw error 50001 here, while SQL Server accepts both.
        if (top.Percent || top.WithTies) throw new TsqlError(50001, "TOP PERCENT / WITH TIES is not supported by the stand-in.");
        Add(q, () => Emit(q.FirstTokenIndex, top.FirstTokenIndex - 1) + " " + Emit(top.LastTokenIndex + 1, q.LastTokenIndex) + " LIMIT " + E(top.Expression));
    }
    // dbo.Table -> "Table"  (SQLite would read dbo as an attached schema)
    public override void Visit(SchemaObjectName n) {
        if (n.SchemaIdentifier == null && n.DatabaseIdentifier == null) return;
        Add(n, () => "\"" + n.BaseIdentifier.Value.Replace("\"", "\"\"") + "\"");
    }
    public override void Visit(GlobalVariableExpression g) {
        switch (g.Name.ToUpperInvariant()) {
            case "@@IDENTITY": Add(g, () => "last_insert_rowid()"); break;
            case "@@ROWCOUNT": Add(g, () => "@__rowcount"); break;
            // @@ERROR always becomes 0 here, while SQL Server gives the error number of the last
            // statement.
            case "@@ERROR": Add(g, () => "0"); break;
            case "@@TRANCOUNT": Add(g, () => "@__trancount"); break;
            case "@@VERSION": Add(g, () => "'Microsoft SQL Server (stand-in on SQLite ' || sqlite_version() || ')'"); break;
        }
    }
    public override void Visit(FunctionCall f) {
        if (f.CallTarget != null) return;
        var args = f.Parameters;
        switch (f.FunctionName.Value.ToUpperInvariant()) {
            // SQLite ifnull keeps the type of whichever argument it returns, while SQL Server
            // ISNULL converts the result to the type of its first argument.
            case "ISNULL": Add(f, () => $"ifnull({E(args[0])}, {E(args[1])})"); break;
            case "SCOPE_IDENTITY": Add(f, () => "last_insert_rowid()"); break;
            case "DATEADD": case "DATEDIFF": case "DATEPART": case "DATENAME":   // first argument is a datepart keyword
                Add(f, () => $"{f.FunctionName.Value.ToLowerInvariant()}('{E(args[0]).Trim().ToLowerInvariant()}'" + string.Concat(args.Skip(1).Select(a => ", " + E(a))) + ")"); break;
        }
    }
    public override void Visit(ConvertCall c) =>
        Add(c, () => $"tsql_convert('{TypeName(c.DataType)}', {E(c.Parameter)}" + (c.Style != null ? ", " + E(c.Style) : "") + ")");
    public override void Visit(CastCall c) => Add(c, () => $"tsql_convert('{TypeName(c.DataType)}', {E(c.Parameter)})");

    // '+' is both addition and string concatenation in T-SQL
    public override void Visit(BinaryExpression b) {
        if (b.BinaryExpressionType != BinaryExpressionType.Add) return;
        Add(b, () => IsString(b.FirstExpression) || IsString(b.SecondExpression)
            ? $"({E(b.FirstExpression)} || {E(b.SecondExpression)})"
            : IsNumber(b.FirstExpression) && IsNumber(b.SecondExpression) ? $"({E(b.FirstExpression)} + {E(b.SecondExpression)})"
            : $"tsql_add({E(b.FirstExpression)}, {E(b.SecondExpression)})");
    }
    static bool IsString(ScalarExpression e) => e is StringLiteral || e is ParenthesisExpression p && IsString(p.Expression)
        || e is BinaryExpression b && b.BinaryExpressionType == BinaryExpressionType.Add && (IsString(b.FirstExpression) || IsString(b.SecondExpression));
    static bool IsNumber(ScalarExpression e) => e is IntegerLiteral || e is NumericLiteral || e is RealLiteral || e is MoneyLiteral;

    public static string TypeName(DataTypeReference d) {
        var n = d.Name.BaseIdentifier.Value.ToLowerInvariant();
        if (d is ParameterizedDataTypeReference p && p.Parameters.Count > 0)
            n += "(" + string.Join(",", p.Parameters.Select(x => x is MaxLiteral ? "max" : x.Value)) + ")";
        return n;
    }
}

public sealed class TsqlError : Exception {
    public int Number; public byte Class;
    public TsqlError(int number, string msg, byte cls = 16) : base(msg) { Number = number; Class = cls; }
}
