// Stand-in for SQL Server used to run the product here: T-SQL expressions to MariaDB's
// (functions, CAST/CONVERT, + on strings, integer division, TOP, alias = expr, dbo., sys views).
using System.Text;

namespace SqlServerStandIn;

public sealed class Node
{
    public Tok T;              // leaf token, or the name of a call
    public List<Node> G;       // paren group: kids (a call when T != null)
    public List<Node> Case;    // CASE ... END
    public string Raw;         // already MariaDB text
    public bool Str, Int;      // known result type of a Raw node
    public bool Nat;           // Raw node built from N'..' / nvarchar operands
    public bool IsCall => T != null && G != null;
    public bool IsGroup => T == null && G != null;
    public bool IsWord(string w) => T != null && G == null && T.Is(w);
    public string Name => T?.Text;
    public static Node R(string raw, bool str = false, bool isInt = false) => new Node { Raw = raw, Str = str, Int = isInt };
}

/// <summary>What the translation needs to know about the session and the database.</summary>
public sealed class Ctx
{
    public bool InRoutine;
    public Dictionary<string, string> VarTypes = new(StringComparer.OrdinalIgnoreCase);
    public Func<string> ScopeIdentity = () => "NULL";
    public Func<string> Identity = () => "NULL";
    public Func<string> RowCount = () => "0";
    public Func<string> TranCount = () => "0";
    public Func<string> ErrorNumber = () => "0";
    public Func<string> ErrorMessage = () => "NULL";
    public Func<string, bool> FuncReturnsString = _ => false;
    /// <summary>Inline table-valued function: parameter names and the SELECT it returns, or null.</summary>
    public Func<string, (string[] Params, List<Tok> Body)?> Tvf = _ => null;
    /// <summary>A table or view (through the views to their base table): the base table's MariaDB name and its one primary key column, or null.</summary>
    public Func<string, (string Table, string Key)?> BaseKey = _ => null;
    public string BackupDir = "/var/tmp/sqlserver-standin/Data";
}

public static class Expr
{
    // ---------------------------------------------------------------- tree
    public static List<Node> Build(List<Tok> toks)
    {
        int i = 0;
        return Seq(toks, ref i, false, false);
    }

    static readonly HashSet<string> NotCall = new(StringComparer.OrdinalIgnoreCase)
    {
        "ON","IN","AS","EXISTS","VALUES","AND","OR","NOT","WHEN","THEN","ELSE","KEY","CLUSTERED","NONCLUSTERED","UNIQUE","FROM","JOIN",
        "WHERE","SELECT","IF","WHILE","RETURN","USING","SET","BY","HAVING","IS","LIKE","BETWEEN","UNION","ALL","ANY","SOME","DISTINCT",
        "END","EXEC","EXECUTE","PRINT","INCLUDE","ADD","REFERENCES","RETURNS","OUTPUT","WITH","INTO","TABLE","PROCEDURE","PROC","FUNCTION",
        "VIEW","CROSS","APPLY","OUTER","INNER","FOREIGN","PRIMARY","ORDER","GROUP","PARTITION","OVER","NULL","BEGIN","DECLARE","INSERT","UPDATE","DELETE","MERGE","ROWS","RANGE"
    };

    static List<Node> Seq(List<Tok> t, ref int i, bool untilRp, bool untilEnd)
    {
        var r = new List<Node>();
        while (i < t.Count)
        {
            var k = t[i];
            if (k.Kind == TK.RP) { if (untilRp) { i++; return r; } i++; continue; }
            if (untilEnd && k.Is("END")) { i++; return r; }
            if (k.Kind == TK.LP)
            {
                i++;
                var g = Seq(t, ref i, true, false);
                if (r.Count > 0 && r[^1].T != null && r[^1].G == null && r[^1].Case == null && (r[^1].T.Kind == TK.QIdent || (r[^1].T.Kind == TK.Word && !NotCall.Contains(r[^1].T.Text))))
                    r[^1].G = g;
                else r.Add(new Node { G = g });
                continue;
            }
            if (k.Is("CASE"))
            {
                i++;
                r.Add(new Node { Case = Seq(t, ref i, false, true) });
                continue;
            }
            r.Add(new Node { T = k });
            i++;
        }
        return r;
    }

    // ---------------------------------------------------------------- emit
    static readonly HashSet<string> MyReserved = new(StringComparer.OrdinalIgnoreCase)
    {
        "LONG","LINES","RANGE","ROWS","CONDITION","MOD","DIV","SQL","USAGE","XOR","MATCH","KEYS","INTERVAL",
        "SIGNAL","DUAL","LOCK","UNLOCK","STARTING","OUTFILE","SEPARATOR","SPATIAL","TERMINATED","RANK","ROW",
        "RESIGNAL","REGEXP","RLIKE","SENSITIVE","READS","WRITE","ACCESSIBLE","MAXVALUE","OPTIMIZE","PURGE","ZEROFILL"
    };

    public static string Q(string name) => "`" + name.Replace("`", "``") + "`";
    public static string Lit(string s) => "'" + s.Replace("'", "''") + "'";

    public static string Emit(List<Node> nodes, Ctx c)
    {
        var sb = new StringBuilder();
        Node prev = null;
        foreach (var n in nodes)
        {
            string s = EmitNode(n, c);
            if (s.Length == 0) continue;
            if (sb.Length > 0)
            {
                bool noSpace = (prev != null && prev.T != null && prev.G == null && prev.T.Kind == TK.Dot)
                    || (n.T != null && n.G == null && (n.T.Kind == TK.Dot || n.T.Kind == TK.Comma));
                if (!noSpace) sb.Append(' ');
            }
            sb.Append(s);
            prev = n;
        }
        return sb.ToString();
    }

    public static string EmitNode(Node n, Ctx c)
    {
        if (n.Raw != null) return n.Raw;
        if (n.Case != null) return "CASE " + Emit(n.Case, c) + " END";
        if (n.IsGroup) return "(" + Emit(n.G, c) + ")";
        string head = EmitTok(n.T, c);
        if (n.IsCall) return head + "(" + Emit(n.G, c) + ")";
        return head;
    }

