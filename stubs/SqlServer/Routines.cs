// Stand-in for SQL Server used to run the product here: CREATE/ALTER PROCEDURE, FUNCTION and VIEW
// in T-SQL become MariaDB routines and views. Parameters and local variables keep their T-SQL
// names (`@x` as quoted identifiers); parameter defaults live in _standin.proc_defaults.
using System.Text;

namespace SqlServerStandIn;

public sealed class ProcParam
{
    public string Name;       // @x
    public bool Out;
    public string Default;    // MariaDB expression, or null
}

public static class Routines
{
    /// <summary>Parameters of a procedure (db may be null = current), for EXEC with named or missing arguments.</summary>
    public static Func<string, string, List<ProcParam>> Lookup = (db, p) => null;

    public static List<Act> Create(List<Tok> toks, Ctx outer)
    {
        var acts = new List<Act>();
        int i = 1;
        bool replace = toks[0].Is("ALTER");
        if (toks[i].Is("OR") && toks[i + 1].Is("ALTER")) { replace = true; i += 2; }
        string kind = toks[i].Up;
        i++;
        // name: [db.][dbo.]name
        var nameToks = new List<string>();
        while (i < toks.Count && (toks[i].IsName || toks[i].Kind == TK.Dot))
        {
            if (toks[i].IsName && !toks[i].Text.Equals("dbo", StringComparison.OrdinalIgnoreCase)) nameToks.Add(toks[i].Text);
            i++;
            if (i < toks.Count && toks[i].Kind != TK.Dot && toks[i - 1].Kind != TK.Dot) break;
        }
        string name = nameToks[^1];
        string qname = (nameToks.Count > 1 ? Expr.Q(nameToks[^2]) + "." : "") + Expr.Q(name);
        var c = new Ctx { InRoutine = true, BackupDir = outer.BackupDir, FuncReturnsString = outer.FuncReturnsString };

        if (kind == "TRIGGER") { acts.Add(new Act { Kind = "noop" }); return acts; }
        if (kind == "VIEW")
        {
            string cols = "";
            if (toks[i].Kind == TK.LP)
            {
                var cl = new List<string>();
                for (i++; i < toks.Count; i++) { if (toks[i].Kind == TK.RP) break; if (toks[i].IsName) cl.Add(Expr.Q(toks[i].Text)); }
                i++;
                cols = " (" + string.Join(", ", cl) + ")";
            }
            while (i < toks.Count && !toks[i].Is("AS")) i++;
            var viewBody = toks.GetRange(i + 1, toks.Count - i - 1);
            var sel = Translator.Simple(viewBody, outer);
            acts.Add(new Act { Sql = (replace ? "CREATE OR REPLACE VIEW " : "CREATE VIEW ") + qname + cols + " AS " + sel[0].Sql });
            return acts;
        }

        bool isFunc = kind == "FUNCTION";
        // parameters up to AS / RETURNS
        var pars = new List<(string Name, string Type, string Def, bool Out)>();
        bool paren = i < toks.Count && toks[i].Kind == TK.LP;
        if (paren) i++;
        while (i < toks.Count)
        {
            var t = toks[i];
            if (paren && t.Kind == TK.RP) { i++; break; }
            if (!paren && (t.Is("AS") || t.Is("WITH"))) break;
            if (t.Kind == TK.Var)
            {
                string pn = t.Text; i++;
                if (toks[i].Is("AS")) i++;
                string tn = toks[i].Text; i++;
                string len = null;
                if (i < toks.Count && toks[i].Kind == TK.LP)
                {
                    var sb = new StringBuilder(); i++;
                    while (toks[i].Kind != TK.RP) { sb.Append(toks[i].Text); i++; }
                    i++; len = sb.ToString();
                }
                string def = null; bool output = false;
                while (i < toks.Count && toks[i].Kind != TK.Comma && !(paren && toks[i].Kind == TK.RP) && !toks[i].Is("AS") && !toks[i].Is("WITH") && !toks[i].Is("RETURNS"))
                {
                    if (toks[i].IsOp("="))
                    {
                        var dt = new List<Tok>(); i++;
                        while (i < toks.Count && toks[i].Kind != TK.Comma && !(paren && toks[i].Kind == TK.RP) && !toks[i].Is("OUTPUT") && !toks[i].Is("OUT") && !toks[i].Is("AS") && !toks[i].Is("READONLY")) { dt.Add(toks[i]); i++; }
                        def = Expr.Sql(dt, outer);
                        continue;
                    }
                    if (toks[i].Is("OUTPUT") || toks[i].Is("OUT")) output = true;
                    i++;
                }
                var mt = Expr.Type(tn, len) ?? throw new TsqlError(2715, "Cannot find data type " + tn + ".");
                c.VarTypes[pn] = tn;
                pars.Add((pn, mt, def, output));
                continue;
            }
            i++;
        }
        string returns = null;
        if (isFunc)
        {
            while (i < toks.Count && !toks[i].Is("RETURNS")) i++;
            i++;
            if (toks[i].Kind == TK.Var)
                throw new TsqlError(102, "Multi-statement table-valued function " + name + " is not supported by this stand-in.");
            if (toks[i].Is("TABLE"))
            {
                // inline table-valued function: kept as T-SQL and expanded where it is used
                while (i < toks.Count && !toks[i].Is("RETURN")) i++;
                var sel = toks.GetRange(i + 1, toks.Count - i - 1);
                if (sel.Count > 1 && sel[0].Kind == TK.LP && sel[^1].Kind == TK.RP) sel = sel.GetRange(1, sel.Count - 2);
                acts.Add(new Act { Sql = "REPLACE INTO _standin.tvf (db, name, params, body) VALUES (DATABASE(), " + Expr.Lit(name) + ", " + Expr.Lit(string.Join(",", pars.Select(p => p.Name))) + ", " + Expr.Lit(Lexer.ToText(sel)) + ")" });
                acts.Add(new Act { Kind = "tvf" });
                return acts;
            }
            string tn = toks[i].Text; i++;
            string len = null;
            if (i < toks.Count && toks[i].Kind == TK.LP)
            {
                var sb = new StringBuilder(); i++;
                while (toks[i].Kind != TK.RP) { sb.Append(toks[i].Text); i++; }
                i++; len = sb.ToString();
            }
            returns = Expr.Type(tn, len) ?? throw new TsqlError(2715, "Cannot find data type " + tn + ".");
        }
        // WITH options, AS (optional for functions)
        while (i < toks.Count && !toks[i].Is("AS") && !toks[i].Is("BEGIN") && !toks[i].Is("RETURN")) i++;
        if (i < toks.Count && toks[i].Is("AS")) i++;
        var bodyToks = toks.GetRange(i, toks.Count - i);
        var stmts = Parser.ParseBatch(bodyToks);
        if (stmts.Count == 1 && stmts[0].Kind == SK.Block) stmts = stmts[0].Body;

        var decls = new List<string>();
        var declared = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        var body = new StringBuilder();
        var w = new RoutineWriter { C = c, Decls = decls, Declared = declared, IsFunc = isFunc };
        w.Stmts(stmts, body);

        var sql = new StringBuilder();
        sql.Append("CREATE ").Append(isFunc ? "FUNCTION " : "PROCEDURE ").Append(qname).Append('(');
        sql.Append(string.Join(", ", pars.Select(p => (isFunc ? "" : (p.Out ? "INOUT " : "IN ")) + Expr.Q(p.Name) + " " + p.Type)));
        sql.Append(')');
        if (isFunc) sql.Append(" RETURNS ").Append(returns).Append(" NOT DETERMINISTIC READS SQL DATA");
        sql.Append("\nproc_body: BEGIN\n");
        foreach (var d in decls) sql.Append("  ").Append(d).Append('\n');
        sql.Append("  DECLARE CONTINUE HANDLER FOR NOT FOUND BEGIN END;\n");
        sql.Append(body);
        if (isFunc) sql.Append("  RETURN NULL;\n");
        sql.Append("END");

        if (replace) acts.Add(new Act { Sql = "DROP " + (isFunc ? "FUNCTION" : "PROCEDURE") + " IF EXISTS " + qname });
        acts.Add(new Act { Sql = sql.ToString() });
        if (!isFunc)
        {
            acts.Add(new Act { Sql = "DELETE FROM _standin.proc_defaults WHERE db = DATABASE() AND proc = " + Expr.Lit(name) });
            foreach (var p in pars.Where(p => p.Def != null))
                acts.Add(new Act { Sql = "INSERT INTO _standin.proc_defaults (db, proc, param, def) VALUES (DATABASE(), " + Expr.Lit(name) + ", " + Expr.Lit(p.Name) + ", " + Expr.Lit(p.Def) + ")" });
        }
        return acts;
    }

