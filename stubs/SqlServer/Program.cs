// Stand-in for Microsoft SQL Server: a small TDS server on 127.0.0.1 for the web application's LINQ to SQL (SqlClient, SQL login),
// handing the real work to SQLite (Microsoft.Data.Sqlite) after translating T-SQL with ScriptDom.
//   build: dotnet build stubs/SqlServer -c Release
//   start: dotnet stubs/SqlServer/bin/Release/net10.0/SqlServer.dll --port 14330 --data <folder> \
//            --script 002_EMP/src/EMP/App_Data/Emp.sql --login emp:emp [--quiet]
//   --data holds one <database>.sqlite per database; when it holds none yet (a new install) the script is run first.
//   DefaultConnection: Data Source=127.0.0.1,14330;Initial Catalog=c9b12;User ID=emp;Password=emp
using System.Net;
using System.Net.Sockets;
using System.Text;
using SqlStandIn;

Encoding.RegisterProvider(CodePagesEncodingProvider.Instance);
int port = 14330; string data = "./data", script = null;
for (int i = 0; i < args.Length; i++) switch (args[i]) {
    case "--port": port = int.Parse(args[++i]); break;
    case "--data": data = args[++i]; break;
    case "--script": script = args[++i]; break;
    case "--login": Session.Login = args[++i]; break;
    case "--quiet": Log.On = false; break;
}
bool fresh = !Directory.Exists(data) || !Directory.EnumerateFiles(data, "*.sqlite").Any(f => Path.GetFileName(f) != "master.sqlite");
var engine = new Engine(data);
if (fresh && script != null) {
    Log.W($"new data folder: running {script}");
    using var db = new Db(engine); db.Use("master");
    try { db.Script(File.ReadAllText(script)); }
    catch (Exception e) {
        Console.Error.WriteLine($"{script}: {e.Message}");
        foreach (var f in Directory.EnumerateFiles(data, "*.sqlite")) File.Delete(f);
        return 1;
    }
}
var l = new TcpListener(IPAddress.Loopback, port); l.Start();
Log.W($"stand-in listening on 127.0.0.1:{port} (data {data})");
Console.Out.WriteLine("ready"); Console.Out.Flush();
int n = 0;
while (true) {
    var c = l.AcceptTcpClient(); c.NoDelay = true; int id = ++n;
    new Thread(() => { using (c) new Session(c.GetStream(), engine, id).Run(); }) { IsBackground = true }.Start();
}

public static class Log {
    public static bool On = true;
    static readonly object L = new();
    public static void W(string s) { if (On) lock (L) Console.Error.WriteLine($"[{DateTime.Now:HH:mm:ss.fff}] {s}"); }
}
