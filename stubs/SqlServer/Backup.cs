// Stand-in for SQL Server used to run the product here: BACKUP DATABASE writes the MariaDB
// database (schema, rows, routines) to the file as an SQL dump with a one-line header;
// RESTORE HEADERONLY reads that header; RESTORE DATABASE loads the file into a new database.
using System.Diagnostics;
using MySqlConnector;

namespace SqlServerStandIn;

public static class Backup
{
    const string Magic = "-- SQL Server stand-in backup";

    /// <summary>Server-side path: backslashes become slashes, a drive letter is dropped, relative paths go under the backup folder.</summary>
    public static string MapPath(string p)
    {
        p = (p ?? "").Trim().Replace('\\', '/');
        if (p.Length >= 2 && char.IsLetter(p[0]) && p[1] == ':') p = p.Substring(2);
        if (!p.StartsWith("/")) p = Path.Combine(Session.BackupDir, p);
        return p;
    }

    static (string File, string Args) Cli(string tool, string db)
    {
        var b = new MySqlConnectionStringBuilder(Session.MySqlConnString);
        var args = new List<string> { "--no-defaults" };
        if (b.Server.StartsWith("/")) args.Add("--socket=" + b.Server);
        else { args.Add("--host=" + b.Server); args.Add("--port=" + b.Port); args.Add("--protocol=TCP"); }
        args.Add("--user=" + b.UserID);
        if (!string.IsNullOrEmpty(b.Password)) args.Add("--password=" + b.Password);
        args.Add("--default-character-set=utf8mb4");
        if (tool == "mariadb-dump") { args.Add("--routines"); args.Add("--single-transaction"); args.Add("--skip-triggers"); args.Add("--hex-blob"); }
        args.Add(db);
        return (tool, string.Join(" ", args.Select(a => "'" + a.Replace("'", "'\\''") + "'")));
    }

    static void RunTool(string tool, string db, string input, string output)
    {
        var (file, args) = Cli(tool, db);
        string cmd = file + " " + args + (input != null ? " < '" + input.Replace("'", "'\\''") + "'" : "") + (output != null ? " >> '" + output.Replace("'", "'\\''") + "'" : "");
        var psi = new ProcessStartInfo("/bin/sh") { RedirectStandardError = true, UseShellExecute = false };
        psi.ArgumentList.Add("-c"); psi.ArgumentList.Add(cmd);
        using var p = Process.Start(psi);
        string err = p.StandardError.ReadToEnd();
        p.WaitForExit();
        if (p.ExitCode != 0) throw new TsqlError(3013, (tool == "mariadb-dump" ? "BACKUP" : "RESTORE") + " DATABASE is terminating abnormally. " + err.Trim());
    }

    static bool DbExists(Session s, string db)
    {
        using var cmd = new MySqlCommand("SELECT COUNT(*) FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = @d", s.My);
        cmd.Parameters.AddWithValue("@d", db);
        return Convert.ToInt64(cmd.ExecuteScalar()) > 0;
    }

