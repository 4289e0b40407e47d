// Part of the SQL Server stand-in: turns T-SQL parsed by ScriptDom into SQLite SQL
// (names, TOP, + on strings, T-SQL functions, system views, inline table-valued functions).
using System.Text;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlStandIn;

/// <summary>
/// Turns T-SQL that ScriptDom has parsed into SQLite SQL text, walking the fragment tree through F,
/// Query, Table, E and B. E records each variable it emits in Used, unless Subst replaces it. The
/// depth field counts nested queries, so only top-level single-part column names get the
/// QualifyAlias prefix. A fragment with no matching case falls back to Raw, which copies its tokens
/// unchanged apart from brackets.
/// </summary>
public class Tr
{
    readonly Session S;
    public readonly HashSet<string> Used = new();
    public Dictionary<string, string> Subst = new(StringComparer.OrdinalIgnoreCase);
    public string QualifyAlias; public HashSet<string> QualifyCols; int depth;
    public Tr(Session s) { S = s; }
    public static string Q(string n) => "\"" + n.Replace("\"", "\"\"") + "\"";
    public static string Lit(string s) => s == null ? "NULL" : "'" + s.Replace("'", "''") + "'";
    public static string VarName(string n) => "@v_" + n.TrimStart('@').ToLowerInvariant();
    string L(IEnumerable<TSqlFragment> xs) => string.Join(", ", xs.Select(F));

    /// <summary>Falls back to the fragment's own tokens (brackets turned into quotes).</summary>
    public static string Raw(TSqlFragment f)
    {
        var sb = new StringBuilder();
        for (int i = f.FirstTokenIndex; i <= f.LastTokenIndex; i++)
        {
            var t = f.ScriptTokenStream[i];
            sb.Append(t.TokenType == TSqlTokenType.QuotedIdentifier && t.Text.StartsWith("[") ? Q(t.Text[1..^1].Replace("]]", "]")) : t.Text);
        }
        return sb.ToString();
    }

    public string F(TSqlFragment f) => f switch
    {
        null => "",
        ScalarExpression e => E(e),
        BooleanExpression b => B(b),
        QueryExpression q => Query(q),
        TableReference t => Table(t),
        ExpressionWithSortOrder o => E(o.Expression) + (o.SortOrder == SortOrder.Descending ? " DESC" : o.SortOrder == SortOrder.Ascending ? " ASC" : ""),
        ExpressionGroupingSpecification g => E(g.Expression),
        _ => Raw(f)
    };

    // ---------- queries ----------
    public string Select(SelectStatement s) => Ctes(s.WithCtesAndXmlNamespaces) + Query(s.QueryExpression);
    public string Ctes(WithCtesAndXmlNamespaces w) => w == null || w.CommonTableExpressions.Count == 0 ? "" :
        "WITH " + string.Join(", ", w.CommonTableExpressions.Select(c => Q(c.ExpressionName.Value) + (c.Columns.Count > 0 ? "(" + string.Join(", ", c.Columns.Select(x => Q(x.Value))) + ")" : "") + " AS (" + Query(c.QueryExpression) + ")")) + " ";

