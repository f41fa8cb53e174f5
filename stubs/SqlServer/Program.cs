// Stand-in for SQL Server (not the real server): listens on TCP 49433 (the named instance's own port, as
// SQL Express takes one; the default instance's 1433 stays closed) for TDS clients (Mono's
// System.Data.SqlClient) and answers the SQL Browser (UDP 1434) for the instance SQLEXPRESS.
// Each database is one SQLite file in the --data folder; the T-SQL is rewritten for SQLite (Engine.cs).
// Usage: dotnet SqlServer.dll --data DIR --login user:password [--login ...] [--port 49433] [--run script.sql ...]
// (--run: runs each T-SQL script on master before serving, e.g. to make the databases from the schema scripts)
using System.Net;
using System.Net.Sockets;
using System.Runtime.InteropServices;
using System.Text;

namespace SqlServerStandIn
{
    static class Program
    {
        public static string DataDir = ".";
        public static readonly Dictionary<string, string> Logins = new(StringComparer.OrdinalIgnoreCase);
        public static int Port = 49433;
        static readonly List<string> scripts = new();

        static int Main(string[] args)
        {
            for (int i = 0; i + 1 < args.Length; i += 2)
            {
                switch (args[i])
                {
                    case "--data": DataDir = Path.GetFullPath(args[i + 1]); break;
                    case "--port": Port = int.Parse(args[i + 1]); break;
                    case "--run": scripts.Add(args[i + 1]); break;
                    case "--login":
                        int c = args[i + 1].IndexOf(':');
                        Logins[args[i + 1].Substring(0, c)] = args[i + 1].Substring(c + 1);
                        break;
                    default: Console.Error.WriteLine("unknown option " + args[i]); return 2;
                }
            }
            Directory.CreateDirectory(DataDir);
            SQLitePCL.Batteries_V2.Init();
            foreach (var script in scripts)
            {
                using var engine = new Engine();
                engine.Use("master", null);
                engine.Execute(File.ReadAllText(script), new Dictionary<string, object>(), new TokenWriter(), false);
                Console.WriteLine(script + ": " + (engine.LastError ?? "done"));
            }
            var stop = new ManualResetEventSlim();
            using var term = PosixSignalRegistration.Create(PosixSignal.SIGTERM, c => { c.Cancel = true; stop.Set(); });
            using var intr = PosixSignalRegistration.Create(PosixSignal.SIGINT, c => { c.Cancel = true; stop.Set(); });

            var listener = new TcpListener(IPAddress.IPv6Any, Port);
            listener.Server.DualMode = true;
            listener.Start();
            var browser = new UdpClient(AddressFamily.InterNetworkV6);
            browser.Client.DualMode = true;
            try { browser.Client.Bind(new IPEndPoint(IPAddress.IPv6Any, 1434)); new Thread(() => Browse(browser)) { IsBackground = true }.Start(); }
            catch (SocketException e) { Console.Error.WriteLine("SQL Browser (UDP 1434) not started: " + e.Message); }
            new Thread(() =>
            {
                while (true)
                {
                    TcpClient client;
                    try { client = listener.AcceptTcpClient(); } catch { return; }
                    new Thread(() => new TdsSession(client).Run()) { IsBackground = true }.Start();
                }
            }) { IsBackground = true }.Start();
            Console.WriteLine("SQL Server stand-in on port " + Port + ", data in " + DataDir);
            stop.Wait();
            listener.Stop();
            browser.Close();
            Microsoft.Data.Sqlite.SqliteConnection.ClearAllPools();
            Console.WriteLine("stopped");
            return 0;
        }

        // SQL Browser: a request 0x04 <instance> 0x00 (or 0x02/0x03 for all instances) gets
        // 0x05 <length> "ServerName;..;InstanceName;SQLEXPRESS;..;tcp;<port>;;".
        static void Browse(UdpClient udp)
        {
            while (true)
            {
                IPEndPoint from = null;
                byte[] req;
                try { req = udp.Receive(ref from); } catch { return; }
                if (req.Length == 0) continue;
                string instance = req[0] == 4 ? Encoding.ASCII.GetString(req, 1, req.Length - 1).TrimEnd('\0') : "SQLEXPRESS";
                if ((req[0] != 2 && req[0] != 3 && req[0] != 4) || !instance.Equals("SQLEXPRESS", StringComparison.OrdinalIgnoreCase)) continue;
                byte[] text = Encoding.ASCII.GetBytes("ServerName;" + Dns.GetHostName() + ";InstanceName;SQLEXPRESS;IsClustered;No;Version;15.0.2000.5;tcp;" + Port + ";;");
                var resp = new byte[3 + text.Length];
                resp[0] = 5;
                BitConverter.GetBytes((ushort)text.Length).CopyTo(resp, 1);
                text.CopyTo(resp, 3);
                try { udp.Send(resp, resp.Length, from); } catch { }
            }
        }
    }
}
