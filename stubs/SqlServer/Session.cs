// Part of the SQL Server stand-in: one client session. Runs T-SQL batches, RPC calls, stored procedures,
// functions and transactions on SQLite (one file per database in the data folder), and writes the TDS results.
using System.Collections.Concurrent;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlStandIn;

public class Frame
{
    public Dictionary<string, (string type, object val)> Vars = new(StringComparer.OrdinalIgnoreCase);
    public bool InProc; public object Ret;
}

public class Session
{
    enum Flow { Next, Break, Continue, Return }
    static readonly ConcurrentDictionary<int, Session> All = new();
    static readonly ConcurrentDictionary<string, TSqlFragment> ParseCache = new();
    // The session whose open transaction holds a database's write lock: SQLite has one writer per file, so a
    // plain write of another session runs inside that transaction rather than wait for it (SQL Server locks rows).
    static readonly ConcurrentDictionary<string, Session> Writers = new();
    public readonly object Gate = new();
    string Key => DbFile(Db).ToLowerInvariant();
    void Unown() { if (Db != null && Writers.TryGetValue(Key, out var o) && o == this) Writers.TryRemove(Key, out _); }
    readonly TdsConnection T;
    public string Db, LoginDb; public SqliteConnection Conn; public int Spid;
    Frame frame = new();
    bool noCount; int tranCount, tryDepth; long tranId; public long RowCount; public SqlError LastError;
    readonly HashSet<string> attached = new(StringComparer.OrdinalIgnoreCase);
    readonly Dictionary<string, List<(string name, string type, bool ident)>> colCache = new(StringComparer.OrdinalIgnoreCase);

    public Session(TdsConnection t) { T = t; Spid = Interlocked.Increment(ref Program.NextSpid); All[Spid] = this; }
    public void Close() { All.TryRemove(Spid, out _); Unown(); Conn?.Dispose(); }
    void Kill(int spid)
    {
        if (spid == Spid) throw new SqlError(6104, "Cannot use KILL to kill your own process.");
        if (!All.TryRemove(spid, out var s)) throw new SqlError(6106, $"Process ID {spid} is not an active process ID.");
        s.T.Kill();
    }

    // ---------- databases ----------
    public static string DbFile(string name) => Path.Combine(Program.DataDir, name + ".sqlite");
    public static List<string> Databases()
    {
        var l = Directory.GetFiles(Program.DataDir, "*.sqlite").Select(f => Path.GetFileNameWithoutExtension(f)).Where(n => !n.Equals("master", StringComparison.OrdinalIgnoreCase)).OrderBy(n => n, StringComparer.OrdinalIgnoreCase).ToList();
        l.InsertRange(0, new[] { "master", "tempdb", "model", "msdb" });
        return l;
    }
    /// <summary>
    /// tempdb resolves to the master file. model and msdb are listed by Databases but never found
    /// here, so USE model fails with 911, while SQL Server opens them.
    /// </summary>
    static string FindDb(string name) => name.Equals("tempdb", StringComparison.OrdinalIgnoreCase) ? "master" : Databases().FirstOrDefault(d => d.Equals(name, StringComparison.OrdinalIgnoreCase) && d is not ("tempdb" or "model" or "msdb"));
    public int DbId(string name) => Databases().FindIndex(d => d.Equals(name, StringComparison.OrdinalIgnoreCase)) is var i && i >= 0 ? i + 1 : 0;
    static SqliteConnection OpenFile(string file, Session s)
    {
        var c = new SqliteConnection(new SqliteConnectionStringBuilder { DataSource = file, Pooling = false, DefaultTimeout = 30 }.ToString());
        c.Open();
        SQLitePCL.raw.sqlite3_db_config(c.Handle, 1013, 0, out int _); // SQLITE_DBCONFIG_DQS_DML off: an unknown "name" is an error, not a string
        using (var cmd = c.CreateCommand()) { cmd.CommandText = "PRAGMA journal_mode=WAL; PRAGMA synchronous=NORMAL; PRAGMA busy_timeout=30000; CREATE TABLE IF NOT EXISTS __objects(name TEXT COLLATE NOCASE PRIMARY KEY, type TEXT, definition TEXT);"; cmd.ExecuteNonQuery(); }
        Fn.Register(c, null);
        if (s != null) c.CreateFunction("tsql_udf", (object[] a) => s.CallUdf((string)a[0], a.Skip(1).ToArray()), false);
        return c;
    }
    public void Use(string name)
    {
        if (LoginDb == null && !File.Exists(DbFile("master"))) OpenFile(DbFile("master"), null).Dispose();
        var real = FindDb(name) ?? throw new SqlError(911, $"Database '{name}' does not exist. Make sure that the name is entered correctly.");
        var old = Db;
        Unown(); Conn?.Dispose(); attached.Clear(); colCache.Clear(); tranCount = 0;
        Conn = OpenFile(DbFile(real), this);
        Db = real; LoginDb ??= real;
        T.Env(1, real, old ?? "master");
    }
    public void Reset()
    {
        if (InTran) Sql("ROLLBACK");
        Unown(); tranCount = 0; noCount = false; frame = new Frame();
        Use(LoginDb);
    }
    bool InTran => SQLitePCL.raw.sqlite3_get_autocommit(Conn.Handle) == 0;
    public string Attach(string db)
    {
        var real = FindDb(db) ?? throw new SqlError(208, $"Invalid object name '{db}'.");
        if (attached.Add(real)) Sql($"ATTACH DATABASE {Tr.Lit(DbFile(real))} AS {Tr.Q(real)}");
        return real;
    }