    public string Query(QueryExpression q, bool inCompound = false)
    {
        depth++;
        try { return Query0(q, inCompound); } finally { depth--; }
    }
    string Query0(QueryExpression q, bool inCompound)
    {
        string sql;
        if (q is QuerySpecification qs) sql = Spec(qs);
        else if (q is BinaryQueryExpression bq)
        {
            string op = bq.BinaryQueryExpressionType switch { BinaryQueryExpressionType.Except => "EXCEPT", BinaryQueryExpressionType.Intersect => "INTERSECT", _ => bq.All ? "UNION ALL" : "UNION" };
            sql = Query(bq.FirstQueryExpression, true) + " " + op + " " + Query(bq.SecondQueryExpression, true);
        }
        else if (q is QueryParenthesisExpression qp) { sql = Query(qp.QueryExpression, inCompound); if (!inCompound) sql = "SELECT * FROM (" + sql + ")"; }
        else sql = Raw(q);
        string tail = "";
        if (q.OrderByClause != null && !(q is QuerySpecification s0 && s0.TopRowFilter == null && inCompound)) tail += " ORDER BY " + L(q.OrderByClause.OrderByElements);
        // TOP with PERCENT gets no LIMIT here, so every row comes back, whereas SQL Server returns
        // only that percentage of the rows.
        if (q is QuerySpecification s1 && s1.TopRowFilter != null && !s1.TopRowFilter.Percent) tail += " LIMIT " + E(s1.TopRowFilter.Expression);
        if (q.OffsetClause != null) tail += (tail.Contains("LIMIT") ? "" : " LIMIT " + (q.OffsetClause.FetchExpression != null ? E(q.OffsetClause.FetchExpression) : "-1")) + " OFFSET " + E(q.OffsetClause.OffsetExpression);
        if (q is not QuerySpecification && q.OrderByClause == null) tail = "";
        sql += tail;
        if (inCompound && tail != "" || inCompound && q is QueryParenthesisExpression { QueryExpression: BinaryQueryExpression }) sql = "SELECT * FROM (" + sql + ")";
        return sql;
    }
    string Spec(QuerySpecification q)
    {
        var sb = new StringBuilder("SELECT ");
        if (q.UniqueRowFilter == UniqueRowFilter.Distinct) sb.Append("DISTINCT ");
        sb.Append(string.Join(", ", q.SelectElements.Select(SelEl)));
        if (q.FromClause != null) sb.Append(" FROM ").Append(L(q.FromClause.TableReferences));
        if (q.WhereClause != null) sb.Append(" WHERE ").Append(B(q.WhereClause.SearchCondition));
        if (q.GroupByClause != null) sb.Append(" GROUP BY ").Append(L(q.GroupByClause.GroupingSpecifications));
        if (q.HavingClause != null) sb.Append(" HAVING ").Append(B(q.HavingClause.SearchCondition));
        return sb.ToString();
    }
    public static string ColName(SelectElement e) => e switch
    {
        SelectScalarExpression { ColumnName: not null } s => s.ColumnName.Value ?? s.ColumnName.Identifier?.Value,
        SelectScalarExpression { Expression: ColumnReferenceExpression c } when c.ColumnType == ColumnType.Regular => c.MultiPartIdentifier.Identifiers.Last().Value,
        SelectScalarExpression => "",
        _ => null
    };
    string SelEl(SelectElement e) => e switch
    {
        SelectStarExpression st => st.Qualifier == null ? "*" : Q(st.Qualifier.Identifiers.Last().Value) + ".*",
        SelectScalarExpression s => E(s.Expression) + (ColName(e) is string n && n != "" ? " AS " + Q(n) : ""),
        SelectSetVariable v => E(v.Expression),
        _ => Raw(e)
    };

