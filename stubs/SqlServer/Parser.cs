// Stand-in for SQL Server used to run the product here: cuts a T-SQL batch into statements
// (T-SQL needs no semicolons) and control-flow blocks (IF/ELSE, WHILE, BEGIN..END, TRY/CATCH).
namespace SqlServerStandIn;

public enum SK { Simple, If, While, Block, TryCatch, Routine }

public sealed class Stmt
{
    public SK Kind;
    public List<Tok> Toks = new();     // Simple/Routine: the statement; If/While: the condition
    public List<Stmt> Body = new();    // If: then; While/Block/Try: statements
    public List<Stmt> Else;            // If: else; TryCatch: catch
    public string Head => Toks.Count > 0 && Toks[0].Kind == TK.Word ? Toks[0].Up : "";
}

public static class Parser
{
    static readonly HashSet<string> Starts = new(StringComparer.OrdinalIgnoreCase)
    {
        "SELECT","INSERT","UPDATE","DELETE","MERGE","CREATE","ALTER","DROP","EXEC","EXECUTE","DECLARE","SET",
        "IF","WHILE","BEGIN","END","ELSE","RETURN","PRINT","USE","BACKUP","RESTORE","DBCC","TRUNCATE","COMMIT",
        "ROLLBACK","SAVE","WITH","RAISERROR","THROW","BREAK","CONTINUE","GRANT","REVOKE","DENY","GOTO"
    };

    public static List<Stmt> ParseBatch(List<Tok> t)
    {
        int p = 0;
        var list = new List<Stmt>();
        // A batch that starts with a bare procedure name runs it, as EXEC does.
        if (t.Count > 0 && t[0].Kind == TK.Word && !Starts.Contains(t[0].Text)) t.Insert(0, new Tok(TK.Word, "EXEC"));
        while (true)
        {
            while (p < t.Count && t[p].Kind == TK.Semi) p++;
            if (p >= t.Count) break;
            var s = ParseStatement(t, ref p);
            if (s != null) list.Add(s);
        }
        return list;
    }

    static bool W(List<Tok> t, int p, string w) => p < t.Count && t[p].Is(w);

    public static Stmt ParseStatement(List<Tok> t, ref int p)
    {
        while (p < t.Count && t[p].Kind == TK.Semi) p++;
        if (p >= t.Count) return null;
        var tk = t[p];
        if (tk.Is("IF"))
        {
            p++;
            var s = new Stmt { Kind = SK.If, Toks = ReadCondition(t, ref p) };
            var then = ParseStatement(t, ref p);
            if (then != null) s.Body.Add(then);
            int q = p; while (q < t.Count && t[q].Kind == TK.Semi) q++;
            if (W(t, q, "ELSE"))
            {
                p = q + 1;
                var e = ParseStatement(t, ref p);
                s.Else = new List<Stmt>();
                if (e != null) s.Else.Add(e);
            }
            return s;
        }
        if (tk.Is("WHILE"))
        {
            p++;
            var s = new Stmt { Kind = SK.While, Toks = ReadCondition(t, ref p) };
            var body = ParseStatement(t, ref p);
            if (body != null) s.Body.Add(body);
            return s;
        }
        if (tk.Is("BEGIN") && !(W(t, p + 1, "TRAN") || W(t, p + 1, "TRANSACTION") || W(t, p + 1, "DISTRIBUTED")))
        {
            if (W(t, p + 1, "TRY"))
            {
                p += 2;
                var s = new Stmt { Kind = SK.TryCatch, Else = new List<Stmt>() };
                s.Body = ParseUntilEnd(t, ref p, "TRY");
                if (W(t, p, "BEGIN") && W(t, p + 1, "CATCH")) { p += 2; s.Else = ParseUntilEnd(t, ref p, "CATCH"); }
                return s;
            }
            p++;
            return new Stmt { Kind = SK.Block, Body = ParseUntilEnd(t, ref p, null) };
        }
        if ((tk.Is("CREATE") || tk.Is("ALTER")) && IsRoutineHead(t, p))
        {
            var s = new Stmt { Kind = SK.Routine, Toks = t.GetRange(p, t.Count - p) };
            while (s.Toks.Count > 0 && s.Toks[^1].Kind == TK.Semi) s.Toks.RemoveAt(s.Toks.Count - 1);
            p = t.Count;
            return s;
        }
        return new Stmt { Kind = SK.Simple, Toks = ReadSimple(t, ref p) };
    }

    static bool IsRoutineHead(List<Tok> t, int p)
    {
        int q = p + 1;
        if (W(t, q, "OR") && W(t, q + 1, "ALTER")) q += 2;
        return W(t, q, "PROC") || W(t, q, "PROCEDURE") || W(t, q, "FUNCTION") || W(t, q, "VIEW") || W(t, q, "TRIGGER");
    }

    static List<Stmt> ParseUntilEnd(List<Tok> t, ref int p, string endWord)
    {
        var list = new List<Stmt>();
        while (true)
        {
            while (p < t.Count && t[p].Kind == TK.Semi) p++;
            if (p >= t.Count) break;
            if (t[p].Is("END"))
            {
                p++;
                if (endWord != null && W(t, p, endWord)) p++;
                break;
            }
            var s = ParseStatement(t, ref p);
            if (s == null) break;
            list.Add(s);
        }
        return list;
    }

    static List<Tok> ReadCondition(List<Tok> t, ref int p)
    {
        var r = new List<Tok>();
        int depth = 0, caseDepth = 0;
        while (p < t.Count)
        {
            var k = t[p];
            if (depth == 0 && caseDepth == 0 && r.Count > 0 && k.Kind == TK.Word && Starts.Contains(k.Text)) break;
            if (k.Kind == TK.Semi && depth == 0) break;
            if (k.Kind == TK.LP) depth++;
            else if (k.Kind == TK.RP) depth--;
            else if (k.Is("CASE")) caseDepth++;
            else if (k.Is("END") && caseDepth > 0) caseDepth--;
            r.Add(k); p++;
        }
        return r;
    }