    // ---------- catalog ----------
    public const string ObjectsSql = "SELECT rowid AS id, name COLLATE NOCASE AS name, CASE type WHEN 'view' THEN 'V' ELSE 'U' END AS type FROM main.sqlite_master WHERE type IN ('table','view') UNION ALL SELECT rowid + 1000000, name, type FROM main.__objects UNION ALL SELECT rowid + 2000000, name, 'U' FROM temp.sqlite_master WHERE type = 'table'";
    public bool IsSystem(SchemaObjectName so) => SystemView(so) != null;
    public string SystemView(SchemaObjectName so)
    {
        string sch = so.SchemaIdentifier?.Value?.ToLowerInvariant(), b = so.BaseIdentifier.Value.ToLowerInvariant();
        string Dbs() => string.Join(" UNION ALL ", Databases().Select((d, i) => $"SELECT {Tr.Lit(d)} COLLATE NOCASE AS name, {i + 1} AS database_id, {i + 1} AS dbid, 0 AS state, 'ONLINE' AS state_desc, {Tr.Lit(DbFile(d))} AS filename, 0 AS is_read_only"));
        // INFORMATION_SCHEMA gives only these four views here, and each reports every object under
        // schema dbo whatever schema it was created in.
        if (sch == "information_schema")
            return b switch
            {
                "tables" => $"SELECT {Tr.Lit(Db)} AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name COLLATE NOCASE AS TABLE_NAME, CASE type WHEN 'view' THEN 'VIEW' ELSE 'BASE TABLE' END AS TABLE_TYPE FROM main.sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite%' AND name <> '__objects'",
                "columns" => $"SELECT {Tr.Lit(Db)} AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, m.name COLLATE NOCASE AS TABLE_NAME, p.name COLLATE NOCASE AS COLUMN_NAME, p.cid + 1 AS ORDINAL_POSITION, p.dflt_value AS COLUMN_DEFAULT, CASE p.\"notnull\" WHEN 1 THEN 'NO' ELSE 'YES' END AS IS_NULLABLE, replace(lower(CASE WHEN instr(p.type, '(') > 0 THEN substr(p.type, 1, instr(p.type, '(') - 1) ELSE p.type END), 'real ', '') AS DATA_TYPE FROM main.sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type IN ('table','view')",
                "routines" => $"SELECT {Tr.Lit(Db)} AS ROUTINE_CATALOG, 'dbo' AS ROUTINE_SCHEMA, name COLLATE NOCASE AS ROUTINE_NAME, CASE type WHEN 'P' THEN 'PROCEDURE' ELSE 'FUNCTION' END AS ROUTINE_TYPE, definition AS ROUTINE_DEFINITION FROM main.__objects",
                "views" => $"SELECT {Tr.Lit(Db)} AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME FROM main.sqlite_master WHERE type = 'view'",
                _ => null
            };
        if (sch is "sys" or "dbo" or null || so.DatabaseIdentifier != null)
            return b switch
            {
                "objects" or "sysobjects" or "tables" or "views" or "procedures" or "all_objects" when sch == "sys" || b == "sysobjects" =>
                    $"SELECT id AS object_id, id, name, type, type AS xtype, 1 AS schema_id, 0 AS parent_object_id, CASE type WHEN 'U' THEN 'USER_TABLE' WHEN 'V' THEN 'VIEW' WHEN 'P' THEN 'SQL_STORED_PROCEDURE' ELSE 'SQL_FUNCTION' END AS type_desc FROM ({ObjectsSql})"
                    + (b == "tables" ? " WHERE type = 'U'" : b == "views" ? " WHERE type = 'V'" : b == "procedures" ? " WHERE type = 'P'" : ""),
                "columns" or "syscolumns" when sch == "sys" || b == "syscolumns" => $"SELECT o.id AS object_id, o.id, p.name COLLATE NOCASE AS name, p.cid + 1 AS column_id FROM ({ObjectsSql}) o JOIN pragma_table_info(o.name) p",
                "databases" or "sysdatabases" when sch == "sys" || b == "sysdatabases" => Dbs(),
                "sysprocesses" => string.Join(" UNION ALL ", All.Values.Select(s => $"SELECT {s.Spid} AS spid, {DbId(s.Db)} AS dbid, 'sa' AS loginame, 'sleeping' AS status, '' AS program_name, '' AS hostname")),
                "sysservers" or "servers" when sch == "sys" || b == "sysservers" => $"SELECT 0 AS srvid, 0 AS server_id, {Tr.Lit(Environment.MachineName)} AS srvname, {Tr.Lit(Environment.MachineName)} AS name, 'SQL Server' AS srvproduct, 'SQL Server' AS product, 0 AS is_linked",
                "schemas" when sch == "sys" => "SELECT 1 AS schema_id, 'dbo' AS name",
                _ => null
            };
        return null;
    }
    public List<(string name, string type, bool ident)> Columns(string table)
    {
        if (colCache.TryGetValue(table, out var l)) return l;
        l = new();
        using (var c = Conn.CreateCommand())
        {
            c.CommandText = $"SELECT sql FROM sqlite_temp_master WHERE name = {Tr.Lit(table)} COLLATE NOCASE UNION ALL SELECT sql FROM main.sqlite_master WHERE name = {Tr.Lit(table)} COLLATE NOCASE";
            bool auto = (c.ExecuteScalar() as string ?? "").Contains("AUTOINCREMENT");
            c.CommandText = $"PRAGMA table_info({Tr.Q(table)})";
            using var r = c.ExecuteReader();
            while (r.Read()) l.Add((r.GetString(1), Decl(r.GetString(2)), auto && r.GetInt32(5) == 1 && r.GetString(2) == "INTEGER"));
        }
        return colCache[table] = l;
    }
    string ObjDef(string name, string type = null)
    {
        using var c = Conn.CreateCommand();
        c.CommandText = "SELECT definition FROM __objects WHERE name = $n" + (type != null ? " AND type = $t" : "");
        c.Parameters.AddWithValue("$n", name); c.Parameters.AddWithValue("$t", type ?? "");
        return c.ExecuteScalar() as string;
    }
    public bool IsUserFunction(string name) => ObjDef(name, "FN") != null;
    T Parsed<T>(string text) where T : TSqlFragment => (T)ParseCache.GetOrAdd(text, t => Parse(t).Batches[0].Statements[0]);

