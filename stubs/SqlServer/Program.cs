// Stand-in for SQL Server used to run the product here: a TDS endpoint on 127.0.0.1 that
// System.Data.SqlClient (Mono) connects to; each request runs on MariaDB after translation.
//   dotnet SqlServerStandIn.dll [--port 1433] [--mysql "<MySqlConnector connection string>"]
//        [--backup-dir DIR] [--verbose]
//   dotnet SqlServerStandIn.dll --load file.sql ...   (runs T-SQL scripts, GO-separated, then exits)
// Environment: STANDIN_PORT, STANDIN_MYSQL, STANDIN_BACKUP_DIR. start.sh sets these up.
using System.Net;
using System.Net.Sockets;
using System.Text;
using SqlServerStandIn;

Encoding.RegisterProvider(CodePagesEncodingProvider.Instance);
int port = int.TryParse(Environment.GetEnvironmentVariable("STANDIN_PORT"), out var ep) ? ep : 1433;
Session.MySqlConnString = Environment.GetEnvironmentVariable("STANDIN_MYSQL")
    ?? "Server=/var/tmp/sqlserver-standin/mysqld.sock;Protocol=Unix;User ID=standin;Password=standin;NoBackslashEscapes=true";
Session.BackupDir = Environment.GetEnvironmentVariable("STANDIN_BACKUP_DIR") ?? "/var/tmp/sqlserver-standin/Data";
var load = new List<string>();
bool verbose = false;
for (int i = 0; i < args.Length; i++)
{
    switch (args[i])
    {
        case "--port": port = int.Parse(args[++i]); break;
        case "--mysql": Session.MySqlConnString = args[++i]; break;
        case "--backup-dir": Session.BackupDir = args[++i]; break;
        case "--verbose": verbose = true; break;
        case "--load": while (i + 1 < args.Length && !args[i + 1].StartsWith("--")) load.Add(args[++i]); break;
        default: Console.Error.WriteLine("unknown argument " + args[i]); return 2;
    }
}
Directory.CreateDirectory(Session.BackupDir);
Session.Bootstrap();

if (load.Count > 0)
{
    using var my = Session.OpenMy("master");
    var s = new Session(my) { Verbose = verbose };
    s.InstallLookup();
    foreach (var f in load)
    {
        var batches = Lexer.SplitGo(File.ReadAllText(f));
        for (int b = 0; b < batches.Count; b++) s.Batch(batches[b], Path.GetFileName(f) + " batch " + (b + 1));
        Console.WriteLine(f + ": " + batches.Count + " batches");
    }
    Console.WriteLine(s.ErrorCount == 0 ? "loaded without errors" : s.ErrorCount + " batch(es) failed");
    return s.ErrorCount == 0 ? 0 : 1;
}

var listener = new TcpListener(IPAddress.Loopback, port);
listener.Start();
Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" + port);
while (true)
{
    var c = listener.AcceptTcpClient();
    c.NoDelay = true;
    var t = new Thread(() =>
    {
        var s = new Session(c) { Verbose = verbose };
        s.InstallLookup();
        s.Run();
    }) { IsBackground = true };
    t.Start();
}