    // ---------- tables ----------
    public string Table(TableReference t)
    {
        string Alias(TableReferenceWithAlias a) => a.Alias != null ? " AS " + Q(a.Alias.Value) : "";
        switch (t)
        {
            case NamedTableReference n: return ObjName(n.SchemaObject) + (n.Alias != null ? " AS " + Q(n.Alias.Value) : S.IsSystem(n.SchemaObject) ? " AS " + Q(n.SchemaObject.BaseIdentifier.Value) : "");
            case QualifiedJoin j:
                string jt = j.QualifiedJoinType switch { QualifiedJoinType.LeftOuter => "LEFT JOIN", QualifiedJoinType.RightOuter => "RIGHT JOIN", QualifiedJoinType.FullOuter => "FULL JOIN", _ => "JOIN" };
                return Table(j.FirstTableReference) + " " + jt + " " + (j.SecondTableReference is JoinTableReference ? "(" + Table(j.SecondTableReference) + ")" : Table(j.SecondTableReference)) + " ON " + B(j.SearchCondition);
            case UnqualifiedJoin u: return Table(u.FirstTableReference) + (u.UnqualifiedJoinType == UnqualifiedJoinType.CrossJoin ? " CROSS JOIN " : u.UnqualifiedJoinType == UnqualifiedJoinType.OuterApply ? " LEFT JOIN " : " JOIN ") + Table(u.SecondTableReference) + (u.UnqualifiedJoinType == UnqualifiedJoinType.OuterApply ? " ON 1" : "");
            case QueryDerivedTable d: return "(" + Query(d.QueryExpression) + ")" + Alias(d);
            case JoinParenthesisTableReference p: return "(" + Table(p.Join) + ")";
            case SchemaObjectFunctionTableReference f: return "(" + S.TableFunction(f.SchemaObject.BaseIdentifier.Value, f.Parameters.Select(E).ToList(), this) + ")" + (f.Alias != null ? Alias(f) : " AS " + Q(f.SchemaObject.BaseIdentifier.Value));
            case VariableTableReference v: return Q(v.Variable.Name) + Alias(v);
            case InlineDerivedTable i:
                return "(SELECT " + string.Join(", ", i.RowValues[0].ColumnValues.Select((c, k) => E(c) + " AS " + Q(i.Columns.Count > k ? i.Columns[k].Value : "c" + k)))
                    + string.Concat(i.RowValues.Skip(1).Select(r => " UNION ALL SELECT " + L(r.ColumnValues))) + ")" + Alias(i);
            default: return Raw(t);
        }
    }
    public string ObjName(SchemaObjectName so)
    {
        var sys = S.SystemView(so);
        if (sys != null) return "(" + sys + ")";
        var b = so.BaseIdentifier.Value;
        var db = so.DatabaseIdentifier?.Value;
        if (db != null && !db.Equals(S.Db, StringComparison.OrdinalIgnoreCase) && !db.Equals("tempdb", StringComparison.OrdinalIgnoreCase)) return Q(S.Attach(db)) + "." + Q(b);
        return Q(b);
    }