    /// <summary>CALL text for EXEC proc args: named arguments in order, defaults for missing ones.</summary>
    public static string Call(Act a, List<ProcParam> pars)
    {
        var args = a.Args ?? new();
        if (pars == null) return "CALL " + a.Sql + "(" + string.Join(", ", args.Select(x => x.Value ?? "NULL")) + ")";
        var vals = new string[pars.Count];
        int pos = 0;
        foreach (var x in args)
        {
            int k = x.Name == null ? pos++ : pars.FindIndex(p => p.Name.Equals(x.Name, StringComparison.OrdinalIgnoreCase));
            if (k < 0 || k >= pars.Count) throw new TsqlError(8145, (x.Name ?? "A parameter") + " is not a parameter for procedure " + a.A2 + ".");
            vals[k] = x.Value;
        }
        for (int k = 0; k < pars.Count; k++)
        {
            if (vals[k] != null) continue;
            if (pars[k].Default != null) vals[k] = pars[k].Default;
            else if (pars[k].Out) vals[k] = "@_standin_out" + k;
            else throw new TsqlError(201, "Procedure or function '" + a.A2 + "' expects parameter '" + pars[k].Name + "', which was not supplied.");
        }
        return "CALL " + a.Sql + "(" + string.Join(", ", vals) + ")";
    }

