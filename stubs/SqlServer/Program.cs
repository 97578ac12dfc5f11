// SQL Server stand-in for the suite (stubs/SqlServer). It is not SQL Server: it lets the programs'
// System.Data.SqlClient connections to .\SQLEXPRESS run on this machine. It answers the SQL Server
// Browser query (UDP 1434), speaks the TDS protocol on a TCP port, both on loopback and on the machine's
// own addresses (PRELOGIN without encryption, LOGIN7 whose integrated-security token it accepts unchecked,
// SQL batches, RPC sp_executesql, transactions) and runs the T-SQL that the suite writes on SQLite (Microsoft.Data.Sqlite),
// one SQLite file per database (see Engine.cs and TSql.cs).
//
// Settings (environment variables):
//   SQLSERVER_STANDIN_DIR    folder of its catalog (catalog.tsv: name <TAB> file) and of the files of
//                            databases made by CREATE DATABASE; default $HOME/.sqlserver-standin
//   SQLSERVER_CREATE_SCRIPT  T-SQL script that makes a database when sp_attach_db names a data file
//                            that does not exist yet (the file is then created from it)
//   SQLSERVER_PORT           TCP port of the instance (default 0: any free port, told by the browser)
using System.Net;
using System.Net.NetworkInformation;
using System.Net.Sockets;
using System.Text;

namespace SqlServer;

static class Program
{
    public static string Dir;
    public static string CreateScript;

    static int Main()
    {
        string home = Environment.GetEnvironmentVariable("HOME") ?? "/tmp";
        Dir = Environment.GetEnvironmentVariable("SQLSERVER_STANDIN_DIR") ?? Path.Combine(home, ".sqlserver-standin");
        CreateScript = Environment.GetEnvironmentVariable("SQLSERVER_CREATE_SCRIPT");
        Directory.CreateDirectory(Dir);
        int port = int.Parse(Environment.GetEnvironmentVariable("SQLSERVER_PORT") ?? "0");

        // loopback, and the machine's own addresses (its interfaces', and what its name resolves to here, such
        // as 127.0.1.1): Mono's SqlClient connects to one of those for the machine's name
        var addresses = NetworkInterface.GetAllNetworkInterfaces().Where(n => n.OperationalStatus != OperationalStatus.Down)
            .SelectMany(n => n.GetIPProperties().UnicastAddresses).Select(a => a.Address).Concat(NameAddresses())
            .Distinct().OrderBy(a => !IPAddress.IsLoopback(a)).ToList();
        var browsing = new List<IPAddress>();
        foreach (var a in addresses)
        {
            try
            {
                var l = new TcpListener(a, port);
                l.Start();
                port = ((IPEndPoint)l.LocalEndpoint).Port;
                new Thread(() => Accept(l)) { IsBackground = true }.Start();
                var b = new UdpClient(new IPEndPoint(a, 1434));
                new Thread(() => Browse(b, port)) { IsBackground = true }.Start();
                browsing.Add(a);
            }
            catch (SocketException e) { Console.Error.WriteLine($"{a}: {e.Message}"); }
        }

        if (!browsing.Contains(IPAddress.Loopback))
        {
            Console.Error.WriteLine("SQL Server stand-in: 127.0.0.1 is not free (UDP 1434: another stand-in?)");
            return 1;
        }
        Console.WriteLine($"SQL Server stand-in: instance SQLEXPRESS on port {port} of {string.Join(", ", browsing)}, catalog {Dir}");
        Thread.Sleep(Timeout.Infinite);
        return 0;
    }

    static IPAddress[] NameAddresses()
    {
        try { return Dns.GetHostAddresses(Dns.GetHostName()); }
        catch (SocketException) { return new IPAddress[0]; }
    }

    static void Accept(TcpListener l)
    {
        while (true)
        {
            var c = l.AcceptTcpClient();
            new Thread(() =>
            {
                try { new Session(c).Run(); }
                catch (Exception e) when (e is IOException || e is SocketException || e is EndOfStreamException) { }
                catch (Exception e) { Console.Error.WriteLine(e); }
                finally { c.Close(); }
            }) { IsBackground = true }.Start();
        }
    }

    // SQL Server Resolution Protocol: CLNT_UCAST_INST (0x04 + instance name) and CLNT_UCAST_EX (0x03)
    // get SVR_RESP (0x05, length, "ServerName;..;InstanceName;..;tcp;port;;").
    static void Browse(UdpClient u, int port)
    {
        while (true)
        {
            var from = new IPEndPoint(IPAddress.Any, 0);
            byte[] q = u.Receive(ref from);
            if (q.Length == 0 || (q[0] != 3 && q[0] != 4 && q[0] != 2)) continue;
            string text = $"ServerName;{Dns.GetHostName()};InstanceName;SQLEXPRESS;IsClustered;No;Version;9.00.5000.00;tcp;{port};;";
            byte[] t = Encoding.ASCII.GetBytes(text);
            var r = new byte[3 + t.Length];
            r[0] = 5; r[1] = (byte)t.Length; r[2] = (byte)(t.Length >> 8);
            t.CopyTo(r, 3);
            u.Send(r, r.Length, from);
        }
    }
}