    // ---------- expressions ----------
    static readonly Dictionary<string, string> Same = new(StringComparer.OrdinalIgnoreCase)
    {
        ["ISNULL"] = "ifnull", ["ABS"] = "abs", ["UPPER"] = "upper", ["LOWER"] = "lower", ["LTRIM"] = "ltrim", ["RTRIM"] = "rtrim", ["TRIM"] = "trim",
        ["SUBSTRING"] = "substr", ["SUM"] = "sum", ["AVG"] = "avg", ["MIN"] = "min", ["MAX"] = "max", ["COUNT"] = "count", ["COUNT_BIG"] = "count",
        ["ROW_NUMBER"] = "row_number", ["RANK"] = "rank", ["DENSE_RANK"] = "dense_rank", ["NTILE"] = "ntile", ["LAG"] = "lag", ["LEAD"] = "lead",
        ["LEN"] = "tsql_len", ["CHARINDEX"] = "tsql_charindex", ["STUFF"] = "tsql_stuff", ["REPLACE"] = "tsql_replace", ["ROUND"] = "tsql_round",
        ["FLOOR"] = "tsql_floor", ["CEILING"] = "tsql_ceiling", ["POWER"] = "tsql_power", ["SQRT"] = "tsql_sqrt", ["ISNUMERIC"] = "tsql_isnumeric", ["ISDATE"] = "tsql_isdate",
        ["NEWID"] = "tsql_newid", ["REPLICATE"] = "tsql_replicate", ["REVERSE"] = "tsql_reverse", ["FORMAT"] = "tsql_format", ["CONCAT"] = "tsql_concat",
        ["EOMONTH"] = "tsql_eomonth", ["DATEFROMPARTS"] = "tsql_datefromparts", ["UNICODE"] = "unicode", ["ASCII"] = "unicode", ["CHAR"] = "char", ["NCHAR"] = "char",
        ["STRING_AGG"] = "group_concat", ["DATALENGTH"] = "length", ["SIGN"] = "sign", ["LEFT"] = "tsql_left", ["RIGHT"] = "tsql_right", ["FIRST_VALUE"] = "first_value", ["LAST_VALUE"] = "last_value",
    };
    public string E(ScalarExpression e)
    {
        switch (e)
        {
            case null: return "NULL";
            case ColumnReferenceExpression c:
                if (c.ColumnType == ColumnType.Wildcard) return "*";
                var ids = c.MultiPartIdentifier.Identifiers;
                if (ids.Count == 1 && depth == 0 && QualifyCols != null && QualifyCols.Contains(ids[0].Value)) return Q(QualifyAlias) + "." + Q(ids[0].Value);
                return ids.Count == 1 ? Q(ids[0].Value) : Q(ids[^2].Value) + "." + Q(ids[^1].Value);
            case StringLiteral s: return Lit(s.Value);
            case NullLiteral: return "NULL";
            case BinaryLiteral bl: return "X'" + (bl.Value.StartsWith("0x", StringComparison.OrdinalIgnoreCase) ? bl.Value[2..] : bl.Value) + "'";
            case MoneyLiteral ml: return ml.Value.TrimStart('$');
            case Literal l: return l.Value;
            case VariableReference v:
                if (Subst.TryGetValue(v.Name, out var sub)) return sub;
                Used.Add(v.Name.ToLowerInvariant()); return VarName(v.Name);
            case GlobalVariableExpression g: return S.GlobalVar(g.Name);
            case ParenthesisExpression p: return "(" + E(p.Expression) + ")";
            case UnaryExpression u: return (u.UnaryExpressionType == UnaryExpressionType.Negative ? "-" : u.UnaryExpressionType == UnaryExpressionType.BitwiseNot ? "~" : "+") + E(u.Expression);
            case BinaryExpression b:
                string x = E(b.FirstExpression), y = E(b.SecondExpression);
                return b.BinaryExpressionType switch
                {
                    BinaryExpressionType.Add => $"tsql_add({x}, {y})", BinaryExpressionType.Subtract => $"tsql_sub({x}, {y})", BinaryExpressionType.Multiply => $"({x} * {y})",
                    BinaryExpressionType.Divide => $"({x} / {y})", BinaryExpressionType.Modulo => $"({x} % {y})", BinaryExpressionType.BitwiseAnd => $"({x} & {y})",
                    BinaryExpressionType.BitwiseOr => $"({x} | {y})", _ => $"(({x} | {y}) - ({x} & {y}))"
                };
            case CastCall cc: return $"tsql_convert({Lit(TypeText(cc.DataType))}, {E(cc.Parameter)}, NULL)";
            case ConvertCall cv: return $"tsql_convert({Lit(TypeText(cv.DataType))}, {E(cv.Parameter)}, {(cv.Style == null ? "NULL" : E(cv.Style))})";
            case TryCastCall tc: return $"tsql_tryconvert({Lit(TypeText(tc.DataType))}, {E(tc.Parameter)}, NULL)";
            case TryConvertCall tv: return $"tsql_tryconvert({Lit(TypeText(tv.DataType))}, {E(tv.Parameter)}, {(tv.Style == null ? "NULL" : E(tv.Style))})";
            case SearchedCaseExpression sc:
                return "CASE" + string.Concat(sc.WhenClauses.Select(w => " WHEN " + B(w.WhenExpression) + " THEN " + E(w.ThenExpression))) + (sc.ElseExpression != null ? " ELSE " + E(sc.ElseExpression) : "") + " END";
            case SimpleCaseExpression si:
                return "CASE " + E(si.InputExpression) + string.Concat(si.WhenClauses.Select(w => " WHEN " + E(w.WhenExpression) + " THEN " + E(w.ThenExpression))) + (si.ElseExpression != null ? " ELSE " + E(si.ElseExpression) : "") + " END";
            case CoalesceExpression co: return "coalesce(" + L(co.Expressions) + (co.Expressions.Count == 1 ? ", NULL" : "") + ")";
            case NullIfExpression ni: return $"nullif({E(ni.FirstExpression)}, {E(ni.SecondExpression)})";
            case IIfCall ii: return $"CASE WHEN {B(ii.Predicate)} THEN {E(ii.ThenExpression)} ELSE {E(ii.ElseExpression)} END";
            case ScalarSubquery sq: return "(" + SubQuery(sq.QueryExpression) + ")";
            // Every parameterless call other than CURRENT_TIMESTAMP (such as USER or SYSTEM_USER)
            // gives the fixed text 'dbo' here, whereas SQL Server returns the current user or
            // login name.
            case ParameterlessCall pc: return pc.ParameterlessCallType == ParameterlessCallType.CurrentTimestamp ? "tsql_getdate()" : "'dbo'";
            case LeftFunctionCall lf: return $"tsql_left({L(lf.Parameters)})";
            case RightFunctionCall rf: return $"tsql_right({L(rf.Parameters)})";
            case FunctionCall f: return Call(f);
            case OdbcFunctionCall oc:
                // { fn NAME(args) }: SQL Server runs the ODBC scalar function as its own NAME (IFNULL and NOW under their T-SQL names).
                var odbc = new FunctionCall { FunctionName = new Identifier { Value = oc.Name.Value.ToUpperInvariant() switch { "IFNULL" => "ISNULL", "NOW" => "GETDATE", var n => n } } };
                foreach (var p in oc.Parameters) odbc.Parameters.Add(p);
                return Call(odbc);
            default: return Raw(e);
        }
    }
    public static string TypeText(DataTypeReference d)
    {
        var n = d.Name.BaseIdentifier.Value;
        return d is ParameterizedDataTypeReference p && p.Parameters.Count > 0 ? n + "(" + string.Join(",", p.Parameters.Select(x => x is MaxLiteral ? "max" : x.Value)) + ")" : n;
    }
    string SubQuery(QueryExpression q)
    {
        if (q.ForClause is XmlForClause)
        {
            // FOR XML PATH(''): the rows' single column concatenated
            var sp = (QuerySpecification)q;
            var inner = new QuerySpecification { FromClause = sp.FromClause, WhereClause = sp.WhereClause, GroupByClause = sp.GroupByClause, HavingClause = sp.HavingClause, OrderByClause = sp.OrderByClause, TopRowFilter = sp.TopRowFilter, UniqueRowFilter = sp.UniqueRowFilter };
            inner.SelectElements.Add(new SelectScalarExpression { Expression = ((SelectScalarExpression)sp.SelectElements[0]).Expression, ColumnName = new IdentifierOrValueExpression { Identifier = new Identifier { Value = "x" } } });
            return "SELECT group_concat(\"x\", '') FROM (" + Query(inner) + ")";
        }
        return Query(q);
    }
    string Call(FunctionCall f)
    {
        string name = f.FunctionName.Value.ToUpperInvariant();
        var ps = f.Parameters;
        if (f.CallTarget is MultiPartIdentifierCallTarget || S.IsUserFunction(name))
        {
            if (f.CallTarget is ExpressionCallTarget) return Raw(f);
            return $"tsql_udf({Lit(f.FunctionName.Value)}{string.Concat(ps.Select(p => ", " + E(p)))})";
        }
        if (f.CallTarget is ExpressionCallTarget ect && name == "VALUE") return E(ect.Expression);
        string Part() => Lit(ps[0] is ColumnReferenceExpression pc ? pc.MultiPartIdentifier.Identifiers[0].Value : ps[0] is Literal pl ? pl.Value : "day");
        string over = f.OverClause == null ? "" : " OVER (" + (f.OverClause.Partitions.Count > 0 ? "PARTITION BY " + L(f.OverClause.Partitions) + " " : "")
            + (f.OverClause.OrderByClause != null ? "ORDER BY " + L(f.OverClause.OrderByClause.OrderByElements) : "") + ")";
        string args = (f.UniqueRowFilter == UniqueRowFilter.Distinct ? "DISTINCT " : "") + L(ps);
        switch (name)
        {
            // GETUTCDATE uses the same tsql_getdate() as GETDATE, with no shift to UTC, and
            // SYSDATETIMEOFFSET gets no offset part, whereas SQL Server's GETUTCDATE returns UTC
            // time.
            case "GETDATE": case "SYSDATETIME": case "GETUTCDATE": case "CURRENT_TIMESTAMP": case "SYSDATETIMEOFFSET": return "tsql_getdate()";
            case "DATEADD": return $"tsql_dateadd({Part()}, {E(ps[1])}, {E(ps[2])})";
            case "DATEDIFF": return $"tsql_datediff({Part()}, {E(ps[1])}, {E(ps[2])})";
            case "DATEPART": return $"tsql_datepart({Part()}, {E(ps[1])})";
            case "DATENAME": return $"tsql_datename({Part()}, {E(ps[1])})";
            case "YEAR": case "MONTH": case "DAY": return $"tsql_datepart('{name}', {E(ps[0])})";
            case "CHARINDEX": case "ROUND": return $"{Same[name]}({args}{(ps.Count == 2 ? ", NULL" : "")})";
            case "SCOPE_IDENTITY": case "@@IDENTITY": return "last_insert_rowid()";
            case "IDENT_CURRENT": return $"(SELECT seq FROM sqlite_sequence WHERE name = tsql_objname({E(ps[0])}) COLLATE NOCASE)";
            case "OBJECT_ID": return $"(SELECT id FROM ({Session.ObjectsSql}) WHERE name = tsql_objname({E(ps[0])}) COLLATE NOCASE LIMIT 1)";
            case "COL_LENGTH": return $"(SELECT 1 FROM pragma_table_info(tsql_objname({E(ps[0])})) WHERE name = {E(ps[1])} COLLATE NOCASE)";
            // DB_NAME ignores any argument and always names the current database, whereas SQL
            // Server's DB_NAME(id) names the database with that id.
            case "DB_NAME": return Lit(S.Db);
            case "DB_ID": return ps.Count == 0 ? S.DbId(S.Db).ToString() : (ps[0] is StringLiteral sl ? sl.Value : S.VarValue((ps[0] as VariableReference)?.Name ?? "") as string) is string dn && S.DbId(dn) > 0 ? S.DbId(dn).ToString() : "NULL";
            // APP_NAME also gives the machine name here, whereas SQL Server returns the
            // application name that the connection set.
            case "HOST_NAME": case "APP_NAME": return Lit(Environment.MachineName);
            // These all give the fixed login 'sa', whereas SQL Server returns the name of the
            // session's own login or user.
            case "SUSER_SNAME": case "USER_NAME": case "SUSER_NAME": case "CURRENT_USER": return "'sa'";
            case "ERROR_MESSAGE": return Lit(S.LastError?.Message);
            // With no last error, ERROR_NUMBER gives 0 here, whereas SQL Server gives NULL outside
            // a CATCH block.
            case "ERROR_NUMBER": return (S.LastError?.Number ?? 0).ToString();
            // Severity, state, line and procedure are fixed values here, whereas SQL Server
            // reports the actual values of the error being handled.
            case "ERROR_SEVERITY": return "16"; case "ERROR_STATE": return "1"; case "ERROR_LINE": return "1"; case "ERROR_PROCEDURE": return "NULL";
            // SERVERPROPERTY ignores the property name it is given and always returns the machine
            // name, whereas SQL Server returns the value of the named property.
            case "SERVERPROPERTY": return Lit(Environment.MachineName);
            // STR ignores its length and decimal arguments, whereas SQL Server right-justifies the
            // number to that length (10 by default) and rounds it to that many decimals.
            case "STR": return $"tsql_convert('varchar', {E(ps[0])}, NULL)";
        }
        // DATALENGTH reaches SQLite's length, which counts characters for text, whereas SQL Server
        // counts bytes, two per nvarchar character.
        if (Same.TryGetValue(name, out var sq)) return sq + "(" + args + ")" + over;
        return name.ToLowerInvariant() + "(" + args + ")" + over;
    }