    public static string EmitTok(Tok t, Ctx c)
    {
        switch (t.Kind)
        {
            case TK.Word:
                if (t.Text.StartsWith("#") || MyReserved.Contains(t.Text)) return Q(t.Text);
                return t.Text;
            case TK.QIdent: return Q(t.Text);
            case TK.Str: return Lit(t.Text);
            case TK.Var: return c.InRoutine ? Q(t.Text) : t.Text;
            default: return t.Text;
        }
    }

    // ---------------------------------------------------------------- translate
    /// <summary>Translates a token list (an expression, a clause or a whole DML statement).</summary>
    public static string Sql(List<Tok> toks, Ctx c) => Emit(Tx(Build(toks), c), c);

    public static List<Node> Tx(List<Node> level, Ctx c)
    {
        Names(level, c);
        InlineScalarTvf(level, c);
        foreach (var n in level)
        {
            if (n.G != null) n.G = Tx(n.G, c);
            if (n.Case != null) n.Case = Tx(n.Case, c);
        }
        for (int i = 0; i < level.Count; i++)
        {
            var n = level[i];
            if (n.IsCall && n.T.IsName && !Known(n.T.Text) && c.Tvf(n.T.Text) is { } tvf)
            {
                var body = Build(tvf.Body);
                var args = Args(n);
                Substitute(body, tvf.Params, args);
                level[i] = new Node { G = Tx(body, c) };
                bool aliased = i + 1 < level.Count && level[i + 1].T != null && level[i + 1].G == null && level[i + 1].Raw == null && (level[i + 1].T.Is("AS") || (level[i + 1].T.IsName && !Clause.Contains(level[i + 1].T.Text)));
                if (!aliased) level.Insert(i + 1, Node.R("AS " + Q(n.T.Text)));
                continue;
            }
            if (n.IsCall) { var r = Call(n, c); if (r != null) level[i] = r; }
            else if (n.T != null && n.G == null)
            {
                if (n.T.Kind == TK.SysVar) level[i] = SysVar(n.T.Text, c);
                else if (n.T.Is("CURRENT_TIMESTAMP")) level[i] = Node.R("NOW(3)");
            }
        }
        Selects(level, c);
        Concat(level, c);
        Division(level, c);
        return level;
    }

    /// <summary>SELECT col FROM tvf(args) [alias] (often a correlated scalar subquery): the function's
    /// SELECT with only that column, so outer references keep working (MariaDB has no LATERAL).</summary>
    static void InlineScalarTvf(List<Node> l, Ctx c)
    {
        if (l.Count < 4 || l.Count > 5 || !l[0].IsWord("SELECT") || !l[2].IsWord("FROM") || !l[3].IsCall) return;
        if (l[1].T == null || l[1].G != null || !l[1].T.IsName) return;
        if (l.Count == 5 && !(l[4].T != null && l[4].G == null && l[4].T.IsName)) return;
        if (Known(l[3].T.Text) || c.Tvf(l[3].T.Text) is not { } tvf) return;
        var body = Build(tvf.Body);
        int from = body.FindIndex(n => n.IsWord("FROM"));
        if (!body[0].IsWord("SELECT") || from < 0) return;
        int j = 1;
        while (j < from && (body[j].IsWord("DISTINCT") || (body[j].T != null && body[j].T.Is("TOP")))) { j += body[j].G != null || body[j].IsWord("DISTINCT") ? 1 : 2; }
        List<Node> pick = null;
        var cur = new List<Node>();
        for (int k = j; k <= from; k++)
        {
            if (k == from || (body[k].T != null && body[k].G == null && body[k].T.Kind == TK.Comma))
            {
                var last = cur.Count > 0 ? cur[^1] : null;
                if (last?.T != null && last.G == null && last.T.IsName && last.T.Text.Equals(l[1].T.Text, StringComparison.OrdinalIgnoreCase))
                {
                    int asAt = cur.FindLastIndex(n => n.IsWord("AS"));
                    pick = asAt > 0 ? cur.GetRange(0, asAt) : cur;
                }
                cur = new List<Node>();
            }
            else cur.Add(body[k]);
        }
        if (pick == null) return;
        var args = Args(l[3]);
        var nl = new List<Node>();
        nl.AddRange(body.GetRange(0, j));
        nl.AddRange(pick);
        nl.AddRange(body.GetRange(from, body.Count - from));
        Substitute(nl, tvf.Params, args);
        l.Clear();
        l.AddRange(nl);
    }

    static bool Known(string name) => StringFuncs.Contains(name) || IntFuncs.Contains(name) || KnownFuncs.Contains(name);
    static readonly HashSet<string> KnownFuncs = new(StringComparer.OrdinalIgnoreCase)
    {
        "GETDATE","ISNULL","CAST","CONVERT","SUM","MAX","MIN","AVG","COUNT","ROUND","ABS","IIF","DATEADD","DATEDIFF","DATEPART","STR","OBJECT_ID",
        "TOP","DEFAULT","CHECK","IDENTITY","COALESCE","NULLIF","HASHBYTES","SCOPE_IDENTITY","NEWID","CHARINDEX","LEN","FLOOR","CEILING","POWER","SQRT","OVER"
    };

    static void Substitute(List<Node> l, string[] pars, List<List<Node>> args)
    {
        for (int i = 0; i < l.Count; i++)
        {
            var n = l[i];
            if (n.G != null) Substitute(n.G, pars, args);
            if (n.Case != null) Substitute(n.Case, pars, args);
            if (n.T != null && n.G == null && n.T.Kind == TK.Var)
            {
                int k = Array.FindIndex(pars, p => p.Equals(n.T.Text, StringComparison.OrdinalIgnoreCase));
                if (k >= 0 && k < args.Count) l[i] = new Node { G = new List<Node>(args[k]) };
            }
        }
    }

    static bool IsNational(List<Node> l, Ctx c)
    {
        foreach (var n in l)
        {
            if (n.Raw != null) { if (n.Nat) return true; continue; }
            if (n.T != null && n.T.Kind == TK.Str && n.T.National) return true;
            if (n.T != null && n.T.Kind == TK.Var && c.VarTypes.TryGetValue(n.T.Text, out var t) && t.StartsWith("N", StringComparison.OrdinalIgnoreCase)) return true;
            if (n.G != null && IsNational(n.G, c)) return true;
            if (n.Case != null && IsNational(n.Case, c)) return true;
        }
        return false;
    }