    // ---------- running ----------
    static TSqlScript Parse(string sql)
    {
        var frag = new TSql160Parser(false).Parse(new StringReader(sql), out var errs);
        if (errs.Count > 0) throw new SqlError(102, errs[0].Message.StartsWith("Incorrect") ? errs[0].Message : $"Incorrect syntax near line {errs[0].Line}: {errs[0].Message}", 15);
        return (TSqlScript)frag;
    }
    public void RunBatch(string sql)
    {
        frame = new Frame();
        foreach (var b in Parse(sql).Batches) RunList(b.Statements);
        T.Done(0xFD, 0, 0, 0);
    }
    Flow RunList(IEnumerable<TSqlStatement> list)
    {
        foreach (var s in list)
        {
            Flow f;
            try { f = Exec(s); }
            catch (SqlError e) when (tryDepth == 0 && e.Number is 2627 or 2601 or 515 or 547 or 8152 or 3701 or 2714 or 1801)
            { T.Error(e); T.Done(frame.InProc ? (byte)0xFF : (byte)0xFD, 0x03, 0, 0); continue; }
            if (f != Flow.Next) return f;
        }
        return Flow.Next;
    }
    public object VarValue(string name) => frame.Vars.TryGetValue(name, out var v) ? v.val : null;
    void SetVar(string name, object v)
    {
        if (!frame.Vars.TryGetValue(name, out var cur)) throw new SqlError(137, $"Must declare the scalar variable \"{name}\".", 15);
        frame.Vars[name] = (cur.type, Fn.Conv(cur.type, v));
    }
    SqliteCommand Cmd(string sql, Tr tr, SqliteConnection conn = null)
    {
        var c = (conn ?? Conn).CreateCommand(); c.CommandText = sql; c.CommandTimeout = 60;
        if (tr != null)
            foreach (var v in tr.Used)
            {
                if (!frame.Vars.TryGetValue(v, out var val)) throw new SqlError(137, $"Must declare the scalar variable \"{v}\".", 15);
                c.Parameters.AddWithValue(Tr.VarName(v), val.val ?? DBNull.Value);
            }
        return c;
    }
    int Sql(string sql, Tr tr = null, bool write = false)
    {
        try
        {
            if (write && !InTran && !sql.Contains("\"#") && !sql.Contains("\"@") && Writers.TryGetValue(Key, out var o) && o != this)
                lock (o.Gate) { using var oc = Cmd(sql, tr, o.Conn); return oc.ExecuteNonQuery(); }
            using var c = Cmd(sql, tr); return c.ExecuteNonQuery();
        }
        catch (SqliteException e) { throw Map(e); }
    }
    object Scalar(string exprSql, Tr tr)
    {
        try { using var c = Cmd("SELECT " + exprSql, tr); var v = c.ExecuteScalar(); return v is DBNull ? null : v; } catch (SqliteException e) { throw Map(e); }
    }
    object Eval(ScalarExpression e) { var tr = new Tr(this); return Scalar(tr.E(e), tr); }
    bool Test(BooleanExpression b) { var tr = new Tr(this); return Scalar($"CASE WHEN {tr.B(b)} THEN 1 ELSE 0 END", tr) is long l && l == 1; }
    List<object[]> Rows(string sql, Tr tr, out string[] names, out string[] decl)
    {
        try
        {
            using var c = Cmd(sql, tr);
            using var r = c.ExecuteReader();
            names = Enumerable.Range(0, r.FieldCount).Select(r.GetName).ToArray();
            decl = DeclTypes(sql, r.FieldCount);
            var rows = new List<object[]>();
            while (r.Read()) { var a = new object[r.FieldCount]; r.GetValues(a); for (int i = 0; i < a.Length; i++) if (a[i] is DBNull) a[i] = null; rows.Add(a); }
            return rows;
        }
        catch (SqliteException e) { throw Map(e); }
    }
    string[] DeclTypes(string sql, int n)
    {
        var res = new string[n];
        if (SQLitePCL.raw.sqlite3_prepare_v2(Conn.Handle, sql, out var stmt) == 0)
            using (stmt) for (int i = 0; i < n; i++) res[i] = Decl(SQLitePCL.raw.sqlite3_column_decltype(stmt, i).utf8_to_string());
        return res;
    }
    static string Decl(string t) => t != null && t.StartsWith("real ", StringComparison.OrdinalIgnoreCase) ? t[5..] : t;
    static SqlError Map(SqliteException e)
    {
        var m = e.Message; Match x;
        if ((x = Regex.Match(m, @"no such table: (?:\w+\.)?([^\s']+)")).Success) return new SqlError(208, $"Invalid object name '{x.Groups[1].Value.Trim('"')}'.");
        if ((x = Regex.Match(m, @"no such column: ([^\s']+)")).Success) return new SqlError(207, $"Invalid column name '{x.Groups[1].Value.Split('.').Last().Trim('"')}'.");
        if ((x = Regex.Match(m, @"UNIQUE constraint failed: (\w+)\.")).Success) return new SqlError(2627, $"Violation of PRIMARY KEY constraint 'PK_{x.Groups[1].Value}'. Cannot insert duplicate key in object 'dbo.{x.Groups[1].Value}'.", 14);
        if ((x = Regex.Match(m, @"NOT NULL constraint failed: (\w+)\.(\w+)")).Success) return new SqlError(515, $"Cannot insert the value NULL into column '{x.Groups[2].Value}', table '{x.Groups[1].Value}'; column does not allow nulls. INSERT fails.");
        if ((x = Regex.Match(m, @"(?:table|view) ""?([^""\s]+)""? already exists")).Success) return new SqlError(2714, $"There is already an object named '{x.Groups[1].Value}' in the database.");
        if ((x = Regex.Match(m, @"no such function: (\w+)")).Success) return new SqlError(195, $"'{x.Groups[1].Value}' is not a recognized built-in function name.", 15);
        if (m.Contains("Conversion failed when converting date")) return new SqlError(241, "Conversion failed when converting date and/or time from character string.");
        if ((x = Regex.Match(m, @"Conversion failed[^']*'[^']*'[^.]*\.")).Success) return new SqlError(245, x.Value);
        if ((x = Regex.Match(m, @"ambiguous column name: ([\w.]+)")).Success) return new SqlError(209, $"Ambiguous column name '{x.Groups[1].Value.Split('.').Last().Trim('\'', '"')}'.");
        if (m.Contains("syntax error")) return new SqlError(102, "Incorrect syntax: " + m, 15);
        return new SqlError(50000, m);
    }
    void Done(ushort cmd, long count, bool counted = true)
    {
        ushort st = (ushort)(0x01 | (counted && !noCount ? 0x10 : 0));
        T.Done(frame.InProc ? (byte)0xFF : (byte)0xFD, st, cmd, count);
    }
    void SendRows(List<object[]> rows, string[] names, string[] decl, string[] hints)
    {
        var cols = new List<(string, TdsType)>();
        for (int i = 0; i < names.Length; i++) cols.Add((names[i], TypeOf(decl[i] ?? hints?.ElementAtOrDefault(i), rows, i)));
        T.ColMetadata(cols);
        foreach (var r in rows) T.Row(cols, r);
        RowCount = rows.Count;
        Done(0xC1, rows.Count);
    }
    static TdsType TypeOf(string decl, List<object[]> rows, int i)
    {
        var vals = rows.Select(r => r[i]).Where(v => v != null).ToList();
        string d = (decl ?? "").ToLowerInvariant();
        var m = Regex.Match(d, @"^(\w+)\s*(?:\((-?\w+)(?:,\s*(\d+))?\))?");
        string b = m.Groups[1].Value;
        bool Ok(Func<object, object> f) { try { foreach (var v in vals) f(v); return true; } catch { return false; } }
        bool Num() => Ok(v => Fn.ToNumber(v));
        bool Long() => vals.All(v => v is long || v is double x && x == Math.Floor(x) || v is string s && long.TryParse(s, out _));
        TdsType Int() => new() { Tok = 0x26, Len = vals.Any(v => Math.Abs(Convert.ToDouble(Fn.ToNumber(v))) > int.MaxValue) ? 8 : 4 };
        switch (b)
        {
            case "int" or "integer" when Num() && Long(): return Int();
            case "bigint" when Num() && Long(): return new() { Tok = 0x26, Len = 8 };
            case "smallint" when Num() && Long(): return new() { Tok = 0x26, Len = 2 };
            case "tinyint" when Num() && Long(): return new() { Tok = 0x26, Len = 1 };
            case "bit" when Num(): return new() { Tok = 0x68, Len = 1 };
            case "decimal" or "numeric" when Num():
                return new() { Tok = 0x6A, Prec = (byte)(int.TryParse(m.Groups[2].Value, out var p) ? p : 18), Scale = (byte)(int.TryParse(m.Groups[3].Value, out var s) ? s : 0) };
            case "money" or "smallmoney" when Num(): return new() { Tok = 0x6E, Len = 8 };
            case "float" or "real" or "double" when Num(): return new() { Tok = 0x6D, Len = 8 };
            case "datetime" or "smalldatetime" or "datetime2" or "datetimeoffset" when Ok(v => Fn.ToDate(v)): return new() { Tok = 0x6F, Len = 8 };
            case "date" when Ok(v => Fn.ToDate(v)): return new() { Tok = 0x28 };
            case "time" when Ok(v => Fn.ToTime(v)): return new() { Tok = 0x29 };
            case "varbinary" or "binary" or "image" or "timestamp" or "blob": return new() { Tok = 0xA5, Plp = true };
            case "char" or "varchar" or "nchar" or "nvarchar" or "text" or "ntext" or "sysname" or "uniqueidentifier" or "xml":
                return TdsType.NVarChar(m.Groups[2].Value is "max" or "2147483647" or "-1" || b.EndsWith("text") || b == "xml" || vals.Any(v => Fn.ToStr(v).Length > 4000));
        }
        if (vals.Count > 0 && vals.All(v => v is long)) return Int();
        if (vals.Count > 0 && vals.All(v => v is long or double)) return new() { Tok = 0x6D, Len = 8 };
        if (vals.Count > 0 && vals.All(v => v is string s && Fn.DateRx.IsMatch(s))) return new() { Tok = 0x6F, Len = 8 };
        if (vals.Any(v => v is byte[])) return new() { Tok = 0xA5, Plp = true };
        return TdsType.NVarChar(vals.Any(v => Fn.ToStr(v).Length > 4000));
    }
    // The SQL type SQL Server would give a select list expression, from the declared types of the columns it uses.
    string Hint(ScalarExpression e, QuerySpecification q)
    {
        string H(ScalarExpression x) => Hint(x, q);
        static bool Dec(string t) => t != null && Regex.IsMatch(t, "^(decimal|numeric|money|smallmoney)", RegexOptions.IgnoreCase);
        static bool Flt(string t) => t != null && Regex.IsMatch(t, "^(float|real)", RegexOptions.IgnoreCase);
        static int Scale(string t) => t == null ? 0 : t.StartsWith("money", StringComparison.OrdinalIgnoreCase) ? 4 : Regex.Match(t, @",\s*(\d+)") is var m && m.Success ? int.Parse(m.Groups[1].Value) : 0;
        switch (e)
        {
            case CastCall c: return Tr.TypeText(c.DataType);
            case ConvertCall c: return Tr.TypeText(c.DataType);
            case ParenthesisExpression p: return H(p.Expression);
            case ColumnReferenceExpression c when c.ColumnType == ColumnType.Regular: return ColType(c.MultiPartIdentifier.Identifiers, q);
            case StringLiteral: return "nvarchar";
            case IntegerLiteral: return "int";
            case VariableReference v: return frame.Vars.TryGetValue(v.Name, out var vv) ? vv.type : null;
            case NumericLiteral n: return $"decimal(38,{(n.Value.Contains('.') ? n.Value.Length - n.Value.IndexOf('.') - 1 : 0)})";
            case CoalesceExpression co: return co.Expressions.Select(H).FirstOrDefault(t => t != null);
            case SearchedCaseExpression sc: return sc.WhenClauses.Select(w => H(w.ThenExpression)).FirstOrDefault(t => t != null) ?? H(sc.ElseExpression);
            case SimpleCaseExpression si: return si.WhenClauses.Select(w => H(w.ThenExpression)).FirstOrDefault(t => t != null) ?? H(si.ElseExpression);
            case ScalarSubquery { QueryExpression: QuerySpecification sq } when sq.SelectElements.Count == 1 && sq.SelectElements[0] is SelectScalarExpression se: return Hint(se.Expression, sq);
            case UnaryExpression u: return H(u.Expression);
            case BinaryExpression b:
                {
                    string x = H(b.FirstExpression), y = H(b.SecondExpression);
                    if (Dec(x) || Dec(y)) return Flt(x) || Flt(y) ? "float" : $"decimal(38,{Math.Max(Scale(x), Scale(y))})";
                    if (Flt(x) || Flt(y)) return "float";
                    return x == y ? x : null;
                }
            case FunctionCall f:
                var ps = f.Parameters;
                switch (f.FunctionName.Value.ToUpperInvariant())
                {
                    case "COUNT" or "LEN" or "CHARINDEX" or "DATEDIFF" or "YEAR" or "MONTH" or "DAY" or "DATEPART" or "ROW_NUMBER" or "RANK" or "DENSE_RANK": return "int";
                    case "COUNT_BIG": return "bigint";
                    case "GETDATE" or "SYSDATETIME" or "GETUTCDATE": return "datetime";
                    case "DATEADD": return H(ps[2]) ?? "datetime";
                    case "SUM": return H(ps[0]) is string t && Dec(t) ? $"decimal(38,{Scale(t)})" : H(ps[0]);
                    case "AVG": return H(ps[0]) is string a && (Dec(a) || Flt(a)) ? a : null;
                    case "MIN" or "MAX" or "ABS" or "ROUND" or "FLOOR" or "CEILING" or "ISNULL": return ps.Count > 0 ? H(ps[0]) ?? (ps.Count > 1 ? H(ps[1]) : null) : null;
                }
                return ObjDef(f.FunctionName.Value, "FN") is string fd ? Tr.TypeText(((ScalarFunctionReturnType)Parsed<FunctionStatementBody>(fd).ReturnType).DataType) : null;
            default: return null;
        }
    }
    string ColType(IList<Identifier> ids, QuerySpecification q)
    {
        string col = ids[^1].Value, qual = ids.Count > 1 ? ids[^2].Value : null;
        foreach (var t in q?.FromClause?.TableReferences.SelectMany(Flat) ?? Enumerable.Empty<TableReference>())
        {
            var alias = (t as TableReferenceWithAlias)?.Alias?.Value ?? (t as NamedTableReference)?.SchemaObject.BaseIdentifier.Value ?? (t as VariableTableReference)?.Variable.Name;
            if (qual != null && !qual.Equals(alias, StringComparison.OrdinalIgnoreCase)) continue;
            var tn = t is NamedTableReference nt ? nt.SchemaObject.BaseIdentifier.Value : (t as VariableTableReference)?.Variable.Name;
            if (tn != null && Columns(tn).FirstOrDefault(c => c.name.Equals(col, StringComparison.OrdinalIgnoreCase)) is { name: not null } hit) return hit.type;
            if (t is QueryDerivedTable { QueryExpression: QuerySpecification inner } && inner.SelectElements.OfType<SelectScalarExpression>().FirstOrDefault(e => Tr.ColName(e)?.Equals(col, StringComparison.OrdinalIgnoreCase) == true) is SelectScalarExpression se)
                return Hint(se.Expression, inner);
        }
        return null;
    }
    static IEnumerable<TableReference> Flat(TableReference t) => t is JoinTableReference j ? Flat(j.FirstTableReference).Concat(Flat(j.SecondTableReference)) : t is JoinParenthesisTableReference p ? Flat(p.Join) : new[] { t };

    // ---------- statements ----------
    Flow Exec(TSqlStatement st)
    {
        var tr = new Tr(this);
        switch (st)
        {
            case SelectStatement s: DoSelect(s); break;
            case InsertStatement i: RowCount = Sql(Insert(i.InsertSpecification, tr, tr.Ctes(i.WithCtesAndXmlNamespaces)), tr, true); Done(0xC3, RowCount); break;
            case UpdateStatement u: RowCount = Sql(tr.Ctes(u.WithCtesAndXmlNamespaces) + Update(u.UpdateSpecification, tr), tr, true); Done(0xC5, RowCount); break;
            case DeleteStatement d: RowCount = Sql(tr.Ctes(d.WithCtesAndXmlNamespaces) + Delete(d.DeleteSpecification, tr), tr, true); Done(0xC4, RowCount); break;
            case MergeStatement m: Merge(m.MergeSpecification); break;
            case DeclareVariableStatement dv:
                foreach (var d in dv.Declarations)
                {
                    var type = Tr.TypeText(d.DataType);
                    frame.Vars[d.VariableName.Value] = (type, null);
                    if (d.Value != null) SetVar(d.VariableName.Value, Eval(d.Value));
                }
                break;
            case DeclareTableVariableStatement dt:
                // The table variable becomes a session temp table that lives on until it is
                // declared again or the connection closes. SQL Server drops a table variable when
                // its batch ends.
                Sql($"DROP TABLE IF EXISTS temp.{Tr.Q(dt.Body.VariableName.Value)}");
                Sql(CreateTable(dt.Body.VariableName.Value, dt.Body.Definition, true)); colCache.Remove(dt.Body.VariableName.Value); break;
            case SetVariableStatement sv:
                {
                    object v = Eval(sv.Expression);
                    if (sv.AssignmentKind == AssignmentKind.AddEquals) v = Scalar("tsql_add(@a, @b)", null, VarValue(sv.Variable.Name), v);
                    SetVar(sv.Variable.Name, v); break;
                }
            case PredicateSetStatement ps: if ((ps.Options & SetOptions.NoCount) != 0) noCount = ps.IsOn; break;
            case KillStatement k: Kill(Convert.ToInt32(Fn.ToNumber(Eval(k.Parameter)))); break;
            // These statements change nothing here: SET ROWCOUNT does not limit rows, CREATE INDEX
            // builds no index, WAITFOR does not wait and isolation levels stay as SQLite has them.
            case SetCommandStatement or SetOnOffStatement or SetRowCountStatement or SetIdentityInsertStatement or SetTransactionIsolationLevelStatement or AlterDatabaseStatement or CreateIndexStatement or DropIndexStatement or WaitForStatement or CheckpointStatement or CreateStatisticsStatement or UpdateStatisticsStatement or AlterIndexStatement: break;
            case IfStatement ifs: return Test(ifs.Predicate) ? Exec(ifs.ThenStatement) : ifs.ElseStatement != null ? Exec(ifs.ElseStatement) : Flow.Next;
            case WhileStatement w:
                for (int n = 0; Test(w.Predicate); n++)
                {
                    // The loop stops with an error after a million passes. SQL Server puts no such
                    // limit on WHILE.
                    if (n > 1000000) throw new SqlError(50000, "WHILE loop ran too long.");
                    var f = Exec(w.Statement);
                    if (f == Flow.Break) break; if (f == Flow.Return) return f;
                }
                break;
            case BreakStatement: return Flow.Break;
            case ContinueStatement: return Flow.Continue;
            case BeginEndBlockStatement be: return RunList(be.StatementList.Statements);
            case ReturnStatement r: frame.Ret = r.Expression != null ? Eval(r.Expression) : null; return Flow.Return;
            case TryCatchStatement tc:
                {
                    Flow r = Flow.Next; SqlError err = null; tryDepth++;
                    try { r = RunList(tc.TryStatements.Statements); } catch (SqlError e) { err = e; } finally { tryDepth--; }
                    if (err != null) { LastError = err; r = RunList(tc.CatchStatements.Statements); }
                    return r;
                }
            case PrintStatement p: T.Error(new SqlError(0, Fn.ToStr(Eval(p.Expression)) ?? "", 0), true); break;
            case RaiseErrorStatement re:
                {
                    // Only the message and severity are used. The state and any substitution
                    // arguments are ignored, so a %d or %s stays in the text, where SQL Server's
                    // RAISERROR fills it in.
                    var msg = Fn.ToStr(Eval(re.FirstParameter)); var sev = Convert.ToInt32(Fn.ToNumber(Eval(re.SecondParameter)));
                    if (sev > 10) throw new SqlError(50000, msg, (byte)sev); T.Error(new SqlError(50000, msg, 0), true); break;
                }
            case ThrowStatement th:
                if (th.ErrorNumber == null) throw LastError ?? new SqlError(50000, "THROW");
                throw new SqlError(Convert.ToInt32(Fn.ToNumber(Eval(th.ErrorNumber))), Fn.ToStr(Eval(th.Message)));
            case BeginTransactionStatement: Begin(true); break;
            case CommitTransactionStatement: Commit(true); break;
            case RollbackTransactionStatement: Rollback(true); break;
            // No savepoint is set, and ROLLBACK ignores any name. A rollback meant for a savepoint
            // therefore undoes the whole transaction here, unlike SQL Server.
            case SaveTransactionStatement: break;
            case ExecuteStatement ex: ExecStatement(ex.ExecuteSpecification); break;
            case UseStatement us: Use(us.DatabaseName.Value); break;
            case CreateDatabaseStatement cd:
                if (FindDb(cd.DatabaseName.Value) != null || Databases().Contains(cd.DatabaseName.Value, StringComparer.OrdinalIgnoreCase))
                    throw new SqlError(1801, $"Database '{cd.DatabaseName.Value}' already exists. Choose a different database name.");
                OpenFile(DbFile(cd.DatabaseName.Value), null).Dispose(); break;
            case DropDatabaseStatement dd:
                foreach (var n in dd.Databases)
                {
                    var real = FindDb(n.Value);
                    if (real == null || real == "master") { if (dd.IsIfExists) continue; throw new SqlError(3701, $"Cannot drop the database '{n.Value}', because it does not exist or you do not have permission."); }
                    if (real.Equals(Db, StringComparison.OrdinalIgnoreCase)) throw new SqlError(3702, $"Cannot drop database \"{real}\" because it is currently in use.");
                    SqliteConnection.ClearAllPools(); foreach (var f in new[] { "", "-wal", "-shm" }) File.Delete(DbFile(real) + f);
                }
                break;
            case BackupDatabaseStatement bk: Backup(bk); break;
            case RestoreStatement rs: Restore(rs); break;
            case CreateTableStatement ct:
                {
                    var name = ct.SchemaObjectName.BaseIdentifier.Value;
                    Sql(CreateTable(name, ct.Definition, name.StartsWith("#")));
                    var id = ct.Definition.ColumnDefinitions.FirstOrDefault(c => c.IdentityOptions?.IdentitySeed != null);
                    // Only the identity seed is applied; the increment is ignored, so IDENTITY(1,
                    // 10) still counts up by one here.
                    if (id != null && Eval(id.IdentityOptions.IdentitySeed) is long seed && seed != 1) Sql($"INSERT INTO sqlite_sequence(name, seq) VALUES ({Tr.Lit(name)}, {seed - 1})");
                    colCache.Clear(); break;
                }
            case AlterTableAddTableElementStatement at:
                foreach (var c in at.Definition.ColumnDefinitions)
                    Sql($"ALTER TABLE {tr.ObjName(at.SchemaObjectName)} ADD COLUMN {ColumnDef(c, false, true)}");
                colCache.Clear(); break;
            case AlterTableDropTableElementStatement ad:
                foreach (var e in ad.AlterTableDropTableElements.Where(e => e.TableElementType == TableElementType.Column))
                    Sql($"ALTER TABLE {tr.ObjName(ad.SchemaObjectName)} DROP COLUMN {Tr.Q(e.Name.Value)}");
                colCache.Clear(); break;
            // Other ALTER TABLE forms, such as adding a constraint, do nothing here instead of
            // changing the table as SQL Server would.
            case AlterTableStatement: break;
            case DropTableStatement dts:
                foreach (var o in dts.Objects)
                {
                    var n = o.BaseIdentifier.Value;
                    if (!dts.IsIfExists && Scalar($"(SELECT count(*) FROM ({ObjectsSql}) WHERE name = {Tr.Lit(n)} COLLATE NOCASE AND type = 'U')", null) is long c && c == 0)
                        throw new SqlError(3701, $"Cannot drop the table '{n}', because it does not exist or you do not have permission.");
                    Sql($"DROP TABLE IF EXISTS {Tr.Q(n)}");
                }
                colCache.Clear(); break;
            case TruncateTableStatement tt: { var n = tt.TableName.BaseIdentifier.Value; Sql($"DELETE FROM {Tr.Q(n)}"); Sql($"DELETE FROM sqlite_sequence WHERE name = {Tr.Lit(n)} COLLATE NOCASE"); break; }
            case ViewStatementBody v:
                {
                    var n = v.SchemaObjectName.BaseIdentifier.Value;
                    if (v is not CreateViewStatement) Sql($"DROP VIEW IF EXISTS {Tr.Q(n)}");
                    Sql($"CREATE VIEW {Tr.Q(n)}{(v.Columns.Count > 0 ? "(" + string.Join(", ", v.Columns.Select(c => Tr.Q(c.Value))) + ")" : "")} AS {tr.Select(v.SelectStatement)}");
                    break;
                }
            case DropViewStatement dvs: foreach (var o in dvs.Objects) Sql($"DROP VIEW IF EXISTS {Tr.Q(o.BaseIdentifier.Value)}"); break;
            case CreateTypeTableStatement ctt: StoreObject(ctt, ctt.Name.BaseIdentifier.Value); break;
            case ProcedureStatementBodyBase pb: StoreObject(pb, pb is ProcedureStatementBody p0 ? p0.ProcedureReference.Name.BaseIdentifier.Value : ((FunctionStatementBody)pb).Name.BaseIdentifier.Value); break;
            case DropObjectsStatement dob:
                foreach (var o in dob.Objects)
                {
                    var n = o.BaseIdentifier.Value;
                    if (ObjDef(n) == null && !dob.IsIfExists) throw new SqlError(3701, $"Cannot drop the procedure '{n}', because it does not exist or you do not have permission.");
                    Sql($"DELETE FROM __objects WHERE name = {Tr.Lit(n)}");
                }
                break;
            // Triggers are never stored or fired here. SQL Server would run them on each matching
            // change.
            case CreateTriggerStatement or AlterTriggerStatement or DropTriggerStatement or EnableDisableTriggerStatement: Console.WriteLine(st.GetType().Name + " ignored"); break;
            default: throw new SqlError(40000, $"The SQL Server stand-in does not run {st.GetType().Name}.");
        }
        return Flow.Next;
    }
    object Scalar(string sql, Tr _, object a, object b)
    {
        using var c = Conn.CreateCommand(); c.CommandText = "SELECT " + sql;
        c.Parameters.AddWithValue("@a", a ?? DBNull.Value); c.Parameters.AddWithValue("@b", b ?? DBNull.Value);
        var v = c.ExecuteScalar(); return v is DBNull ? null : v;
    }

    void DoSelect(SelectStatement s)
    {
        var tr = new Tr(this);
        var spec = s.QueryExpression as QuerySpecification;
        if (spec != null && spec.SelectElements.Any(e => e is SelectSetVariable))
        {
            var rows = Rows(tr.Select(s), tr, out _, out _);
            var sets = spec.SelectElements.Cast<SelectSetVariable>().ToList();
            if (rows.Count > 0)
                for (int i = 0; i < sets.Count; i++)
                {
                    var v = rows[^1][i];
                    if (sets[i].AssignmentKind == AssignmentKind.AddEquals) v = Scalar("tsql_add(@a, @b)", null, VarValue(sets[i].Variable.Name), v);
                    SetVar(sets[i].Variable.Name, v);
                }
            RowCount = rows.Count; Done(0xC1, rows.Count); return;
        }
        if (s.Into != null)
        {
            var n = s.Into.BaseIdentifier.Value;
            Sql($"CREATE {(n.StartsWith("#") ? "TEMP " : "")}TABLE {Tr.Q(n)} AS {tr.Select(s)}", tr);
            RowCount = Scalar($"(SELECT count(*) FROM {Tr.Q(n)})", null) is long c ? c : 0; colCache.Clear();
            Done(0xC1, RowCount); return;
        }
        var sql = tr.Select(s);
        var rs = Rows(sql, tr, out var names, out var decl);
        string[] hints = null;
        if (spec != null && spec.SelectElements.All(e => e is SelectScalarExpression) && spec.SelectElements.Count == names.Length)
        {
            names = spec.SelectElements.Select(Tr.ColName).ToArray();
            hints = spec.SelectElements.Select(e => { try { return Hint(((SelectScalarExpression)e).Expression, spec); } catch (Exception) { return null; } }).ToArray();
        }
        SendRows(rs, names, decl, hints);
    }
    string Target(TableReference t, out string real)
    {
        real = t switch { NamedTableReference n => n.SchemaObject.BaseIdentifier.Value, VariableTableReference v => v.Variable.Name, _ => throw new SqlError(40000, "Unsupported DML target.") };
        return t is NamedTableReference nt ? new Tr(this).ObjName(nt.SchemaObject) : Tr.Q(real);
    }
    string Conv(string table, string col, string expr)
    {
        var c = Columns(table).FirstOrDefault(x => x.name.Equals(col, StringComparison.OrdinalIgnoreCase));
        if (c.type == null || Regex.IsMatch(c.type, "char|text|^$|INTEGER", RegexOptions.IgnoreCase)) return expr;
        return $"tsql_convert({Tr.Lit(c.type)}, {expr}, NULL)";
    }
    string Insert(InsertSpecification i, Tr tr, string ctes)
    {
        var tgt = Target(i.Target, out var real);
        var cols = i.Columns.Select(c => c.MultiPartIdentifier.Identifiers.Last().Value).ToList();
        if (cols.Count == 0) cols = Columns(real).Where(c => !c.ident).Select(c => c.name).ToList();
        string head = $"INSERT INTO {tgt} ({string.Join(", ", cols.Select(Tr.Q))}) ";
        switch (i.InsertSource)
        {
            case ValuesInsertSource { IsDefaultValues: true }: return $"INSERT INTO {tgt} DEFAULT VALUES";
            case ValuesInsertSource v:
                return head + "VALUES " + string.Join(", ", v.RowValues.Select(r => "(" + string.Join(", ", r.ColumnValues.Select((e, k) => e is DefaultLiteral ? "NULL" : Conv(real, cols.ElementAtOrDefault(k) ?? "", tr.E(e)))) + ")"));
            case SelectInsertSource s: return ctes + head + tr.Query(s.Select);
            // SQL Server runs INSERT ... EXEC, but here it always raises this error.
            default: throw new SqlError(40000, "INSERT ... EXEC is not run by the SQL Server stand-in.");
        }
    }
    static IEnumerable<NamedTableReference> Named(TableReference t) => t switch
    {
        NamedTableReference n => new[] { n }, JoinTableReference j => Named(j.FirstTableReference).Concat(Named(j.SecondTableReference)),
        JoinParenthesisTableReference p => Named(p.Join), _ => Array.Empty<NamedTableReference>()
    };
    // The FROM's table that the DML target names: by its alias or unaliased name, else the one reference to that table, as SQL Server binds it.
    NamedTableReference InFrom(FromClause from, string name)
    {
        var refs = from?.TableReferences.SelectMany(Named).ToList() ?? new();
        return refs.FirstOrDefault(n => (n.Alias?.Value ?? n.SchemaObject.BaseIdentifier.Value).Equals(name, StringComparison.OrdinalIgnoreCase))
            ?? (refs.Where(n => n.SchemaObject.BaseIdentifier.Value.Equals(name, StringComparison.OrdinalIgnoreCase)).ToList() is { Count: 1 } one ? one[0] : null);
    }
    string Update(UpdateSpecification u, Tr tr)
    {
        var tname = ((NamedTableReference)u.Target).SchemaObject.BaseIdentifier.Value;
        var f = InFrom(u.FromClause, tname);
        var real = f?.SchemaObject.BaseIdentifier.Value ?? tname;
        var tgt = f != null ? Tr.Q(real) : Target(u.Target, out _);
        if (f != null) { tr.QualifyAlias = f.Alias?.Value ?? real; tr.QualifyCols = Columns(real).Select(c => c.name).ToHashSet(StringComparer.OrdinalIgnoreCase); }
        var sets = string.Join(", ", u.SetClauses.Cast<AssignmentSetClause>().Select(a =>
        {
            var col = a.Column.MultiPartIdentifier.Identifiers.Last().Value;
            var v = tr.E(a.NewValue);
            if (a.AssignmentKind == AssignmentKind.AddEquals) v = $"tsql_add({Tr.Q(col)}, {v})";
            else if (a.AssignmentKind == AssignmentKind.SubtractEquals) v = $"({Tr.Q(col)} - {v})";
            return Tr.Q(col) + " = " + Conv(real, col, v);
        }));
        string where = u.WhereClause != null ? tr.B(u.WhereClause.SearchCondition) : null;
        if (u.FromClause == null) return $"UPDATE {tgt} SET {sets}" + (where != null ? " WHERE " + where : "");
        var from = string.Join(", ", u.FromClause.TableReferences.Select(tr.Table));
        if (f == null) return $"UPDATE {tgt} SET {sets} FROM {from}" + (where != null ? " WHERE " + where : "");
        return $"UPDATE {tgt} AS \"__t\" SET {sets} FROM {from} WHERE \"__t\".rowid = {Tr.Q(tr.QualifyAlias)}.rowid" + (where != null ? " AND " + where : "");
    }
    string Delete(DeleteSpecification d, Tr tr)
    {
        var tname = ((NamedTableReference)d.Target).SchemaObject.BaseIdentifier.Value;
        string where = d.WhereClause != null ? tr.B(d.WhereClause.SearchCondition) : null;
        string limit = d.TopRowFilter != null ? " LIMIT " + tr.E(d.TopRowFilter.Expression) : "";
        if (d.FromClause == null && limit == "") return $"DELETE FROM {Target(d.Target, out _)}" + (where != null ? " WHERE " + where : "");
        var f = InFrom(d.FromClause, tname);
        var real = f?.SchemaObject.BaseIdentifier.Value ?? tname;
        var from = d.FromClause != null ? string.Join(", ", d.FromClause.TableReferences.Select(tr.Table)) : Tr.Q(real);
        if (f == null && d.FromClause != null) from = Tr.Q(real) + ", " + from;
        return $"DELETE FROM {Tr.Q(real)} WHERE rowid IN (SELECT {Tr.Q(f?.Alias?.Value ?? real)}.rowid FROM {from}" + (where != null ? " WHERE " + where : "") + limit + ")";
    }
    void Merge(MergeSpecification m)
    {
        var tr = new Tr(this);
        var tgt = Target(m.Target, out var real);
        var alias = m.TableAlias?.Value ?? real;
        string src = tr.Table(m.TableReference), on = tr.B(m.SearchCondition);
        long n = 0;
        foreach (var a in m.ActionClauses)
        {
            string cond = a.SearchCondition != null ? " AND " + tr.B(a.SearchCondition) : "";
            // Only WHEN MATCHED update or delete and insert actions run. A WHEN NOT MATCHED BY
            // SOURCE update or delete is skipped here, where SQL Server applies it.
            if (a.Condition == MergeCondition.Matched && a.Action is UpdateMergeAction up)
                n += Sql($"UPDATE {tgt} AS {Tr.Q(alias)} SET {string.Join(", ", up.SetClauses.Cast<AssignmentSetClause>().Select(s => Tr.Q(s.Column.MultiPartIdentifier.Identifiers.Last().Value) + " = " + tr.E(s.NewValue)))} FROM {src} WHERE {on}{cond}", tr);
            else if (a.Condition == MergeCondition.Matched && a.Action is DeleteMergeAction)
                n += Sql($"DELETE FROM {tgt} AS {Tr.Q(alias)} WHERE EXISTS (SELECT 1 FROM {src} WHERE {on}{cond})", tr);
            else if (a.Action is InsertMergeAction ins)
            {
                var vals = ((ValuesInsertSource)ins.Source).RowValues[0].ColumnValues.Select(tr.E);
                n += Sql($"INSERT INTO {tgt} ({string.Join(", ", ins.Columns.Select(c => Tr.Q(c.MultiPartIdentifier.Identifiers.Last().Value)))}) SELECT {string.Join(", ", vals)} FROM {src} WHERE NOT EXISTS (SELECT 1 FROM {tgt} AS {Tr.Q(alias)} WHERE {on}){cond}", tr);
            }
        }
        RowCount = n; Done(0xC3, n);
    }
    string ColumnDef(ColumnDefinition c, bool pkCol, bool alter)
    {
        var sb = new StringBuilder(Tr.Q(c.ColumnIdentifier.Value));
        if (c.ComputedColumnExpression != null) return sb + " AS (" + new Tr(this).E(c.ComputedColumnExpression) + ")";
        var type = Regex.Replace(c.DataType != null ? Tr.TypeText(c.DataType) : "sql_variant", @"\(\s*max\s*\)", "(2147483647)", RegexOptions.IgnoreCase);
        if (c.IdentityOptions != null && !alter) return sb + " INTEGER PRIMARY KEY AUTOINCREMENT";
        // "real " gives decimal and money columns SQLite's REAL affinity, so 15 / 100 divides as SQL Server's decimal does
        sb.Append(' ').Append(Regex.IsMatch(type, "^(decimal|numeric|money|smallmoney)", RegexOptions.IgnoreCase) ? "real " + type : type);
        // Only NOT NULL, PRIMARY KEY, UNIQUE and DEFAULT reach the SQLite column. CHECK and
        // FOREIGN KEY constraints are not enforced here, and ALTER TABLE ADD also drops NOT NULL
        // and key constraints.
        foreach (var k in c.Constraints)
        {
            if (k is NullableConstraintDefinition { Nullable: false } && !alter) sb.Append(" NOT NULL");
            if (k is UniqueConstraintDefinition u && !alter) sb.Append(u.IsPrimaryKey ? (pkCol ? "" : " PRIMARY KEY") : " UNIQUE");
        }
        if (c.DefaultConstraint != null)
        {
            var e = c.DefaultConstraint.Expression; while (e is ParenthesisExpression p) e = p.Expression;
            if (!alter || e is Literal) sb.Append(" DEFAULT (").Append(new Tr(this).E(e)).Append(')');
        }
        if (Regex.IsMatch(type, "char|text|sysname", RegexOptions.IgnoreCase)) sb.Append(" COLLATE NOCASE");
        return sb.ToString();
    }
    string CreateTable(string name, TableDefinition d, bool temp)
    {
        bool ident = d.ColumnDefinitions.Any(c => c.IdentityOptions != null);
        var parts = d.ColumnDefinitions.Select(c => ColumnDef(c, ident, false)).ToList();
        foreach (var k in d.TableConstraints.OfType<UniqueConstraintDefinition>())
            if (!(k.IsPrimaryKey && ident)) parts.Add((k.IsPrimaryKey ? "PRIMARY KEY (" : "UNIQUE (") + string.Join(", ", k.Columns.Select(x => Tr.Q(x.Column.MultiPartIdentifier.Identifiers.Last().Value))) + ")");
        return $"CREATE {(temp ? "TEMP " : "")}TABLE {Tr.Q(name)} ({string.Join(", ", parts)})";
    }
    void StoreObject(TSqlStatement b, string name)
    {
        var text = string.Concat(Enumerable.Range(b.FirstTokenIndex, b.LastTokenIndex - b.FirstTokenIndex + 1).Select(i => b.ScriptTokenStream[i].Text));
        text = Regex.Replace(text, @"^\s*(create\s+or\s+alter|alter)\b", "CREATE", RegexOptions.IgnoreCase);
        string type = b is CreateTypeTableStatement ? "TT" : b is ProcedureStatementBody ? "P" : ((FunctionStatementBody)b).ReturnType switch { SelectFunctionReturnType => "IF", TableValuedFunctionReturnType => "TF", _ => "FN" };
        bool create = b is CreateProcedureStatement or CreateFunctionStatement or CreateTypeTableStatement;
        if (create && ObjDef(name) != null) throw new SqlError(2714, $"There is already an object named '{name}' in the database.");
        Sql($"INSERT OR REPLACE INTO __objects(name, type, definition) VALUES ({Tr.Lit(name)}, '{type}', {Tr.Lit(text)})");
    }

    // ---------- procedures and functions ----------
    Frame Enter(bool inProc) { var old = frame; frame = new Frame { InProc = inProc }; return old; }
    void BindParams(IList<ProcedureParameter> ps, List<(string name, object val, bool output)> args)
    {
        for (int k = 0; k < ps.Count; k++)
        {
            var p = ps[k]; var pn = p.VariableName.Value;
            var a = args.FindIndex(x => x.name != null && x.name.TrimStart('@').Equals(pn.TrimStart('@'), StringComparison.OrdinalIgnoreCase));
            if (a < 0 && k < args.Count && args[k].name == null) a = k;
            object v = a >= 0 ? args[a].val : p.Value != null ? Eval(p.Value) : throw new SqlError(201, $"Procedure or function expects parameter '{pn}', which was not supplied.");
            frame.Vars[pn] = (Tr.TypeText(p.DataType), null);
            if (v is List<object[]> rows) TableParam(pn, Tr.TypeText(p.DataType), rows); else SetVar(pn, v);
        }
    }
    void TableParam(string name, string type, List<object[]> rows)
    {
        var def = Parsed<CreateTypeTableStatement>(ObjDef(type.Split('.').Last(), "TT") ?? throw new SqlError(2715, $"Column, parameter, or variable #1: Cannot find data type {type}."));
        Sql($"DROP TABLE IF EXISTS temp.{Tr.Q(name)}"); Sql(CreateTable(name, def.Definition, true)); colCache.Remove(name);
        foreach (var row in rows)
        {
            using var c = Conn.CreateCommand();
            c.CommandText = $"INSERT INTO {Tr.Q(name)} VALUES ({string.Join(", ", row.Select((_, i) => "$p" + i))})";
            for (int i = 0; i < row.Length; i++) c.Parameters.AddWithValue("$p" + i, row[i] ?? DBNull.Value);
            c.ExecuteNonQuery();
        }
    }
    public int RunProc(string name, List<(string name, object val, bool output)> args, Dictionary<string, object> outs)
    {
        var def = ObjDef(name, "P") ?? throw new SqlError(2812, $"Could not find stored procedure '{name}'.");
        var p = Parsed<ProcedureStatementBody>(def);
        var old = Enter(true);
        try
        {
            BindParams(p.Parameters, args);
            RunList(p.StatementList?.Statements ?? new List<TSqlStatement>());
            foreach (var pp in p.Parameters.Where(x => x.Modifier == ParameterModifier.Output)) outs[pp.VariableName.Value] = VarValue(pp.VariableName.Value);
            return frame.Ret == null ? 0 : Convert.ToInt32(Fn.ToNumber(frame.Ret));
        }
        finally { frame = old; }
    }
    object CallUdf(string name, object[] args)
    {
        var f = Parsed<FunctionStatementBody>(ObjDef(name, "FN") ?? throw new SqlError(4121, $"Cannot find either column \"dbo\" or the user-defined function or aggregate \"dbo.{name}\", or the name is ambiguous."));
        var old = Enter(true); var oldNoCount = noCount; var mark = T.Out.Length;
        try
        {
            BindParams(f.Parameters, args.Select(a => ((string)null, a is DBNull ? null : a, false)).ToList());
            RunList(f.StatementList.Statements);
            return Fn.Conv(Tr.TypeText(((ScalarFunctionReturnType)f.ReturnType).DataType), frame.Ret) ?? DBNull.Value;
        }
        finally { frame = old; noCount = oldNoCount; T.Out.SetLength(mark); }
    }
    public string TableFunction(string name, List<string> args, Tr caller = null)
    {
        var def = ObjDef(name) ?? throw new SqlError(208, $"Invalid object name '{name}'.");
        var f = Parsed<FunctionStatementBody>(def);
        if (f.ReturnType is SelectFunctionReturnType s)
        {
            var tr = new Tr(this);
            for (int i = 0; i < f.Parameters.Count; i++) tr.Subst[f.Parameters[i].VariableName.Value] = i < args.Count && args[i] != "DEFAULT" ? "(" + args[i] + ")" : new Tr(this).E(f.Parameters[i].Value);
            return tr.Select(s.SelectStatement);
        }
        // multi-statement function: run it now into a temp table
        var tv = (TableValuedFunctionReturnType)f.ReturnType;
        var vals = args.Select(a => Scalar(a, caller)).ToList(); // the arguments may name the caller's variables
        var old = Enter(true); var mark = T.Out.Length;
        try
        {
            BindParams(f.Parameters, vals.Select(v => ((string)null, v, false)).ToList());
            var tn = tv.DeclareTableVariableBody.VariableName.Value;
            Sql($"DROP TABLE IF EXISTS temp.{Tr.Q(tn)}"); Sql(CreateTable(tn, tv.DeclareTableVariableBody.Definition, true));
            RunList(f.StatementList.Statements);
            var res = $"__tvf_{name}_{Guid.NewGuid():N}";
            Sql($"CREATE TEMP TABLE {Tr.Q(res)} AS SELECT * FROM {Tr.Q(tn)}");
            return $"SELECT * FROM {Tr.Q(res)}";
        }
        finally { frame = old; T.Out.SetLength(mark); }
    }
    void ExecStatement(ExecuteSpecification spec)
    {
        if (spec.ExecutableEntity is ExecutableStringList sl)
        {
            var text = string.Concat(sl.Strings.Select(s => Fn.ToStr(Eval(s))));
            var old = Enter(frame.InProc);
            try { foreach (var b in Parse(text).Batches) RunList(b.Statements); } finally { frame = old; }
            return;
        }
        var pr = (ExecutableProcedureReference)spec.ExecutableEntity;
        var name = pr.ProcedureReference.ProcedureReference.Name.BaseIdentifier.Value;
        var args = pr.Parameters.Select(p => (p.Variable?.Name, p.ParameterValue is ColumnReferenceExpression { ColumnType: ColumnType.Regular } c && c.MultiPartIdentifier.Count == 1 && !p.IsOutput ? (object)c.MultiPartIdentifier.Identifiers[0].Value
            : p.ParameterValue is IdentifierLiteral il ? il.Value : p.ParameterValue is DefaultLiteral ? null : Eval(p.ParameterValue), p.IsOutput)).ToList();
        var outs = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        int ret = SystemProc(name, args, outs) ?? RunProc(name, args, outs);
        foreach (var p in pr.Parameters.Where(p => p.IsOutput && p.ParameterValue is VariableReference))
        {
            var key = p.Variable?.Name ?? ObjParams(name).ElementAtOrDefault(pr.Parameters.IndexOf(p));
            if (key != null && outs.TryGetValue(key, out var v)) SetVar(((VariableReference)p.ParameterValue).Name, v);
        }
        if (spec.Variable != null) SetVar(spec.Variable.Name, (long)ret);
    }
    List<string> ObjParams(string name) => ObjDef(name, "P") is string d ? Parsed<ProcedureStatementBody>(d).Parameters.Select(p => p.VariableName.Value).ToList() : new();
    int? SystemProc(string name, List<(string name, object val, bool output)> args, Dictionary<string, object> outs)
    {
        switch (name.ToLowerInvariant())
        {
            case "sp_executesql":
                {
                    var old = Enter(true);
                    try
                    {
                        if (args.Count > 1 && args[1].val is string decl && decl.Trim() != "")
                        {
                            var dp = Parsed<CreateProcedureStatement>("CREATE PROCEDURE p " + decl + " AS RETURN");
                            BindParams(dp.Parameters, args.Skip(2).ToList());
                            RunList(Parse(Fn.ToStr(args[0].val)).Batches.SelectMany(b => b.Statements));
                            foreach (var pp in dp.Parameters.Where(x => x.Modifier == ParameterModifier.Output)) outs[pp.VariableName.Value] = VarValue(pp.VariableName.Value);
                        }
                        else RunList(Parse(Fn.ToStr(args[0].val)).Batches.SelectMany(b => b.Statements));
                    }
                    finally { frame = old; }
                    return 0;
                }
            // These system procedures do nothing and return 0. SQL Server's sp_who, for one,
            // returns a result set of sessions.
            case "sp_addlinkedserver": case "sp_addlinkedsrvlogin": case "sp_dropserver": case "sp_configure": case "sp_serveroption": case "sp_who": case "sp_dboption": return 0;
            case "sp_rename":
                {
                    // The object type argument is ignored and any dotted name is read as
                    // table.column. So 'dbo.Orders' is taken as column Orders of table dbo, where
                    // SQL Server renames the table.
                    var from = Fn.ToStr(args[0].val).Replace("[", "").Replace("]", "").Split('.'); var to = Fn.ToStr(args[1].val);
                    Sql(from.Length > 1 ? $"ALTER TABLE {Tr.Q(from[^2])} RENAME COLUMN {Tr.Q(from[^1])} TO {Tr.Q(to)}" : $"ALTER TABLE {Tr.Q(from[0])} RENAME TO {Tr.Q(to)}");
                    colCache.Clear(); return 0;
                }
            default: return null;
        }
    }

    // ---------- transactions ----------
    void Begin(bool env)
    {
        if (tranCount++ == 0 && !InTran) { Sql("BEGIN IMMEDIATE"); Writers[Key] = this; tranId++; if (env) T.EnvTran(8, tranId); }
    }
    void Commit(bool env)
    {
        if (tranCount == 0) throw new SqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.");
        if (--tranCount == 0 && InTran) { Sql("COMMIT"); Unown(); if (env) T.EnvTran(9, tranId); }
    }
    void Rollback(bool env)
    {
        if (tranCount == 0) throw new SqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.");
        tranCount = 0; if (InTran) Sql("ROLLBACK"); Unown(); if (env) T.EnvTran(10, tranId);
    }
    public void TransactionRequest(BinaryReader r)
    {
        // Only begin, commit and rollback requests act. Other request types, such as save, do
        // nothing but still get a DONE, and any transaction name sent with the request is not
        // read.
        switch (r.ReadUInt16())
        {
            case 5: Begin(true); break;
            case 7: if (tranCount > 0) { tranCount = 1; Commit(true); } break;
            case 8: if (tranCount > 0) Rollback(true); break;
        }
        T.Done(0xFD, 0, 0, 0);
    }

    // ---------- RPC ----------
    public void RunRpc(BinaryReader r)
    {
        var s = r.BaseStream;
        while (s.Position < s.Length)
        {
            int nl = r.ReadUInt16();
            // A procedure sent by id works only for sp_executesql here. SQL Server also accepts
            // other ids, such as sp_prepare and sp_execute.
            string name = nl == 0xFFFF ? (r.ReadUInt16() == 10 ? "sp_executesql" : throw new SqlError(40000, "Only sp_executesql is supported by id.")) : Encoding.Unicode.GetString(r.ReadBytes(nl * 2));
            r.ReadUInt16();
            var args = new List<(string name, object val, bool output)>(); var types = new List<TdsType>();
            while (s.Position < s.Length)
            {
                int b = r.ReadByte();
                if (b == 0x80 || b == 0xFF) break;
                // SQL Server matches names as it compares text, ignoring trailing spaces ("@P_SubCat_No ").
                string pn = Encoding.Unicode.GetString(r.ReadBytes(b * 2)).TrimEnd();
                byte status = r.ReadByte();
                var t = TdsType.ReadInfo(r);
                args.Add((pn == "" ? null : pn, t.ReadValue(r), (status & 1) != 0)); types.Add(t);
            }
            name = name.Split('.').Last().Trim('[', ']');
            var outs = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
            frame = new Frame();
            int ret = SystemProc(name, args, outs) ?? RunProc(name, args, outs);
            T.ReturnStatus(ret);
            for (int i = 0; i < args.Count; i++)
                if (args[i].output) T.ReturnValue(i, args[i].name, types[i], outs.TryGetValue("@" + (args[i].name ?? "").TrimStart('@'), out var v) ? v : args[i].val);
            T.Done(0xFE, (ushort)(s.Position < s.Length ? 1 : 0), 0xE0, 0);
        }
    }

    // ---------- backup / restore ----------
    static string DiskPath(ValueExpression v, Session s) => Fn.ToStr(s.Eval(v)).Replace('\\', '/');
    void Backup(BackupDatabaseStatement b)
    {
        var db = FindDb(b.DatabaseName.Value ?? Fn.ToStr(Eval(b.DatabaseName.ValueExpression))) ?? throw new SqlError(911, $"Database '{b.DatabaseName.Value}' does not exist. Make sure that the name is entered correctly.");
        // Only the first backup device is used; any further devices and WITH options are ignored.
        var path = DiskPath(b.Devices[0].PhysicalDevice, this);
        try
        {
            // An existing backup file is replaced here, while SQL Server's default NOINIT appends
            // a new backup set to it.
            if (File.Exists(path)) File.Delete(path);
            using var src = OpenFile(DbFile(db), null);
            using var dst = new SqliteConnection($"Data Source={path};Pooling=False");
            src.BackupDatabase(dst);
        }
        catch (Exception e) when (e is not SqlError)
        {
            T.Error(new SqlError(3201, $"Cannot open backup device '{path}'. Operating system error 3({e.Message})."));
            throw new SqlError(3013, "BACKUP DATABASE is terminating abnormally.");
        }
        T.Error(new SqlError(4035, $"Processed pages for database '{db}'. BACKUP DATABASE successfully processed.", 0), true);
        Done(0, 0, false);
    }
    void Restore(RestoreStatement rs)
    {
        var name = rs.DatabaseName.Value ?? Fn.ToStr(Eval(rs.DatabaseName.ValueExpression));
        var path = DiskPath(rs.Devices[0].PhysicalDevice, this);
        if (!File.Exists(path))
        {
            T.Error(new SqlError(3201, $"Cannot open backup device '{path}'. Operating system error 2(The system cannot find the file specified.)."));
            throw new SqlError(3013, "RESTORE DATABASE is terminating abnormally.");
        }
        var db = FindDb(name) ?? name;
        if (db.Equals(Db, StringComparison.OrdinalIgnoreCase)) throw new SqlError(3102, $"RESTORE cannot process database '{db}' because it is in use by this session.");
        using (var src = new SqliteConnection($"Data Source={path};Mode=ReadOnly;Pooling=False"))
        using (var dst = OpenFile(DbFile(db), null)) { src.Open(); src.BackupDatabase(dst); }
        T.Error(new SqlError(4035, $"RESTORE DATABASE successfully processed for database '{db}'.", 0), true);
        Done(0, 0, false);
    }

    public string GlobalVar(string n) => n.ToUpperInvariant() switch
    {
        "@@ROWCOUNT" => RowCount.ToString(), "@@IDENTITY" => "last_insert_rowid()", "@@ERROR" => "0", "@@TRANCOUNT" => tranCount.ToString(), "@@SPID" => Spid.ToString(),
        "@@SERVERNAME" => Tr.Lit(Environment.MachineName), "@@VERSION" => "'Microsoft SQL Server (SQLite stand-in)'", "@@FETCH_STATUS" => "-1", "@@LANGUAGE" => "'us_english'", _ => "NULL"
    };
}