    sealed class RoutineWriter
    {
        public Ctx C; public List<string> Decls; public HashSet<string> Declared; public bool IsFunc;
        int loop;
        readonly Stack<string> loops = new();

        public void Stmts(List<Stmt> list, StringBuilder sb)
        {
            foreach (var s in list) One(s, sb);
        }

        void One(Stmt s, StringBuilder sb)
        {
            switch (s.Kind)
            {
                case SK.Block: Stmts(s.Body, sb); return;
                case SK.If:
                    sb.Append("  IF ").Append(Expr.Sql(s.Toks, C)).Append(" THEN\n");
                    Stmts(s.Body, sb);
                    if (s.Body.Count == 0) sb.Append("  DO 0;\n");
                    if (s.Else != null && s.Else.Count > 0) { sb.Append("  ELSE\n"); Stmts(s.Else, sb); }
                    sb.Append("  END IF;\n");
                    return;
                case SK.While:
                    {
                        string lbl = "w" + (++loop);
                        loops.Push(lbl);
                        sb.Append("  ").Append(lbl).Append(": WHILE ").Append(Expr.Sql(s.Toks, C)).Append(" DO\n");
                        Stmts(s.Body, sb);
                        sb.Append("  DO 0;\n  END WHILE ").Append(lbl).Append(";\n");
                        loops.Pop();
                        return;
                    }
                case SK.TryCatch:
                    sb.Append("  BEGIN\n  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN\n");
                    Stmts(s.Else, sb);
                    sb.Append("  DO 0;\n  END;\n");
                    Stmts(s.Body, sb);
                    sb.Append("  END;\n");
                    return;
                case SK.Routine:
                    throw new TsqlError(156, "CREATE inside a routine is not supported by this stand-in.");
            }
            var t = s.Toks;
            if (t.Count == 0) return;
            string head = s.Head;
            switch (head)
            {
                case "DECLARE":
                    {
                        var l = Expr.Build(t.GetRange(1, t.Count - 1));
                        foreach (var item in SplitCommas(l))
                        {
                            if (item.Count < 2 || item[0].T == null || item[0].T.Kind != TK.Var) continue;
                            string v = item[0].T.Text;
                            int k = 1;
                            if (item[k].IsWord("AS")) k++;
                            if (item[k].IsWord("CURSOR") || item[k].IsWord("TABLE")) throw new TsqlError(102, "DECLARE " + item[k].T.Text + " is not supported by this stand-in.");
                            string tn = item[k].T.Text;
                            string len = item[k].G != null ? Expr.Emit(item[k].G, C) : null;
                            C.VarTypes[v] = tn;
                            if (Declared.Add(v)) Decls.Add("DECLARE " + Expr.Q(v) + " " + (Expr.Type(tn, len) ?? "LONGTEXT") + ";");
                            int eq = item.FindIndex(n => n.T != null && n.G == null && n.T.IsOp("="));
                            if (eq > 0) sb.Append("  SET ").Append(Expr.Q(v)).Append(" = ").Append(Expr.Emit(Expr.Tx(item.GetRange(eq + 1, item.Count - eq - 1), C), C)).Append(";\n");
                        }
                        return;
                    }
                case "RETURN":
                    if (IsFunc) sb.Append("  RETURN ").Append(t.Count > 1 ? Expr.Sql(t.GetRange(1, t.Count - 1), C) : "NULL").Append(";\n");
                    else sb.Append("  LEAVE proc_body;\n");
                    return;
                case "BREAK":
                    if (loops.Count > 0) sb.Append("  LEAVE ").Append(loops.Peek()).Append(";\n");
                    return;
                case "CONTINUE":
                    if (loops.Count > 0) sb.Append("  ITERATE ").Append(loops.Peek()).Append(";\n");
                    return;
                case "SELECT":
                    {
                        Expr.AssignSeen = false;
                        var l = Expr.Tx(Expr.Build(t), C);
                        if (Expr.AssignSeen) { sb.Append("  ").Append(SelectInto(l)).Append(";\n"); return; }
                        break;
                    }
                case "BEGIN": case "COMMIT": case "ROLLBACK": case "SAVE":
                    {
                        if (IsFunc) return;
                        string name = t.Count > 2 ? t[^1].Text : null;
                        if (head == "BEGIN") sb.Append("  START TRANSACTION;\n");
                        else if (head == "COMMIT") sb.Append("  COMMIT;\n");
                        else if (head == "SAVE") sb.Append("  SAVEPOINT ").Append(Expr.Q(name ?? "sp")).Append(";\n");
                        else sb.Append("  ROLLBACK;\n");
                        return;
                    }
            }
            foreach (var a in Translator.Simple(t, C))
            {
                switch (a.Kind)
                {
                    case "sql": sb.Append("  ").Append(a.Sql).Append(";\n"); break;
                    case "noop": break;
                    case "call": sb.Append("  ").Append(Call(a, Lookup(a.A1, a.A2))).Append(";\n"); break;
                    case "error": sb.Append("  SIGNAL SQLSTATE '45000' SET MYSQL_ERRNO = ").Append(Math.Min(a.Num, 65535)).Append(", MESSAGE_TEXT = ").Append(Expr.Lit(a.Sql)).Append(";\n"); break;
                    case "return": sb.Append(IsFunc ? "  RETURN NULL;\n" : "  LEAVE proc_body;\n"); break;
                    case "dynamic":
                        if (IsFunc) throw new TsqlError(557, "Only functions and some extended stored procedures can be executed from within a function.");
                        // the text is T-SQL: MariaDB parses it with its MSSQL mode ([names]); the dbo schema goes
                        // ([db].[dbo].[t] -> [db].[t], db.dbo.t -> db.t, [dbo].[t] -> [t])
                        sb.Append("  SET @_standin_sql = REPLACE(REPLACE(").Append(a.Sql).Append(", '[dbo].', ''), '.dbo.', '.');\n");
                        sb.Append("  SET @_standin_mode = @@SESSION.sql_mode;\n  SET SESSION sql_mode = CONCAT(@@SESSION.sql_mode, ',MSSQL');\n");
                        sb.Append("  PREPARE _standin_st FROM @_standin_sql;\n  SET SESSION sql_mode = @_standin_mode;\n  EXECUTE _standin_st;\n  DEALLOCATE PREPARE _standin_st;\n");
                        break;
                    default: throw new TsqlError(102, "'" + head + "' is not supported inside a routine by this stand-in.");
                }
            }
        }