    static Node SysVar(string v, Ctx c)
    {
        switch (v.ToUpperInvariant())
        {
            case "@@IDENTITY": return Node.R(c.InRoutine ? "LAST_INSERT_ID()" : c.Identity(), false, true);
            case "@@ROWCOUNT": return Node.R(c.InRoutine ? "ROW_COUNT()" : c.RowCount(), false, true);
            case "@@TRANCOUNT": return Node.R(c.TranCount(), false, true);
            case "@@ERROR": return Node.R(c.InRoutine ? "0" : c.ErrorNumber(), false, true);
            case "@@SPID": return Node.R("CONNECTION_ID()", false, true);
            case "@@VERSION": return Node.R("CONCAT('Microsoft SQL Server stand-in on MariaDB ', VERSION())", true);
            case "@@SERVERNAME": return Node.R("'localhost'", true);
            case "@@LANGID": return Node.R("0", false, true);
            case "@@LANGUAGE": return Node.R("'us_english'", true);
            case "@@FETCH_STATUS": return Node.R("0", false, true);
        }
        return Node.R("NULL");
    }

    // dbo. removal, db..x, sys.* views
    static readonly HashSet<string> SysNames = new(StringComparer.OrdinalIgnoreCase)
    { "sysobjects", "syscolumns", "sysdatabases", "syscomments", "sysindexes" };

