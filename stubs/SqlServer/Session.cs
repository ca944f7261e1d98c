// Stand-in for SQL Server used to run the product here: one client connection. Answers PRELOGIN
// and LOGIN7, runs SQL batches, RPC calls (sp_executesql, procedures by name) and SqlBulkCopy loads on MariaDB after
// translating them, and sends the results back as TDS tokens.
using System.Net.Sockets;
using System.Text;
using MySqlConnector;

namespace SqlServerStandIn;

public sealed class Session : IDisposable
{
    public static string MySqlConnString = "";
    public static string BackupDir = "/var/tmp/sqlserver-standin/Data";

    readonly TdsConn conn;
    readonly TcpClient client;
    public MySqlConnection My;
    TdsWriter w = new();          // null in loader mode
    uint tdsVersion = 0x74000004;
    string loginDb = "master";
    int tranCount;
    string tranName;
    readonly List<string> savepoints = new();
    long? scopeIdentity;
    long lastIdentity;
    long lastRowCount;
    int lastErrNum;
    string lastErrMsg;
    bool inRpc;
    string batchText;
    bool fmtOnly;                 // SET FMTONLY ON: result sets carry their columns only
    string bulkTable;             // INSERT BULK t: the table the next BULK LOAD message fills
    List<MySqlParameter> curParams = new();
    readonly Ctx ctx;
    readonly Dictionary<string, bool> funcStringCache = new(StringComparer.OrdinalIgnoreCase);
    public int ErrorCount;
    public bool Verbose;

    public Session(TcpClient c)
    {
        client = c;
        conn = new TdsConn(c.GetStream());
        ctx = NewCtx();
    }

    /// <summary>Loader mode: no client, results are dropped, errors printed.</summary>
    public Session(MySqlConnection my)
    {
        My = my;
        w = null;
        ctx = NewCtx();
    }

    Ctx NewCtx() => new Ctx
    {
        BackupDir = BackupDir,
        ScopeIdentity = () => scopeIdentity.HasValue ? "CAST(" + scopeIdentity.Value + " AS DECIMAL(38,0))" : "CAST(NULL AS DECIMAL(38,0))",
        Identity = () => lastIdentity > 0 ? "CAST(" + lastIdentity + " AS DECIMAL(38,0))" : "CAST(NULL AS DECIMAL(38,0))",
        RowCount = () => lastRowCount.ToString(),
        TranCount = () => tranCount.ToString(),
        ErrorNumber = () => lastErrNum.ToString(),
        ErrorMessage = () => lastErrMsg == null ? "NULL" : Expr.Lit(lastErrMsg),
        FuncReturnsString = FuncReturnsString,
        Tvf = Tvf,
        BaseKey = BaseKey,
    };

    (string Table, string Key)? BaseKey(string name)
    {
        // a view (CREATE VIEW v AS SELECT .. FROM t) stands for the table it reads
        for (int depth = 0; depth < 8; depth++)
        {
            using var v = new MySqlCommand("SELECT VIEW_DEFINITION FROM information_schema.VIEWS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = @n", My);
            v.Parameters.AddWithValue("@n", name);
            if (v.ExecuteScalar() is not string def) break;
            var m = System.Text.RegularExpressions.Regex.Match(def, @" from `[^`]*`\.`([^`]*)`");
            if (!m.Success) return null;
            name = m.Groups[1].Value;
        }
        using var k = new MySqlCommand("SELECT COLUMN_NAME FROM information_schema.KEY_COLUMN_USAGE WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = @n AND CONSTRAINT_NAME = 'PRIMARY'", My);
        k.Parameters.AddWithValue("@n", name);
        var keys = new List<string>();
        using (var rd = k.ExecuteReader()) while (rd.Read()) keys.Add(rd.GetString(0));
        return keys.Count == 1 ? (Expr.Q(name), keys[0]) : null;
    }

    readonly Dictionary<string, (string[], List<Tok>)?> tvfCache = new(StringComparer.OrdinalIgnoreCase);

    (string[] Params, List<Tok> Body)? Tvf(string name)
    {
        if (My == null) return null;
        string key = (My.Database ?? "") + "." + name;
        if (tvfCache.TryGetValue(key, out var v)) return v;
        v = null;
        try
        {
            using var cmd = new MySqlCommand("SELECT params, body FROM _standin.tvf WHERE db = DATABASE() AND name = @n", My);
            cmd.Parameters.AddWithValue("@n", name);
            using var rd = cmd.ExecuteReader();
            if (rd.Read()) v = (rd.GetString(0).Split(',', StringSplitOptions.RemoveEmptyEntries), Lexer.Lex(rd.GetString(1)));
        }
        catch (MySqlException) { }
        tvfCache[key] = v;
        return v;
    }

    public static MySqlConnection OpenMy(string db)
    {
        var b = new MySqlConnectionStringBuilder(MySqlConnString)
        {
            AllowUserVariables = true,
            ConvertZeroDateTime = true,
            GuidFormat = MySqlGuidFormat.None,
            TreatTinyAsBoolean = true,
            Pooling = false,
            CharacterSet = "utf8mb4",
            DefaultCommandTimeout = 0,
            IgnoreCommandTransaction = true,
            AllowPublicKeyRetrieval = true,
        };
        if (!string.IsNullOrEmpty(db)) b.Database = db;
        var c = new MySqlConnection(b.ConnectionString);
        c.Open();
        using var cmd = new MySqlCommand("SET SESSION sql_mode = 'NO_BACKSLASH_ESCAPES,NO_ENGINE_SUBSTITUTION,ALLOW_INVALID_DATES', NAMES utf8mb4 COLLATE utf8mb4_unicode_ci, SESSION group_concat_max_len = 1048576, SESSION max_sp_recursion_depth = 32, SESSION lock_wait_timeout = 30", c);
        cmd.ExecuteNonQuery();
        return c;
    }