        string SelectInto(List<Node> l)
        {
            int j = 1;
            if (l.Count > j && (l[j].IsWord("DISTINCT") || l[j].IsWord("ALL"))) j++;
            int end = j;
            while (end < l.Count && !(l[end].T != null && l[end].G == null && l[end].Raw == null && l[end].T.Kind == TK.Word &&
                   (l[end].T.Is("FROM") || l[end].T.Is("WHERE") || l[end].T.Is("GROUP") || l[end].T.Is("HAVING") || l[end].T.Is("ORDER") || l[end].T.Is("UNION")))
                   && !(l[end].Raw != null && l[end].Raw.StartsWith("LIMIT"))) end++;
            var vars = new List<string>(); var exprs = new List<string>();
            foreach (var item in SplitCommas(l.GetRange(j, end - j)))
            {
                if (item.Count >= 3 && item[0].T?.Kind == TK.Var && item[1].T != null && item[1].T.IsOp("="))
                {
                    vars.Add(Expr.Q(item[0].T.Text));
                    exprs.Add(Expr.Emit(item.GetRange(2, item.Count - 2), C));
                }
            }
            var rest = l.GetRange(end, l.Count - end);
            bool hasLimit = rest.Any(n => n.Raw != null && n.Raw.StartsWith("LIMIT"));
            bool hasFrom = rest.Any(n => n.IsWord("FROM"));
            if (!hasFrom && vars.Count == 1) return "SET " + vars[0] + " = " + exprs[0];
            return "SELECT " + string.Join(", ", exprs) + " INTO " + string.Join(", ", vars) + " " + Expr.Emit(rest, C) + (hasLimit ? "" : " LIMIT 1");
        }

        static List<List<Node>> SplitCommas(List<Node> l)
        {
            var r = new List<List<Node>>(); var cur = new List<Node>();
            foreach (var n in l)
            {
                if (n.T != null && n.G == null && n.Raw == null && n.T.Kind == TK.Comma) { r.Add(cur); cur = new List<Node>(); }
                else cur.Add(n);
            }
            if (cur.Count > 0) r.Add(cur);
            return r;
        }
    }
}