    // ---------- predicates ----------
    static bool DateLike(string s) => Fn.TryDate(s, 0, out _) && !double.TryParse(s, out _);
    bool DateConst(ScalarExpression e) => e is StringLiteral s && DateLike(s.Value) || e is VariableReference v && S.VarValue(v.Name) is string vs && DateLike(vs);
    static bool BoolLit(ScalarExpression e) => e is StringLiteral s && (s.Value.Equals("true", StringComparison.OrdinalIgnoreCase) || s.Value.Equals("false", StringComparison.OrdinalIgnoreCase));
    // A number compared with the text of LEFT or RIGHT is compared as a number: SQL Server converts the text (int ranks above nvarchar).
    static bool NumLit(ScalarExpression e) => e is IntegerLiteral || e is NumericLiteral;
    static bool LeftRight(ScalarExpression e) => e is LeftFunctionCall || e is RightFunctionCall ||
        e is FunctionCall f && (f.FunctionName.Value.Equals("LEFT", StringComparison.OrdinalIgnoreCase) || f.FunctionName.Value.Equals("RIGHT", StringComparison.OrdinalIgnoreCase));
    string Cmp(ScalarExpression a, string op, ScalarExpression b) =>
        NumLit(a) && LeftRight(b) || LeftRight(a) && NumLit(b) ? $"CAST({E(a)} AS NUMERIC) {op} CAST({E(b)} AS NUMERIC)" :
        (DateConst(a) && !DateConst(b)) || (DateConst(b) && !DateConst(a)) || BoolLit(a) != BoolLit(b) ? $"tsql_cmp({E(a)}, {E(b)}) {op} 0" : $"{E(a)} {op} {E(b)}";
    public string B(BooleanExpression b)
    {
        switch (b)
        {
            case BooleanComparisonExpression c:
                string op = c.ComparisonType switch
                {
                    BooleanComparisonType.Equals => "=", BooleanComparisonType.GreaterThan => ">", BooleanComparisonType.LessThan => "<", BooleanComparisonType.GreaterThanOrEqualTo => ">=",
                    BooleanComparisonType.LessThanOrEqualTo => "<=", BooleanComparisonType.NotLessThan => ">=", BooleanComparisonType.NotGreaterThan => "<=", _ => "<>"
                };
                return Cmp(c.FirstExpression, op, c.SecondExpression);
            case BooleanBinaryExpression bb: return "(" + B(bb.FirstExpression) + (bb.BinaryExpressionType == BooleanBinaryExpressionType.And ? " AND " : " OR ") + B(bb.SecondExpression) + ")";
            case BooleanNotExpression n: return "NOT (" + B(n.Expression) + ")";
            case BooleanParenthesisExpression p: return "(" + B(p.Expression) + ")";
            case BooleanIsNullExpression isn: return E(isn.Expression) + (isn.IsNot ? " IS NOT NULL" : " IS NULL");
            case InPredicate ip: return E(ip.Expression) + (ip.NotDefined ? " NOT IN (" : " IN (") + (ip.Subquery != null ? Query(ip.Subquery.QueryExpression) : L(ip.Values)) + ")";
            case LikePredicate lp: return E(lp.FirstExpression) + (lp.NotDefined ? " NOT LIKE " : " LIKE ") + E(lp.SecondExpression) + (lp.EscapeExpression != null ? " ESCAPE " + E(lp.EscapeExpression) : "");
            case ExistsPredicate ep: return "EXISTS (" + Query(ep.Subquery.QueryExpression) + ")";
            case BooleanTernaryExpression t:
                var s = "(" + Cmp(t.FirstExpression, ">=", t.SecondExpression) + " AND " + Cmp(t.FirstExpression, "<=", t.ThirdExpression) + ")";
                return t.TernaryExpressionType == BooleanTernaryExpressionType.NotBetween ? "NOT " + s : s;
            case SubqueryComparisonPredicate sp:
                var q = Query(sp.Subquery.QueryExpression);
                string o2 = sp.ComparisonType switch { BooleanComparisonType.Equals => "=", BooleanComparisonType.GreaterThan => ">", BooleanComparisonType.LessThan => "<", BooleanComparisonType.GreaterThanOrEqualTo => ">=", BooleanComparisonType.LessThanOrEqualTo => "<=", _ => "<>" };
                return $"{E(sp.Expression)} {o2} ({q})";
            default: return Raw(b);
        }
    }
}