    /// <summary>Objects the stand-in needs in MariaDB: master, and helpers in _standin.</summary>
    public static void Bootstrap()
    {
        using var c = OpenMy(null);
        string[] sql =
        {
            "CREATE DATABASE IF NOT EXISTS master",
            "CREATE DATABASE IF NOT EXISTS _standin",
            "CREATE TABLE IF NOT EXISTS _standin.proc_defaults (db VARCHAR(64) NOT NULL, proc VARCHAR(64) NOT NULL, param VARCHAR(128) NOT NULL, def TEXT, PRIMARY KEY (db, proc, param))",
            "CREATE TABLE IF NOT EXISTS _standin.tvf (db VARCHAR(64) NOT NULL, name VARCHAR(64) NOT NULL, params TEXT, body LONGTEXT, PRIMARY KEY (db, name))",
            // a view's T-SQL as it was written, which syscomments gives back
            "CREATE TABLE IF NOT EXISTS _standin.view_text (db VARCHAR(64) NOT NULL, name VARCHAR(64) NOT NULL, text LONGTEXT, PRIMARY KEY (db, name))",
            "CREATE OR REPLACE FUNCTION _standin.to_int(x DECIMAL(65,10)) RETURNS INT DETERMINISTIC RETURN TRUNCATE(x, 0)",
            "CREATE OR REPLACE FUNCTION _standin.to_smallint(x DECIMAL(65,10)) RETURNS SMALLINT DETERMINISTIC RETURN TRUNCATE(x, 0)",
            "CREATE OR REPLACE FUNCTION _standin.to_tinyint(x DECIMAL(65,10)) RETURNS TINYINT UNSIGNED DETERMINISTIC RETURN TRUNCATE(x, 0)",
            "CREATE OR REPLACE FUNCTION _standin.to_bigint(x DECIMAL(65,10)) RETURNS BIGINT DETERMINISTIC RETURN TRUNCATE(x, 0)",
            "CREATE OR REPLACE FUNCTION _standin.to_bit(x VARCHAR(100)) RETURNS TINYINT(1) DETERMINISTIC RETURN CASE WHEN x IS NULL THEN NULL WHEN x IN ('true','TRUE','True') THEN 1 WHEN x IN ('false','FALSE','False') THEN 0 ELSE (x + 0) <> 0 END",
            "CREATE OR REPLACE FUNCTION _standin.to_real(x DOUBLE) RETURNS FLOAT DETERMINISTIC RETURN x",
        };
        foreach (var s in sql) { using var cmd = new MySqlCommand(s, c); cmd.ExecuteNonQuery(); }
    }

    public void Dispose()
    {
        try { My?.Dispose(); } catch { }
        try { client?.Dispose(); } catch { }
    }

    // ======================================================================= protocol
    public void Run()
    {
        try
        {
            while (true)
            {
                var msg = conn.ReadMessage();
                if (msg == null) return;
                var (type, data) = msg.Value;
                switch (type)
                {
                    case 0x12: PreLogin(); break;
                    case 0x10: if (!Login(data)) return; break;
                    case 0x01:
                        if ((conn.LastStatus & 0x08) != 0 || (conn.LastStatus & 0x10) != 0) Reset();
                        {
                            var r = new TdsReader(data);
                            r.SkipAllHeaders();
                            string text = r.RestUcs2();
                            inRpc = false;
                            curParams = new();
                            Batch(text, null);
                            Final();
                        }
                        break;
                    case 0x03:
                        if ((conn.LastStatus & 0x08) != 0 || (conn.LastStatus & 0x10) != 0) Reset();
                        Rpc(data);
                        break;
                    case 0x06:
                        w.Done(0xFD, TdsWriter.DoneAttn, 0, 0);
                        Flush();
                        break;
                    case 0x0E: TransactionManager(data); break;
                    case 0x07: BulkLoad(data); break;
                    default:
                        w.Error(50000, "TDS packet type " + type + " is not supported by this stand-in.");
                        w.Done(0xFD, TdsWriter.DoneError, 0, 0);
                        Flush();
                        break;
                }
            }
        }
        catch (IOException) { }
        catch (SocketException) { }
        catch (Exception e) { Console.Error.WriteLine("session: " + e); }
        finally { Dispose(); }
    }

    void Flush()
    {
        conn.Send(0x04, w.Take());
    }

    void PreLogin()
    {
        // VERSION, ENCRYPTION (2 = not supported: the client then logs in without TLS), INSTOPT, THREADID, MARS
        var opts = new (byte Id, byte[] Data)[]
        {
            (0, new byte[] { 11, 0, 0x0C, 0x38, 0, 0 }),
            (1, new byte[] { 2 }),
            (2, new byte[] { 0 }),
            (3, Array.Empty<byte>()),
            (4, new byte[] { 0 }),
        };
        var ms = new MemoryStream();
        int off = opts.Length * 5 + 1;
        foreach (var o in opts) { ms.WriteByte(o.Id); ms.WriteByte((byte)(off >> 8)); ms.WriteByte((byte)off); ms.WriteByte((byte)(o.Data.Length >> 8)); ms.WriteByte((byte)o.Data.Length); off += o.Data.Length; }
        ms.WriteByte(0xFF);
        foreach (var o in opts) ms.Write(o.Data);
        conn.Send(0x04, ms.ToArray());
    }

    bool Login(byte[] d)
    {
        var r = new TdsReader(d);
        uint ver = BitConverter.ToUInt32(d, 4);
        tdsVersion = ver >= 0x74000004u ? 0x74000004u : ver >= 0x730B0003u ? 0x730B0003u : ver >= 0x730A0003u ? 0x730A0003u : ver >= 0x72090002u ? 0x72090002u : 0x71000001u;
        int packet = BitConverter.ToInt32(d, 8);
        string Str(int offPos) { int o = BitConverter.ToUInt16(d, offPos), n = BitConverter.ToUInt16(d, offPos + 2); return Encoding.Unicode.GetString(d, o, n * 2); }
        string user = Str(40);
        string db = Str(68);
        if (string.IsNullOrEmpty(db)) db = "master";
        if (packet >= 512 && packet <= 32767) conn.PacketSize = packet;
        try
        {
            using (var probe = OpenMy(null))
            using (var cmd = new MySqlCommand("SELECT COUNT(*) FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = @d", probe))
            {
                cmd.Parameters.AddWithValue("@d", db);
                if (Convert.ToInt64(cmd.ExecuteScalar()) == 0)
                {
                    w.Error(4060, "Cannot open database \"" + db + "\" requested by the login. The login failed.", 11);
                    w.Error(18456, "Login failed for user '" + user + "'.", 14);
                    w.Done(0xFD, TdsWriter.DoneError, 0, 0);
                    Flush();
                    return false;
                }
            }
            My = OpenMy(db);
        }
        catch (MySqlException e)
        {
            w.Error(18456, "Login failed for user '" + user + "'. " + e.Message, 14);
            w.Done(0xFD, TdsWriter.DoneError, 0, 0);
            Flush();
            return false;
        }
        loginDb = db;
        w.EnvChange(1, db, "master");
        w.Info(5701, "Changed database context to '" + db + "'.");
        w.EnvChange(2, "us_english", "");
        w.EnvCollation();
        w.LoginAck(tdsVersion);
        w.EnvChange(4, conn.PacketSize.ToString(), "4096");
        w.Done(0xFD, 0, 0, 0);
        Flush();
        return true;
    }