    public static void Dump(Session s, string db, string file)
    {
        if (db == null || file == null) throw new TsqlError(102, "Incorrect syntax near 'BACKUP'.");
        if (!DbExists(s, db)) throw new TsqlError(911, "Database '" + db + "' does not exist. Make sure that the name is entered correctly.");
        string path = MapPath(file);
        Directory.CreateDirectory(Path.GetDirectoryName(path)!);
        var created = DateTime.Now;
        File.WriteAllText(path, Magic + "\t" + db + "\t" + created.ToString("yyyy-MM-dd HH:mm:ss") + "\t" + Environment.MachineName + "\n");
        RunTool("mariadb-dump", db, null, path);
        // parameter defaults of the database's procedures
        using var cmd = new MySqlCommand("SELECT proc, param, def FROM _standin.proc_defaults WHERE db = @d", s.My);
        cmd.Parameters.AddWithValue("@d", db);
        using var rd = cmd.ExecuteReader();
        using var sw = File.AppendText(path);
        sw.WriteLine("SET SESSION sql_mode = CONCAT(@@SESSION.sql_mode, ',NO_BACKSLASH_ESCAPES');");
        while (rd.Read())
            sw.WriteLine("REPLACE INTO _standin.proc_defaults (db, proc, param, def) VALUES (DATABASE(), " + Expr.Lit(rd.GetString(0)) + ", " + Expr.Lit(rd.GetString(1)) + ", " + Expr.Lit(rd.GetString(2)) + ");");
        rd.Close();
        using var cmd2 = new MySqlCommand("SELECT name, params, body FROM _standin.tvf WHERE db = @d", s.My);
        cmd2.Parameters.AddWithValue("@d", db);
        using (var rd2 = cmd2.ExecuteReader())
            while (rd2.Read())
                sw.WriteLine("REPLACE INTO _standin.tvf (db, name, params, body) VALUES (DATABASE(), " + Expr.Lit(rd2.GetString(0)) + ", " + Expr.Lit(rd2.GetString(1)) + ", " + Expr.Lit(rd2.GetString(2)) + ");");
        using var cmd3 = new MySqlCommand("SELECT name, text FROM _standin.view_text WHERE db = @d", s.My);
        cmd3.Parameters.AddWithValue("@d", db);
        using (var rd3 = cmd3.ExecuteReader())
            while (rd3.Read())
                sw.WriteLine("REPLACE INTO _standin.view_text (db, name, text) VALUES (DATABASE(), " + Expr.Lit(rd3.GetString(0)) + ", CONVERT(FROM_BASE64('" +
                    Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(rd3.GetString(1))) + "') USING utf8mb4));");   // the client would drop the text's CRs
        sw.Flush();
        long bytes = new FileInfo(path).Length;
        s.Info(4035, "Processed " + bytes / 8192 + " pages for database '" + db + "'. BACKUP DATABASE successfully processed.");
    }

    static string[] Header(string file, out string path)
    {
        path = MapPath(file);
        if (!File.Exists(path)) throw new TsqlError(3201, "Cannot open backup device '" + file + "'. Operating system error 2(The system cannot find the file specified.).");
        string first;
        using (var r = new StreamReader(path)) first = r.ReadLine() ?? "";
        var h = first.Split('\t');
        if (h.Length < 3 || h[0] != Magic) throw new TsqlError(3241, "The media family on device '" + file + "' is incorrectly formed. SQL Server cannot process this media family.");
        return h;
    }

    public static void HeaderOnly(Session s, string file)
    {
        var h = Header(file, out var path);
        var created = DateTime.Parse(h[2], System.Globalization.CultureInfo.InvariantCulture);
        var fi = new FileInfo(path);
        var cols = new List<TdsCol>
        {
            new() { Name = "BackupName", Type = TdsType.NVarChar, Len = 256 },
            new() { Name = "BackupDescription", Type = TdsType.NVarChar, Len = 510 },
            new() { Name = "BackupType", Type = TdsType.IntN, Len = 2 },
            new() { Name = "ExpirationDate", Type = TdsType.DateTimeN, Len = 8 },
            new() { Name = "Compressed", Type = TdsType.BitN, Len = 1 },
            new() { Name = "Position", Type = TdsType.IntN, Len = 2 },
            new() { Name = "DeviceType", Type = TdsType.IntN, Len = 1 },
            new() { Name = "UserName", Type = TdsType.NVarChar, Len = 256 },
            new() { Name = "ServerName", Type = TdsType.NVarChar, Len = 256 },
            new() { Name = "DatabaseName", Type = TdsType.NVarChar, Len = 256 },
            new() { Name = "DatabaseVersion", Type = TdsType.IntN, Len = 4 },
            new() { Name = "DatabaseCreationDate", Type = TdsType.DateTimeN, Len = 8 },
            new() { Name = "BackupSize", Type = TdsType.DecimalN, Prec = 20, Scale = 0 },
            new() { Name = "BackupStartDate", Type = TdsType.DateTimeN, Len = 8 },
            new() { Name = "BackupFinishDate", Type = TdsType.DateTimeN, Len = 8 },
            new() { Name = "CompatibilityLevel", Type = TdsType.IntN, Len = 1 },
            new() { Name = "SoftwareVersionMajor", Type = TdsType.IntN, Len = 4 },
            new() { Name = "SoftwareVersionMinor", Type = TdsType.IntN, Len = 4 },
            new() { Name = "SoftwareVersionBuild", Type = TdsType.IntN, Len = 4 },
            new() { Name = "MachineName", Type = TdsType.NVarChar, Len = 256 },
            new() { Name = "Collation", Type = TdsType.NVarChar, Len = 256 },
        };
        var vals = new object[] { null, null, 1L, null, false, 1L, 2L, "sa", "localhost", h[1], 706L, created, (decimal)fi.Length, created, fi.LastWriteTime, 110L, 11L, 0L, 3128L, h.Length > 3 ? h[3] : "localhost", "Persian_100_CI_AI" };
        s.SendColumns(cols);
        s.SendRow(cols, vals);
        s.SendDone(1);
    }

    public static void FileList(Session s, string file)
    {
        var h = Header(file, out _);
        var cols = new List<TdsCol>
        {
            new() { Name = "LogicalName", Type = TdsType.NVarChar, Len = 256 },
            new() { Name = "PhysicalName", Type = TdsType.NVarChar, Len = 520 },
            new() { Name = "Type", Type = TdsType.NVarChar, Len = 2 },
        };
        s.SendColumns(cols);
        s.SendRow(cols, new object[] { h[1], Session.BackupDir + "/" + h[1] + ".mdf", "D" });
        s.SendRow(cols, new object[] { h[1] + "_log", Session.BackupDir + "/" + h[1] + "_log.ldf", "L" });
        s.SendDone(2);
    }

    public static void Restore(Session s, string db, string file)
    {
        Header(file, out var path);
        bool current = string.Equals(s.My.Database, db, StringComparison.OrdinalIgnoreCase);
        if (current) s.My.ChangeDatabase("master");
        s.Exec("DROP DATABASE IF EXISTS " + Expr.Q(db));
        s.Exec("CREATE DATABASE " + Expr.Q(db));
        s.Exec("DELETE FROM _standin.proc_defaults WHERE db = @d", new MySqlParameter("@d", db));
        s.Exec("DELETE FROM _standin.tvf WHERE db = @d", new MySqlParameter("@d", db));
        s.Exec("DELETE FROM _standin.view_text WHERE db = @d", new MySqlParameter("@d", db));
        RunTool("mariadb", db, path, null);
        if (current) s.My.ChangeDatabase(db);
        s.Info(3014, "RESTORE DATABASE successfully processed.");
    }
}
