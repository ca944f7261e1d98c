// Stand-in for SQL Server used to run the product here: turns one T-SQL statement into what the
// session does on MariaDB (SQL to run, or a session action such as USE, a transaction, BACKUP).
namespace SqlServerStandIn;

public sealed class Act
{
    public string Kind = "sql";   // sql | selectinto (A1 new table, A2 source) | insertexec | use | tran | backup | restore | headeronly | filelist | noop | error | call | dynamic | return | declare
    public string Sql;            // MariaDB text (sql), expression (dynamic), proc name (call)
    public bool Discard;          // run, but send no result set (SELECT @x = ...)
    public string A1, A2;         // use: db; tran: op, name; backup/restore: db, file
    public int Num;               // error number
    public List<(string Name, string Value, bool Out)> Args;
    public bool Temp;             // CREATE TEMPORARY TABLE ... (SELECT INTO #t)
    public Act Inner;             // insertexec: the procedure call whose rows go into the table (Sql: INSERT INTO t (cols))
}

public sealed class TsqlError : Exception
{
    public int Number;
    public TsqlError(int number, string msg) : base(msg) { Number = number; }
}

public static class Translator
{
    static bool W(List<Node> l, int i, string w) => i >= 0 && i < l.Count && l[i].IsWord(w);
    static bool Nm(Node n) => n.T != null && n.G == null && n.Raw == null && n.T.IsName;

    static List<List<Node>> SplitCommas(List<Node> l)
    {
        var r = new List<List<Node>>();
        var cur = new List<Node>();
        foreach (var n in l)
        {
            if (n.T != null && n.G == null && n.Raw == null && n.T.Kind == TK.Comma) { r.Add(cur); cur = new List<Node>(); }
            else cur.Add(n);
        }
        if (cur.Count > 0) r.Add(cur);
        return r;
    }