    void Reset()
    {
        try
        {
            if (tranCount > 0) Exec("ROLLBACK");
            tranCount = 0; tranName = null; savepoints.Clear();
            if (!string.Equals(My.Database, loginDb, StringComparison.OrdinalIgnoreCase)) My.ChangeDatabase(loginDb);
        }
        catch { }
    }

    /// <summary>BULK LOAD (SqlBulkCopy, after INSERT BULK t): COLMETADATA, ROW tokens and DONE; the rows go into t
    /// as one statement does, all or none.</summary>
    void BulkLoad(byte[] data)
    {
        var r = new TdsReader(data);
        long rows = 0;
        bool ok = false;
        RunGuarded(() =>
        {
            if (bulkTable == null) throw new TsqlError(4804, "While reading current row from host, a premature end-of-message was encountered (no INSERT BULK before the bulk data).");
            var cols = new List<TdsCol>();
            MySqlCommand cmd = null;
            bool own = tranCount == 0;
            if (own) Exec("START TRANSACTION");
            try
            {
                while (r.More)
                {
                    byte tok = r.B();
                    if (tok == 0x81)
                    {
                        int n = r.U16();
                        for (int i = 0; i < n; i++) { r.U32(); r.U16(); var c = r.ColInfo(); c.Name = r.BVarChar(); cols.Add(c); }
                        cmd = new MySqlCommand("INSERT INTO " + bulkTable + " (" + string.Join(", ", cols.Select(c => Expr.Q(c.Name))) + ") VALUES ("
                                               + string.Join(", ", cols.Select((c, i) => "@p" + i)) + ")", My);
                    }
                    else if (tok == 0xD1 && cmd != null)
                    {
                        cmd.Parameters.Clear();
                        for (int i = 0; i < cols.Count; i++) cmd.Parameters.AddWithValue("@p" + i, r.ColValue(cols[i]) ?? DBNull.Value);
                        cmd.ExecuteNonQuery();
                        rows++;
                    }
                    else break;   // DONE
                }
                if (own) Exec("COMMIT");
                ok = true;
            }
            finally
            {
                cmd?.Dispose();
                if (own && !ok) Exec("ROLLBACK");
            }
        });
        bulkTable = null;
        lastRowCount = rows;
        if (ok) w.Done(0xFD, TdsWriter.DoneCount, 0, rows);
        else w.Done(0xFD, TdsWriter.DoneError, 0, 0);
        Flush();
    }

    /// <summary>sp_tablecollations_100 (SqlBulkCopy asks it before INSERT BULK): a row per column of the table,
    /// with the collation of its text columns.</summary>
    void TableCollations(string table)
    {
        var cols = new List<TdsCol>
        {
            new() { Name = "colid", Type = TdsType.IntN, Len = 4 }, new() { Name = "name", Type = TdsType.NVarChar, Len = 256 },
            new() { Name = "tds_collation_100", Type = TdsType.BigVarBin, Len = 5 }, new() { Name = "collation_name", Type = TdsType.NVarChar, Len = 256 },
        };
        System.Collections.ObjectModel.ReadOnlyCollection<System.Data.Common.DbColumn> schema;
        using (var cmd = new MySqlCommand("SELECT * FROM " + table + " LIMIT 0", My))
        using (var rd = cmd.ExecuteReader()) schema = rd.GetColumnSchema();
        SendColumns(cols);
        int id = 0;
        foreach (var dc in schema)
        {
            bool text = dc.DataType == typeof(string);
            SendRow(cols, new object[] { ++id, dc.ColumnName, text ? TdsWriter.Collation : null, text ? "Persian_100_CI_AI" : null });
        }
        SendDone(id);
    }

    void Final()
    {
        if (inRpc) { w.ReturnStatus(0); w.Done(0xFE, 0, 0, 0); }
        else w.Done(0xFD, 0, 0, 0);
        Flush();
    }