    static List<Tok> ReadSimple(List<Tok> t, ref int p)
    {
        var r = new List<Tok>();
        string kind = t[p].Kind == TK.Word ? t[p].Up : "";
        int depth = 0, caseDepth = 0;
        bool sawSet = false, sawValues = false, sawMain = false;
        r.Add(t[p]); p++;
        if (kind == "BEGIN" || kind == "COMMIT" || kind == "ROLLBACK" || kind == "SAVE")
        {
            // BEGIN TRAN [name] / COMMIT [TRAN] [name] / ROLLBACK [TRAN] [name] / SAVE TRAN name
            while (p < t.Count && (t[p].Is("TRAN") || t[p].Is("TRANSACTION") || t[p].Is("WORK") || t[p].Is("DISTRIBUTED"))) { r.Add(t[p]); p++; }
            if (p < t.Count && (t[p].Kind == TK.QIdent || t[p].Kind == TK.Var || (t[p].Kind == TK.Word && !Starts.Contains(t[p].Text)))) { r.Add(t[p]); p++; }
            return r;
        }
        if (kind == "END" || kind == "ELSE" || kind == "BREAK" || kind == "CONTINUE") return r;
        while (p < t.Count)
        {
            var k = t[p];
            if (k.Kind == TK.Semi && depth == 0) { p++; break; }
            if (depth == 0 && caseDepth == 0 && k.Kind == TK.Word && Starts.Contains(k.Text) && !Continues(kind, t, p, r, sawSet, sawValues, sawMain)) break;
            if (depth == 0)
            {
                if (k.Is("SET")) sawSet = true;
                if (k.Is("VALUES") || k.Is("SELECT") || k.Is("DEFAULT") || k.Is("EXEC") || k.Is("EXECUTE")) sawValues = true;
                if (kind == "WITH" && (k.Is("SELECT") || k.Is("INSERT") || k.Is("UPDATE") || k.Is("DELETE") || k.Is("MERGE")) && r.Count > 0 && r[^1].Kind == TK.RP) sawMain = true;
            }
            if (k.Kind == TK.LP) depth++;
            else if (k.Kind == TK.RP) depth--;
            else if (k.Is("CASE")) caseDepth++;
            else if (k.Is("END") && caseDepth > 0) caseDepth--;
            r.Add(k); p++;
        }
        return r;
    }

    static bool Continues(string kind, List<Tok> t, int p, List<Tok> r, bool sawSet, bool sawValues, bool sawMain)
    {
        var k = t[p];
        var prev = r.Count > 0 ? r[^1] : null;
        string w = k.Up;
        bool prevIs(string x) => prev != null && prev.Is(x);
        switch (w)
        {
            case "SELECT":
                if (prevIs("UNION") || prevIs("ALL") || prevIs("EXCEPT") || prevIs("INTERSECT") || prevIs("FOR") || prevIs("AS")) return true;
                if (kind == "INSERT" && !sawValues) return true;
                if (kind == "WITH" && !sawMain) return true;
                if (kind == "DECLARE" && prevIs("FOR")) return true;
                return false;
            case "INSERT":
            case "UPDATE":
            case "DELETE":
                if (prevIs("ON") && (kind == "CREATE" || kind == "ALTER")) return true;   // ON DELETE / ON UPDATE of a foreign key
                if (prevIs("THEN") && kind == "MERGE") return true;
                if ((prevIs("FOR") || prevIs("AFTER") || prev?.Kind == TK.Comma) && kind == "CREATE") return true;
                if (kind == "WITH" && !sawMain) return true;
                return false;
            case "SET":
                if (kind == "UPDATE" && !sawSet) return true;
                if (kind == "MERGE" && prevIs("UPDATE")) return true;
                if (kind == "ALTER") return true;
                if ((prevIs("DELETE") || prevIs("UPDATE")) && (kind == "CREATE" || kind == "ALTER")) return true;   // ON DELETE SET NULL
                return false;
            case "WITH":
                // a CTE starts a statement: WITH name AS ( / WITH name (cols) AS (
                if (p + 2 < t.Count && t[p + 1].IsName && (t[p + 2].Is("AS") || t[p + 2].Kind == TK.LP) && !(t[p + 1].Is("CHECK") || t[p + 1].Is("NOCHECK"))) return false;
                return true;
            case "ALTER":
                return kind == "ALTER" && p + 1 < t.Count && t[p + 1].Is("COLUMN");
            case "DROP":
                if (kind == "ALTER" && p + 1 < t.Count && !(t[p + 1].Is("TABLE") || t[p + 1].Is("VIEW") || t[p + 1].Is("PROC") || t[p + 1].Is("PROCEDURE") || t[p + 1].Is("FUNCTION") || t[p + 1].Is("DATABASE") || t[p + 1].Is("TRIGGER"))) return true;
                return false;
            case "IF":
                return p + 1 < t.Count && t[p + 1].Is("EXISTS") && prev != null && (prev.Is("TABLE") || prev.Is("VIEW") || prev.Is("PROC") || prev.Is("PROCEDURE") || prev.Is("FUNCTION") || prev.Is("DATABASE") || prev.Is("INDEX") || prev.Is("TRIGGER"));
            case "ROLLBACK":
                return prevIs("WITH");
            case "EXEC":
            case "EXECUTE":
                return kind == "INSERT" && !sawValues;
            case "DEFAULT":
                return true;
            case "END":
            case "ELSE":
                return false;
        }
        return false;
    }
}