    /// <summary>Qualified name starting at i (a, a.b, a.b.c after dbo. removal); returns MariaDB text.</summary>
    static string ReadName(List<Node> l, ref int i, Ctx c, out string last)
    {
        var parts = new List<string>();
        last = null;
        while (i < l.Count)
        {
            var n = l[i];
            if (n.T == null || n.Raw != null || !n.T.IsName) break;
            if (!n.T.Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) || n.G != null) { parts.Add(Expr.Q(n.T.Text)); last = n.T.Text; }
            i++;
            if (n.G != null) break;
            if (i < l.Count && l[i].T != null && l[i].G == null && l[i].T.Kind == TK.Dot) { i++; continue; }
            break;
        }
        if (parts.Count > 2) parts = parts.GetRange(parts.Count - 2, 2);
        return string.Join(".", parts);
    }

    public static List<Act> Simple(List<Tok> toks, Ctx c)
    {
        var acts = new List<Act>();
        if (toks.Count == 0) return acts;
        string head = toks[0].Kind == TK.Word ? toks[0].Up : "";
        string h2 = toks.Count > 1 && toks[1].Kind == TK.Word ? toks[1].Up : "";
        switch (head)
        {
            case "BEGIN":
            case "COMMIT":
            case "ROLLBACK":
            case "SAVE":
                {
                    string name = null;
                    var last = toks[^1];
                    if (toks.Count > 1 && !(last.Is("TRAN") || last.Is("TRANSACTION") || last.Is("WORK"))) name = last.Text;
                    acts.Add(new Act { Kind = "tran", A1 = head, A2 = name });
                    return acts;
                }
            case "USE":
                acts.Add(new Act { Kind = "use", A1 = toks[1].Text });
                return acts;
            case "PRINT": case "DBCC": case "GRANT": case "REVOKE": case "DENY": case "CHECKPOINT": case "BREAK": case "CONTINUE": case "END": case "ELSE":
                acts.Add(new Act { Kind = "noop" });
                return acts;
            case "RETURN":
                acts.Add(new Act { Kind = "return" });
                return acts;
            case "RAISERROR":
            case "THROW":
                {
                    var strTok = toks.FirstOrDefault(t => t.Kind == TK.Str);
                    int num = 50000;
                    if (head == "THROW") { var nt = toks.FirstOrDefault(t => t.Kind == TK.Num); if (nt != null) int.TryParse(nt.Text, out num); }
                    acts.Add(new Act { Kind = "error", Num = num, Sql = strTok?.Text ?? "Error raised" });
                    return acts;
                }
            case "BACKUP":
                {
                    if (h2 == "LOG") { acts.Add(new Act { Kind = "noop" }); return acts; }
                    var file = toks.FirstOrDefault(t => t.Kind == TK.Str);
                    acts.Add(new Act { Kind = "backup", A1 = toks.Count > 2 ? toks[2].Text : null, A2 = file?.Text });
                    return acts;
                }
            case "RESTORE":
                {
                    var file = toks.FirstOrDefault(t => t.Kind == TK.Str);
                    if (h2 == "HEADERONLY") acts.Add(new Act { Kind = "headeronly", A2 = file?.Text });
                    else if (h2 == "FILELISTONLY") acts.Add(new Act { Kind = "filelist", A2 = file?.Text });
                    else if (h2 == "DATABASE") acts.Add(new Act { Kind = "restore", A1 = toks[2].Text, A2 = file?.Text });
                    else acts.Add(new Act { Kind = "noop" });
                    return acts;
                }
            case "DECLARE":
                return Declare(toks, c);
            case "SET":
                return Set(toks, c);
            case "EXEC":
            case "EXECUTE":
                return Exec(toks, c);
            case "CREATE":
                if (h2 == "DATABASE")
                {
                    if (toks.Any(t => t.Is("ATTACH")))
                        acts.Add(new Act { Kind = "error", Num = 1813, Sql = "Could not open new database '" + toks[2].Text + "'. CREATE DATABASE is aborted. (attaching .MDF files is not supported here)" });
                    else acts.Add(new Act { Sql = "CREATE DATABASE " + Expr.Q(toks[2].Text) });
                    return acts;
                }
                if (h2 == "TABLE") { acts.Add(CreateTable(toks, c)); return acts; }
                if (h2 == "INDEX" || h2 == "UNIQUE" || h2 == "CLUSTERED" || h2 == "NONCLUSTERED") { acts.Add(CreateIndex(toks, c)); return acts; }
                if (h2 is "SCHEMA" or "USER" or "LOGIN" or "ROLE" or "STATISTICS" or "SYNONYM" or "FULLTEXT") { acts.Add(new Act { Kind = "noop" }); return acts; }
                break;
            case "ALTER":
                if (h2 == "DATABASE" || h2 == "LOGIN" || h2 == "USER" || h2 == "INDEX" || h2 == "AUTHORIZATION") { acts.Add(new Act { Kind = "noop" }); return acts; }
                if (h2 == "TABLE") return AlterTable(toks, c);
                break;
            case "DROP":
                return Drop(toks, c);
            case "TRUNCATE":
                acts.Add(new Act { Sql = Expr.Sql(toks, c) });
                return acts;
            case "MERGE":
                return Merge(toks, c);
            case "WITH":
                {
                    // CTEs: MariaDB takes them before SELECT only
                    var l = Expr.Tx(Expr.Build(toks), c);
                    bool sel = true;
                    for (int i = 1; i < l.Count; i++)
                        if (l[i].IsWord("DELETE") || l[i].IsWord("UPDATE") || l[i].IsWord("INSERT") || l[i].IsWord("MERGE")) sel = false;
                    if (!sel && CteDelete(l, c) is { } del) { acts.Add(del); return acts; }
                    if (!sel) { acts.Add(new Act { Kind = "error", Num = 102, Sql = "A common table expression followed by INSERT/UPDATE/DELETE is not supported by this stand-in." }); return acts; }
                    acts.Add(new Act { Sql = Expr.Emit(l, c) });
                    return acts;
                }
            case "SELECT":
                return Select(toks, c);
            case "UPDATE":
                return Update(toks, c);
            case "DELETE":
                return Delete(toks, c);
            case "INSERT":
                {
                    var l = Expr.Tx(Expr.Build(toks), c);
                    int i = 1;
                    if (W(l, 1, "BULK"))
                    {
                        // INSERT BULK t (cols) [WITH (..)]: SqlBulkCopy names the table its BULK LOAD rows go to
                        i = 2;
                        acts.Add(new Act { Kind = "bulk", A1 = ReadName(l, ref i, c, out _) });
                        return acts;
                    }
                    if (W(l, i, "INTO")) i++;
                    for (int k = i; k < l.Count; k++)
                        if (l[k].IsWord("DEFAULT") && W(l, k + 1, "VALUES")) { l.RemoveRange(k, 2); l.Insert(k, Node.R("() VALUES ()")); break; }
                    if (!W(l, 1, "INTO")) l.Insert(1, Node.R("INTO"));
                    int ex = l.FindIndex(n => n.IsWord("EXEC") || n.IsWord("EXECUTE"));
                    if (ex > 0)
                    {
                        // INSERT INTO t (cols) EXEC proc args: the rows of the procedure's results go into t
                        int e = toks.FindIndex(t => t.Is("EXEC") || t.Is("EXECUTE"));
                        var call = Exec(toks.GetRange(e, toks.Count - e), c).Single();
                        if (call.Kind != "call") throw new TsqlError(102, "INSERT ... EXEC takes a procedure here.");
                        acts.Add(new Act { Kind = "insertexec", Sql = Expr.Emit(l.GetRange(0, ex), c), Inner = call });
                        return acts;
                    }
                    acts.Add(new Act { Sql = Expr.Emit(l, c) });
                    return acts;
                }
        }
        acts.Add(new Act { Sql = Expr.Sql(toks, c) });
        return acts;
    }

    // ------------------------------------------------------------------ SELECT
    static List<Act> Select(List<Tok> toks, Ctx c)
    {
        Expr.AssignSeen = false;
        var l = Expr.Tx(Expr.Build(toks), c);
        bool assign = Expr.AssignSeen;
        // SELECT ... INTO t FROM ...
        for (int i = 1; i < l.Count; i++)
        {
            if (l[i].IsWord("FROM") || l[i].IsWord("UNION")) break;
            if (l[i].IsWord("INTO") && i + 1 < l.Count)
            {
                int j = i + 1;
                string name = ReadName(l, ref j, c, out var last);
                l.RemoveRange(i, j - i);
                bool temp = last != null && last.StartsWith("#");
                return new List<Act> { new Act { Kind = "selectinto", Sql = "CREATE " + (temp ? "TEMPORARY " : "") + "TABLE " + name + " AS " + Expr.Emit(l, c), Temp = temp, A1 = name, A2 = IntoSource(l, c, out var cols), Args = cols } };
            }
        }
        return new List<Act> { new Act { Sql = Expr.Emit(l, c), Discard = assign } };
    }

    /// <summary>SELECT .. INTO from one table (no join, grouping, DISTINCT or UNION) keeps an identity column selected as it
    /// is: the source table, and the columns selected as they are (source name, new name; "*" for all).</summary>
    static string IntoSource(List<Node> l, Ctx c, out List<(string, string, bool)> cols)
    {
        cols = new();
        int from = l.FindIndex(n => n.IsWord("FROM"));
        if (from < 2 || l.Any(n => n.IsWord("JOIN") || n.IsWord("GROUP") || n.IsWord("UNION") || n.IsWord("DISTINCT") || n.IsWord("APPLY"))) return null;
        int k = from + 1;
        string src = ReadName(l, ref k, c, out var last);
        if (last == null || l[k - 1].G != null) return null;
        for (; k < l.Count && !l[k].IsWord("WHERE") && !l[k].IsWord("ORDER"); k++)
            if (l[k].T != null && l[k].G == null && l[k].T.Kind == TK.Comma) return null;
        foreach (var item in SplitCommas(l.GetRange(1, from - 1)))
        {
            // [TOP (n)] [a.]col [[AS] name]  |  [a.]*
            int p = 0;
            if (p < item.Count && item[p].T != null && item[p].T.Is("TOP")) p += item[p].G != null ? 1 : 2;
            if (p + 1 < item.Count && item[p + 1].T != null && item[p + 1].G == null && item[p + 1].T.Kind == TK.Dot) p += 2;
            if (p >= item.Count || item[p].G != null || item[p].Raw != null) continue;
            if (p == item.Count - 1 && item[p].T.IsOp("*")) { cols.Add(("*", "*", false)); continue; }
            if (!item[p].T.IsName) continue;
            string col = item[p].T.Text, name = col;
            int rest = item.Count - p - 1;
            if (rest == 2 && W(item, p + 1, "AS") && Nm(item[p + 2])) name = item[p + 2].T.Text;
            else if (rest == 1 && Nm(item[p + 1])) name = item[p + 1].T.Text;
            else if (rest != 0) continue;
            cols.Add((col, name, false));
        }
        return cols.Count > 0 ? src : null;
    }

    // ------------------------------------------------------------------ UPDATE / DELETE
    static List<Act> Update(List<Tok> toks, Ctx c)
    {
        var l = Expr.Tx(Expr.Build(toks), c);
        string limit = null;
        if (l.Count > 1 && l[1].T != null && l[1].T.Is("TOP") && l[1].G != null) { limit = Expr.Emit(l[1].G, c); l.RemoveAt(1); }
        int set = l.FindIndex(n => n.IsWord("SET"));
        int from = set < 0 ? -1 : l.FindIndex(set, n => n.IsWord("FROM"));
        if (set > 0 && from > 0)
        {
            int where = l.FindIndex(from, n => n.IsWord("WHERE"));
            var target = Expr.Emit(l.GetRange(1, set - 1), c);
            var assigns = SplitCommas(l.GetRange(set + 1, from - set - 1));
            var fromList = l.GetRange(from + 1, (where < 0 ? l.Count : where) - from - 1);
            var sets = assigns.Select(a =>
            {
                if (a.Count > 1 && Nm(a[0]) && a[1].T != null && a[1].T.Kind == TK.Op) return target + "." + Expr.Emit(a, c);
                return Expr.Emit(a, c);
            });
            // UPDATE t SET .. FROM x WHERE t.c = x.c: a target the FROM list does not name joins it
            var tname = l.GetRange(1, set - 1).LastOrDefault(Nm)?.T.Text;
            bool named = tname == null || fromList.Any(n => Nm(n) && n.T.Text.Equals(tname, StringComparison.OrdinalIgnoreCase));
            string sql = "UPDATE " + (named ? "" : target + ", ") + Expr.Emit(fromList, c) + " SET " + string.Join(", ", sets) + (where < 0 ? "" : " " + Expr.Emit(l.GetRange(where, l.Count - where), c));
            return new List<Act> { new Act { Sql = sql } };
        }
        return new List<Act> { new Act { Sql = Expr.Emit(l, c) + (limit != null ? " LIMIT " + limit : "") } };
    }

    static List<Act> Delete(List<Tok> toks, Ctx c)
    {
        var l = Expr.Tx(Expr.Build(toks), c);
        string limit = null;
        if (l.Count > 1 && l[1].T != null && l[1].T.Is("TOP") && l[1].G != null) { limit = Expr.Emit(l[1].G, c); l.RemoveAt(1); }
        int from1 = W(l, 1, "FROM") ? 1 : -1;
        int start = from1 == 1 ? 2 : 1;
        int from2 = l.FindIndex(start, n => n.IsWord("FROM"));
        if (from2 > 0)
        {
            // DELETE [FROM] t FROM t JOIN ... -> DELETE t FROM t JOIN ...
            var target = Expr.Emit(l.GetRange(start, from2 - start), c);
            return new List<Act> { new Act { Sql = "DELETE " + target + " " + Expr.Emit(l.GetRange(from2, l.Count - from2), c) } };
        }
        if (from1 < 0) l.Insert(1, Node.R("FROM"));
        return new List<Act> { new Act { Sql = Expr.Emit(l, c) + (limit != null ? " LIMIT " + limit : "") } };
    }

    /// <summary>WITH x AS (SELECT .. FROM t ..) DELETE FROM x WHERE ..: MariaDB deletes through no CTE, so the rows of
    /// t's base table are deleted by primary key, chosen by the same query. Null when the statement has another form.</summary>
    static Act CteDelete(List<Node> l, Ctx c)
    {
        if (l.Count < 7 || !Nm(l[1]) || !W(l, 2, "AS") || !l[3].IsGroup || !W(l, 4, "DELETE")) return null;
        int i = W(l, 5, "FROM") ? 6 : 5;
        if (i >= l.Count || !Nm(l[i]) || !l[i].T.Text.Equals(l[1].T.Text, StringComparison.OrdinalIgnoreCase)) return null;
        var body = l[3].G;
        int from = body.FindIndex(n => n.IsWord("FROM"));
        if (!W(body, 0, "SELECT") || from < 0) return null;
        int k = from + 1;
        ReadName(body, ref k, c, out var table);
        if (table == null || c.BaseKey(table) is not { } key) return null;
        string pk = Expr.Q(key.Key);
        return new Act
        {
            Sql = "DELETE FROM " + key.Table + " WHERE " + pk + " IN (SELECT standin_key FROM (SELECT " + pk + " AS standin_key, " + Expr.Emit(body.GetRange(1, body.Count - 1), c)
                  + ") AS " + Expr.Q(l[1].T.Text) + " " + Expr.Emit(l.GetRange(i + 1, l.Count - i - 1), c) + ")"
        };
    }

    // ------------------------------------------------------------------ MERGE
    static List<Act> Merge(List<Tok> toks, Ctx c)
    {
        var l = Expr.Tx(Expr.Build(toks), c);
        int i = 1;
        if (W(l, i, "INTO")) i++;
        string target = ReadName(l, ref i, c, out _);
        if (W(l, i, "AS")) i++;
        string ta = target;
        if (i < l.Count && Nm(l[i]) && !l[i].IsWord("USING")) { ta = Expr.Q(l[i].T.Text); i++; }
        if (!W(l, i, "USING")) throw new TsqlError(102, "Incorrect syntax near 'MERGE'.");
        i++;
        string source;
        if (i < l.Count && l[i].IsGroup) { source = Expr.EmitNode(l[i], c); i++; }
        else source = ReadName(l, ref i, c, out _);
        if (W(l, i, "AS")) i++;
        string sa = source;
        if (i < l.Count && Nm(l[i]) && !l[i].IsWord("ON")) { sa = Expr.Q(l[i].T.Text); i++; }
        if (!W(l, i, "ON")) throw new TsqlError(102, "Incorrect syntax near 'USING'.");
        i++;
        int w = l.FindIndex(i, n => n.IsWord("WHEN"));
        if (w < 0) throw new TsqlError(102, "Incorrect syntax near 'ON'.");
        string cond = Expr.Emit(l.GetRange(i, w - i), c);
        var acts = new List<Act>();
        string upd = null, del = null, ins = null;
        while (w >= 0 && w < l.Count)
        {
            int next = l.FindIndex(w + 1, n => n.IsWord("WHEN"));
            var cl = l.GetRange(w + 1, (next < 0 ? l.Count : next) - w - 1);
            w = next;
            int th = cl.FindIndex(n => n.IsWord("THEN"));
            if (th < 0) continue;
            bool not = W(cl, 0, "NOT");
            bool bySource = cl.Take(th).Any(n => n.IsWord("SOURCE"));
            int and = cl.FindIndex(n => n.IsWord("AND"));
            string extra = and >= 0 && and < th ? Expr.Emit(cl.GetRange(and + 1, th - and - 1), c) : null;
            var action = cl.GetRange(th + 1, cl.Count - th - 1);
            if (action.Count > 0 && action[^1].T != null && action[^1].T.Kind == TK.Semi) action.RemoveAt(action.Count - 1);
            if (!not)
            {
                // WHEN MATCHED THEN UPDATE SET a = x, ... | DELETE
                if (W(action, 0, "DELETE"))
                    del = "DELETE " + ta + " FROM " + target + " AS " + ta + " INNER JOIN " + source + " AS " + sa + " ON " + cond + (extra != null ? " WHERE " + extra : "");
                else
                {
                    int s = action.FindIndex(n => n.IsWord("SET"));
                    var sets = SplitCommas(action.GetRange(s + 1, action.Count - s - 1)).Select(a =>
                        (a.Count > 1 && Nm(a[0]) && a[1].T != null && a[1].T.Kind == TK.Op) ? ta + "." + Expr.Emit(a, c) : Expr.Emit(a, c));
                    upd = "UPDATE " + target + " AS " + ta + " INNER JOIN " + source + " AS " + sa + " ON " + cond + " SET " + string.Join(", ", sets) + (extra != null ? " WHERE " + extra : "");
                }
            }
            else if (bySource)
            {
                string d = "DELETE " + ta + " FROM " + target + " AS " + ta + " WHERE " + (extra != null ? "(" + extra + ") AND " : "") + "NOT EXISTS (SELECT 1 FROM " + source + " AS " + sa + " WHERE " + cond + ")";
                if (W(action, 0, "DELETE")) del = d;
            }
            else
            {
                // WHEN NOT MATCHED [BY TARGET] THEN INSERT (cols) VALUES (vals)
                int v = action.FindIndex(n => n.IsWord("VALUES"));
                string cols = "";
                for (int k = 1; k < (v < 0 ? action.Count : v); k++) if (action[k].IsGroup) cols = Expr.EmitNode(action[k], c);
                string vals = v >= 0 && v + 1 < action.Count && action[v + 1].IsGroup ? Expr.Emit(action[v + 1].G, c) : "";
                ins = "INSERT INTO " + target + " " + cols + " SELECT " + vals + " FROM " + source + " AS " + sa + " WHERE " + (extra != null ? "(" + extra + ") AND " : "")
                      + "NOT EXISTS (SELECT 1 FROM " + target + " AS " + ta + " WHERE " + cond + ")";
            }
        }
        if (upd != null) acts.Add(new Act { Sql = upd });
        if (del != null) acts.Add(new Act { Sql = del });
        if (ins != null) acts.Add(new Act { Sql = ins });
        return acts;
    }

    // ------------------------------------------------------------------ DECLARE / SET / EXEC
    static List<Act> Declare(List<Tok> toks, Ctx c)
    {
        var acts = new List<Act>();
        var l = Expr.Build(toks.GetRange(1, toks.Count - 1));
        foreach (var item in SplitCommas(l))
        {
            if (item.Count == 0 || item[0].T == null || item[0].T.Kind != TK.Var) continue;
            string var = item[0].T.Text;
            int i = 1;
            if (W(item, i, "AS")) i++;
            if (W(item, i, "CURSOR") || W(item, i, "TABLE")) throw new TsqlError(102, "DECLARE " + var + " " + item[i].T.Text + " is not supported by this stand-in.");
            string type = i < item.Count && item[i].T != null ? item[i].T.Text : "sql_variant";
            c.VarTypes[var] = type;
            int eq = item.FindIndex(n => n.T != null && n.G == null && n.T.IsOp("="));
            string tu = type.ToUpperInvariant();
            string val = tu.Contains("INT") || tu == "BIT" ? "CAST(NULL AS SIGNED)"
                : tu is "DECIMAL" or "NUMERIC" or "MONEY" or "SMALLMONEY" ? "CAST(NULL AS DECIMAL(38,4))"
                : tu is "FLOAT" or "REAL" ? "CAST(NULL AS DOUBLE)"
                : tu.Contains("BINARY") || tu == "IMAGE" ? "NULL" : "CAST(NULL AS CHAR)";
            if (eq > 0) val = Expr.Emit(Expr.Tx(item.GetRange(eq + 1, item.Count - eq - 1), c), c);
            acts.Add(new Act { Sql = "SET " + var + " = " + val, Kind = "sql" });
        }
        return acts;
    }

    static readonly HashSet<string> SetOptions = new(StringComparer.OrdinalIgnoreCase)
    {
        "NOCOUNT","ANSI_NULLS","ANSI_PADDING","ANSI_WARNINGS","ANSI_NULL_DFLT_ON","QUOTED_IDENTIFIER","ARITHABORT","CONCAT_NULL_YIELDS_NULL",
        "XACT_ABORT","DATEFORMAT","LANGUAGE","DATEFIRST","IDENTITY_INSERT","TRANSACTION","FMTONLY","LOCK_TIMEOUT","TEXTSIZE","ROWCOUNT",
        "NUMERIC_ROUNDABORT","IMPLICIT_TRANSACTIONS","DEADLOCK_PRIORITY","STATISTICS","CURSOR_CLOSE_ON_COMMIT","NOEXEC","PARSEONLY","SHOWPLAN_XML"
    };

    static List<Act> Set(List<Tok> toks, Ctx c)
    {
        if (toks.Count > 2 && toks[1].Is("FMTONLY")) return new List<Act> { new Act { Kind = "fmtonly", A1 = toks[2].Up } };
        if (toks.Count > 1 && toks[1].Kind == TK.Word && SetOptions.Contains(toks[1].Text)) return new List<Act> { new Act { Kind = "noop" } };
        if (toks.Count > 2 && toks[1].Kind == TK.Var && toks[2].Kind == TK.Op && toks[2].Text.Length == 2 && toks[2].Text[1] == '=')
        {
            // SET @x += y  ->  SET @x = @x + (y)
            var op = toks[2].Text[0].ToString();
            var nt = new List<Tok> { toks[0], toks[1], new Tok(TK.Op, "="), toks[1], new Tok(TK.Op, op), new Tok(TK.LP, "(") };
            nt.AddRange(toks.GetRange(3, toks.Count - 3));
            nt.Add(new Tok(TK.RP, ")"));
            toks = nt;
        }
        return new List<Act> { new Act { Sql = Expr.Sql(toks, c) } };
    }

    static readonly HashSet<string> NoOpProcs = new(StringComparer.OrdinalIgnoreCase)
    {
        "sp_procoption","sp_addextendedproperty","sp_updateextendedproperty","sp_dropextendedproperty","sp_xml_preparedocument",
        "sp_xml_removedocument","sp_configure","sp_detach_db","sp_dboption","sp_changedbowner","sp_addlogin","sp_adduser","sp_grantdbaccess",
        "sp_addrolemember","sp_updatestats","sp_recompile","sp_refreshview","sp_lock","sp_who","sp_who2","sp_MSforeachtable"
    };

    static List<Act> Exec(List<Tok> toks, Ctx c)
    {
        var acts = new List<Act>();
        // EXEC ('...') / EXEC (@sql)
        if (toks.Count > 1 && toks[1].Kind == TK.LP)
        {
            var inner = toks.GetRange(2, toks.Count - 3);
            acts.Add(new Act { Kind = "dynamic", Sql = Expr.Sql(inner, c) });
            return acts;
        }
        var l = Expr.Build(toks.GetRange(1, toks.Count - 1));
        int i = 0;
        if (i + 1 < l.Count && l[i].T?.Kind == TK.Var && l[i + 1].T != null && l[i + 1].T.IsOp("=")) i += 2;   // EXEC @r = proc
        // proc name: [db.][schema.]name, sys.x
        var parts = new List<string>();
        while (i < l.Count && l[i].T != null && l[i].Raw == null && (l[i].T.IsName || l[i].T.Kind == TK.Dot))
        {
            bool name = l[i].T.Kind != TK.Dot;
            if (name) parts.Add(l[i].T.Text);
            i++;
            if (name && !(i < l.Count && l[i].T != null && l[i].T.Kind == TK.Dot)) break;
        }
        if (parts.Count == 0) throw new TsqlError(102, "Incorrect syntax near 'EXEC'.");
        string proc = parts[^1];
        var dbPart = parts.Count > 1 ? parts[0] : null;
        if (dbPart != null && (dbPart.Equals("dbo", StringComparison.OrdinalIgnoreCase) || dbPart.Equals("sys", StringComparison.OrdinalIgnoreCase))) dbPart = null;
        if (parts.Count > 2) dbPart = parts[0];
        var argNodes = SplitCommas(l.GetRange(i, l.Count - i));
        var args = new List<(string, string, bool)>();
        foreach (var a in argNodes)
        {
            if (a.Count == 0) continue;
            string name = null;
            int s = 0;
            if (a.Count > 2 && a[0].T?.Kind == TK.Var && a[1].T != null && a[1].T.IsOp("=")) { name = a[0].T.Text; s = 2; }
            bool output = a.Count > s + 1 && (a[^1].IsWord("OUTPUT") || a[^1].IsWord("OUT"));
            var valNodes = a.GetRange(s, a.Count - s - (output ? 1 : 0));
            string val;
            if (valNodes.Count == 1 && valNodes[0].IsWord("DEFAULT")) val = null;
            else if (valNodes.Count == 1 && valNodes[0].T != null && valNodes[0].T.Kind == TK.Word && valNodes[0].G == null && !valNodes[0].T.Is("NULL"))
                val = Expr.Lit(valNodes[0].T.Text);   // EXEC p abc  (bare word = string)
            else val = Expr.Emit(Expr.Tx(valNodes, c), c);
            args.Add((name, val, output));
        }
        string lp = proc.ToLowerInvariant();
        if (NoOpProcs.Contains(proc) || lp.StartsWith("xp_")) { acts.Add(new Act { Kind = "noop" }); return acts; }
        if (lp.StartsWith("sp_tablecollations"))
        {
            // SqlBulkCopy asks for its target's collations: N'schema.[table]' (schema may be empty)
            string t = toks.FirstOrDefault(x => x.Kind == TK.Str)?.Text ?? "";
            t = t.Substring(t.IndexOf('.') + 1).Trim('[', ']').Replace("]]", "]");
            bool db = dbPart != null && !dbPart.Equals("tempdb", StringComparison.OrdinalIgnoreCase);
            acts.Add(new Act { Kind = "collations", A1 = (db ? Expr.Q(dbPart) + "." : "") + Expr.Q(t) });
            return acts;
        }
        if (lp == "sp_attach_db" || lp == "sp_attach_single_file_db")
        {
            acts.Add(new Act { Kind = "error", Num = 1813, Sql = "Could not open new database. Attaching .MDF files is not supported here." });
            return acts;
        }
        if (lp == "sp_executesql")
        {
            acts.Add(new Act { Kind = "dynamic", Sql = args.Count > 0 ? args[0].Item2 : "''", Args = args.Skip(1).ToList() });
            return acts;
        }
        if (lp == "sp_rename")
        {
            // sp_rename 'T.col', 'new', 'COLUMN'  |  sp_rename 'T', 'New'
            string Strip(string v) => v.Trim().Trim('\'').Replace("[", "").Replace("]", "");
            var from = Strip(args[0].Item2).Split('.').Where(p => !p.Equals("dbo", StringComparison.OrdinalIgnoreCase)).ToArray();
            var to = Strip(args[1].Item2);
            if (args.Count > 2 && Strip(args[2].Item2).Equals("COLUMN", StringComparison.OrdinalIgnoreCase) && from.Length >= 2)
                acts.Add(new Act { Sql = "ALTER TABLE " + Expr.Q(from[^2]) + " RENAME COLUMN " + Expr.Q(from[^1]) + " TO " + Expr.Q(to) });
            else if (from.Length == 1)
                acts.Add(new Act { Sql = "RENAME TABLE " + Expr.Q(from[0]) + " TO " + Expr.Q(to) });
            else acts.Add(new Act { Kind = "noop" });
            return acts;
        }
        acts.Add(new Act { Kind = "call", Sql = (dbPart != null ? Expr.Q(dbPart) + "." : "") + Expr.Q(proc), A1 = dbPart, A2 = proc, Args = args });
        return acts;
    }

    // ------------------------------------------------------------------ DROP
    static List<Act> Drop(List<Tok> toks, Ctx c)
    {
        var acts = new List<Act>();
        string what = toks.Count > 1 ? toks[1].Up : "";
        int i = 2;
        bool ifExists = false;
        if (i + 1 < toks.Count && toks[i].Is("IF") && toks[i + 1].Is("EXISTS")) { ifExists = true; i += 2; }
        var l = Expr.Build(toks.GetRange(i, toks.Count - i));
        Expr.Tx(l, c);
        switch (what)
        {
            case "DATABASE":
                foreach (var n in SplitCommas(l)) acts.Add(new Act { Sql = "DROP DATABASE " + (ifExists ? "IF EXISTS " : "") + Expr.Emit(n, c) });
                return acts;
            case "TABLE":
                foreach (var n in SplitCommas(l))
                {
                    int j = 0; string name = ReadName(n, ref j, c, out var last);
                    bool temp = last != null && last.StartsWith("#");
                    acts.Add(new Act { Sql = "DROP " + (temp ? "TEMPORARY " : "") + "TABLE " + (ifExists ? "IF EXISTS " : "") + name });
                }
                return acts;
            case "VIEW":
                foreach (var n in SplitCommas(l)) acts.Add(new Act { Sql = "DROP VIEW " + (ifExists ? "IF EXISTS " : "") + Expr.Emit(n, c) });
                return acts;
            case "PROC":
            case "PROCEDURE":
            case "FUNCTION":
                foreach (var n in SplitCommas(l))
                {
                    int j = 0; string name = ReadName(n, ref j, c, out var last);
                    acts.Add(new Act { Sql = "DROP " + (what == "FUNCTION" ? "FUNCTION IF EXISTS " : "PROCEDURE " + (ifExists ? "IF EXISTS " : "")) + name });
                    acts.Add(new Act { Sql = "DELETE FROM _standin.proc_defaults WHERE db = DATABASE() AND proc = " + Expr.Lit(last ?? "") });
                    if (what == "FUNCTION") { acts.Add(new Act { Sql = "DELETE FROM _standin.tvf WHERE db = DATABASE() AND name = " + Expr.Lit(last ?? "") }); acts.Add(new Act { Kind = "tvf" }); }
                }
                return acts;
            case "INDEX":
                {
                    // DROP INDEX ix ON t  |  DROP INDEX t.ix
                    int on = l.FindIndex(n => n.IsWord("ON"));
                    if (on > 0) acts.Add(new Act { Sql = "DROP INDEX " + (ifExists ? "IF EXISTS " : "") + Expr.Emit(l.GetRange(0, on), c) + " ON " + Expr.Emit(l.GetRange(on + 1, l.Count - on - 1), c) });
                    else if (l.Count >= 3) acts.Add(new Act { Sql = "DROP INDEX " + Expr.EmitNode(l[^1], c) + " ON " + Expr.Emit(l.GetRange(0, l.Count - 2), c) });
                    return acts;
                }
            case "TRIGGER": case "SCHEMA": case "USER": case "LOGIN": case "STATISTICS": case "SYNONYM": case "TYPE":
                acts.Add(new Act { Kind = "noop" });
                return acts;
        }
        acts.Add(new Act { Sql = Expr.Sql(toks, c) });
        return acts;
    }

    // ------------------------------------------------------------------ CREATE TABLE / INDEX, ALTER TABLE
    static readonly HashSet<string> ColMods = new(StringComparer.OrdinalIgnoreCase)
    { "NOT","NULL","CONSTRAINT","PRIMARY","UNIQUE","REFERENCES","CHECK","IDENTITY","COLLATE","ROWGUIDCOL","DEFAULT","SPARSE","FILESTREAM","FOREIGN" };

    sealed class TableDef
    {
        public List<string> Cols = new();
        public List<(string Name, string Type, bool Key)> ColInfo = new();
        public List<string> Cons = new();
        public HashSet<string> KeyCols = new(StringComparer.OrdinalIgnoreCase);
        public string AutoCol; public long Seed = 1;
    }

    static string Cols(Node g, Ctx c)
    {
        // (a ASC, b) -> (`a` ASC, `b`)
        return "(" + string.Join(", ", SplitCommas(g.G).Select(x => Expr.Emit(x, c))) + ")";
    }

    static string ColName(Node n) => n.T != null ? Expr.Q(n.T.Text) : "";

    static Node GroupAfter(List<Node> d, int from)
    {
        for (int k = from; k < d.Count; k++)
        {
            if (d[k].IsGroup) return d[k];
            if (d[k].IsCall && !(d[k].T.Is("WITH"))) return new Node { G = d[k].G };
        }
        return null;
    }

    /// <summary>A table constraint (CONSTRAINT n PRIMARY KEY (..) / UNIQUE / FOREIGN KEY / CHECK / DEFAULT .. FOR col).</summary>
    static string Constraint(List<Node> d, Ctx c, TableDef td, string table, List<string> alterExtra)
    {
        int i = 0;
        string cname = null;
        if (W(d, 0, "CONSTRAINT")) { cname = d[1].T.Text; i = 2; }
        string pre = cname != null ? "CONSTRAINT " + Expr.Q(cname) + " " : "";
        if (W(d, i, "PRIMARY"))
        {
            var g = GroupAfter(d, i + 1);
            foreach (var col in SplitCommas(g.G)) if (col.Count > 0 && col[0].T != null) td?.KeyCols.Add(col[0].T.Text);
            return "PRIMARY KEY " + Cols(g, c);
        }
        if (W(d, i, "UNIQUE"))
        {
            var g = GroupAfter(d, i + 1);
            foreach (var col in SplitCommas(g.G)) if (col.Count > 0 && col[0].T != null) td?.KeyCols.Add(col[0].T.Text);
            return pre + "UNIQUE " + Cols(g, c);
        }
        if (W(d, i, "FOREIGN"))
        {
            var g = GroupAfter(d, i + 1);
            int r = d.FindIndex(i, n => n.IsWord("REFERENCES"));
            return pre + "FOREIGN KEY " + Cols(g, c) + " " + References(d, r, c);
        }
        if (d.Count > i && d[i].T != null && d[i].T.Is("CHECK"))
        {
            var gl = d[i].G ?? GroupAfter(d, i + 1)?.G;
            return pre + "CHECK (" + Expr.Emit(Expr.Tx(gl, c), c) + ")";
        }
        if (d.Count > i && d[i].T != null && d[i].T.Is("DEFAULT"))
        {
            // DEFAULT (v) FOR col  (ALTER TABLE ADD)
            int f = d.FindIndex(n => n.IsWord("FOR"));
            var val = d[i].G != null ? Expr.Emit(d[i].G, c) : Expr.Emit(d.GetRange(i + 1, f - i - 1), c);
            alterExtra?.Add("ALTER COLUMN " + ColName(d[f + 1]) + " SET DEFAULT (" + val + ")");
            return null;
        }
        if (W(d, i, "INDEX"))
        {
            var g = GroupAfter(d, i + 1);
            return "INDEX " + Expr.Q(d[i + 1].T.Text) + " " + Cols(g, c);
        }
        throw new TsqlError(102, "Incorrect syntax near '" + (d.Count > i ? Expr.EmitNode(d[i], c) : "") + "'.");
    }

    static string References(List<Node> d, int r, Ctx c)
    {
        // REFERENCES t (cols) [ON DELETE x] [ON UPDATE x] [NOT FOR REPLICATION]
        int k = r + 1;
        var parts = new List<string>();
        string tbl = ReadName(d, ref k, c, out _);
        // the name was a call node: t(cols)
        var last = d[k - 1];
        string cols = last.G != null ? Cols(new Node { G = last.G }, c) : (k < d.Count && d[k].IsGroup ? Cols(d[k++], c) : "");
        var clause = "REFERENCES " + tbl + " " + cols;
        for (; k < d.Count; k++)
        {
            if (d[k].IsWord("ON") && k + 1 < d.Count)
            {
                string ev = d[k + 1].T.Up; // DELETE / UPDATE
                string act = "";
                int m = k + 2;
                while (m < d.Count && (d[m].IsWord("CASCADE") || d[m].IsWord("NO") || d[m].IsWord("ACTION") || d[m].IsWord("SET") || d[m].IsWord("NULL") || d[m].IsWord("DEFAULT")))
                { act += " " + d[m].T.Up; m++; }
                clause += " ON " + ev + act;
                k = m - 1;
            }
        }
        return clause;
    }

    static string Column(List<Node> d, Ctx c, TableDef td)
    {
        string name = d[0].T.Text;
        int i = 1;
        string type;
        string tname = d.Count > 1 && d[1].T != null ? d[1].T.Text : "";
        string len = d.Count > 1 && d[1].G != null ? Expr.Emit(d[1].G, c) : null;
        if (d.Count > 2 && d[2].IsGroup && len == null) { len = Expr.Emit(d[2].G, c); i++; }
        if (tname.Equals("AS", StringComparison.OrdinalIgnoreCase))
        {
            // computed column: name AS (expr)
            var g = d[1].G ?? (d.Count > 2 ? d[2].G : null);
            td.ColInfo.Add((name, "VARCHAR(4000)", false));
            return Expr.Q(name) + " VARCHAR(4000) AS (" + Expr.Emit(Expr.Tx(g, c), c) + ") VIRTUAL";
        }
        type = Expr.Type(tname, len) ?? throw new TsqlError(2715, "Column, parameter, or variable #1: Cannot find data type " + tname + ".");
        i++;
        var mods = new List<string>();
        for (; i < d.Count; i++)
        {
            var n = d[i];
            if (n.IsWord("NOT") && W(d, i + 1, "NULL")) { mods.Add("NOT NULL"); i++; continue; }
            if (n.IsWord("NULL")) { mods.Add("NULL"); continue; }
            if (n.T != null && n.T.Is("IDENTITY"))
            {
                td.AutoCol = name;
                if (n.G != null) { var a = SplitCommas(n.G); if (a.Count > 0 && long.TryParse(Expr.Emit(a[0], c), out var sd)) td.Seed = sd; }
                else if (i + 1 < d.Count && d[i + 1].IsGroup) { var a = SplitCommas(d[i + 1].G); if (a.Count > 0 && long.TryParse(Expr.Emit(a[0], c), out var sd)) td.Seed = sd; i++; }
                mods.Add("AUTO_INCREMENT");
                continue;
            }
            if (n.IsWord("CONSTRAINT")) { i++; continue; }
            if (n.T != null && n.T.Is("DEFAULT"))
            {
                List<Node> val;
                if (n.G != null) val = n.G;
                else
                {
                    int e = i + 1;
                    if (W(d, e, "NULL")) e++;
                    else while (e < d.Count && !(d[e].T != null && d[e].G == null && d[e].T.Kind == TK.Word && ColMods.Contains(d[e].T.Text))) e++;
                    val = d.GetRange(i + 1, e - i - 1);
                    i = e - 1;
                }
                mods.Add("DEFAULT (" + Expr.Emit(Expr.Tx(val, c), c) + ")");
                continue;
            }
            if (n.IsWord("PRIMARY")) { mods.Add("PRIMARY KEY"); td.KeyCols.Add(name); i++; while (i + 1 < d.Count && (d[i + 1].IsWord("CLUSTERED") || d[i + 1].IsWord("NONCLUSTERED"))) i++; continue; }
            if (n.IsWord("UNIQUE")) { mods.Add("UNIQUE"); td.KeyCols.Add(name); while (i + 1 < d.Count && (d[i + 1].IsWord("CLUSTERED") || d[i + 1].IsWord("NONCLUSTERED"))) i++; continue; }
            if (n.IsWord("FOREIGN")) { i++; continue; }
            if (n.IsWord("REFERENCES"))
            {
                int e = i + 1;
                while (e < d.Count && !(d[e].T != null && d[e].G == null && d[e].T.Kind == TK.Word && (d[e].T.Is("CONSTRAINT") || d[e].T.Is("DEFAULT") || d[e].T.Is("CHECK") || d[e].T.Is("NOT") && !W(d, e + 1, "FOR")))) e++;
                td.Cons.Add("FOREIGN KEY (" + Expr.Q(name) + ") " + References(d.GetRange(i, e - i), 0, c));
                i = e - 1;
                continue;
            }
            if (n.T != null && n.T.Is("CHECK"))
            {
                var g = n.G ?? (i + 1 < d.Count ? d[++i].G : null);
                if (g != null) mods.Add("CHECK (" + Expr.Emit(Expr.Tx(g, c), c) + ")");
                continue;
            }
            if (n.IsWord("COLLATE")) { i++; continue; }
            // ROWGUIDCOL, SPARSE, NOT FOR REPLICATION ...: dropped
        }
        td.ColInfo.Add((name, type, false));
        return Expr.Q(name) + " " + type + (mods.Count > 0 ? " " + string.Join(" ", mods) : "");
    }

    static bool IsConstraintStart(List<Node> d)
        => d.Count > 0 && d[0].T != null && (d[0].T.Is("CONSTRAINT") || d[0].T.Is("PRIMARY") || d[0].T.Is("UNIQUE") || d[0].T.Is("FOREIGN") || d[0].T.Is("CHECK") || d[0].T.Is("INDEX"))
           && !(d.Count > 1 && d[1].T != null && d[1].T.Kind == TK.Word && Expr.Type(d[1].T.Text, null) != null && d[0].T.Kind == TK.QIdent);

    static Act CreateTable(List<Tok> toks, Ctx c)
    {
        var l = Expr.Build(toks);
        int i = 2;
        // name: [db.]t(defs) -> the last name is a call node holding the definitions
        var nameParts = new List<string>();
        Node defsNode = null;
        string last = null;
        while (i < l.Count)
        {
            var n = l[i];
            if (n.T != null && n.T.IsName)
            {
                if (!n.T.Text.Equals("dbo", StringComparison.OrdinalIgnoreCase)) { nameParts.Add(Expr.Q(n.T.Text)); last = n.T.Text; }
                if (n.G != null) { defsNode = n; i++; break; }
                i++;
                continue;
            }
            if (n.T != null && n.T.Kind == TK.Dot) { i++; continue; }
            if (n.IsGroup) { defsNode = n; i++; break; }
            break;
        }
        if (defsNode == null) throw new TsqlError(102, "Incorrect syntax near 'TABLE'.");
        bool temp = last != null && last.StartsWith("#");
        var td = new TableDef();
        foreach (var d in SplitCommas(defsNode.G))
        {
            if (d.Count == 0) continue;
            if (IsConstraintStart(d)) { var s = Constraint(d, c, td, last, null); if (s != null) td.Cons.Add(s); }
            else td.Cols.Add(Column(d, c, td));
        }
        if (td.AutoCol != null && !td.KeyCols.Contains(td.AutoCol)) td.Cons.Add("KEY (" + Expr.Q(td.AutoCol) + ")");
        FitRowSize(td);
        string sql = "CREATE " + (temp ? "TEMPORARY " : "") + "TABLE " + string.Join(".", nameParts.TakeLast(2)) + " (\n  " + string.Join(",\n  ", td.Cols.Concat(td.Cons)) + "\n)"
                     + (td.AutoCol != null && td.Seed != 1 ? " AUTO_INCREMENT = " + td.Seed : "");
        return new Act { Sql = sql, Temp = temp };
    }

    /// <summary>MariaDB limits a row's declared size to 64 KB: long VARCHARs that are no key become TEXT.</summary>
    static void FitRowSize(TableDef td)
    {
        long Size(string col)
        {
            var m = System.Text.RegularExpressions.Regex.Match(col, @"^`[^`]*` VARCHAR\((\d+)\)");
            return m.Success ? long.Parse(m.Groups[1].Value) * 4 + 2 : 16;
        }
        long total = td.Cols.Sum(Size);
        while (total > 60000)
        {
            int best = -1; long bs = 0;
            for (int k = 0; k < td.Cols.Count; k++)
            {
                if (td.KeyCols.Contains(td.ColInfo[k].Name)) continue;
                long s = Size(td.Cols[k]);
                if (s > bs && s > 260) { bs = s; best = k; }
            }
            if (best < 0) break;
            td.Cols[best] = System.Text.RegularExpressions.Regex.Replace(td.Cols[best], @"^(`[^`]*`) VARCHAR\(\d+\)", "$1 MEDIUMTEXT");
            total -= bs - 16;
        }
    }

    static Act CreateIndex(List<Tok> toks, Ctx c)
    {
        var l = Expr.Build(toks);
        bool unique = l.Take(4).Any(n => n.IsWord("UNIQUE"));
        int ix = l.FindIndex(n => n.IsWord("INDEX"));
        int on = l.FindIndex(n => n.IsWord("ON"));
        string name = Expr.Q(l[ix + 1].T.Text);
        int k = on + 1;
        string table = ReadName(l, ref k, c, out _);
        var colsNode = l[k - 1].G != null ? new Node { G = l[k - 1].G } : (k < l.Count && l[k].IsGroup ? l[k] : null);
        return new Act { Sql = "CREATE " + (unique ? "UNIQUE " : "") + "INDEX " + name + " ON " + table + " " + Cols(colsNode, c) };
    }

    static List<Act> AlterTable(List<Tok> toks, Ctx c)
    {
        var acts = new List<Act>();
        var l = Expr.Build(toks);
        int i = 2;
        string table = ReadName(l, ref i, c, out var last);
        string tq = table;
        var parts = new List<string>();
        // a call node: ALTER TABLE t(..) does not happen; WITH CHECK / NOCHECK
        if (W(l, i, "WITH")) i += 2;
        if (W(l, i, "CHECK") || W(l, i, "NOCHECK") || W(l, i, "ENABLE") || W(l, i, "DISABLE")) { acts.Add(new Act { Kind = "noop" }); return acts; }
        if (l.Count > i && l[i].T != null && l[i].T.Is("CHECK")) { acts.Add(new Act { Kind = "noop" }); return acts; }
        if (W(l, i, "ADD"))
        {
            var td = new TableDef();
            var extra = new List<string>();
            foreach (var d in SplitCommas(l.GetRange(i + 1, l.Count - i - 1)))
            {
                if (d.Count == 0) continue;
                if (IsConstraintStart(d) || (d[0].T != null && d[0].T.Is("DEFAULT")))
                {
                    var s = Constraint(d, c, td, last, extra);
                    if (s != null) parts.Add("ADD " + s);
                }
                else
                {
                    parts.Add("ADD COLUMN " + Column(d, c, td));
                }
            }
            if (td.AutoCol != null && !td.KeyCols.Contains(td.AutoCol)) parts.Add("ADD KEY (" + Expr.Q(td.AutoCol) + ")");
            parts.AddRange(extra);
        }
        else if (W(l, i, "ALTER") && W(l, i + 1, "COLUMN"))
        {
            var td = new TableDef();
            parts.Add("MODIFY COLUMN " + Column(l.GetRange(i + 2, l.Count - i - 2), c, td));
        }
        else if (W(l, i, "DROP"))
        {
            i++;
            string mode = "CONSTRAINT";
            foreach (var d in SplitCommas(l.GetRange(i, l.Count - i)))
            {
                int k = 0;
                if (W(d, k, "COLUMN")) { mode = "COLUMN"; k++; }
                else if (W(d, k, "CONSTRAINT")) { mode = "CONSTRAINT"; k++; }
                if (W(d, k, "IF") && W(d, k + 1, "EXISTS")) k += 2;
                if (k >= d.Count) continue;
                string nm = d[k].T.Text;
                if (mode == "COLUMN") parts.Add("DROP COLUMN " + Expr.Q(nm));
                else if (nm.StartsWith("FK", StringComparison.OrdinalIgnoreCase)) parts.Add("DROP FOREIGN KEY " + Expr.Q(nm));
                else if (nm.StartsWith("PK", StringComparison.OrdinalIgnoreCase)) parts.Add("DROP PRIMARY KEY");
                else if (nm.StartsWith("DF", StringComparison.OrdinalIgnoreCase)) { }
                else parts.Add("DROP CONSTRAINT " + Expr.Q(nm));
            }
        }
        if (parts.Count == 0) { acts.Add(new Act { Kind = "noop" }); return acts; }
        acts.Add(new Act { Sql = "ALTER TABLE " + tq + " " + string.Join(", ", parts) });
        return acts;
    }
}