    static void Names(List<Node> l, Ctx c)
    {
        for (int i = 0; i < l.Count; i++)
        {
            var n = l[i];
            bool dotBefore = i > 0 && IsDot(l[i - 1]);
            // db..x -> db.x
            if (IsDot(n) && i + 1 < l.Count && IsDot(l[i + 1])) { l.RemoveAt(i + 1); i--; continue; }
            // dbo.x -> x ; db.dbo.x -> db.x
            if (n.T != null && n.G == null && n.T.IsName && n.T.Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) && i + 2 < l.Count + 1 && i + 1 < l.Count && IsDot(l[i + 1]))
            {
                l.RemoveAt(i); l.RemoveAt(i); i--; continue;
            }
            // sys.objects ...
            if (n.T != null && n.G == null && n.T.IsName && n.T.Text.Equals("sys", StringComparison.OrdinalIgnoreCase) && i + 2 < l.Count && IsDot(l[i + 1]) && l[i + 2].T != null && l[i + 2].G == null && !dotBefore)
            {
                var view = SysView(l[i + 2].T.Text, c);
                if (view != null)
                {
                    l.RemoveRange(i, 3);
                    l.Insert(i, Node.R(view + AliasFor(l, i, null, "sys_v")));
                    continue;
                }
            }
            // INFORMATION_SCHEMA.VIEWS holds the current database's views only, as in SQL Server
            if (n.T != null && n.G == null && n.T.IsName && n.T.Text.Equals("INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase) && i + 2 < l.Count && IsDot(l[i + 1]) && l[i + 2].T != null && l[i + 2].G == null && l[i + 2].T.Text.Equals("VIEWS", StringComparison.OrdinalIgnoreCase) && !dotBefore)
            {
                l.RemoveRange(i, 3);
                l.Insert(i, Node.R("(SELECT * FROM information_schema.VIEWS WHERE TABLE_SCHEMA = DATABASE())" + AliasFor(l, i, null, "VIEWS")));
                continue;
            }
            if (n.T != null && n.G == null && n.T.IsName && SysNames.Contains(n.T.Text))
            {
                // master.sysdatabases -> drop the database prefix
                if (dotBefore && i >= 2 && l[i - 2].T != null && l[i - 2].T.IsName) { l.RemoveRange(i - 2, 2); i -= 2; }
                var view = SysView(l[i].T.Text, c);
                l[i] = Node.R(view + AliasFor(l, i + 1, null, l[i].T.Text));
            }
        }
    }

    static string AliasFor(List<Node> l, int next, string unused, string name)
    {
        // a derived table needs an alias; keep the one the query gives, else use the view's name
        if (next < l.Count && l[next].T != null && l[next].G == null && (l[next].T.Is("AS") || (l[next].T.IsName && !Clause.Contains(l[next].T.Text)))) return "";
        return " AS " + Q(name);
    }

    static readonly HashSet<string> Clause = new(StringComparer.OrdinalIgnoreCase)
    { "WHERE","INNER","LEFT","RIGHT","FULL","CROSS","JOIN","ON","ORDER","GROUP","HAVING","UNION","EXCEPT","INTERSECT","SELECT","INSERT","UPDATE","DELETE","SET","DROP","FOR","OPTION","WITH","IF","BEGIN","END","ELSE","OUTER","DECLARE","EXEC","EXECUTE","RETURN","USE","CREATE","ALTER","PRINT","LIMIT" };

    static bool IsDot(Node n) => n.T != null && n.G == null && n.T.Kind == TK.Dot;

    public static string SysView(string name, Ctx c)
    {
        string dir = c.BackupDir.Replace("'", "''");
        string userDbs = "SCHEMA_NAME NOT IN ('mysql','information_schema','performance_schema','sys','_standin')";
        switch (name.ToLowerInvariant())
        {
            case "objects":
            case "sysobjects":
                return "(SELECT TABLE_NAME AS name, CRC32(LOWER(TABLE_NAME)) AS id, CRC32(LOWER(TABLE_NAME)) AS object_id, IF(TABLE_TYPE='VIEW','V','U') AS xtype, IF(TABLE_TYPE='VIEW','V','U') AS type, IF(TABLE_TYPE='VIEW','VIEW','USER_TABLE') AS type_desc, 1 AS uid, 1 AS schema_id, CREATE_TIME AS crdate, CREATE_TIME AS create_date FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_TYPE <> 'TEMPORARY'"
                     + " UNION ALL SELECT ROUTINE_NAME, CRC32(LOWER(ROUTINE_NAME)), CRC32(LOWER(ROUTINE_NAME)), IF(ROUTINE_TYPE='PROCEDURE','P','FN'), IF(ROUTINE_TYPE='PROCEDURE','P','FN'), IF(ROUTINE_TYPE='PROCEDURE','SQL_STORED_PROCEDURE','SQL_SCALAR_FUNCTION'), 1, 1, CREATED, CREATED FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = DATABASE())";
            case "tables":
                return "(SELECT TABLE_NAME AS name, CRC32(LOWER(TABLE_NAME)) AS object_id, 'U' AS type, 'USER_TABLE' AS type_desc, 1 AS schema_id, CREATE_TIME AS create_date FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_TYPE = 'BASE TABLE')";
            case "views":
                return "(SELECT TABLE_NAME AS name, CRC32(LOWER(TABLE_NAME)) AS object_id, 'V' AS type, 1 AS schema_id FROM information_schema.VIEWS WHERE TABLE_SCHEMA = DATABASE())";
            case "procedures":
                return "(SELECT ROUTINE_NAME AS name, CRC32(LOWER(ROUTINE_NAME)) AS object_id, 'P' AS type, 1 AS schema_id FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = DATABASE() AND ROUTINE_TYPE = 'PROCEDURE')";
            case "columns":
            case "syscolumns":
                return "(SELECT COLUMN_NAME AS name, CRC32(LOWER(TABLE_NAME)) AS object_id, CRC32(LOWER(TABLE_NAME)) AS id, ORDINAL_POSITION AS column_id, ORDINAL_POSITION AS colid, IF(IS_NULLABLE='YES',1,0) AS is_nullable, IFNULL(CHARACTER_MAXIMUM_LENGTH, NUMERIC_PRECISION) AS max_length, IF(EXTRA LIKE '%auto_increment%',1,0) AS is_identity FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE())";
            case "indexes":
            case "sysindexes":
                return "(SELECT DISTINCT INDEX_NAME AS name, CRC32(LOWER(TABLE_NAME)) AS object_id, CRC32(LOWER(TABLE_NAME)) AS id, IF(INDEX_NAME='PRIMARY',1,0) AS is_primary_key, IF(NON_UNIQUE=0,1,0) AS is_unique FROM information_schema.STATISTICS WHERE TABLE_SCHEMA = DATABASE())";
            case "databases":
            case "sysdatabases":
                return "(SELECT SCHEMA_NAME AS name, CRC32(LOWER(SCHEMA_NAME)) AS database_id, CRC32(LOWER(SCHEMA_NAME)) AS dbid, 'ONLINE' AS state_desc, 0 AS state, 'MULTI_USER' AS user_access_desc, 110 AS compatibility_level FROM information_schema.SCHEMATA WHERE " + userDbs + ")";
            case "database_files":
                return "(SELECT 1 AS file_id, DATABASE() AS name, CONCAT('" + dir + "/', DATABASE(), '.mdf') AS physical_name, 'ROWS' AS type_desc, 0 AS type UNION ALL SELECT 2, CONCAT(DATABASE(), '_log'), CONCAT('" + dir + "/', DATABASE(), '_log.ldf'), 'LOG', 1)";
            case "master_files":
                return "(SELECT CRC32(LOWER(SCHEMA_NAME)) AS database_id, 1 AS file_id, SCHEMA_NAME AS name, CONCAT('" + dir + "/', SCHEMA_NAME, '.mdf') AS physical_name, 'ROWS' AS type_desc, 0 AS type FROM information_schema.SCHEMATA WHERE " + userDbs + ")";
            case "syscomments":
                return "(SELECT CRC32(LOWER(ROUTINE_NAME)) AS id, ROUTINE_DEFINITION AS text FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = DATABASE() UNION ALL SELECT CRC32(LOWER(TABLE_NAME)), COALESCE((SELECT v.text FROM _standin.view_text v WHERE v.db = DATABASE() AND v.name = LOWER(TABLE_NAME)), VIEW_DEFINITION) FROM information_schema.VIEWS WHERE TABLE_SCHEMA = DATABASE())";
            case "schemas":
                return "(SELECT 'dbo' AS name, 1 AS schema_id)";
        }
        return null;
    }

    // ---------------------------------------------------------------- functions
    static List<List<Node>> Args(Node call)
    {
        var r = new List<List<Node>>();
        var cur = new List<Node>();
        foreach (var k in call.G)
        {
            if (k.T != null && k.G == null && k.T.Kind == TK.Comma) { r.Add(cur); cur = new List<Node>(); }
            else cur.Add(k);
        }
        if (cur.Count > 0 || r.Count > 0) r.Add(cur);
        return r;
    }

    static readonly HashSet<string> StringFuncs = new(StringComparer.OrdinalIgnoreCase)
    {
        "LTRIM","RTRIM","TRIM","LEFT","RIGHT","SUBSTRING","REPLACE","UPPER","LOWER","CHAR","NCHAR","CONCAT","REPLICATE","REPEAT",
        "SPACE","REVERSE","QUOTENAME","DATENAME","STUFF","FORMAT","DATE_FORMAT","LPAD","RPAD","CONCAT_WS","SUBSTRING_INDEX","DB_NAME","DATABASE","UUID"
    };
    static readonly HashSet<string> IntFuncs = new(StringComparer.OrdinalIgnoreCase)
    { "COUNT","LEN","CHAR_LENGTH","DATALENGTH","OCTET_LENGTH","YEAR","MONTH","DAY","HOUR","MINUTE","SECOND","DATEDIFF","TIMESTAMPDIFF","CHARINDEX","LOCATE","ROW_NUMBER","RANK","DENSE_RANK","DAYOFWEEK","DAYOFYEAR","WEEK","QUARTER" };

    static string A(List<Node> arg, Ctx c) => Emit(arg, c);

    static Node Call(Node n, Ctx c)
    {
        string name = n.T.Kind == TK.Word || n.T.Kind == TK.QIdent ? n.T.Text.ToUpperInvariant() : "";
        var a = Args(n);
        string Arg(int i) => i < a.Count ? A(a[i], c) : "NULL";
        switch (name)
        {
            case "GETDATE": case "SYSDATETIME": case "SYSDATETIMEOFFSET": return Node.R("NOW(3)");
            case "GETUTCDATE": case "SYSUTCDATETIME": return Node.R("UTC_TIMESTAMP(3)");
            case "ISNULL":
                return Node.R("IFNULL(" + Arg(0) + ", " + Arg(1) + ")", a.Any(x => IsStringy(x, c)));
            case "LEN": return Node.R("CHAR_LENGTH(" + Arg(0) + ")", false, true);
            case "DATALENGTH": return Node.R("OCTET_LENGTH(" + Arg(0) + ")", false, true);
            case "CHARINDEX":
                return Node.R("LOCATE(" + Arg(0) + ", " + Arg(1) + (a.Count > 2 ? ", " + Arg(2) : "") + ")", false, true);
            case "NEWID": return Node.R("UUID()", true);
            case "HASHBYTES":
                {
                    // the bytes hashed are the string's: UTF-16 for nvarchar, single-byte for varchar
                    string alg = Arg(0).Trim('\'').ToUpperInvariant();
                    string x = a.Count > 1 && IsNational(a[1], c) ? "CONVERT(" + Arg(1) + " USING utf16le)" : Arg(1);
                    string h = alg switch { "MD5" => "MD5(" + x + ")", "SHA2_256" => "SHA2(" + x + ", 256)", "SHA2_512" => "SHA2(" + x + ", 512)", _ => "SHA1(" + x + ")" };
                    return Node.R("UNHEX(" + h + ")");
                }
            case "CHAR": case "NCHAR": return Node.R("CHAR(" + Arg(0) + " USING utf8mb4)", true);
            case "IIF": return Node.R("IF(" + Arg(0) + ", " + Arg(1) + ", " + Arg(2) + ")", IsStringy(a.ElementAtOrDefault(1), c) || IsStringy(a.ElementAtOrDefault(2), c));
            case "REPLICATE": return Node.R("REPEAT(" + Arg(0) + ", " + Arg(1) + ")", true);
            case "STR":
                {
                    string len = a.Count > 1 ? Arg(1) : "10", dec = a.Count > 2 ? Arg(2) : "0";
                    return Node.R("LPAD(CAST(ROUND(" + Arg(0) + ", " + dec + ") AS DECIMAL(38," + dec + ")), " + len + ", ' ')", true);
                }
            case "SCOPE_IDENTITY": return Node.R(c.InRoutine ? "LAST_INSERT_ID()" : c.ScopeIdentity(), false, false);
            case "IDENT_CURRENT":
                return Node.R("(SELECT AUTO_INCREMENT - 1 FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = " + StripName(Arg(0)) + ")", false, true);
            case "DB_NAME": return Node.R(a.Count == 0 || a[0].Count == 0 ? "DATABASE()" : "(SELECT SCHEMA_NAME FROM information_schema.SCHEMATA WHERE CRC32(LOWER(SCHEMA_NAME)) = " + Arg(0) + ")", true);
            case "DB_ID": return Node.R(a.Count == 0 || a[0].Count == 0 ? "CRC32(LOWER(DATABASE()))" : "CRC32(LOWER(" + Arg(0) + "))", false, true);
            case "OBJECT_ID":
                {
                    string nm = StripName(Arg(0));
                    return Node.R("(SELECT CRC32(LOWER(TABLE_NAME)) FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = " + nm
                        + " UNION ALL SELECT CRC32(LOWER(ROUTINE_NAME)) FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = DATABASE() AND ROUTINE_NAME = " + nm + " LIMIT 1)", false, true);
                }
            case "OBJECT_NAME":
                return Node.R("(SELECT name FROM " + SysView("objects", c) + " AS o WHERE o.id = " + Arg(0) + " LIMIT 1)", true);
            case "USER_NAME": case "SUSER_SNAME": case "SUSER_NAME": case "CURRENT_USER": case "SCHEMA_NAME": return Node.R("'dbo'", true);
            case "HOST_NAME": return Node.R("'localhost'", true);
            case "APP_NAME": return Node.R("''", true);
            case "ERROR_MESSAGE": return Node.R(c.ErrorMessage(), true);
            case "ERROR_NUMBER": return Node.R(c.ErrorNumber(), false, true);
            case "ISNUMERIC": return Node.R("(" + Arg(0) + " REGEXP '^[[:space:]]*[-+]?[0-9]*[.]?[0-9]+[[:space:]]*$')", false, true);
            case "ROUND":
                if (a.Count > 2 && A(a[2], c).Trim() != "0") return Node.R("TRUNCATE(" + Arg(0) + ", " + Arg(1) + ")");
                return Node.R("ROUND(" + Arg(0) + ", " + Arg(1) + ")");
            case "CEILING": return Node.R("CEILING(" + Arg(0) + ")");
            case "DATEPART":
            case "DATENAME":
                {
                    string unit = a.Count > 0 ? A(a[0], c).Trim('`', '\'').ToLowerInvariant() : "";
                    string d = Arg(1);
                    string f = unit switch
                    {
                        "year" or "yy" or "yyyy" => "YEAR", "quarter" or "qq" or "q" => "QUARTER", "month" or "mm" or "m" => "MONTH",
                        "dayofyear" or "dy" or "y" => "DAYOFYEAR", "day" or "dd" or "d" => "DAY", "week" or "wk" or "ww" => "WEEK",
                        "weekday" or "dw" => "DAYOFWEEK", "hour" or "hh" => "HOUR", "minute" or "mi" or "n" => "MINUTE",
                        "second" or "ss" or "s" => "SECOND", _ => null
                    };
                    if (unit is "millisecond" or "ms") return Node.R("(MICROSECOND(" + d + ") DIV 1000)", false, true);
                    if (name == "DATENAME" && (unit is "month" or "mm" or "m")) return Node.R("MONTHNAME(" + d + ")", true);
                    if (name == "DATENAME" && (unit is "weekday" or "dw")) return Node.R("DAYNAME(" + d + ")", true);
                    var r = Node.R((f ?? "DAY") + "(" + d + ")", false, true);
                    if (name == "DATENAME") { r.Raw = "CAST(" + r.Raw + " AS CHAR)"; r.Str = true; r.Int = false; }
                    return r;
                }
            case "DATEDIFF":
                {
                    string unit = Unit(a.Count > 0 ? A(a[0], c) : "day");
                    if (unit == "DAY") return Node.R("DATEDIFF(" + Arg(2) + ", " + Arg(1) + ")", false, true);
                    return Node.R("TIMESTAMPDIFF(" + unit + ", " + Arg(1) + ", " + Arg(2) + ")", false, true);
                }
            case "DATEADD":
                {
                    string unit = Unit(a.Count > 0 ? A(a[0], c) : "day");
                    return Node.R("TIMESTAMPADD(" + unit + ", " + Arg(1) + ", " + Arg(2) + ")");
                }
            case "CAST":
            case "TRY_CAST":
                {
                    // CAST(x AS type)
                    var inner = n.G;
                    int asAt = inner.FindLastIndex(k => k.IsWord("AS"));
                    if (asAt < 0) return null;
                    return CastTo(inner.GetRange(asAt + 1, inner.Count - asAt - 1), A(inner.GetRange(0, asAt), c), null, c);
                }
            case "CONVERT":
            case "TRY_CONVERT":
                {
                    if (a.Count < 2) return null;
                    return CastTo(a[0], A(a[1], c), a.Count > 2 ? A(a[2], c).Trim() : null, c);
                }
        }
        if (n.T.Kind == TK.Word && StringFuncs.Contains(name)) return Node.R(EmitNode(n, c), true);
        if (n.T.Kind == TK.Word && IntFuncs.Contains(name)) return Node.R(EmitNode(n, c), false, true);
        return null;
    }

    static string StripName(string lit)
        => "SUBSTRING_INDEX(REPLACE(REPLACE(" + lit + ", '[', ''), ']', ''), '.', -1)";

    static string Unit(string u)
    {
        switch (u.Trim('`', '\'').ToLowerInvariant())
        {
            case "year": case "yy": case "yyyy": return "YEAR";
            case "quarter": case "qq": case "q": return "QUARTER";
            case "month": case "mm": case "m": return "MONTH";
            case "week": case "wk": case "ww": return "WEEK";
            case "hour": case "hh": return "HOUR";
            case "minute": case "mi": case "n": return "MINUTE";
            case "second": case "ss": case "s": return "SECOND";
            case "millisecond": case "ms": return "MICROSECOND";
            default: return "DAY";
        }
    }

    /// <summary>CAST/CONVERT to a T-SQL type.</summary>
    static Node CastTo(List<Node> type, string x, string style, Ctx c)
    {
        string tn = type.Count > 0 && type[0].T != null ? type[0].T.Text.ToUpperInvariant() : "";
        var len = type.Count > 0 && type[0].G != null ? type[0].G : (type.Count > 1 && type[1].IsGroup ? type[1].G : null);
        string lenTxt = len != null ? Emit(len, c) : null;
        bool max = lenTxt != null && lenTxt.Trim().Equals("MAX", StringComparison.OrdinalIgnoreCase);
        switch (tn)
        {
            case "VARCHAR": case "NVARCHAR": case "CHAR": case "NCHAR": case "SYSNAME": case "TEXT": case "NTEXT": case "XML":
                {
                    if (style != null && int.TryParse(style, out int st) && (st >= 100 || st is 3 or 4 or 5 or 8 or 10 or 11 or 12 or 14 or 20 or 21 or 23))
                    {
                        string fmt = st switch
                        {
                            101 or 1 => "%m/%d/%Y", 103 or 3 => "%d/%m/%Y", 104 or 4 => "%d.%m.%Y", 105 or 5 => "%d-%m-%Y", 108 or 8 or 14 or 114 => "%H:%i:%s",
                            110 or 10 => "%m-%d-%Y", 111 or 11 => "%Y/%m/%d", 112 or 12 => "%Y%m%d", 120 or 20 => "%Y-%m-%d %H:%i:%s",
                            121 or 21 => "%Y-%m-%d %H:%i:%s.%f", 23 => "%Y-%m-%d", 126 or 127 => "%Y-%m-%dT%H:%i:%s", _ => "%b %e %Y %l:%i%p"
                        };
                        string e = "DATE_FORMAT(" + x + ", '" + fmt + "')";
                        if (lenTxt != null && !max) e = "LEFT(" + e + ", " + lenTxt + ")";
                        return Node.R(e, true);
                    }
                    string t = (lenTxt != null && !max) ? "CHAR(" + lenTxt + ")" : "CHAR";
                    return Node.R("CAST(" + x + " AS " + t + ")", true);
                }
            case "INT": case "INTEGER": return Node.R("_standin.to_int(" + x + ")", false, true);
            case "SMALLINT": return Node.R("_standin.to_smallint(" + x + ")", false, true);
            case "TINYINT": return Node.R("_standin.to_tinyint(" + x + ")", false, true);
            case "BIGINT": return Node.R("_standin.to_bigint(" + x + ")", false, true);
            case "BIT": return Node.R("_standin.to_bit(" + x + ")", false, true);
            case "DECIMAL": case "NUMERIC": return Node.R("CAST(" + x + " AS DECIMAL" + (lenTxt != null ? "(" + lenTxt + ")" : "(18,0)") + ")");
            case "MONEY": return Node.R("CAST(" + x + " AS DECIMAL(19,4))");
            case "SMALLMONEY": return Node.R("CAST(" + x + " AS DECIMAL(10,4))");
            case "FLOAT": return Node.R("CAST(" + x + " AS DOUBLE)");
            case "REAL": return Node.R("_standin.to_real(" + x + ")");
            case "DATETIME": case "SMALLDATETIME": case "DATETIME2": case "DATETIMEOFFSET": return Node.R("CAST(" + x + " AS DATETIME(3))");
            case "DATE": return Node.R("CAST(" + x + " AS DATE)");
            case "TIME": return Node.R("CAST(" + x + " AS TIME)");
            case "VARBINARY": case "BINARY": case "IMAGE": return Node.R("CAST(" + x + " AS BINARY)");
            case "UNIQUEIDENTIFIER": return Node.R("CAST(" + x + " AS CHAR(36))", true);
        }
        return Node.R("CAST(" + x + " AS " + Emit(type, c) + ")");
    }

    // ---------------------------------------------------------------- typing helpers
    static bool IsStrType(string t)
    {
        if (t == null) return false;
        t = t.ToUpperInvariant();
        return t.Contains("CHAR") || t.Contains("TEXT") || t == "SYSNAME" || t.StartsWith("XML") || t.StartsWith("UNIQUEIDENTIFIER");
    }
    static bool IsIntType(string t)
    {
        if (t == null) return false;
        t = t.ToUpperInvariant();
        return t.StartsWith("INT") || t.StartsWith("BIGINT") || t.StartsWith("SMALLINT") || t.StartsWith("TINYINT") || t.StartsWith("BIT");
    }

    static bool IsStringyNode(Node n, Ctx c)
    {
        if (n.Raw != null) return n.Str;
        if (n.Case != null)
        {
            for (int i = 0; i + 1 < n.Case.Count; i++)
                if ((n.Case[i].IsWord("THEN") || n.Case[i].IsWord("ELSE")) && IsStringyNode(n.Case[i + 1], c)) return true;
            return false;
        }
        if (n.IsGroup)
        {
            // a parenthesised chain: stringy when any + operand is
            return n.G.Count == 1 && IsStringyNode(n.G[0], c);
        }
        if (n.IsCall)
        {
            if (StringFuncs.Contains(n.T.Text)) return true;
            return c.FuncReturnsString(n.T.Text);
        }
        if (n.T == null) return false;
        if (n.T.Kind == TK.Str) return true;
        if (n.T.Kind == TK.Var) return c.VarTypes.TryGetValue(n.T.Text, out var t) && IsStrType(t);
        return false;
    }

    static bool IsStringy(List<Node> run, Ctx c)
    {
        if (run == null || run.Count == 0) return false;
        if (run.Count == 1) return IsStringyNode(run[0], c);
        // qualified name / call: db.fn(...) or t.col
        if (run.All(k => IsDot(k) || (k.T != null && k.T.IsName))) return IsStringyNode(run[^1], c);
        if (run.Count == 2 && run[1].IsWord("COLLATE")) return true;
        return false;
    }

    static bool IsIntNode(Node n, Ctx c)
    {
        if (n.Raw != null) return n.Int;
        if (n.IsGroup)
        {
            if (n.G.Count == 0) return false;
            for (int i = 0; i < n.G.Count; i++)
            {
                var k = n.G[i];
                if (i % 2 == 1) { if (!(k.T != null && k.G == null && k.T.Kind == TK.Op && (k.T.Text is "+" or "-" or "*" or "%")) && k.Raw != "DIV") return false; }
                else if (!IsIntNode(k, c)) return false;
            }
            return true;
        }
        if (n.IsCall) return IntFuncs.Contains(n.T.Text);
        if (n.T == null) return false;
        if (n.T.Kind == TK.Num) return n.T.Text.All(char.IsDigit);
        if (n.T.Kind == TK.Var) return c.VarTypes.TryGetValue(n.T.Text, out var t) && IsIntType(t);
        return false;
    }

    // ---------------------------------------------------------------- + on strings
    static readonly HashSet<string> Bound = new(StringComparer.OrdinalIgnoreCase)
    {
        "SELECT","FROM","WHERE","AND","OR","NOT","ON","AS","THEN","ELSE","WHEN","IN","IS","LIKE","BETWEEN","SET","VALUES","ORDER","GROUP","BY",
        "HAVING","UNION","ALL","INTO","RETURN","JOIN","INNER","LEFT","RIGHT","OUTER","FULL","CROSS","DESC","ASC","DISTINCT","EXISTS","TOP","LIMIT",
        "ESCAPE","WITH","UPDATE","INSERT","DELETE","DECLARE","IF","WHILE","BEGIN","END","PRINT","EXEC","EXECUTE","USING","MATCHED","TARGET",
        "SOURCE","OUTPUT","DEFAULT","PERCENT","OVER","PARTITION","EXCEPT","INTERSECT","DIV","MOD","REGEXP","COLLATE"
    };

    static bool IsBoundary(Node n)
    {
        if (n.T == null || n.Raw != null) return false;
        if (n.T.Kind == TK.Comma || n.T.Kind == TK.Semi) return true;
        if (n.T.Kind == TK.Op && n.T.Text is "=" or "<>" or "!=" or "<" or ">" or "<=" or ">=" or ":=" or "!<" or "!>" or "+=" or "-=") return true;
        if (n.T.Kind == TK.Word && Bound.Contains(n.T.Text))
        {
            if (n.IsCall && (n.T.Is("LEFT") || n.T.Is("RIGHT"))) return false;
            return true;
        }
        return false;
    }

    static bool IsPlus(Node n) => n.T != null && n.G == null && n.Raw == null && n.T.Kind == TK.Op && n.T.Text == "+";

    static void Concat(List<Node> l, Ctx c)
    {
        int i = 0;
        while (i < l.Count)
        {
            if (IsBoundary(l[i])) { i++; continue; }
            int s = i;
            while (i < l.Count && !IsBoundary(l[i])) i++;
            int e = i; // segment [s, e)
            var ops = new List<List<Node>>();
            var cur = new List<Node>();
            for (int k = s; k < e; k++)
            {
                if (IsPlus(l[k])) { ops.Add(cur); cur = new List<Node>(); }
                else cur.Add(l[k]);
            }
            ops.Add(cur);
            if (ops.Count < 2 || ops[0].Count == 0 || ops.Any(o => o.Count == 0)) continue;
            if (!ops.Any(o => IsStringy(o, c))) continue;
            var raw = Node.R("CONCAT(" + string.Join(", ", ops.Select(o => Emit(o, c))) + ")", true);
            raw.Nat = ops.Any(o => IsNational(o, c));
            l.RemoveRange(s, e - s);
            l.Insert(s, raw);
            i = s + 1;
        }
    }

    static void Division(List<Node> l, Ctx c)
    {
        for (int i = 1; i + 1 < l.Count; i++)
        {
            var n = l[i];
            if (!(n.T != null && n.G == null && n.Raw == null && n.T.Kind == TK.Op && n.T.Text == "/")) continue;
            if (!IsIntNode(l[i + 1], c)) continue;
            // every operand of the multiplicative run on the left must be an integer
            bool ok = true;
            for (int k = i - 1; k >= 0; k -= 2)
            {
                if (!IsIntNode(l[k], c)) { ok = false; break; }
                if (k - 1 < 0) break;
                var op = l[k - 1];
                bool mul = op.Raw == "DIV" || (op.T != null && op.G == null && op.T.Kind == TK.Op && op.T.Text is "*" or "%" or "/");
                if (!mul) break;
            }
            if (ok) l[i] = Node.R("DIV");
        }
    }

    // ---------------------------------------------------------------- SELECT clauses
    static readonly HashSet<string> SelEnd = new(StringComparer.OrdinalIgnoreCase)
    { "FROM","INTO","WHERE","GROUP","HAVING","ORDER","UNION","EXCEPT","INTERSECT","FOR","OPTION","LIMIT" };

    /// <summary>Set by Selects when a SELECT list assigns variables (SELECT @x = ...).</summary>
    [ThreadStatic] public static bool AssignSeen;

    static void Selects(List<Node> l, Ctx c)
    {
        for (int s = 0; s < l.Count; s++)
        {
            if (!l[s].IsWord("SELECT")) continue;
            int j = s + 1;
            if (j < l.Count && (l[j].IsWord("DISTINCT") || l[j].IsWord("ALL"))) j++;
            string limit = null;
            if (j < l.Count && l[j].T != null && l[j].T.Is("TOP"))
            {
                int cnt = 1;
                if (l[j].G != null) limit = Emit(l[j].G, c);
                else if (j + 1 < l.Count) { limit = EmitNode(l[j + 1], c); cnt = 2; }
                if (j + cnt < l.Count && l[j + cnt].IsWord("PERCENT")) { cnt++; limit = null; }
                if (j + cnt + 1 < l.Count && l[j + cnt].IsWord("WITH") && l[j + cnt + 1].IsWord("TIES")) cnt += 2;
                l.RemoveRange(j, cnt);
            }
            // select list items
            int end = j;
            while (end < l.Count && !(l[end].T != null && l[end].G == null && l[end].Raw == null && SelEnd.Contains(l[end].T.Text) && l[end].T.Kind == TK.Word)) end++;
            int itemStart = j;
            for (int k = j; k <= end; k++)
            {
                if (k == end || (l[k].T != null && l[k].G == null && l[k].T.Kind == TK.Comma))
                {
                    int len = k - itemStart;
                    if (len >= 3 && l[itemStart + 1].T != null && l[itemStart + 1].G == null && l[itemStart + 1].T.IsOp("="))
                    {
                        var first = l[itemStart];
                        if (first.T != null && first.G == null && first.T.Kind == TK.Var)
                        {
                            AssignSeen = true;
                            if (!c.InRoutine) l[itemStart + 1] = Node.R(":=");
                        }
                        else if (first.T != null && first.G == null && (first.T.Kind == TK.Word || first.T.Kind == TK.QIdent || first.T.Kind == TK.Str))
                        {
                            // alias = expr  ->  expr AS alias
                            var expr = l.GetRange(itemStart + 2, len - 2);
                            var alias = first;
                            l.RemoveRange(itemStart, len);
                            var moved = new List<Node>(expr) { Node.R("AS"), Node.R(Q(alias.T.Text)) };
                            l.InsertRange(itemStart, moved);
                            int delta = moved.Count - len;
                            k += delta; end += delta;
                        }
                    }
                    itemStart = k + 1;
                }
            }
            if (limit != null)
            {
                int stop = end;
                while (stop < l.Count && !(l[stop].IsWord("UNION") || l[stop].IsWord("EXCEPT") || l[stop].IsWord("INTERSECT") || l[stop].IsWord("FOR") || l[stop].IsWord("OPTION"))) stop++;
                l.Insert(stop, Node.R("LIMIT " + limit));
            }
        }
    }

    // ---------------------------------------------------------------- types (DDL)
    /// <summary>T-SQL column/variable type (words + optional length group) to MariaDB's.</summary>
    public static string Type(string name, string len)
    {
        string t = name.ToUpperInvariant();
        bool max = len != null && len.Trim().Equals("MAX", StringComparison.OrdinalIgnoreCase);
        int n = 0;
        if (len != null && !max) int.TryParse(len.Split(',')[0].Trim(), out n);
        switch (t)
        {
            case "BIT": return "TINYINT(1)";
            case "TINYINT": return "TINYINT UNSIGNED";
            case "SMALLINT": return "SMALLINT";
            case "INT": case "INTEGER": return "INT";
            case "BIGINT": return "BIGINT";
            case "DECIMAL": case "NUMERIC": case "DEC": return "DECIMAL(" + (len ?? "18,0") + ")";
            case "MONEY": return "DECIMAL(19,4)";
            case "SMALLMONEY": return "DECIMAL(10,4)";
            case "FLOAT": return "DOUBLE";
            case "REAL": return "FLOAT";
            case "DATETIME": case "DATETIME2": case "SMALLDATETIME": case "DATETIMEOFFSET": return "DATETIME(3)";
            case "DATE": return "DATE";
            case "TIME": return "TIME(3)";
            case "CHAR": case "NCHAR": return n > 255 ? "VARCHAR(" + n + ")" : "CHAR(" + (n == 0 ? 1 : n) + ")";
            case "VARCHAR": case "NVARCHAR":
                if (max) return "LONGTEXT";
                return "VARCHAR(" + (n == 0 ? (len == null ? 30 : 1) : n) + ")";
            case "TEXT": case "NTEXT": case "XML": case "SQL_VARIANT": return "LONGTEXT";
            case "SYSNAME": return "VARCHAR(128)";
            case "VARBINARY": return max ? "LONGBLOB" : "VARBINARY(" + (n == 0 ? 1 : n) + ")";
            case "BINARY": return "BINARY(" + (n == 0 ? 1 : n) + ")";
            case "IMAGE": case "GEOGRAPHY": case "GEOMETRY": return "LONGBLOB";
            case "UNIQUEIDENTIFIER": return "CHAR(36)";
            case "TIMESTAMP": case "ROWVERSION": return "BINARY(8)";
            case "HIERARCHYID": return "VARBINARY(892)";
        }
        return null;
    }
}