    void Rpc(byte[] data)
    {
        var r = new TdsReader(data);
        r.SkipAllHeaders();
        inRpc = true;
        while (r.More)
        {
            string proc; int nameLen = r.U16();
            if (nameLen == 0xFFFF) { int id = r.U16(); proc = id switch { 10 => "sp_executesql", 13 => "sp_prepexec", 11 => "sp_prepare", 12 => "sp_execute", 15 => "sp_unprepare", _ => "proc" + id }; }
            else proc = r.Ucs2(nameLen);
            r.U16(); // option flags
            var pars = new List<(string Name, object Value, string Type, bool Out)>();
            try
            {
                while (r.More && r.Peek() != 0x80 && r.Peek() != 0xFF)
                {
                    string name = r.BVarChar();
                    byte status = r.B();
                    var v = r.TypedValue(out var type);
                    pars.Add((name, v, type, (status & 1) != 0));
                }
            }
            catch (TsqlError e)
            {
                w.Error(e.Number, e.Message); w.Done(0xFE, TdsWriter.DoneError, 0, 0); Flush();
                return;
            }
            if (r.More) r.B();
            curParams = new();
            ctx.VarTypes.Clear();
            if (proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase))
            {
                string stmt = pars.Count > 0 ? pars[0].Value as string ?? "" : "";
                if (pars.Count > 1 && pars[1].Value is string decl) DeclaredTypes(decl);
                var assigned = Assigned(stmt);
                foreach (var p in pars.Skip(2))
                {
                    string pn = p.Name.StartsWith("@") ? p.Name : "@" + p.Name;
                    // a parameter is a variable of the batch: one it assigns becomes a session variable
                    if (assigned.Contains(pn)) Exec("SET " + pn + " = @v", new MySqlParameter("@v", p.Value ?? DBNull.Value));
                    else curParams.Add(new MySqlParameter(pn, p.Value ?? DBNull.Value));
                    if (!ctx.VarTypes.ContainsKey(pn)) ctx.VarTypes[pn] = p.Type;
                }
                Batch(stmt, null);
                // OUTPUT parameters: their values once the batch has run
                for (int k = 2; k < pars.Count; k++)
                {
                    if (!pars[k].Out) continue;
                    string pn = pars[k].Name.StartsWith("@") ? pars[k].Name : "@" + pars[k].Name;
                    object v = assigned.Contains(pn) ? Scalar("SELECT " + pn) : pars[k].Value;
                    if (v is decimal d && ctx.VarTypes.TryGetValue(pn, out var t) && t.Contains("int", StringComparison.OrdinalIgnoreCase)) v = (long)d;
                    ReturnValue(k, pars[k].Name, v);
                }
            }
            else
            {
                // a procedure by name (CommandType.StoredProcedure)
                var act = new Act { Kind = "call", A2 = proc.Trim('[', ']'), Args = new() };
                var parts = proc.Split('.').Select(x => x.Trim('[', ']')).Where(x => !x.Equals("dbo", StringComparison.OrdinalIgnoreCase)).ToList();
                act.A2 = parts[^1];
                act.A1 = parts.Count > 1 ? parts[0] : null;
                act.Sql = (act.A1 != null ? Expr.Q(act.A1) + "." : "") + Expr.Q(act.A2);
                foreach (var p in pars)
                {
                    string pn = p.Name.StartsWith("@") ? p.Name : "@" + p.Name;
                    if (p.Out) { Exec("SET " + pn + " = @v", new MySqlParameter("@v", p.Value ?? DBNull.Value)); act.Args.Add((pn, pn, true)); }
                    else { curParams.Add(new MySqlParameter(pn, p.Value ?? DBNull.Value)); act.Args.Add((pn, pn, false)); }
                }
                RunGuarded(() => DoAct(act));
                // output parameters
                int ord = 0;
                foreach (var p in pars)
                {
                    ord++;
                    if (!p.Out) continue;
                    object v = Scalar("SELECT " + (p.Name.StartsWith("@") ? p.Name : "@" + p.Name));
                    ReturnValue(ord - 1, p.Name, v);
                }
            }
            Final();
        }
    }

    void ReturnValue(int ordinal, string name, object v)
    {
        var col = ColFor(v);
        w.B(0xAC); w.U16(ordinal); w.BVarChar(name); w.B(1); w.U32(0); w.U16(0x0001); w.TypeInfo(col); w.Value(col, v);
    }

    static TdsCol ColFor(object v) => v switch
    {
        long or int or short or sbyte or byte or ulong or uint or ushort => new TdsCol { Type = TdsType.IntN, Len = 8 },
        decimal => new TdsCol { Type = TdsType.DecimalN, Prec = 38, Scale = 4 },
        double or float => new TdsCol { Type = TdsType.FltN, Len = 8 },
        DateTime => new TdsCol { Type = TdsType.DateTimeN, Len = 8 },
        byte[] => new TdsCol { Type = TdsType.BigVarBin, Len = 0xFFFF },
        bool => new TdsCol { Type = TdsType.BitN, Len = 1 },
        _ => new TdsCol { Type = TdsType.NVarChar, Len = 0xFFFF },
    };

    void DeclaredTypes(string decl)
    {
        foreach (Tok[] item in SplitTop(Lexer.Lex(decl)))
            if (item.Length >= 2 && item[0].Kind == TK.Var) ctx.VarTypes[item[0].Text] = item[1].Text;
    }

    /// <summary>Variables a batch assigns: SET @x = (or +=...), SELECT @x = and @x = after a comma in such a list.</summary>
    static HashSet<string> Assigned(string text)
    {
        var t = Lexer.Lex(text);
        var set = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        for (int i = 1; i + 1 < t.Count; i++)
            if (t[i].Kind == TK.Var && (t[i + 1].IsOp("=") || (t[i - 1].Is("SET") && t[i + 1].Kind == TK.Op && t[i + 1].Text.EndsWith("=")))
                && (t[i - 1].Is("SET") || t[i - 1].Is("SELECT") || t[i - 1].Kind == TK.Comma))
                set.Add(t[i].Text);
        return set;
    }

    static IEnumerable<Tok[]> SplitTop(List<Tok> t)
    {
        var cur = new List<Tok>(); int depth = 0;
        foreach (var k in t)
        {
            if (k.Kind == TK.LP) depth++;
            if (k.Kind == TK.RP) depth--;
            if (k.Kind == TK.Comma && depth == 0) { yield return cur.ToArray(); cur.Clear(); }
            else cur.Add(k);
        }
        if (cur.Count > 0) yield return cur.ToArray();
    }

    void TransactionManager(byte[] data)
    {
        var r = new TdsReader(data);
        r.SkipAllHeaders();
        int req = r.U16();
        try
        {
            switch (req)
            {
                case 5: // begin
                    Exec("START TRANSACTION"); tranCount = 1;
                    w.B(0xE3); w.U16(1 + 1 + 8 + 1); w.B(8); w.B(8); w.I64(1); w.B(0);
                    break;
                case 7: // commit
                    Exec("COMMIT"); tranCount = 0;
                    w.B(0xE3); w.U16(1 + 1 + 1 + 8); w.B(9); w.B(0); w.B(8); w.I64(1);
                    break;
                case 8: // rollback
                    Exec("ROLLBACK"); tranCount = 0;
                    w.B(0xE3); w.U16(1 + 1 + 1 + 8); w.B(10); w.B(0); w.B(8); w.I64(1);
                    break;
                case 9: // save
                    break;
            }
            w.Done(0xFD, 0, 0, 0);
        }
        catch (MySqlException e)
        {
            var (n, m) = MapError(e);
            w.Error(n, m); w.Done(0xFD, TdsWriter.DoneError, 0, 0);
        }
        Flush();
    }

    // ======================================================================= execution
    sealed class ReturnSignal : Exception { }

    /// <summary>Runs a T-SQL batch; errors go to the client (or the console in loader mode).</summary>
    public void Batch(string text, string label)
    {
        scopeIdentity = null;
        if (!inRpc) ctx.VarTypes.Clear();
        batchText = text;
        RunGuarded(() =>
        {
            var stmts = Parser.ParseBatch(Lexer.Lex(text));
            Run(stmts);
        }, label, text);
    }

    void RunGuarded(Action a, string label = null, string text = null)
    {
        try { a(); }
        catch (ReturnSignal) { }
        catch (TsqlError e) { Fail(e.Number, e.Message, label, text); }
        catch (MySqlException e) { var (n, m) = MapError(e); Fail(n, m, label, text); }
        catch (Exception e) when (e is not IOException) { Fail(50000, e.GetType().Name + ": " + e.Message, label, text); if (Verbose) Console.Error.WriteLine(e); }
    }

    void Fail(int number, string msg, string label, string text)
    {
        lastErrNum = number; lastErrMsg = msg;
        ErrorCount++;
        if (w == null)
        {
            Console.Error.WriteLine("error " + number + (label != null ? " in " + label : "") + ": " + msg);
            if (text != null) Console.Error.WriteLine("   " + (text.Length > 300 ? text.Substring(0, 300) + "..." : text).Replace("\n", "\n   "));
            return;
        }
        if (Verbose) Console.Error.WriteLine("error " + number + ": " + msg);
        w.Error(number, msg, number == 4060 ? (byte)11 : (byte)16);
        w.Done(inRpc ? (byte)0xFF : (byte)0xFD, TdsWriter.DoneError | TdsWriter.DoneMore, 0, 0);
    }

    void Run(List<Stmt> stmts)
    {
        foreach (var s in stmts) Run(s);
    }

    void Run(Stmt s)
    {
        switch (s.Kind)
        {
            case SK.Block: Run(s.Body); return;
            case SK.If:
                if (Cond(s.Toks)) Run(s.Body);
                else if (s.Else != null) Run(s.Else);
                return;
            case SK.While:
                for (int guard = 0; guard < 1000000 && Cond(s.Toks); guard++) Run(s.Body);
                return;
            case SK.TryCatch:
                try { Run(s.Body); }
                catch (TsqlError e) { lastErrNum = e.Number; lastErrMsg = e.Message; Run(s.Else); }
                catch (MySqlException e) { (lastErrNum, lastErrMsg) = MapError(e); Run(s.Else); }
                return;
            case SK.Routine:
                foreach (var a in Routines.Create(s.Toks, ctx)) DoAct(a);
                SaveViewText(s.Toks);
                return;
        }
        if (Verbose) Console.Error.WriteLine("T-SQL: " + string.Join(" ", s.Toks.Select(t => t.Text)));
        foreach (var a in Translator.Simple(s.Toks, ctx)) DoAct(a);
    }

    /// <summary>CREATE/ALTER VIEW, the first statement of its batch: keeps the batch's text, a leading
    /// ALTER as CREATE, as SQL Server's syscomments holds it.</summary>
    void SaveViewText(List<Tok> t)
    {
        int k = t[1].Is("OR") ? 3 : 1;
        if (!t[k].Is("VIEW")) return;
        int j = k + 1;
        while (j + 2 < t.Count && t[j + 1].Kind == TK.Dot) j += 2;   // [db.][dbo.]name
        string name = t[j].Text;
        string text = System.Text.RegularExpressions.Regex.Replace(batchText, @"^((?>\s+|--[^\n]*|/\*[\s\S]*?\*/)*)ALTER\b", "${1}CREATE", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
        Exec("REPLACE INTO _standin.view_text (db, name, text) VALUES (DATABASE(), LOWER(@n), @t)", new MySqlParameter("@n", name), new MySqlParameter("@t", text));
    }

    bool Cond(List<Tok> cond)
    {
        var v = Scalar("SELECT CASE WHEN " + Expr.Sql(cond, ctx) + " THEN 1 ELSE 0 END");
        return v != null && Convert.ToInt64(v) == 1;
    }

    void DoAct(Act a)
    {
        if (Verbose && a.Sql != null) Console.Error.WriteLine("  -> " + a.Kind + ": " + a.Sql);
        switch (a.Kind)
        {
            case "sql":
                if (w == null && a.Sql.StartsWith("CREATE DATABASE ", StringComparison.Ordinal))
                {
                    // loading a schema makes its databases afresh
                    string db = a.Sql.Substring(16).Trim().Trim('`').Replace("``", "`");
                    Exec("DROP DATABASE IF EXISTS " + Expr.Q(db));
                    Exec("DELETE FROM _standin.proc_defaults WHERE db = @d", new MySqlParameter("@d", db));
                    Exec("DELETE FROM _standin.tvf WHERE db = @d", new MySqlParameter("@d", db));
                }
                RunSql(a.Sql, !a.Discard);
                return;
            case "selectinto":
                RunSql(a.Sql, true);
                if (a.A2 != null) KeepIdentity(a.A1, a.A2, a.Args);
                return;
            case "insertexec": InsertExec(a); return;
            case "noop": return;
            case "fmtonly": fmtOnly = a.A1 == "ON"; return;
            case "bulk": bulkTable = a.A1; return;
            case "collations": TableCollations(a.A1); return;
            case "tvf": tvfCache.Clear(); return;
            case "return": throw new ReturnSignal();
            case "error": throw new TsqlError(a.Num, a.Sql);
            case "use": Use(a.A1); return;
            case "tran": Tran(a.A1, a.A2); return;
            case "call":
                {
                    var pars = LookupParams(a.A1, a.A2);
                    if (pars == null) throw new TsqlError(2812, "Could not find stored procedure '" + a.A2 + "'.");
                    RunSql(Routines.Call(a, pars), true);
                    return;
                }
            case "dynamic":
                {
                    var text = Scalar("SELECT " + a.Sql) as string ?? "";
                    var saved = curParams;
                    if (a.Args != null)
                    {
                        foreach (var (name, value, _) in a.Args.Skip(1))
                            if (name != null) Exec("SET " + name + " = " + (value ?? "NULL"));
                    }
                    batchText = text;
                    var stmts = Parser.ParseBatch(Lexer.Lex(text));
                    Run(stmts);
                    curParams = saved;
                    return;
                }
            case "backup": Backup.Dump(this, a.A1, a.A2); return;
            case "restore": Backup.Restore(this, a.A1, a.A2); return;
            case "headeronly": Backup.HeaderOnly(this, a.A2); return;
            case "filelist": Backup.FileList(this, a.A2); return;
        }
        throw new TsqlError(50000, "Unknown action " + a.Kind);
    }

    void Use(string db)
    {
        string old = My.Database;
        try { My.ChangeDatabase(db); }
        catch (MySqlException) { throw new TsqlError(911, "Database '" + db + "' does not exist. Make sure that the name is entered correctly."); }
        w?.EnvChange(1, db, old ?? "");
    }

    public void AfterDrop(string db)
    {
        if (string.Equals(My.Database, db, StringComparison.OrdinalIgnoreCase)) { }
    }

    void Tran(string op, string name)
    {
        switch (op)
        {
            case "BEGIN":
                if (tranCount == 0) { Exec("START TRANSACTION"); tranName = name; savepoints.Clear(); }
                tranCount++;
                return;
            case "COMMIT":
                if (tranCount == 0) throw new TsqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.");
                tranCount--;
                if (tranCount == 0) { Exec("COMMIT"); savepoints.Clear(); }
                return;
            case "SAVE":
                if (tranCount == 0) throw new TsqlError(628, "Cannot issue SAVE TRANSACTION when there is no active transaction.");
                Exec("SAVEPOINT " + Expr.Q(name ?? "sp"));
                savepoints.Add(name ?? "sp");
                return;
            case "ROLLBACK":
                if (name != null && savepoints.Any(s => s.Equals(name, StringComparison.OrdinalIgnoreCase)) && !string.Equals(name, tranName, StringComparison.OrdinalIgnoreCase))
                {
                    Exec("ROLLBACK TO SAVEPOINT " + Expr.Q(name));
                    return;
                }
                if (tranCount == 0) throw new TsqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.");
                if (name != null && tranName != null && !name.Equals(tranName, StringComparison.OrdinalIgnoreCase))
                    throw new TsqlError(6401, "Cannot roll back " + name + ". No transaction or savepoint of that name was found.");
                Exec("ROLLBACK");
                tranCount = 0; tranName = null; savepoints.Clear();
                return;
        }
    }

    /// <summary>INSERT INTO t (cols) EXEC proc: runs the procedure, then inserts the rows of its result sets.</summary>
    void InsertExec(Act a)
    {
        var call = a.Inner;
        var pars = LookupParams(call.A1, call.A2) ?? throw new TsqlError(2812, "Could not find stored procedure '" + call.A2 + "'.");
        var rows = new List<object[]>();
        using (var cmd = new MySqlCommand(Routines.Call(call, pars), My))
        {
            foreach (var p in curParams) cmd.Parameters.Add(p.Clone());
            using var rd = cmd.ExecuteReader();
            do
            {
                while (rd.FieldCount > 0 && rd.Read())
                {
                    var row = new object[rd.FieldCount];
                    rd.GetValues(row);
                    rows.Add(row);
                }
            } while (rd.NextResult());
        }
        foreach (var row in rows)
        {
            var ps = row.Select((v, k) => new MySqlParameter("@_standin_v" + k, v)).ToArray();
            using var ins = new MySqlCommand(a.Sql + " VALUES (" + string.Join(", ", ps.Select(p => p.ParameterName)) + ")", My);
            ins.Parameters.AddRange(ps);
            ins.ExecuteNonQuery();
            if (ins.LastInsertedId > 0) { scopeIdentity = ins.LastInsertedId; lastIdentity = ins.LastInsertedId; }
        }
        lastRowCount = rows.Count;
        w?.Done(inRpc ? (byte)0xFF : (byte)0xFD, TdsWriter.DoneMore | TdsWriter.DoneCount, 0xC3, rows.Count);
    }

    /// <summary>SELECT .. INTO: an identity column of the source selected as it is stays an identity column of the new table.</summary>
    void KeepIdentity(string table, string source, List<(string Name, string Value, bool Out)> cols)
    {
        string ident = null, type = null;
        using (var cmd = new MySqlCommand("SHOW COLUMNS FROM " + source, My))
        using (var rd = cmd.ExecuteReader())
            while (rd.Read())
                if (rd.GetString(5).Contains("auto_increment", StringComparison.OrdinalIgnoreCase)) { ident = rd.GetString(0); type = rd.GetString(1); }
        if (ident == null) return;
        var sel = cols.FirstOrDefault(x => x.Name == "*" || x.Name.Equals(ident, StringComparison.OrdinalIgnoreCase));
        if (sel.Name == null) return;
        string name = sel.Name == "*" ? ident : sel.Value;
        Exec("ALTER TABLE " + table + " MODIFY COLUMN " + Expr.Q(name) + " " + type + " NOT NULL AUTO_INCREMENT, ADD KEY (" + Expr.Q(name) + ")");
    }

    // ======================================================================= MariaDB
    public void Exec(string sql, params MySqlParameter[] ps)
    {
        using var cmd = new MySqlCommand(sql, My);
        cmd.Parameters.AddRange(ps);
        cmd.ExecuteNonQuery();
    }

    public object Scalar(string sql)
    {
        using var cmd = new MySqlCommand(sql, My);
        foreach (var p in curParams) cmd.Parameters.Add(p.Clone());
        var v = cmd.ExecuteScalar();
        return v is DBNull ? null : v;
    }

    void RunSql(string sql, bool send)
    {
        using var cmd = new MySqlCommand(sql, My);
        foreach (var p in curParams) cmd.Parameters.Add(p.Clone());
        using var rd = cmd.ExecuteReader();
        long rows = 0;
        bool any = false;
        do
        {
            if (rd.FieldCount > 0)
            {
                any = true;
                if (send && w != null) rows = SendResult(rd);
                else { rows = 0; while (rd.Read()) rows++; }
            }
        } while (rd.NextResult());
        long affected = rd.RecordsAffected;
        rd.Close();
        if (!any) rows = Math.Max(0, affected);
        lastRowCount = rows;
        if (cmd.LastInsertedId > 0 && sql.TrimStart().StartsWith("INSERT", StringComparison.OrdinalIgnoreCase))
        {
            scopeIdentity = cmd.LastInsertedId;
            lastIdentity = cmd.LastInsertedId;
        }
        if (w != null && (!any || !send))
            w.Done(inRpc ? (byte)0xFF : (byte)0xFD, TdsWriter.DoneMore | TdsWriter.DoneCount, 0xC3, rows);
    }

    public void Info(int number, string msg) => w?.Info(number, msg);
    public void SendColumns(List<TdsCol> cols) => w?.ColMetadata(cols);
    public void SendRow(List<TdsCol> cols, object[] vals)
    {
        if (w == null) return;
        w.B(0xD1);
        for (int i = 0; i < cols.Count; i++) w.Value(cols[i], vals[i]);
    }
    public void SendDone(long rows) => w?.Done(inRpc ? (byte)0xFF : (byte)0xFD, TdsWriter.DoneMore | TdsWriter.DoneCount, 0xC1, rows);

    long SendResult(MySqlDataReader rd)
    {
        var schema = rd.GetColumnSchema();
        var cols = new List<TdsCol>();
        foreach (var dc in schema)
        {
            var mc = dc as MySqlDbColumn;
            var t = mc?.ProviderType ?? MySqlDbType.VarChar;
            int size = dc.ColumnSize ?? 0;
            var col = new TdsCol { Name = dc.ColumnName ?? "" };
            switch (t)
            {
                case MySqlDbType.Bool: col.Type = TdsType.BitN; col.Len = 1; break;
                case MySqlDbType.Bit: if (size <= 1) { col.Type = TdsType.BitN; col.Len = 1; } else { col.Type = TdsType.IntN; col.Len = 8; } break;
                case MySqlDbType.Byte: col.Type = TdsType.IntN; col.Len = 2; break;
                case MySqlDbType.UByte: col.Type = TdsType.IntN; col.Len = 1; break;
                case MySqlDbType.Int16: col.Type = TdsType.IntN; col.Len = 2; break;
                case MySqlDbType.UInt16: case MySqlDbType.Int24: case MySqlDbType.UInt24: case MySqlDbType.Int32: col.Type = TdsType.IntN; col.Len = 4; break;
                case MySqlDbType.UInt32: case MySqlDbType.Int64: case MySqlDbType.UInt64: col.Type = TdsType.IntN; col.Len = 8; break;
                case MySqlDbType.Year: col.Type = TdsType.IntN; col.Len = 2; break;
                case MySqlDbType.Decimal: case MySqlDbType.NewDecimal:
                    {
                        int prec = Math.Min(38, Math.Max(1, dc.NumericPrecision ?? 38));
                        // a variable that holds a DECIMAL reports scale 38; .NET's decimal takes 28 at most
                        int scale = Math.Min(Math.Min(prec, 28), Math.Max(0, dc.NumericScale ?? 0));
                        col.Type = TdsType.DecimalN; col.Prec = (byte)prec; col.Scale = (byte)scale; break;
                    }
                case MySqlDbType.Double: col.Type = TdsType.FltN; col.Len = 8; break;
                case MySqlDbType.Float: col.Type = TdsType.FltN; col.Len = 4; break;
                case MySqlDbType.DateTime: case MySqlDbType.Timestamp: case MySqlDbType.Date: case MySqlDbType.Newdate:
                    col.Type = TdsType.DateTimeN; col.Len = 8; break;
                case MySqlDbType.Null: col.Type = TdsType.IntN; col.Len = 4; break;
                case MySqlDbType.TinyBlob: case MySqlDbType.Blob: case MySqlDbType.MediumBlob: case MySqlDbType.LongBlob:
                case MySqlDbType.Binary: case MySqlDbType.VarBinary: case MySqlDbType.Geometry:
                    col.Type = TdsType.BigVarBin; col.Len = size > 0 && size <= 8000 ? size : 0xFFFF; break;
                default:
                    col.Type = TdsType.NVarChar; col.Len = size <= 4000 ? Math.Max(2, size * 2) : 0xFFFF; break;
            }
            cols.Add(col);
        }
        w.ColMetadata(cols);
        long rows = 0;
        var vals = new object[cols.Count];
        while (!fmtOnly && rd.Read())
        {
            for (int i = 0; i < cols.Count; i++)
            {
                try { vals[i] = rd.IsDBNull(i) ? null : rd.GetValue(i); }
                catch (Exception) { vals[i] = null; }
            }
            w.B(0xD1);
            for (int i = 0; i < cols.Count; i++) w.Value(cols[i], vals[i]);
            rows++;
        }
        w.Done(inRpc ? (byte)0xFF : (byte)0xFD, TdsWriter.DoneMore | TdsWriter.DoneCount, 0xC1, rows);
        return rows;
    }

    List<ProcParam> LookupParams(string db, string proc)
    {
        using var cmd = new MySqlCommand("SELECT COUNT(*) FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = IFNULL(@db, DATABASE()) AND ROUTINE_NAME = @p AND ROUTINE_TYPE = 'PROCEDURE'", My);
        cmd.Parameters.AddWithValue("@db", (object)db ?? DBNull.Value);
        cmd.Parameters.AddWithValue("@p", proc);
        if (Convert.ToInt64(cmd.ExecuteScalar()) == 0) return null;
        var list = new List<ProcParam>();
        using (var c2 = new MySqlCommand("SELECT p.PARAMETER_NAME, p.PARAMETER_MODE, d.def FROM information_schema.PARAMETERS p LEFT JOIN _standin.proc_defaults d ON d.db = p.SPECIFIC_SCHEMA AND d.proc = p.SPECIFIC_NAME AND d.param = p.PARAMETER_NAME WHERE p.SPECIFIC_SCHEMA = IFNULL(@db, DATABASE()) AND p.SPECIFIC_NAME = @p AND p.ROUTINE_TYPE = 'PROCEDURE' AND p.ORDINAL_POSITION > 0 ORDER BY p.ORDINAL_POSITION", My))
        {
            c2.Parameters.AddWithValue("@db", (object)db ?? DBNull.Value);
            c2.Parameters.AddWithValue("@p", proc);
            using var rd = c2.ExecuteReader();
            while (rd.Read())
                list.Add(new ProcParam { Name = rd.GetString(0), Out = rd.GetString(1) != "IN", Default = rd.IsDBNull(2) ? null : rd.GetString(2) });
        }
        return list;
    }

    bool FuncReturnsString(string name)
    {
        if (My == null) return false;
        string key = (My.Database ?? "") + "." + name;
        if (funcStringCache.TryGetValue(key, out var b)) return b;
        try
        {
            using var cmd = new MySqlCommand("SELECT DATA_TYPE FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = DATABASE() AND ROUTINE_NAME = @n AND ROUTINE_TYPE = 'FUNCTION'", My);
            cmd.Parameters.AddWithValue("@n", name);
            var t = cmd.ExecuteScalar() as string;
            b = t != null && (t.Contains("char") || t.Contains("text"));
        }
        catch { b = false; }
        funcStringCache[key] = b;
        return b;
    }

    public void InstallLookup() => Routines.Lookup = LookupParams;

    // ======================================================================= errors
    public static (int, string) MapError(MySqlException e)
    {
        string m = e.Message;
        switch (e.Number)
        {
            case 1062:
                {
                    // Duplicate entry 'v' for key 'k'
                    var mm = System.Text.RegularExpressions.Regex.Match(m, "Duplicate entry '(.*)' for key '([^']*)'");
                    string val = mm.Success ? mm.Groups[1].Value : "";
                    string key = mm.Success ? mm.Groups[2].Value : "";
                    if (key == "PRIMARY" || key.EndsWith(".PRIMARY"))
                        return (2627, "Violation of PRIMARY KEY constraint 'PK'. Cannot insert duplicate key in object 'dbo'. The duplicate key value is (" + val + ").");
                    return (2601, "Cannot insert duplicate key row in object 'dbo' with unique index '" + key + "'. The duplicate key value is (" + val + ").");
                }
            case 1451:
            case 1452:
                {
                    // (`db`.`child`, CONSTRAINT `fk` FOREIGN KEY (`c`) REFERENCES `parent` (`id`) ...)
                    var mm = System.Text.RegularExpressions.Regex.Match(m, @"\(`([^`]*)`\.`([^`]*)`, CONSTRAINT `([^`]*)` FOREIGN KEY \(`([^`]*)`\) REFERENCES `([^`]*)` \(`([^`]*)`\)");
                    string db = mm.Groups[1].Value, child = mm.Groups[2].Value, fk = mm.Groups[3].Value, col = mm.Groups[4].Value, parent = mm.Groups[5].Value, pcol = mm.Groups[6].Value;
                    if (e.Number == 1451)
                        return (547, "The DELETE statement conflicted with the REFERENCE constraint \"" + fk + "\". The conflict occurred in database \"" + db + "\", table \"dbo." + child + "\", column '" + col + "'.");
                    return (547, "The INSERT statement conflicted with the FOREIGN KEY constraint \"" + fk + "\". The conflict occurred in database \"" + db + "\", table \"dbo." + parent + "\", column '" + pcol + "'.");
                }
            case 4025: return (547, "The INSERT statement conflicted with the CHECK constraint \"CK\". The conflict occurred in database \"db\", table \"dbo.t\". " + m);
            case 1146:
                {
                    var mm = System.Text.RegularExpressions.Regex.Match(m, "Table '([^']*)' doesn't exist");
                    string t = mm.Success ? mm.Groups[1].Value : m;
                    if (t.Contains('.')) t = t.Substring(t.LastIndexOf('.') + 1);
                    return (208, "Invalid object name '" + t + "'.");
                }
            case 1064:
                {
                    var mm = System.Text.RegularExpressions.Regex.Match(m, "near '(.{0,40})");
                    return (102, "Incorrect syntax near '" + (mm.Success ? mm.Groups[1].Value : "") + "'. (" + m + ")");
                }
            case 1049: return (911, "Database '" + Between(m, "'", "'") + "' does not exist. Make sure that the name is entered correctly.");
            case 1054: return (207, "Invalid column name '" + Between(m, "'", "'") + "'.");
            case 1050: return (2714, "There is already an object named '" + Between(m, "'", "'") + "' in the database.");
            case 1304: return (2714, "There is already an object named '" + Between(m, " ", " already") + "' in the database.");
            case 1007: return (1801, "Database '" + Between(m, "'", "'") + "' already exists. Choose a different database name.");
            case 1008: return (3701, "Cannot drop the database '" + Between(m, "'", "'") + "', because it does not exist or you do not have permission.");
            case 1051: return (3701, "Cannot drop the table '" + Between(m, "'", "'") + "', because it does not exist or you do not have permission.");
            case 1305: return (2812, "Could not find stored procedure '" + Between(m, " ", " does") + "'.");
            case 1048: return (515, "Cannot insert the value NULL into column '" + Between(m, "'", "'") + "'; column does not allow nulls. INSERT fails.");
            case 1406: return (8152, "String or binary data would be truncated.");
            case 1205: return (1222, "Lock request time out period exceeded.");
            case 1213: return (1205, "Transaction was deadlocked on lock resources with another process and has been chosen as the deadlock victim. Rerun the transaction.");
            case 1365: return (8134, "Divide by zero error encountered.");
            case 1318: case 1414: return (8144, "Procedure or function has too many arguments specified. (" + m + ")");
        }
        return (50000, m);
    }

    static string Between(string s, string a, string b)
    {
        int i = s.IndexOf(a, StringComparison.Ordinal);
        if (i < 0) return s;
        int j = s.IndexOf(b, i + a.Length, StringComparison.Ordinal);
        return j < 0 ? s.Substring(i + a.Length) : s.Substring(i + a.Length, j - i - a.Length);
    }
}

static class ReaderExt
{
    public static byte Peek(this TdsReader r) { var b = r.B(); r.P--; return b; }
}
